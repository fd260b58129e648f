''' <summary>
''' Fills the AF2A form's controls from the byte buffers WW02, WW0A, WW05 and CH. Where a stored
''' byte is out of range, it writes the corrected value back into the buffer so the buffer matches
''' what the form shows. CodeClear switches the read/write password off, and AF2setup calls it
''' whenever byte 24 is not 2. Forminit stays True while controls are filled and is set False at the
''' end; CodeClear clears it on exit, so AF2setup raises it again right after that call.
''' </summary>
Module AF2_Setup
    ''' <summary>
    ''' Turns the read/write password off: byte 24 gets &amp;HF8, the eight password bytes 44 to 51
    ''' are zeroed and the text box is emptied.
    ''' </summary>
    Public Sub CodeClear()
        Forminit = True
        WW02(24) = &HF8
        For i As Integer = 44 To 51
            WW02(i) = 0
        Next
        AF2A.TT读写密码.Text = ""

        Forminit = False
    End Sub

    Public Function AF2setup() As Boolean
        Dim i, j As Byte
        Dim M As String

        Forminit = True
        With AF2A
            i = WW02(24)
            ' Only 2 marks the password as on; any other value is normalised by CodeClear, so byte
            ' 24 leaves here as either 2 or &HF8.
            If i = 2 Then
                .CK读写频密码.Checked = True
                .TT读写密码.Enabled = True
                M = Dstring(WW02, 44, 51)
                .TT读写密码.Text = Trim(M)
            Else
                .CK读写频密码.Checked = False
                .TT读写密码.Enabled = False
                Call CodeClear()
                Forminit = True
            End If

            i = WW0A(18)
            .CK倒放.Checked = VBL(i)
            .UP倒放预警时间.Value = DCheck(WW0A, 19, 3, 240, "")
            .UP倒放延时.Value = DCheck(WW0A, 20, 3, 240, "")

            ' The value is rounded down to a multiple of 5, stored back, and turned into a combo
            ' index counting from 10. If DCheck returns 37, byte 21 becomes 35 and the index is 35
            ' \ 5 - 2 = 5; an index the combo rejects is ignored by the empty Catch.
            i = DCheck(WW0A, 21, 10, 60, "")
            i = (i \ 5) * 5
            WW0A(21) = i
            i = i \ 5 - 2
            Try
                .CB倒放启动角度.SelectedIndex = i
            Catch ex As Exception

            End Try

            Forminit = True
            Dim ff As Boolean = Dchecked(WW05, 784, 1)
            .CK单独工作.Checked = ff
            .CK单独工作预警提示音.Enabled = ff
            .UP单独工作响应时间.Enabled = ff
            .UP单独工作预警时间.Enabled = ff
            .LB单独工作响应时间.Enabled = ff
            .LB单独工作预警时间.Enabled = ff
            .CK单独工作预警提示音.Checked = Dchecked(WW05, 784, 4)
            .UP单独工作响应时间.Value = DCheck(WW05, 785, 1, 255, 1)
            .UP单独工作预警时间.Value = DCheck(WW05, 786, 1, 255, 1)

            i = 0
            ' Byte 17 maps 6 to index 1, 12 to index 2 and every other value to index 0.
            Select Case WW02(17)
                Case 6
                    i = 1
                Case 12
                    i = 2
            End Select

            .CB内置麦克风增益.SelectedIndex = i
            Dim AS1 As Integer
            AS1 = DCheck(WW02, 19, 0, 62, "")
            ' The stored gain is shifted by 42 for display, so a stored 50 shows as 8 and a stored
            ' 0 as -42.
            AS1 -= 42
            .UP模拟麦克风增益.Value = AS1

            ' Only bit 0 of byte 18 selects the combo entry.
            i = WW02(18) And &H1
            Try
                .CBMIC自动增益.SelectedIndex = i
            Catch ex As Exception
            End Try
            i = WW02(84)
            ' Bytes above their maximum are capped and the capped value written back; the same is
            ' done for bytes 76, 77 and 92 below.
            If i > 9 Then
                i = 9
                WW02(84) = 9
            End If
            .CB静噪电平级别.SelectedIndex = i

            .CB语音播报.SelectedIndex = DCheck(WW02, 95, 0, 2, 0)

            i = WW02(76)
            If i > 127 Then
                i = 127
                WW02(76) = i
            End If
            .UP最大音量.Value = i

            i = WW02(77)
            If i > 127 Then
                i = 127
                WW02(77) = i
            End If
            .UP最小音量.Value = i
            i = WW02(94)
            ' Byte 94 keeps the mode in its low nibble and the delay index in its high nibble; a
            ' mode above 3 falls back to 0, and mode 0 disables both dependent combos and resets
            ' the ratio to index 0.
            j = i And &HF
            Select Case j
                Case 0, 1, 2, 3
                Case Else
                    j = 0
            End Select
            Forminit = True
            .CB省电模式.SelectedIndex = j
            If j = 0 Then
                .CB省电比例.Enabled = False
                .CB延时时间.Enabled = False
                .CB省电比例.SelectedIndex = 0
            Else
                .CB省电比例.Enabled = True
                .CB延时时间.Enabled = True
            End If

            Forminit = True
            ' For &H32 the mode index is 2 and the delay index 3; a high nibble above 11 is capped
            ' at 11 on screen only, while byte 94 keeps its value.
            j = (i And &HF0) \ &H10
            If j > 11 Then j = 11
            .CB延时时间.SelectedIndex = j
            i = WW02(93) And &H1
            If i > 0 Then WW02(93) = i Or &H1
            .CB灵敏度.SelectedIndex = i


            i = WW02(92)
            If i > 2 Then
                i = 2
                WW02(92) = 2
            End If

            Try
                .CB信道模式.SelectedIndex = i
            Catch ex As Exception
            End Try
            Dim AO As Integer
            AO = CHDI(0)
            ' Only the low two bits of this CH entry are used; the value 3 is cleared in the
            ' buffer by masking with 252 and shown as index 0.
            i = CH(AO, 34) And 3

            If i = 3 Then
                CH(AO, 34) = CH(AO, 34) And 252
                i = 0
            End If

            Try
                .CB短消息格式.SelectedIndex = i
            Catch ex As Exception
            End Try

            i = WW02(16) And &H1
            .CBVcode.SelectedIndex = i

        End With

        Forminit = False
        Return Runcode
    End Function
End Module
