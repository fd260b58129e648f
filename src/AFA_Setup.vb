''' <summary>
''' Loads the radio's own settings from the WW01 and WW03 buffers into the AFA form, and writes the
''' own ID back into WW03. AFAsetup fills the alias, the own ID, several list-coded times and the
''' decode flags. Adim.Forminit stays True while the controls are filled and is cleared at the end.
''' The two ID setters share one encoding, the reverse of the read in AFAsetup. They differ only in
''' taking an integer or a NumericUpDown.
''' </summary>
Module AFA_Setup

    Public Function AFAsetup() As Boolean
        With AFA
            Dim SS As String, IP As Integer, B As Byte
            Adim.Forminit = True
            .TT本机别名.Text = ZZ_name.DDtoUniName(WW01, 16, Adim.RadioAliasLength)
            Adim.Forminit = True

            '本机显示
            ' The ID is stored as decimal digit pairs, one pair per byte, with the highest pair in
            ' byte 19. The pairs are joined into one digit string.
            SS = Z_SUB.HEXss(WW03(19)) + Z_SUB.HEXss(WW03(18)) + Z_SUB.HEXss(WW03(17)) + Z_SUB.HEXss(WW03(16))

            ' Val reads the joined text as a decimal number. For example, bytes &H12, &H34, &H56
            ' and &H78 in 19 down to 16 give 12345678. The result is then clamped to 1..16776415
            ' before it reaches the controls.
            IP = Val(SS)

            If IP < 1 Then IP = 1
            If IP > 16776415 Then IP = 16776415
            Adim.ID本机 = IP
            .UP本机ID数字.Value = IP
            AF写频.UP本机ID数字.Value = IP

            B = Z_SUB.DCheck(WW03, 35, 1, 10, 3)
            ' The value DCheck returns here is 1-based, so one is subtracted to get the list
            ' index.
            .CB头帧.SelectedIndex = B - 1

            B = Z_SUB.DCheck(WW03, 37, 0, 14, 1)
            .CB组呼保持时间.SelectedIndex = B

            B = Z_SUB.DCheck(WW03, 38, 0, 14, 1)
            .CB个呼保持时间.SelectedIndex = B

            B = Z_SUB.DCheck(WW03, 43, 0, 14, 1)
            .CB优先信道保持时间.SelectedIndex = B

            B = Z_SUB.DCheck(WW03, 41, 1, 12, 1)
            .CB远程监听持续时间.SelectedIndex = B - 1

            SS = Z_SUB.HEXss(WW03(47)) + Z_SUB.HEXss(WW03(46)) + Z_SUB.HEXss(WW03(45)) + Z_SUB.HEXss(WW03(44))

            IP = Val(SS)

            If IP < 1 Then IP = 1
            If IP > 16776415 Then IP = 16776415
            .UP遥毙解码源ID.Value = IP

            ' Four decode checkboxes each take one flag bit of byte 40. The kill decode box
            ' depends instead on byte 42 being exactly &HF9.
            B = WW03(40)
            .CK遥晕激活解码.Checked = Z_SUB.VBL(B And &H4)
            .CK呼叫提示解码.Checked = Z_SUB.VBL(B And &H1)
            .CK远程监听解码.Checked = Z_SUB.VBL(B And &H8)
            If WW03(42) = &HF9 Then .CK遥毙解码.Checked = True Else .CK遥毙解码.Checked = False
            .CK对讲机检查解码.Checked = Z_SUB.VBL(B And &H2)
        End With
        Adim.Forminit = False
        Return Adim.Runcode
    End Function

    Public Sub 本机IDset1(ByVal V As Integer)
        Try
            Dim DD As Integer, D As Integer
            Dim A As Integer, B As Integer, C As Integer

            ' Splits V into decimal pairs and stores each pair's digits as hex. V = 12345678 gives
            ' DD 12, A 34, B 56 and C 78, and Val("&H12") puts &H12 into byte 19, so the read in
            ' AFAsetup returns 12345678. Any exception is swallowed.
            DD = V \ 1000000
            D = V Mod 1000000

            A = D \ 10000
            D = D Mod 10000

            B = D \ 100
            C = D Mod 100

            WW03(19) = Val("&H" & DD)
            WW03(18) = Val("&H" & A)
            WW03(17) = Val("&H" & B)
            WW03(16) = Val("&H" & C)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub 本机IDset(ByVal UPV As NumericUpDown)
        Try
            Dim V As Integer = CInt(UPV.Value)
            Dim DD As Integer, D As Integer
            Dim A As Integer, B As Integer, C As Integer

            DD = V \ 1000000
            D = V Mod 1000000

            A = D \ 10000
            D = D Mod 10000

            B = D \ 100
            C = D Mod 100

            WW03(19) = Val("&H" & DD)
            WW03(18) = Val("&H" & A)
            WW03(17) = Val("&H" & B)
            WW03(16) = Val("&H" & C)
        Catch ex As Exception
        End Try
    End Sub

End Module
