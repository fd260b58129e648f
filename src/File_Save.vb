' Turns the program's byte buffers into a text save file and writes it, logging each step with a
' timestamp. DATwrite1 collects lines into the shared WDAT array starting at index 1. Each SSww1
' call appends one "label offset=hex bytes" line and advances the ByRef counter. The list helpers
' first pack names, keys and IDs into the WW buffers, then emit one line per record, and
' ADDEmptyLine separates sections. SaveFileDialogSave is the interactive path: it picks the file,
' runs DataToWrite and WWxxToFILE, then hands WDAT to FileSave11, while DSTFS sends every log line
' to the on-screen list and an append-only log file.
Imports System.IO

Module File_Save

#Region "Save File"
    ''' <summary>
    ''' Writes D(0) through D(N-1) as lines to PH, replacing any existing file, and reports the
    ''' outcome both in the shared Runcode and as the return value; N of 0 leaves an empty file.
    ''' </summary>
    Public Function FileSave(ByVal PH As String, ByVal D As String(), ByVal N As Integer) As Boolean
        ' The writer is created outside the Try, so an error opening PH is not caught here and
        ' reaches the caller.
        Dim FILE1 As StreamWriter = New StreamWriter(PH)
        '打开数据文本文件
        Try
            For I As Integer = 0 To N - 1
                FILE1.WriteLine(D(I))
                ' Flushing after every line puts each line in the file as it is written, so lines
                ' written before an exception remain.
                FILE1.Flush()
            Next
            Runcode = True
        Catch ex As Exception
            Runcode = False
        End Try
        FILE1.Close()
        Return Runcode
    End Function

    ''' <summary>
    ''' Writes the same lines as FileSave, but the Using block closes the file on any exit and
    ''' errors opening PH are caught too; with Disp set the message goes to Runng and the debug log,
    ''' and Runcode is left untouched.
    ''' </summary>
    Public Function FileSave11(ByVal PH As String, ByVal D As String(), ByVal N As Integer, Disp As Boolean) As Boolean
        Try
            Using swr As StreamWriter = New StreamWriter(PH)
                '打开数据文本文件
                For Ii As Integer = 0 To N - 1
                    swr.WriteLine(D(Ii))
                    swr.Flush()
                Next Ii
            End Using
            Return True
        Catch ex As Exception
            If Disp Then
                Runng = "Save " & PH & " Failed. " & ex.Message
                DSTFS(TVDebug, True, "Save " & PH & " Failed. " & ex.Message)
            End If
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Runs only when DB is set: builds a line of time with milliseconds, an elapsed-time column
    ''' and st, adds it to the AFZsave list and appends it to the run log file; B is not read, and a
    ''' failed log-file write does not reach the caller.
    ''' </summary>
    Sub DSTFS(ByVal DB As Boolean, ByVal B As Boolean, ByVal st As String, Optional ByVal TT As Long = 0)
        If DB = False Then Exit Sub
        Snow = System.DateTime.Now
        ' Millisecond 7 is padded to "007 ". With TT 0 the next column is six spaces; otherwise TT
        ' is an earlier TickCount and the elapsed milliseconds are padded to five digits, so 1500
        ' ms gives "01500 ".
        Dim SSS As String = Format(Snow, "hh:mm:ss") & "." & Format(Snow.Millisecond, "000 ")
        '时间
        If TT = 0 Then SSS &= "      " Else TnowDD = My.Computer.Clock.TickCount - TT : SSS &= Format(TnowDD, "00000 ")
        '间隔时间：毫秒
        SSS &= st
        '内容

        With AFZsave.RRList
            ' Selecting the last item keeps the newest entry in view.
            .Items.Add(SSS)
            .SelectedIndex = .Items.Count - 1
        End With
        '写入文件
        Dim File_path As String = Application.StartupPath & RunMessFilename
        ' The writer opens in append mode, so each call adds one line to the end of the existing
        ' log.
        Try
            '文件全路径
            Using sw As StreamWriter = New StreamWriter(File_path, True)
                '打开数据文本文件
                sw.Flush()
                '清除缓存
                sw.WriteLine(SSS)
                '写入信息
            End Using
        Catch ex As Exception
            SSS = "Write error:" & ex.Message
        End Try
        ' DoEvents lets the form repaint between the many log calls made during a save.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' On OK with a file name, saves settings, then runs DataToWrite, WWxxToFILE and FileSave11 in
    ''' order, and the first step returning False skips the rest. Cancelling returns False with no
    ''' message; a failure always shows a message, while success shows one only when the end-prompt
    ''' option is checked.
    ''' </summary>
    Public Function SaveFileDialogSave() As Boolean
        Dim Bdu As Boolean = False
        '默认情况下不弹出窗口
        With AF.SFD
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            .Filter = "All File(*.*)|*.*|(*.dat)|*.dat"
            ' FilterIndex is 1-based, so 2 preselects the *.dat entry.
            .FilterIndex = 2
            ' Filepath holds the last saved file name, whose folder replaces the desktop as the
            ' start location.
            If Filepath <> "" Then .InitialDirectory = IO.Path.GetDirectoryName(Filepath)
            Runcode = False
            If .ShowDialog() = DialogResult.OK And .FileName <> "" And .FileName.Length > 0 Then
                Filepath = .FileName
                Try
                    ' Errors from saving settings are ignored and do not stop the data save.
                    SettingINI_save()
                Catch ex As Exception

                End Try

                Runcode = True
                Dim jj As Integer

                Try
                    If Bdu Then AFZsave.RRList.Items.Clear()
                    Runcode = DataToWrite()
                    If Runcode = False Then GoTo ssESD

                    ' jj is passed to WWxxToFILE and then used as the last WDAT index, so this
                    ' path writes from index 0, while DATwrite1 writes from index 1.
                    Runcode = WWxxToFILE(jj)
                    If Runcode = False Then GoTo ssESD

                    If Bdu Then AFZsave.ShowDialog()

                    Runcode = FileSave11(Filepath, WDAT, jj + 1, True)

                Catch ex As Exception
                    Runcode = False
                End Try
' Reached both after a full write and from the early exits, so the outcome message appears in
' every case once a file was chosen.
ssESD:
                If Runcode Then
                    AF1.LLB软件版本.Text = Trim(ProgVerDF) & " " & ProgDateDF
                    If AFsetting.CK结束提示Save.Checked Then FormMsgBox(LangStr(500), &HD5, LangStr(531)) '文件已保存
                Else
                    FormMsgBox(LangStr(500), &HD5, LangStr(521)) '文件操作失败
                End If
            End If

        End With
        Return Runcode
    End Function

    ''' <summary>
    ''' Appends TS1, P1 as a decimal offset, "=", then the HEXss text of D(P1) through D(P2), each
    ''' followed by a space. LLL is advanced before storing, so the line lands at the next free
    ''' index. For example, TS1 "010001 ", P1 16 and P2 47 give "010001 00016=" followed by 32 byte
    ''' values. Errors are caught and logged here, so callers' Try blocks never see them.
    ''' </summary>
    Sub SSww1(ByVal D() As Byte, ByVal TS1 As String, ByVal P1 As Integer, ByVal P2 As Integer, ByRef LLL As Integer, ByVal Disp As Boolean)
        Dim TS2 As String
        Dim www As String = Trim(P1.ToString)
        ' Offsets of two to four digits are zero-padded to five; a one-digit offset stays one
        ' digit and longer ones are left as they are.
        Select Case Len(www)
            Case 2
                www = "000" & www
            Case 3
                www = "00" & www
            Case 4
                www = "0" & www
        End Select
        Try
            TS2 = TS1 & www & "="
            For A1 As Integer = P1 To P2
                TS2 = TS2 & HEXss(D(A1)) & " "
            Next
            LLL += 1
            WDAT(LLL) = TS2
            ' With Disp set every stored line is echoed to the log, which shows save progress.
            If Disp Then DSTFS(TVDebug, True, TS2)
        Catch ex As Exception
            DSTFS(TVDebug, True, "error" & TS2)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the same line format as SSww1 but has no logging or error handling, so an index
    ''' error reaches the caller and LLL is only advanced once the hex text is built.
    ''' </summary>
    Sub SSww(ByVal D() As Byte, ByVal TS1 As String, ByVal P1 As Integer, ByVal P2 As Integer, ByRef LLL As Integer)
        Dim www As String
        www = Trim(P1.ToString)
        Select Case Len(www)
            Case 2
                www = "000" & www
            Case 3
                www = "00" & www
            Case 4
                www = "0" & www
        End Select
        Dim TS2 As String
        TS2 = TS1 & www & "="
        For A1 As Integer = P1 To P2
            TS2 = TS2 & HEXss(D(A1)) & " "
        Next
        LLL += 1
        WDAT(LLL) = TS2
    End Sub


    ''' <summary>
    ''' Pads the HEXss text of i to at least two characters; CByte throws OverflowException for i
    ''' outside 0 to 255.
    ''' </summary>
    Function IDss(ByVal i As Integer) As String
        Dim S As String = HEXss(CByte(i))
        If Len(S) = 1 Then S = "0" & S
        Return S
    End Function
#End Region

#Region "WW to SC Save File"
    Public Function DATwrite1(ByVal Filename As String) As Boolean
        Dim TS As String
        Dim Fab1 As Boolean, III As Integer, BB As Boolean
        Fab1 = True
        '指示是否出错后继续执行下条
        III = 1
        '数组计数从1开始
        BB = True
        '指示是否显示文件保存进度
        Runcode = True
        '00写入文件头
        Try
            ' Index 1 holds the model line; SSww1 advances III first, so the first data line goes
            ' to index 2.
            WDAT(III) = "Model=" & Modelname
            '0000 文件头
            SSww1(WW01, "010001 ", 16, 47, III, BB)
            'GW标志名称
            SSww1(WW01, "010002 ", 48, 53, III, BB)
            'GW的IP PORT
            SSww1(WW01, "010003 ", 54, 63, III, BB)

            ' From offset 64 the header is cut into 32-byte blocks up to 255, then a 16-byte block
            ' from 256 to 271.
            SSww1(WW01, "010004 ", 64, 95, III, BB)
            'NTP
            SSww1(WW01, "010005 ", 96, 127, III, BB)
            'RMT
            SSww1(WW01, "010006 ", 128, 159, III, BB)
            'Net
            SSww1(WW01, "010007 ", 160, 191, III, BB)
            'FBUS
            SSww1(WW01, "010008 ", 192, 223, III, BB)
            'HDInf
            SSww1(WW01, "010009 ", 224, 255, III, BB)
            '多媒体

            SSww1(WW01, "01000A ", 256, 271, III, BB)
            ADDEmptyLine(III, BB)
        Catch ex As Exception
            DSTFS(TVDebug, True, "010000 NG " & ex.Message)
            If Fab1 Then Return False
        End Try
        '02写入密码列表
        Try
            ' Because SSww1 handles its own errors, failures inside these calls are logged there
            ' and do not reach this Catch.
            SSww1(WW02, "020000 ", 16, 23, III, BB)
            '0200 Error
            SSww1(WW02, "02密码 ", 24, 75, III, BB)
            '0200000002 密码列表 "02PS"
            SSww1(WW02, "020200 ", 76, 83, III, BB)
            ' Error
            SSww1(WW02, "020300 ", 84, 93, III, BB)
            ' Error
            SSww1(WW02, "020301 ", 94, 99, III, BB)
            ' Error
            SSww1(WW02, "020400 ", 100, 103, III, BB)
            '0200020003 串口1
            SSww1(WW02, "02 KEY ", 104, 139, III, BB)
            ' E6密钥 list
            ADDEmptyLine(III, BB)
        Catch ex As Exception
            DSTFS(TVDebug, True, "020000 NG " & ex.Message)
            If Fab1 Then Return False
        End Try

        ' E7coden is stored at byte 141 before offsets 140 to 143 are written, so this line
        ' carries the current value.
        WW02(141) = E7coden
        SSww1(WW02, "020700 ", 140, 143, III, BB)
        '0200000004 网络配置E7
        Try
            Runcode = SSww列表E7(III, BB)
            '0200 E7
        Catch ex As Exception
            Runcode = False
        End Try
        If Fab1 = True And Runcode = False Then Return False
        ADDEmptyLine(III, BB)
        '03写入LOGO
        Try
            SSww1(WW03, "030000 ", 16, 49, III, BB)
            ADDEmptyLine(III, BB)
        Catch ex As Exception
            DSTFS(TVDebug, True, "030000 NG  " & ex.Message)
            If Fab1 Then Return False
        End Try
        '0400写入信号源列表ID
        Try
            Runcode = SSww列表E4(III, BB)
            '0400 E4信号源前端列表ID
        Catch ex As Exception
            Runcode = False
        End Try
        If Fab1 = True And Runcode = False Then Return False
        ADDEmptyLine(III, BB)
        '06写入通道列表ID
        Try
            ' The E5 records start at WW04 offset 8016 and take 72 bytes each, apart from the
            ' 40-byte E4 records packed from offset 16.
            Runcode = SSww列表E5(WW04, E5Namebuf, E5num, 8016, 72, E5M, E5Mn, III, BB)
            '0500 E5矩阵输出通道 列表
        Catch ex As Exception
            Runcode = False
        End Try
        If Fab1 = True And Runcode = False Then Return False
        ADDEmptyLine(III, BB)
        '05写入EM号码

        If EMnum = 0 Or EMP(0) < 1 Then
            ' An empty EM list is only logged; saving goes on and the loop below adds no lines.
            DSTFS(TVDebug, True, "数量=" & CStr(EMnum) & " EMP(0)=" & CStr(EMP(0)))
        End If
        ' 回存WW05 runs before the lines are built and its result is checked only after the loop, so
        ' the EM lines are added even when it fails.
        Runcode = 回存WW05()
        For A1 As Integer = 0 To EMnum - 1
            TS = "05EM" & HEXss(CByte(A1 + 1)) & " "
            ' Records are 48 bytes from offset 16, so the third (A1 2) spans 112 to 159.
            P = 16 + A1 * 48
            SSww1(WW05, TS, P, P + 48 - 1, III, BB)
        Next
        If Fab1 = True And Runcode = False Then Return False
        '07写入音频 配置E0
        ADDEmptyLine(III, BB)
        Try
            ' Offsets 784 to 787 follow sixteen 48-byte slots, since 16 + 16*48 is 784.
            SSww1(WW05, "050000 ", 784, 787, III, BB)
            '0500 E5
        Catch ex As Exception
            Runcode = False
        End Try
        If Fab1 = True And Runcode = False Then Return False
        ADDEmptyLine(III, BB)

        '07写入彩色移动预设置列表 08 MemoryList
        Try
            Runcode = SSww列表CH(III, BB)
            '0455 CH EMInfList
        Catch ex As Exception
            Runcode = False
        End Try
        If Fab1 = True And Runcode = False Then Return False
        ADDEmptyLine(III, BB)
        '06列表E0
        Runcode = 回存WW07_区域()
        For A1 As Integer = 0 To E0num - 1
            TS = "07E0" & HEXss(CByte(A1 + 1)) & " "
            ' E0n sets the record size, so record A1 starts at 16 + A1*E0n.
            P = 16 + A1 * E0n
            SSww1(WW07, TS, P, P + E0n - 1, III, BB)
        Next
        If Fab1 = True And Runcode = False Then Return False
        '11写入背景音频 配置E1
        ADDEmptyLine(III, BB)
        '------------------------------------------------
        Runcode = 回存WW06_扫描()
        For A1 As Integer = 0 To E1num - 1
            TS = "06E1" & HEXss(CByte(A1 + 1)) & " "
            ' E1 records are 90 bytes, so the second starts at 106.
            P = 16 + A1 * 90
            SSww1(WW06, TS, P, P + 90 - 1, III, BB)
        Next
        If Fab1 = True And Runcode = False Then Return False
        ADDEmptyLine(III, BB)
        Try
            SSww1(WW0A, "0A0000 ", 16, 48, III, BB)
        Catch ex As Exception
            Z_Disp.DSTFF(TVDebug, Runcode, "WW0A 存档异常")
            Runcode = False
        End Try

        If Fab1 = True And Runcode = False Then Return False
        ADDEmptyLine(III, BB)
        ' The KL block is six 4-byte lines from 16 to 39; a failure here sets Runcode without
        ' ending the save, and the ML result then replaces Runcode.
        Try
            '----KL预设置列表
            SSww1(WWKL, "KL0001 ", 16, 19, III, BB)
            SSww1(WWKL, "KL0002 ", 20, 23, III, BB)
            SSww1(WWKL, "KL0003 ", 24, 27, III, BB)
            SSww1(WWKL, "KL0004 ", 28, 31, III, BB)
            SSww1(WWKL, "KL0005 ", 32, 35, III, BB)
            SSww1(WWKL, "KL0006 ", 36, 39, III, BB)
        Catch ex As Exception
            Runcode = False
            Z_Disp.DSTFF(TVDebug, Runcode, "一键通 KL 存档异常")
        End Try

        ADDEmptyLine(III, BB)
        Try
            Runcode = SSww列表ML(III, BB)
            '08ml-user define input list
        Catch ex As Exception
            Runcode = False
            If Fab1 Then Return False
        End Try

        DSTFS(TVDebug, Runcode, "数据整理ok ")
        Try
            Using swr As StreamWriter = New StreamWriter(Filename)
                For II As Integer = 1 To III
                    swr.WriteLine(WDAT(II))
                    swr.Flush()
                Next II
            End Using
        Catch ex As Exception
            If BB Then DSTFS(TVDebug, True, "Write error:" & ex.Message)
            Runcode = False
        End Try
        DSTFS(TVDebug, Runcode, "存档ok ")
        Return Runcode
    End Function

    ''' <summary>
    ''' Reserves the next WDAT slot as a blank separator; its log line still carries the timestamp.
    ''' </summary>
    Sub ADDEmptyLine(ByRef L As Integer, ByVal DISP As Boolean) '增加空行
        L += 1
        WDAT(L) = ""
        If DISP Then DSTFS(TVDebug, True, "")
    End Sub


    ''' <summary>
    ''' Packs each E7 entry into a 68-byte WW02 record from offset 144 and writes one line per
    ''' entry. E7P maps the list position to the entry's index in the name, key and type arrays, and
    ''' an error in any record is logged and ends the list with False.
    ''' </summary>
    Function SSww列表E7(ByRef zzz As Integer, ByVal DISP As Boolean) As Boolean
        Dim HEXX, BBB, HH As String, G1 As String
        Dim NNN, C1, C2 As Integer
        '02列表网络地址
        Try
            WW02(141) = E7coden
        Catch ex As Exception

        End Try

        ' All 30 slots, 144 to 2183, are first set to FF, so slots beyond E7num are saved as FF.
        For B1 As Integer = 0 To 29
            P = 16 + 128 + B1 * 68
            For A1 As Integer = 0 To 67
                WW02(P + A1) = &HFF
            Next
        Next
        '-------------------- 0200000004 E7MList-------------
        For B1 As Integer = 0 To E7num - 1
            BBB = "02E7" & HEXss(CByte(B1 + 1)) & " "
            Try
                NNN = E7P(B1)
                P = 16 + 128 + B1 * 68
                别名回存WW(WW02, P + 4, E7Namebuf(NNN))
                ' Layout: position at +0, key length in characters at +1, type at +2, position
                ' again at +3 when WorkSort is set, name from +4 and key bytes from +36.
                WW02(P + 0) = B1 + 1
                WW02(P + 1) = Len(E7密钥List(NNN))
                WW02(P + 2) = E7KTY(NNN)
                If WorkSort Then WW02(P + 3) = B1 + 1
                HEXX = E7密钥List(NNN)
                WW02(P + 1) = Len(HEXX)
                ' The key text is padded with F: an odd length gets one F, then FF is always
                ' added, then as many F as the length mod 8, so "12345" becomes "12345F" and then
                ' "12345FFF".
                If Len(HEXX) Mod 2 > 0 Then HEXX = HEXX & "F"
                HEXX = HEXX & "FF"
                C1 = Len(HEXX) Mod 8
                If C1 > 0 Then
                    For K1 As Integer = 1 To C1
                        HEXX = HEXX & "F"
                    Next K1
                End If
                ' Only whole 8-character groups are stored, four bytes per group.
                C1 = Len(HEXX) \ 8
                For K1 As Integer = 0 To C1 - 1
                    G1 = Mid(HEXX, 1 + K1 * 8, 8)
                    C2 = Len(G1) \ 2
                    For A1 As Integer = 0 To C2 - 1
                        HH = Mid(G1, 1 + A1 * 2, 2)
                        ' Within a group the first hex pair goes to the highest address, so
                        ' "12345FFF" puts 12 at +39, 34 at +38, 5F at +37 and FF at +36.
                        WW02(P + 36 + (K1 * 4 + 3) - A1) = Val("&H" & HH)
                    Next A1
                Next K1
            Catch ex As Exception
                DSTFS(TVDebug, True, BBB & " NG " & ex.Message)
                Return False
            End Try
            ' The line covers the whole 68-byte record, FF filler included.
            SSww1(WW02, BBB, P, P + 68 - 1, zzz, DISP)
        Next
        Return True
    End Function

    ''' <summary>
    ''' ML records are 516 bytes from offset 16, with position at +0, name length at +2 and name
    ''' from +4. Only the used part is written: 4 header bytes plus two per character, so a
    ''' 3-character name gives bytes P to P+9.
    ''' </summary>
    Function SSww列表ML(ByRef LLL As Integer, ByVal Disp As Boolean) As Boolean
        Dim BBB, XXX As String, A1, NNN As Integer
        For III As Integer = 0 To EMLnum - 1
            BBB = "ML00" & HEXss(CByte(III + 1)) & " "
            Try
                NNN = EMLP(III)
                P = 16 + III * (516)
                IntToD(WWML, P + 0, III + 1)
                XXX = EMLNamebuf(NNN)
                UpdataNameD(WWML, P + 4, XXX)
                A1 = Len(XXX)
                IntToD(WWML, P + 2, A1)
                SSww1(WWML, BBB, P, P + A1 * 2 + 3, LLL, Disp)
            Catch ex As Exception
                DSTFS(TVDebug, True, BBB & " NG " & ex.Message)
                Return False
            End Try
        Next
        Return True
    End Function
    ''' <summary>
    ''' E4 records are 40 bytes from WW04 offset 16: name at +0, ID at +32 to +35, type at +36,
    ''' position at +37 when WorkSort is set and at +38 always.
    ''' </summary>
    Function SSww列表E4(ByRef LLL As Integer, ByVal Disp As Boolean) As Boolean
        Dim BBB As String, III, NNN As Integer
        For III = 0 To E4num - 1
            BBB = "04E4" & HEXss(CByte(III + 1)) & " "
            Try
                NNN = E4P(III)
                P = 16 + III * 40
                别名回存WW(WW04, P, E4Namebuf(NNN))

                E4IDtoWW04(NNN, P + 32)

                WW04(P + 36) = E4TY(NNN)
                If WorkSort Then WW04(P + 37) = III + 1
                IntToD(WW04, P + 38, III + 1)
                SSww1(WW04, BBB, P, P + 40 - 1, LLL, Disp)
            Catch ex As Exception
                DSTFS(TVDebug, True, BBB & " NG " & ex.Message)
                Return False
            End Try
        Next
        Return True
    End Function


    ''' <summary>
    ''' Takes the decimal text of E4ID(Z), left-pads it to 8 digits, reads each digit pair as a hex
    ''' byte and stores the pairs last-first from P1. ID 1234 becomes "00001234" and bytes 34 12 00
    ''' 00. The value 16777215 is stored as FF FF FF 00, and only the first 8 digits are used when
    ''' the text is longer.
    ''' </summary>
    Sub E4IDtoWW04(ByVal Z As Integer, ByVal P1 As Integer)
        Dim HHex As String
        Dim T1, T2, T3, T4 As String, ZZ As Integer
        HHex = E4ID(Z).ToString

        If HHex <> "16777215" Then
            ZZ = Len(HHex)
            If ZZ < 8 Then
                ZZ = 8 - ZZ
                For AA As Integer = 1 To ZZ
                    HHex = "0" & HHex
                Next
            End If
            T4 = Mid(HHex, 1, 2)
            T3 = Mid(HHex, 3, 2)
            T2 = Mid(HHex, 5, 2)
            T1 = Mid(HHex, 7, 2)
        Else
            T4 = "00"
            T3 = "FF"
            T2 = "FF"
            T1 = "FF"
        End If


        WW04(P1) = Val("&H" & T1)
        WW04(P1 + 1) = Val("&H" & T2)
        WW04(P1 + 2) = Val("&H" & T3)
        WW04(P1 + 3) = Val("&H" & T4)

    End Sub
    ''' <summary>
    ''' Each record takes 列表字节数 bytes from 列表起始, holding the name at +0, MMn(NNN) entries in 2-byte
    ''' steps from +32, their count at +64, the position at +65 and, with WorkSort, at +71. P is
    ''' local here, so the shared P is unchanged. The line is read from WW04, the buffer DATwrite1
    ''' passes as D; with start 8016 the second record spans 8088 to 8159.
    ''' </summary>
    Function SSww列表E5(ByVal D() As Byte, ByVal Name() As String, ByVal 列表数 As Integer, ByVal 列表起始 As Integer, ByVal 列表字节数 As Integer, ByVal MM(,) As Integer, ByVal MMn() As Integer, ByRef LLL As Integer, ByVal disp As Boolean) As Boolean
        Dim TS As String, NNN As Integer, P As Integer
        For III As Integer = 0 To 列表数 - 1
            TS = "04E5" & HEXss(CByte(III + 1)) & " "
            Try
                NNN = E5P(III)
                P = 列表起始 + III * 列表字节数
                别名回存WW(D, P, Name(NNN))
                For KKK As Integer = 0 To MMn(NNN) - 1
                    IntToD(D, P + 32 + KKK * 2, MM(NNN, KKK))
                Next
                D(P + 64) = MMn(NNN)
                D(P + 65) = III + 1
                If WorkSort Then D(P + 71) = III + 1
                SSww1(WW04, TS, P, P + 列表字节数 - 1, LLL, disp)
            Catch ex As Exception
                DSTFS(TVDebug, True, TS & " NG " & ex.Message)
                Return False
            End Try
        Next
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds WW08 from the CH table and channel names, then writes record lines until CHDn +
    ''' CHAn active records have been written.
    ''' </summary>
    Function SSww列表CH(ByRef ZZZ As Integer, ByVal Disp As Boolean) As Boolean
        Dim NNN, QQ As Integer, TTTS As String
        WWclear(WW08, 256, 16, 72)
        Dim CCn, ZZZD As Integer
        For B1 As Integer = 0 To 255
            CCn = 16 + B1 * 72
            For A1 As Integer = 0 To 71
                WW08(CCn + A1) = CH(B1 + 1, A1)
                ' The name is rewritten after every byte copy, so where it overlaps the start of
                ' the record the name bytes replace the CH bytes.
                If CHname(B1 + 1) <> "" Then 别名回存WW(WW08, CCn + 0, CHname(B1 + 1))
            Next
        Next


        ZZZD = 0
        ' If NNN is 0 the counter, at least 1 when compared, never matches, so all 256 records are
        ' written.
        NNN = CHDn + CHAn
        For B1 As Integer = 0 To 255
            ' Record 256 gets the fixed label 08C100 because CByte(256) would overflow.
            TTTS = If(B1 = 255, "08C100 ", "08CH" & HEXss(CByte(B1 + 1)) & " ")
            Try
                CCn = 16 + B1 * 72
                QQ = Dint(WW08, CCn + 66) 'bit0等于1 On off
                SSww1(WW08, TTTS, CCn, CCn + 72 - 1, ZZZ, Disp)
                ' Records whose word at +66 reads FFFF are written but not counted; with NNN 3 and
                ' the first two at FFFF, records 1 to 5 are written.
                If QQ = &HFFFF Then Continue For
                ZZZD += 1
                If ZZZD = NNN Then Exit For
            Catch ex As Exception
                DSTFS(TVDebug, True, TTTS & " NG " & ex.Message)
                Return False
            End Try
        Next
        Return True
    End Function

#End Region

End Module
