''' <summary>
''' Writes the clock to the radio over the first listed serial port and reports the outcome in a
''' message box.
''' </summary>
Module AFclock
    Public Sub Colok同步()
        Dim SS
        Try
            Dim sp = AF.SerialPort1
            ' An empty port list or a failed open lands in the Catch, so the port error is shown
            ' before any send.
            sp.PortName = Com可用清单(0)
            sp.Open()
            Adim.Runcode = True
        Catch ex As Exception
            Adim.Runcode = False
        End Try

        If Adim.Runcode = False Then FormMsgBox(LangStr(500), 213, LangStr(508) + " " + ComportINI) : Exit Sub

        SS = "5F 5F 4E 01 00 26 00 32 02 00 09 00 42 01"
        ' Clock data is prepared again before each of up to three tries, and the loop stops at the
        ' first success.
        For I = 1 To 3
            时钟数据初始()
            Try
                Adim.Runcode = SC1.SendW(WWT1, 100, 300, 340, SS, "ID 写时钟", True, 1000)
            Catch ex As Exception
                Adim.Runcode = False
            End Try
            If Adim.Runcode Then Exit For
        Next
        If Adim.Runcode Then
            DSTFF(TVDebug, True, "时钟已更新", 0)
            FormMsgBox(LangStr(500), 213, LangStr(520))
        Else
            FormMsgBox(LangStr(500), 213, LangStr(508) + " " + ComportINI)
        End If
        ' Write mode is reset and the port closed whatever the result.
        Writemode = False
        ComCloseD(True)


    End Sub

End Module
