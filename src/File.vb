''' <summary>
''' Loads a model's configuration data, from a text data file or from embedded resources, into byte
''' blocks and then into the list tables the forms use. Each text line holds a two-character block
''' code and a five-digit address before '=', followed by hex byte pairs. DataFile_load1 or
''' DATtoRRxx parse those lines from DAT into the RR blocks. RRtoWW1 or DataToWW then copy each RR
''' block into its WW block, and RR转列表数组 or WW转列表数组 build the lists from them. The two open routines
''' run these steps in order, stop at the first failure and leave the reason in Runng, while
''' Runcode, P, DAT and DATlong are shared module state that many steps read or overwrite.
''' </summary>
Module File
    ''' <summary>
    ''' Number of lines held in DAT. FileLoad and ResLoad set it to the count of real lines, and
    ''' NewLoad_ReNew resets it to 0 before a default generator refills DAT.
    ''' </summary>
    Public DATlong As Integer
    ''' <summary>
    ''' Line buffer of 3001 entries. FileLoad needs one spare entry for the Nothing that ends its
    ''' read, so at most 3000 file lines fit.
    ''' </summary>
    Public DAT(3000) As String
    Public WDAT(6000) As String
    Public linn(2000) As String
    ''' <summary>
    ''' Reads the embedded model table through the shared text box, whose Lines property does the
    ''' line splitting. Blank lines are skipped, so rows of D are numbered from 1 and row 0 is never
    ''' written, and column 0 of each row is added to MList. Example: a text whose second line is
    ''' blank puts its first and third lines in rows 1 and 2.
    ''' </summary>
    Public Function ModelListLoad(ByVal D(,) As String)
        Dim k As Integer = 0
        Dim Ss As String
        Dim N As Integer
        ' MList is cleared first, so a second call rebuilds the list instead of appending
        ' duplicates.
        MList.Clear()
        Dim TXB As TextBox = AFRes.ResText
        TXB.Text = ""
        TXB.Text = My.Resources.Zmodel
        N = TXB.Lines.Length    '先获取一共多少行
        For i As Integer = 0 To N - 1
            Ss = TXB.Lines(i)
            If (Ss = "") Then Continue For
            k = k + 1
            SDSD(D, k, Ss)
            MList.Add(D(k, 0))
        Next
        TXB = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Splits one comma-separated line into row J of D, field p into column p. A line with more
    ''' fields than D has columns throws at the first extra field; the catch keeps the fields
    ''' already written and drops the rest.
    ''' </summary>
    Public Sub SDSD(ByRef D(,) As String, J As Integer, SS As String)
        Dim DD() As String
        DD = SS.Split(CChar(","))
        Try
            For p As Integer = 0 To UBound(DD)
                D(J, p) = DD(p)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the embedded default data for the current ModelName into D through the shared text
    ''' box, J choosing the band resource, and returns the line count in N. A model or J with no
    ''' matching resource leaves the box empty, so N comes back 0, which DataFile_load1 treats as
    ''' failure. More lines than D holds throw and give False.
    ''' </summary>
    Public Function ResLoad(ByVal J As Integer, D() As String, ByRef N As Integer) As Boolean
        Try
            Dim TXB As TextBox = AFRes.ResText
            TXB.Text = ""
            Select Case ModelName
                Case "SH-D580A"
                    If J = 0 Then
                        TXB.Text = My.Resources.SHD580A_174 ' 读取文件
                    End If
                    If J = 1 Then
                        TXB.Text = My.Resources.SHD580A
                    End If
                Case "DM-1905L"
                    Select Case J
                        Case 0
                            TXB.Text = My.Resources.DM_1905L_174
                        Case 1
                            TXB.Text = My.Resources.DM_1905L
                        Case 2
                            TXB.Text = My.Resources.DM_1905L_520
                    End Select
            End Select
            N = TXB.Lines.Length
            For i As Integer = 0 To N - 1
                D(i) = TXB.Lines(i)
            Next
            TXB = Nothing
        Catch
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads the file at PH into D, one line per entry, and leaves the number of lines in N. The
    ''' loop stores the Nothing that ReadLine returns at end of file before it stops, so N is one
    ''' too high and is decremented. Example: a three-line file fills D(0) to D(2), stores Nothing
    ''' in D(3), leaves the loop with N = 4 and returns N = 3.
    ''' </summary>
    Public Function FileLoad(ByVal PH As String, D() As String, ByRef N As Integer) As Boolean
        Try
            Using Sr As IO.StreamReader = New IO.StreamReader(PH)
                N = 0
                Do
                    D(N) = Sr.ReadLine
                    N = N + 1
                Loop Until D(N - 1) Is Nothing
                N = N - 1
            End Using
            ' Runcode is shared module state: this sets it as well as returning it. A missing
            ' file, or a file longer than D, lands in the catch.
            Runcode = True
        Catch
            Runcode = False
        End Try
        Return Runcode
    End Function
    ''' <summary>
    ''' Only prepares the shared dialog AF.OFD. It clears the file name, points the dialog at PH or
    ''' else at the startup folder, and preselects the second filter, *.dat. The dialog is not shown
    ''' here; False means setting a property threw.
    ''' </summary>
    Public Function OpenFileDialogOPEN(PH As String) As Boolean
        Dim OP As OpenFileDialog = AF.OFD
        Try
            OP.FileName = ""
            OP.InitialDirectory = Application.StartupPath
            OP.Filter = "All File(*.*)|*.*|(*.dat)|*.dat"
            OP.FilterIndex = 2
            If PH <> "" Then
                OP.InitialDirectory = PH
            End If
            OP.Title = "Open"
        Catch ex As Exception
            Return False
        End Try
        OP = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Opens a data file into DAT and runs the whole load chain: model check, band check with
    ''' optional switching, RR parse, RR to WW copy, list building, then version and date. Each
    ''' failure sets Runng and jumps to label 100, which logs when Disp is set, shows the message
    ''' and returns False. Only a complete run returns True.
    ''' </summary>
    Public Function OpenToolStripButtonClick1(ByVal FileNameOpen As String, BLDIR As Boolean, ByVal Disp As Boolean) As Boolean
        ' With BLDIR set, a missing file is regenerated from the model defaults by NewLoad_ReNew,
        ' with up to three attempts. If the file still does not exist, the open fails.
        If BLDIR Then
            Dim B As Boolean = False
            For i As Integer = 1 To 3
                If Dir(FileNameOpen) = Nothing Then
                    B = False
                    NewLoad_ReNew(FileNameOpen)
                    If Dir(FileNameOpen) <> Nothing Then B = True
                Else
                    B = True
                End If
                If B Then Exit For
            Next
            If B = False Then
                Runng = LangStr(532)
                GoTo 100
            End If
        End If
        Try
            Runcode = FileLoad(FileNameOpen, DAT, DATlong)
        Catch ex As Exception
            Runcode = False
        End Try
        If Runcode = False Then
            Runng = LangStr(532)
            Return False
        End If

        '文件装入正常
        Dim R1 As String
        ' The first line must contain ModelName, compared without regard to case, or the file is
        ' rejected.
        R1 = Trim(DAT(0))    '第一行
        R1 = UCase(R1)
        If InStr(R1, UCase(ModelName)) = 0 Then
            Runng = LangStr(542)
            GoTo 100
        End If
        Dim Br As Integer
        Dim B2 As Boolean = False
        ' Looks for the block 01, address 48 line. Positions 26-27 of the trimmed line are data
        ' characters 13-14 after the '='. With hex pairs separated by single spaces, that is the
        ' fifth pair, address 48 + 4 = 52, the same band byte OpenToolStripButtonClick0 reads. A
        ' value of 4 counts as band 2. Without such a line Br stays 0, so only BandIndex 0 passes.
        For i = 1 To DATlong - 1
            R1 = Trim(DAT(i)) '读出一行
            Dim SW As String = Mid(R1, 1, 13)
            If SW = "010002 00048=" Then
                SW = Mid(R1, 26, 2)
                Br = Val(SW)
                If Br = 4 Then Br = 2
                If Br = BandIndex Then B2 = True
                Exit For
            End If
        Next
        If B2 = False Then
            ' With automatic switching off, a band mismatch aborts the open. With it on, the
            ' file's band becomes BandIndex, and the frequency limits, band label and band combo
            ' follow it; the window title follows only when its own option is checked. Forminit is
            ' held True across the switch.
            If AFsetting.CK自动切换频段.Checked = False Then
                Runng = LangStr(543)
                GoTo 100
            Else
                Try
                    Dim B As Integer = Br
                    BandIndex = B
                    Forminit = True
                    BandSwitch(B)
                    F起始频率 = BandStart(B)
                    F终止频率 = BandStop(B)
                    Freqrange(F终止频率, F起始频率)
                    AF1.LLB频率范围.Text = Bandss(B)
                    AF1.CB频率范围.SelectedIndex = B
                    If AFsetting.CK标题增加频段.Checked = True Then
                        AF.Text = ModelName & " " & Bandss(B)
                    End If
                    Forminit = False
                Catch
                    Runng = LangStr(532) & " (Band)"
                    GoTo 100
                End Try
            End If
        End If
        Try
            ' The RR blocks are cleared before DATtoRRxx because that parse writes only the
            ' addresses the file names.
            RRclear(False)      '清除原数据BUFF 
            Runcode = DATtoRRxx()
        Catch
            Runcode = False
        End Try
        If Runcode = False Then
            Runng = LangStr(511)
            GoTo 100
        End If
        Try
            ' WW blocks are reset before RRtoWW1 copies into them. The lists are built only after
            ' the copy, since RR转列表数组 reads WW01(96) to choose the layout.
            Form初始化.WW数组初始化0()     '原数组清除
            Runcode = RRtoWW1()
        Catch
            Runcode = False
        End Try
        If Runcode = False Then
            Runng = LangStr(532) & " (RRtoWW1 error)"
            GoTo 100
        End If
        Try
            Runcode = RR转列表数组(0)    '处理好列表相关的数组
        Catch
            Runcode = False
        End Try
        If Runcode = False Then
            Runng = LangStr(511) & " (RR to array error)"
            GoTo 100
        End If
        Try
            ' Version and date are read from WW01 after the copy, and an empty result takes the
            ' model default. Here Runcode turns False only on an exception, so a clean pass keeps
            ' the True left by the previous step.
            KeyCodeindexfind()
            MCUversionR = DDtoUniName(WW01, 192, 18)
            If MCUversionR = "" Then MCUversionR = MCUversionDF
            MCUDate = Data_Chr(WW01, 208, 223)
            If MCUDate = "" Then MCUDate = MCUDateDF
            ALL_LoadformOP()   '所有下拉列表装入及其他初始化
        Catch ex As Exception
            Runcode = False
        End Try
        If Runcode = False Then
            Runng = LangStr(511) & " (OBJ error)"
            GoTo 100
        End If
        Return True
100:
        ' Shared failure exit; Runng already holds the reason set before the jump.
        If (Disp) Then DSTFF(TVDebug, Runcode, Runng & " : " & FileNameOpen, 0)
        FormMsgBox1((LangStr(500)), 213, Runng)
        Return False
    End Function
    ''' <summary>
    ''' Parses DAT lines into the RR blocks. The block is the first two characters and the address
    ''' is the five characters just before '='. Example: '010002 00048=...' gives block 01 and P =
    ''' 48. Lines without '=' or with address 0 are skipped. Blocks 01 to 08, ML, 0A and KL must
    ''' each appear at least once; FF and 20 lines are parsed but not required.
    ''' </summary>
    Public Function DATtoRRxx() As Boolean '数据装入原始数组
        Dim P As Integer
        Dim R1 As String
        Dim R2 As String
        Dim R3 As String
        Dim RR(13) As Integer
        For i As Integer = 1 To 13
            RR(i) = 0
        Next
        For x = 0 To DATlong - 1
            If DAT(x) = Nothing Then Continue For
            R1 = Trim(DAT(x)) '读出一行
            Dim L As Integer
            Dim P1 As Integer
            L = InStr(1, R1, "=")
            If L = 0 Then Continue For
            P1 = L + 1
            ' Takes everything after '='; the length asked for runs one past the end, which Mid
            ' allows.
            R2 = Mid(R1, P1, Len(R1) - L + 1)
            Try
                ' Val gives 0 for a non-numeric address, and the check below skips such a line.
                P = CInt(Val(Mid(R1, L - 5, 5)))          'P为原数组位置    
            Catch ex As Exception
            End Try
            If P = 0 Then Continue For
            R3 = UCase(Mid(R1, 1, 2))
            Select Case R3
                Case "01"
                    Runcode = TrsData(R2, RR01, P)
                    RR(1) += 1
                Case "02"
                    Runcode = TrsData(R2, RR02, P)
                    RR(2) += 1
                Case "03"
                    Runcode = TrsData(R2, RR03, P)
                    RR(3) += 1
                Case "04"
                    Runcode = TrsData(R2, RR04, P)
                    RR(4) += 1
                Case "05"
                    Runcode = TrsData(R2, RR05, P)
                    RR(5) += 1
                Case "06"
                    Runcode = TrsData(R2, RR06, P)
                    RR(6) += 1
                Case "07"
                    Runcode = TrsData(R2, RR07, P)
                    RR(7) += 1
                Case "08"
                    Runcode = TrsData(R2, RR08, P)
                    RR(8) += 1
                ' ML lines go through TrsData00, which also zeroes the block after the last byte
                ' written.
                Case "ML"
                    Runcode = TrsData00(R2, RRML, P)
                    RR(9) += 1
                Case "0A"
                    Runcode = TrsData(R2, RR0A, P)
                    RR(10) += 1
                Case "KL"
                    Runcode = TrsData(R2, RRKL, P)
                    RR(11) += 1
                Case "FF"
                    Runcode = TrsData(R2, RRFF, P)
                    RR(12) += 1
                Case "20"
                    Runcode = TrsData(R2, RR32, P)
                    RR(13) += 1
                ' Unknown codes are counted in slot 13 along with the 20 lines, and the final
                ' check never examines that slot.
                Case Else
                    RR(13) += 1
            End Select
            '读取一行结束
            If Runcode = False Then
                DSTFF(TVDebug, Runcode, "读档失败:" & R3 & ",行数=" & x + 1, 0)
                Return False
            End If
        Next
        ' Only the first missing block is logged before the result turns False.
        For i = 1 To 11
            If RR(i) = 0 Then
                Select Case i
                    Case 1
                        DSTFS(TVDebug, Runcode, "缺少数据 RR01", 0)
                    Case 2
                        DSTFS(TVDebug, Runcode, "缺少数据 RR02", 0)
                    Case 3
                        DSTFS(TVDebug, Runcode, "缺少数据 RR03", 0)
                    Case 4
                        DSTFS(TVDebug, Runcode, "缺少数据 RR04", 0)
                    Case 5
                        DSTFS(TVDebug, Runcode, "缺少数据 RR05", 0)
                    Case 6
                        DSTFS(TVDebug, Runcode, "缺少数据 RR06", 0)
                    Case 7
                        DSTFS(TVDebug, Runcode, "缺少数据 RR07", 0)
                    Case 8
                        DSTFS(TVDebug, Runcode, "缺少数据 RR08", 0)
                    Case 9
                        DSTFS(TVDebug, Runcode, "缺少数据 RRML", 0)
                    Case 10
                        DSTFS(TVDebug, Runcode, "缺少数据 RR0A", 0)
                    Case 11
                        DSTFS(TVDebug, Runcode, "缺少数据 RRFF", 0)
                    Case 12
                        DSTFS(TVDebug, Runcode, "缺少数据 RRKL", 0)
                    Case 13
                        DSTFS(TVDebug, Runcode, "缺少数据 RRML", 0)
                End Select
                Runcode = False
                Exit For
            End If
        Next
        Return Runcode
    End Function

    ''' <summary>
    ''' Rebuilds the default data file for the current model. The generator chosen by ModelType, and
    ''' for type 10 by BandIndex, fills DAT and DATlong, and the lines are written to FileNameOpen.
    ''' DATlong is reset first, so a type without a generator writes nothing.
    ''' </summary>
    Private Function NewLoad_ReNew(ByVal FileNameOpen As String) As Boolean
        DATlong = 0
        Try
            Select Case ModelType
                Case 1
                    DFFile_TS605D()
                Case 2
                    DFFile_MD440()
                Case 3
                    DFFile_DM910()
                Case 6
                    DFFile_RB68D()
                Case 9
                    DFFile_P4()
                Case 10
                    Select Case BandIndex
                        Case 0
                            DFFile_136174()
                        Case 1
                            DFFile_UHF()
                        Case 2
                            DFFile_450520()
                    End Select
                Case 11
                    DFFile_D8800()
                Case 12
                    DFFile_HKT3107D()
                Case 15
                    DFFile_MD441()
            End Select
            If DATlong > 0 Then
                Runcode = FileSave11(FileNameOpen, DAT, DATlong, True)
            End If
        Catch
            Runcode = False
        End Try
        Return Runcode
    End Function
    ''' <summary>
    ''' Loads a data file, or the embedded defaults when FileNameOpen is empty, through
    ''' DataFile_load1. It then checks the model name and band, copies RR to WW and builds the
    ''' lists. Later failures reach label 556, which reports LangStr(532) plus the failing step. The
    ''' name and band checks show their own message and return 0, read as False.
    ''' </summary>
    Public Function OpenToolStripButtonClick0(ByVal FileNameOpen As String, ByVal Disp As Boolean) As Boolean
        AFXX = AF.Location.X
        AFYY = AF.Location.Y
        Dim Ttype As String = ""
        Try
            Runcode = DataFile_load1(FileNameOpen)    '读如数据区
        Catch
            Runcode = False
        End Try
        If Runcode = False Then     '读取失败
            Runng = LangStr(532)    'Open Fail  
            GoTo 556
        End If
        Try
            ' Settings are saved only for a real file, and a failure to save does not stop the
            ' load.
            If FileNameOpen <> "" Then SettingINI_save()
        Catch
        End Try

        Dim sbool As Boolean = False
        Dim sid As String
        Dim sname As String
        Dim Sbandindex As Byte
        ' The model name at RR01 160 (16 bytes) and the serial at 224 (16 bytes) are checked
        ' against CPSname. The stored name becomes CPSname in two cases: it is empty and the
        ' file's MODEL line matches, or embedded defaults carry another MODEL name. For defaults
        ' the field at 16 is also cleared. Any remaining mismatch, ignoring case, stops the load.
        If WorkFilenameCheck Then
            sid = DDtoUniName(RR01, 224, 16)
            sname = DDtoUniName(RR01, 160, 16)
            If sname = "" And DATname = CPSname Then sbool = True
            If FileNameOpen = "" And DATname <> CPSname Then sbool = True
            If sbool Then
                If FileNameOpen = "" Then 别名回存WW(RR01, 16, "")
                别名回存WW(RR01, 160, CPSname)
                sname = CPSname
            End If
            If UCase(sname) <> UCase(CPSname) Then
                Runng = LangStr(549) & vbCr
                ' Name and serial are added only in debug mode. For languages other than 0, an
                ' empty stored name is shown as the file's MODEL name.
                If TVDebug Then
                    Select Case LangCode
                        Case 0
                            Runng &= "机型名称=" & sname & vbCr
                            Runng &= "序号=" & sid
                        Case Else
                            If sname = "" Then sname = DATname
                            Runng &= "Model Name=" & sname & vbCr
                            Runng &= "Serial Number=" & sid
                    End Select
                End If
                FormMsgBox1((LangStr(500)), 601, Runng)
                Return 0
            End If
        End If
        ' The band is byte 52 of block 01; band 2 is stored as 4 (W1SubTypeN) or 2. Without
        ' automatic switching, a mismatch with BandIndex stops the load.
        Sbandindex = RR01(52)
        If Sbandindex = 4 Then Sbandindex = 2
        If WorkAutoSWBand = False Then
            If Sbandindex <> BandIndex Then
                DSTFF(TVDebug, True, "频段不符", 0)
                FormMsgBox1((LangStr(500)), 600, LangStr(543))
                Return 0
            End If
        End If

        Try
            Form初始化.WW数组初始化0()     '原数组清除
            Runcode = RRtoWW1()
        Catch
            Runcode = False
        End Try
        If Runcode = False Then     '读取失败
            Ttype = " RRtoWW1 error"
            Runng = LangStr(532)    'update fail  
        Else
            Try
                Runcode = RR转列表数组(0)    '处理好列表相关的数组
            Catch
                Runcode = False
            End Try
            If Runcode = False Then
                Ttype = " RR转列表数组 error"
            Else
                Try
                    ' An empty file name means the embedded defaults were loaded, so AF1DF sets
                    ' startup values. For a real file, the version and dates are read from the
                    ' data, with the model defaults passed in.
                    If FileNameOpen = "" Then
                        '开机默认设置
                        AF1DF()
                    Else
                        Dim SR As Object
                        SR = DDtoUniNameDF(WW01, 192, 7, MCUversionDF)
                        MCUversion = SR
                        SR = DateCheck(208, 10, MCUDateDF)
                        MCUDate = SR
                        MCUdateR = SR
                        SR = DateCheck(106, 10, ProgDateDF)
                        ProgDate = SR
                    End If
                    KeyCodeindexfind()
                    ALL_LoadformOP()   '所有下拉列表刷新
                    Runcode = True
                Catch ex As Exception
                    Runcode = False
                End Try
                If Runcode = False Then
                    Ttype = " ALL_LoadformOP error"
                Else
                    Return Runcode
                End If
            End If
        End If
556:
        ' Runng is overwritten here, so the message box always shows the generic open failure,
        ' while the log also gets the step name from Ttype.
        Runng = LangStr(532)    'update fail  
        If (Disp) Then DSTFF(TVDebug, Runcode, Runng & Ttype & " : " & FileNameOpen, 0)

        FormMsgBox(LangStr(500), 213, Runng)
        Return Runcode
    End Function
    ''' <summary>
    ''' Loads a file into the RR blocks and copies each into its WW block over the same ranges
    ''' RRtoWW1 uses. It then builds the lists from WW with WW转列表数组 instead of RR转列表数组, and makes no
    ''' model, band or name check.
    ''' </summary>
    Public Function File参数档载入(ph As String) As Boolean
        Runcode = DataFile_load1(ph)    '读如数据区
        If Runcode = False Then Return False
        Dim JW As Integer = 16
        Try
            FFtoWW(RR01, WW01, JW, 271)
            FFtoWW(RR02, WW02, JW, 2183)
            FFtoWW(RR03, WW03, JW, 47)
            FFtoWW(RR04, WW04, JW, 10319)
            FFtoWW(RR05, WW05, JW, 787)
            FFtoWW(RR06, WW06, JW, 2895)
            FFtoWW(RR07, WW07, JW, RRmax07 - 4)
            FFtoWW(RR08, WW08, JW, 18447)
            FFtoWW(RRFF, WWFF, JW, 615)
            FFtoWW(RR32, WW32, JW, 47)
            FFtoWW(RR0A, WW0A, JW, 49)
            FFtoWW(RRKL, WWKL, JW, 39)
            FFtoWW(RRML, WWML, JW, 16527)
        Catch ex As Exception
            DSTFF(TVDebug, True, "RR to WW 移转失败!", 0)
            Return False
        End Try
        Return WW转列表数组()
    End Function
    ''' <summary>
    ''' Fills DAT from the file, or from the embedded resource for BandIndex when Filename is empty,
    ''' then parses the lines into the RR blocks. Unlike DATtoRRxx, it strips a ';' remark, records
    ''' the MODEL= value in DATname and saves the settings on success.
    ''' </summary>
    Public Function DataFile_load1(Filename As String) As Boolean
        '装入档案 处理
        If Filename = "" Then
            Runcode = ResLoad(BandIndex, DAT, DATlong)
        Else
            Runcode = FileLoad(Filename, DAT, DATlong)
        End If
        If Runcode = False Then Return False
        ' An empty file or resource counts as failure before the RR blocks are touched.
        If DATlong = 0 Then Return False
        ' Bytes the file does not supply are FF, not left from an earlier load.
        Form初始化.RR数组初始化()
        Runcode = True
        Dim Dfq As Object
        Dim PP As Integer
        Dim RR1, R1 As String
        Dim R3 As String
        Dim DFM = 0
        Dim RR(13) As Integer
        '装入档案处理 开始
        For PK = 1 To 13
            RR(PK) = 0
        Next
        For ZZ = 0 To DATlong - 1
            If DAT(ZZ) = Nothing Then Continue For
            R1 = Trim(DAT(ZZ)) '读出一行
            Dim L As Integer
            Dim P1 As Integer
            L = InStr(1, R1, "=")
            If L = 0 Then Continue For
            P1 = L + 1
            RR1 = Mid(R1, P1, Len(R1) - L + 1)
            Try
                Dim B2 As Integer
                ' Text after ';' is a remark: '01 00016=41 42;x' keeps only '41 42'.
                B2 = InStr(RR1, ";")
                If (B2 > 0) Then
                    RR1 = Mid(RR1, 1, B2 - 1)
                End If
                ' The MODEL value is cut from the raw line again, so it keeps any ';' text; it is
                ' trimmed, stored in DATname and never parsed as bytes.
                If UCase(Trim(Mid(R1, 1, L - 1))) = "MODEL" Then
                    RR1 = Mid(R1, L + 1, Len(R1) - L + 1)
                    DATname = Trim(RR1)
                    Continue For
                End If
            Catch
            End Try
            Try
                PP = CInt(Val(Mid(R1, L - 5, 5)))          'PP为原数组位置    
            Catch
            End Try
            If PP = 0 Then Continue For
            R3 = UCase(Mid(R1, 1, 2))
            Select Case R3
                Case "01"
                    Runcode = TrsData(RR1, RR01, PP)
                    RR(1) += 1
                    If PP = 48 Then
                        Dfq = Mid(RR1, 13, 2)
                        DFM = Val(Dfq)
                    End If
                Case "02"
                    Runcode = TrsData(RR1, RR02, PP)
                    RR(2) += 1
                Case "03"
                    Runcode = TrsData(RR1, RR03, PP)
                    RR(3) += 1
                Case "04"
                    Runcode = TrsData(RR1, RR04, PP)
                    RR(4) += 1
                Case "05"
                    Runcode = TrsData(RR1, RR05, PP)
                    RR(5) += 1
                Case "06"
                    Runcode = TrsData(RR1, RR06, PP)
                    RR(6) += 1
                Case "07"
                    Runcode = TrsData(RR1, RR07, PP)
                    RR(7) += 1
                Case "08"
                    Runcode = TrsData(RR1, RR08, PP)
                    RR(8) += 1
                Case "ML"
                    Runcode = TrsData00(RR1, RRML, PP)
                    RR(9) += 1
                Case "0A"
                    Runcode = TrsData(RR1, RR0A, PP)
                    RR(10) += 1
                Case "KL"
                    Runcode = TrsData(RR1, RRKL, PP)
                    RR(11) += 1
                Case "FF"
                    Runcode = TrsData(RR1, RRFF, PP)
                    RR(12) += 1
                Case "20"
                    Runcode = TrsData(RR1, RR32, PP)
                    RR(13) += 1
                Case Else
                    RR(13) += 1
            End Select
            '读取一行结束
            If Runcode = False Then
                DSTFF(TVDebug, Runcode, "读档失败:" & R3 & ",行数=" & ZZ + 1, 0)
                Return False
            End If
        Next
        For PK = 1 To 11
            If RR(PK) = 0 Then
                Select Case PK
                    Case 1
                        DSTFS(TVDebug, Runcode, "缺少数据 RR01", 0)
                    Case 2
                        DSTFS(TVDebug, Runcode, "缺少数据 RR02", 0)
                    Case 3
                        DSTFS(TVDebug, Runcode, "缺少数据 RR03", 0)
                    Case 4
                        DSTFS(TVDebug, Runcode, "缺少数据 RR04", 0)
                    Case 5
                        DSTFS(TVDebug, Runcode, "缺少数据 RR05", 0)
                    Case 6
                        DSTFS(TVDebug, Runcode, "缺少数据 RR06", 0)
                    Case 7
                        DSTFS(TVDebug, Runcode, "缺少数据 RR07", 0)
                    Case 8
                        DSTFS(TVDebug, Runcode, "缺少数据 RR08", 0)
                    Case 9
                        DSTFS(TVDebug, Runcode, "缺少数据 RRML", 0)
                    Case 10
                        DSTFS(TVDebug, Runcode, "缺少数据 RR0A", 0)
                    Case 11
                        DSTFS(TVDebug, Runcode, "缺少数据 RRFF", 0)
                    Case 12
                        DSTFS(TVDebug, Runcode, "缺少数据 RRKL", 0)
                    Case 13
                        DSTFS(TVDebug, Runcode, "缺少数据 RRML", 0)
                    Case Else
                End Select
                Runcode = False
                Exit For
            End If
        Next '数据检查

        ' Settings are saved only when every required block was found and parsed; a save error is
        ' ignored.
        If (Runcode) Then
            Try
                SettingINI_save()
            Catch
            End Try
        End If
        Return Runcode
    End Function
    ''' <summary>
    ''' Writes the hex pairs of s into D from index Addr onward, after removing every space.
    ''' Example: '41 42 43' with Addr 16 becomes '414243' and sets D(16), D(17) and D(18). An odd
    ''' last character is dropped by the integer division. A write past the end of D returns False,
    ''' and the bytes already written stay. D is an array reference, so the writes reach the
    ''' caller's block.
    ''' </summary>
    Public Function TrsData(ByVal s As String, ByVal D() As Byte, ByVal Addr As Integer) As Boolean
        Dim Ds As String
        Dim Q As Object
        Ds = Replace(s, " ", "")    '去掉空格
        Dim len1 As Integer = Len(Ds) \ 2
        Dim N1 As String
        Dim Q1 As Byte
        Dim P1 As Integer
        Dim MP As Integer = UBound(D)
        For i = 0 To len1 - 1
            P = i * 2 + 1
            N1 = Mid(Ds, P, 2)
            Try
                Q1 = CByte(Val("&H" & N1))
            Catch
                Q = "参数不是16进制" & N1
                DSTFF(TVDebug, False, "数据格式错误 " & s, 0)
                DSTFF(TVDebug, False, "数据格式错误 [" & P & "] " & N1, 0)
                Return False
            End Try
            P1 = Addr + i
            If P1 > MP Then
                DSTFF(TVDebug, False, "数据数量超出数组大小" & s, 0)
                Return False
            Else
                Try
                    D(P1) = Q1
                Catch
                End Try
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Same conversion as TrsData, then zeroes D from just after the last byte written through
    ''' index 514. Example: four bytes at Addr 16 fill 16-19 and clear 20-514. With no byte pairs,
    ''' PJ stays 0 and the zeroing starts at index 1.
    ''' </summary>
    Public Function TrsData00(ByVal s As String, ByVal D() As Byte, ByVal Addr As Integer) As Boolean '补零
        Dim Ds As String
        Dim Q As Object
        Ds = Replace(s, " ", "")    '去掉空格
        Dim len1 As Integer = Len(Ds) \ 2
        Dim N1 As String
        Dim Q1 As Byte
        Dim PJ As Integer
        Dim MP As Integer = UBound(D)
        For i = 0 To len1 - 1
            P = i * 2 + 1
            N1 = Mid(Ds, P, 2)
            Try
                Q1 = CByte(Val("&H" & N1))
            Catch
                Q = "参数不是16进制" & N1
                DSTFF(TVDebug, False, "数据格式错误 " & s, 0)
                DSTFF(TVDebug, False, "数据格式错误 [" & P & "] " & N1, 0)
                Return False
            End Try
            PJ = Addr + i
            If PJ > MP Then
                DSTFF(TVDebug, False, "数据数量超出数组大小" & s, 0)
                Return False
            Else
                Try
                    D(PJ) = Q1
                Catch
                End Try
            End If
        Next
        For i As Integer = PJ + 1 To 514
            D(i) = 0
        Next
        Return True
    End Function
    ''' <summary>
    ''' Copies each RR block into its WW block at the same indices, from 16 through a fixed last
    ''' index per block; block 07's end follows RRmax07. An index error stops the copy, logs it and
    ''' returns False, and blocks copied before it stay copied.
    ''' </summary>
    Public Function RRtoWW1() As Boolean
        Dim JW As Integer = 16
        Try
            FFtoWW(RR01, WW01, JW, 271)
            FFtoWW(RR02, WW02, JW, 2183)
            FFtoWW(RR03, WW03, JW, 47)
            FFtoWW(RR04, WW04, JW, 10319)
            FFtoWW(RR05, WW05, JW, 787)
            FFtoWW(RR06, WW06, JW, 2895)
            FFtoWW(RR07, WW07, JW, RRmax07 - 4)
            FFtoWW(RR08, WW08, JW, 18447)
            FFtoWW(RRFF, WWFF, JW, 615)
            FFtoWW(RR32, WW32, JW, 47)
            FFtoWW(RR0A, WW0A, JW, 49)
            FFtoWW(RRKL, WWKL, JW, 39)
            FFtoWW(RRML, WWML, JW, 16527)
        Catch ex As Exception
            DSTFF(TVDebug, True, "RR to WW 移转失败!", 0)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Copies D(P1..P2) into W at the same indices, both ends included, so both arrays must reach
    ''' P2.
    ''' </summary>
    Public Sub FFtoWW(D() As Byte, W() As Byte, P1 As Integer, P2 As Integer) '数据从原始数组到WW
        For x = P1 To P2
            W(x) = D(x)
        Next
    End Sub
    ''' <summary>
    ''' Chooses the layout from WW01(96): 86 selects the first path, 84 the second, and any other
    ''' byte falls back to the first. Both paths call the E0, E1, E4, E5, E7, EM, ML and CH builders
    ''' over the RR blocks in that order, stopping at the first one that returns False. JJ shifts
    ''' every start address, and only JJ = 0 first copies RR01 16-270 into WW01.
    ''' </summary>
    Public Function RR转列表数组(JJ As Integer) As Boolean
        Dim DFQ As Integer = 0
        Dim Ch1 As Byte
        Ch1 = WW01(96)
        If Ch1 = 86 Then DFQ = 0 '数据模式
        If Ch1 = 84 Then DFQ = 1
        DSTFF(TVDebug, True, "数据模式=" & DFQ, 0)
        Select Case DFQ '数据类型判断
            Case 0 '0=V:基本模式
                If JJ = 0 Then FFtoWW(RR01, WW01, 16 + JJ, 270)
                Try
                    Runcode = ROLDtoE0(RR07, 16 + JJ, 30, 1)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then GoTo 100
                Try
                    Runcode = RoldtoE1(RR06, 16 + JJ, 54, 1)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then GoTo 100
                Try
                    Runcode = DtoE4(RR04, 16 + JJ, 37, 1, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then GoTo 100
                Try
                    Runcode = DtoE5(RR04, 8016 + JJ, 71, 1, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then GoTo 100
                Try
                    Runcode = DtoE7(RR02, 144 + JJ, 3, 1, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then GoTo 100
                Try
                    Runcode = DtoEM(RR05, 16 + JJ, 47, 1, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then GoTo 100
                Try
                    Runcode = DtoML(RRML, 16 + JJ, 0, 2, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then GoTo 100
                Try
                    Runcode = DtoCH(RR08, 16 + JJ, 70, 2, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then Return False
            ' This path differs in the column and mode arguments, such as 32 instead of 30 for E0
            ' and 38 instead of 37 for E4. It also uses DtoE0 and DtoE1 in place of ROLDtoE0 and
            ' RoldtoE1.
            Case 1 '1=T:增强模式
                If JJ = 0 Then FFtoWW(RR01, WW01, 16 + JJ, 270) '增强读取
                DtoE0(RR07, 16 + JJ, 32, 2)
                If Runcode = False Then Return False
                Runcode = DtoE1(RR06, 16 + JJ, 54, 2)
                If Runcode = False Then Return False
                Runcode = DtoE4(RR04, 16 + JJ, 38, 2, TVDebug)
                If Runcode = False Then Return False
                Try
                    Runcode = DtoE5(RR04, 8016 + JJ, 65, 1, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then Return False
                Try
                    Runcode = DtoE7(RR02, 144 + JJ, 0, 1, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then Return False
                Try
                    Runcode = DtoEM(RR05, 16 + JJ, 45, 1, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then Return False
                Try
                    Runcode = DtoML(RRML, 16 + JJ, 0, 2, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then Return False
                Try
                    Runcode = DtoCH(RR08, 16 + JJ, 70, 2, TVDebug)
                Catch
                    Runcode = False
                End Try
                If Runcode = False Then Return False
        End Select
        Return True
100:

        Return False
    End Function
    ''' <summary>
    ''' Copies R(RP1..RP2) into W shifted by JW. A start of 15 forces a shift of 1 and a start of 16
    ''' forces none, so either way the first byte lands in W(16); any other start keeps the caller's
    ''' JW. Example: RP1 = 15 and RP2 = 270 fill W(16..271).
    ''' </summary>
    Public Sub FiletoWW(R() As Byte, W() As Byte, JW As Integer, RP1 As Integer, RP2 As Integer) '数据从原始数组挪到WW位置
        If RP1 = 15 Then JW = 1
        If RP1 = 16 Then JW = 0
        For x = RP1 To RP2
            W(x + JW) = R(x)
        Next
    End Sub

    ''' <summary>
    ''' Builds every list from the WW blocks in a fixed order and stops at the first failure. Groups
    ''' come before channels because DataToCH1 maps each channel's group through E5P and E5num.
    ''' E7num, EMnum and EMLnum are zeroed before their builders, so the branch that handles a count
    ''' of 1 does not run here.
    ''' </summary>
    Public Function WW转列表数组() As Boolean
        Try
            Runcode = DataTo成员数组E0() 'SCAN区域
        Catch
            Runcode = False
        End Try
        If Runcode = False Then
            DSTFF(TVDebug, True, "移转失败:区域", 0)
            Return False
        End If
        Try
            Runcode = DataTo成员数组E1() 'SCAN扫描表
        Catch
            Runcode = False
        End Try
        If Runcode = False Then
            DSTFF(TVDebug, True, "移转失败:SCAN", 0)
            Return False
        End If
        Try
            Runcode = DataTo成员数组E4() '联系人列表
        Catch
            Runcode = False
        End Try
        If Runcode = False Then
            DSTFF(TVDebug, True, "移转失败:联系人 " & Runng, 0)
            Return False
        End If


        Try
            Runcode = DataTo成员数组E5()    '接收组列表
        Catch
            Runcode = False
        End Try
        If Runcode = False Then
            DSTFF(TVDebug, True, "移转失败:接收组 " & Runng, 0)
            Return False
        End If

        Try
            E7num = 0
            EindexClear(E7P, E7Z, 30)
            ' Keys: 30 records of 68 bytes from WW02 index 144, with a one-byte ID at offset 0;
            ' the name '加密' moves the name read to offset 4.
            DatatoDDE7(WW02, DataE7, 30, 144, 68, 0, 1, E7num, "加密", E7Namebuf)
            E7密钥List_init()  '变为加密列表
        Catch
            DSTFF(TVDebug, True, "移转失败:加密", 0)
            Return False
        End Try

        Try
            EindexClear(EMP, EMz, 16)
            EMnum = 0
            ' Alarms: 16 records of 48 bytes from WW05 index 16, with a one-byte ID at offset 45.
            DatatoDDEM(WW05, DataEM, 16, 16, 48, 45, 1, EMnum, "数字告警", EMNamebuf)
        Catch
            DSTFF(TVDebug, True, "移转失败:数字告警", 0)
            Return False
        End Try

        Try
            EindexClear(EMLP, EMLz, 32)
            EMLnum = 0
            ' Messages: 32 records of 516 bytes from WWML index 16, with a one-byte ID at offset
            ' 0.
            DatatoDDML(WWML, DataML, 32, 16, 516, 0, 1, EMLnum, "Message list", EMLNamebuf)
        Catch
            DSTFF(TVDebug, True, "移转失败: Message list", 0)
            Return False
        End Try

        Try
            DataToCH1(WW08, CH)
        Catch
            DSTFF(TVDebug, True, "移转失败:信道", 0)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads up to 16 records of E0n bytes from WW07 index 16. Each has a 16-byte name, a member
    ''' count read by Dint at 34 and members from 36 in steps of 2. The first record with count 0 or
    ''' 65535 ends the scan, so E0P has no gaps; record i = 2 starts at 16 + 2 * E0n and becomes row
    ''' 3. A member of 0 or above 256 fails the build, and records stored before it stay stored.
    ''' </summary>
    Public Function DataTo成员数组E0() As Boolean  'SCAN区域
        Dim Mii As Integer
        Dim ZJ As Integer
        Dim PP As Integer
        Dim JS As Integer
        E0num = 0
        EindexClear(E0P, E0z, 16)
        JS = 0
        For i = 0 To 15
            P = 16 + i * E0n
            ZJ = i + 1
            PP = Dint(WW07, P + 34)
            If PP = 0 Or PP = 65535 Then Exit For
            E0Namebuf(ZJ) = DDtoUniName(WW07, P, 16)
            E0P(i) = ZJ : E0z(ZJ) = 1
            Try
                For j As Integer = 0 To PP - 1
                    Mii = Dint(WW07, (P + 36 + j * 2)) '成员值
                    If Mii = 0 Or Mii > 256 Then
                        JS += 1
                        Return False
                    End If
                    E0M(ZJ, j) = Mii
                Next
            Catch
                JS += 1
            End Try
            If JS > 0 Then Return False
            E0mn(ZJ) = PP
            E0num += 1
        Next
        If JS > 0 Then Return False Else Return True
    End Function
    ''' <summary>
    ''' Reads 32 group records of 72 bytes from WW04 index 8016. Each has a 16-byte name, a member
    ''' count in byte 64 and members from 32 in steps of 2. A count above 16 fails and names the row
    ''' in Runng, and a member above 256 also fails, but member 0 is accepted here. Example: with
    ''' records 1 and 3 present, E5P(0) = 1, E5P(1) = 3 and E5num = 2.
    ''' </summary>
    Public Function DataTo成员数组E5() As Boolean   '接收组列表
        Dim Mii As Integer
        Dim ZJ As Integer
        Dim PP As Integer
        Dim JS As Integer
        Runng = ""
        E5num = 0
        EindexClear(E5P, E5z, 32)
        JS = 0
        Try
            For i As Integer = 0 To 31
                P = 8016 + i * 72
                ZJ = i + 1
                PP = WW04(P + 64)
                ' An empty group (0 or 255) is skipped and the scan goes on; the next group takes
                ' the next row, and DataToCH1 moves the channels' group numbers with it.
                If PP = 0 Or PP = 255 Then Continue For
                If PP > 16 Then  '真实人数扫描 实际小
                    Runng = "第" & ZJ & "列成员数>16"
                    Return False
                End If
                E5Namebuf(ZJ) = DDtoUniName(WW04, P, 16)
                E5P(E5num) = ZJ : E5z(ZJ) = 1

                Try
                    For j As Integer = 0 To PP - 1
                        Mii = Dint(WW04, (P + 32 + j * 2)) '成员值
                        If Mii > 256 Then
                            JS += 1
                            Return False
                        End If
                        E5M(ZJ, j) = Mii
                    Next
                Catch
                    JS += 1
                End Try
                If JS > 0 Then Return False
                E5mn(ZJ) = PP : E5num += 1
            Next
        Catch
            JS += 1
        End Try
        If JS > 0 Then Return False Else Return True
    End Function

    ''' <summary>
    ''' Copies each valid record from D into row ID of DD and reads its name; the ID is read at
    ''' offset P列号 as one or two bytes. IDs 0 and 65535, and 255 for one-byte IDs, mark empty
    ''' records. An ID outside 1 to 最大列数 is logged, clears Runcode and is skipped. E7Z and E7P are
    ''' written whatever arrays are passed. E7P lists rows by record byte 3, so ID 5 with byte 3
    ''' equal to 1 gives E7P(0) = 5, and two records with the same byte 3 leave only the later one.
    ''' </summary>
    Public Sub DatatoDDE7(D() As Byte, DD(,) As Byte, 最大列数 As Integer,
                          起始位 As Integer, 每列字节数 As Integer,
                          P列号 As Integer, 列号字节数 As Integer, ByRef 列表数 As Integer, 列号名称 As String, 别名() As String)
        Dim PC As Integer = 0
        Dim I1 As Integer
        Dim RW(1024) As Integer
        For i = 1 To 最大列数
            RW(i) = 0
        Next
        Dim P9 As Object
        If 列号名称 = "加密" Then PC = 4
        For i = 0 To 最大列数 - 1
            E7Z(i) = -1
            E7P(i) = -1
        Next
        ' Only an incoming count of 1 names entry 0 with LangStr(600) and restarts the count at 0.
        If 列表数 = 1 Then
            别名(0) = LangStr(600) '"解密" '第1个给解密
            列表数 = 0
        End If
        For i = 0 To 最大列数 - 1
            P = 起始位 + i * 每列字节数
            Select Case 列号字节数
                Case 1
                    P9 = D(P + P列号)
                Case 2
                    P9 = Dint(D, P + P列号)
                Case Else
                    P9 = Dint(D, P + P列号)
            End Select
            If P9 = 65535 Or P9 = 0 Then Continue For
            If 列号字节数 = 1 And P9 = 255 Then Continue For
            If P9 < 1 Or P9 > 最大列数 Then
                Runcode = False
                DSTFF(LogonLoad, False, 列号名称 & "列号出界,当前列号" & P9, 0)
                Continue For
            Else
                For i1 = 0 To 每列字节数 - 1
                    DD(P9, i1) = D(P + i1)
                Next
                E7Z(P9) = 1
                别名(P9) = DDtoUniName(D, P + PC, 16)
                列表数 = 列表数 + 1
                I1 = DD(P9, 3) : RW(I1) = P9
            End If
        Next
        For i = 0 To 最大列数 - 1
            I1 = RW(i + 1)
            If I1 > 0 Then
                E7P(i) = I1
            End If
        Next
        Select Case WW02(140)
            Case 66, 67
            Case Else
                WW02(140) = 66 '清除禁止标记
        End Select
    End Sub
    ''' <summary>
    ''' For each of the first E7num rows in E7P, reads the ID from byte 0, the key length from byte
    ''' 1 and the key type from byte 2. A type outside 1-3 is forced to 1, also in DataE7. The key
    ''' text comes from bytes 36-67, taken as eight groups of four with each group last byte first,
    ''' so the first group reads 39, 38, 37, 36. The joined text is then cut to the length in byte
    ''' 1.
    ''' </summary>
    Public Sub E7密钥List_init()
        Dim Ke As Byte
        Dim D9, M9 As String
        Dim P1, PP, N9 As Integer
        For i = 0 To E7num - 1
            PP = E7P(i)
            Ke = DataE7(PP, 2)
            If Ke < 1 Or Ke > 3 Then Ke = 1 : DataE7(PP, 2) = 1
            E7ID(PP) = DataE7(PP, 0)    '加密ID
            E7KTY(PP) = Ke '密钥类型
            N9 = DataE7(PP, 1)
            E7nn(PP) = N9
            D9 = ""
            For i1 = 0 To 7
                P1 = i1 * 4
                M9 = ""
                For i2 = 0 To 3
                    M9 &= HEXss(DataE7(PP, 36 + P1 + 3 - i2))
                Next
                D9 &= M9
            Next
            D9 = Mid(D9, 1, N9)
            E7密钥List(PP) = D9
        Next
    End Sub
    '同第一列
    Public Sub DatatoDDML(D() As Byte, DD(,) As Byte, 最大列数 As Integer,
                          起始位 As Integer, 每列字节数 As Integer,
                          P列号 As Integer, 列号字节数 As Integer, ByRef 列表数 As Integer, 列号名称 As String, 别名() As String)
        Dim LN9, I9, i1, I8 As Integer
        Dim RW(32) As Integer
        For i = 1 To 最大列数
            RW(i) = 0
        Next
        Dim Ln1 As Integer = 4
        For i = 0 To 最大列数 - 1
            EMLz(i) = -1
            EMLP(i) = -1
        Next
        If 列表数 = 1 Then
            列表数 = 0
        End If
        For i = 0 To 最大列数 - 1
            P = 起始位 + i * 每列字节数
            Select Case 列号字节数
                Case 1
                    LN9 = D(P + P列号)
                Case 2
                    LN9 = Dint(D, P + P列号)
                Case Else
                    LN9 = Dint(D, P + P列号)
            End Select
            If LN9 = 65535 Or LN9 = 0 Then Continue For
            If 列号字节数 = 1 And LN9 = 255 Then Continue For
            If LN9 < 1 Or LN9 > 最大列数 Then
                Runcode = False
                DSTFF(LogonLoad, False, 列号名称 & "列号出界,当前列号" & LN9, 0)
                Continue For
            Else
                EMLz(LN9) = 1
                For i1 = 0 To 每列字节数 - 1
                    DD(LN9, i1) = D(P + i1)
                Next
                I8 = Dint(D, P + 2) * 2
                别名(LN9) = MLtoUniName(D, P + Ln1, I8)
                列表数 = 列表数 + 1
                I9 = DD(LN9, P列号) : RW(I9) = LN9
            End If
        Next
        For i = 0 To 最大列数 - 1
            I9 = RW(i + 1)
            If I9 > 0 Then EMLP(i) = I9
        Next
    End Sub
    ''' <summary>
    ''' Same record scan for alarm rows, writing EMz and EMP. Names are read from offset 0 unless
    ''' the name argument is '加密', and rows are ordered by record byte 47, as DatatoDDE7 orders by
    ''' byte 3.
    ''' </summary>
    Public Sub DatatoDDEM(D() As Byte, DD(,) As Byte, 最大列数 As Integer,
                          起始位 As Integer, 每列字节数 As Integer,
                          P列号 As Integer, 列号字节数 As Integer, ByRef 列表数 As Integer, 列号名称 As String, 别名() As String)
        Dim P9 As Object
        Dim I9, I1 As Integer
        Dim RW(1024) As Integer
        For i = 1 To 最大列数
            RW(i) = 0
        Next
        Dim PC = 0
        If 列号名称 = "加密" Then PC = 4
        For i = 0 To 最大列数 - 1
            EMz(i) = -1
            EMP(i) = -1
        Next
        If 列表数 = 1 Then
            别名(0) = LangStr(600) '"解密" '第1个给解密
            列表数 = 0
        End If
        For i = 0 To 最大列数 - 1
            P = 起始位 + i * 每列字节数
            Select Case 列号字节数
                Case 1
                    P9 = D(P + P列号)
                Case 2
                    P9 = Dint(D, P + P列号)
                Case Else
                    P9 = Dint(D, P + P列号)
            End Select
            If P9 = 65535 Or P9 = 0 Then Continue For
            If 列号字节数 = 1 And P9 = 255 Then Continue For
            If P9 < 1 Or P9 > 最大列数 Then
                Runcode = False
                DSTFF(LogonLoad, False, 列号名称 & "列号出界,当前列号" & P9, 0)
                Continue For
            Else
                EMz(P9) = 1
                别名(P9) = DDtoUniName(D, P + PC, 16)
                For i1 = 0 To 每列字节数 - 1
                    DD(P9, i1) = D(P + i1)
                Next
                列表数 = 列表数 + 1
                I9 = DD(P9, 47) : RW(I9) = P9
            End If
        Next
        For i = 0 To 最大列数 - 1
            I1 = RW(i + 1)
            If I1 > 0 Then EMP(i) = I1
        Next

    End Sub

    ''' <summary>
    ''' Builds channel rows from 256 records of 72 bytes starting at 16. Every record is copied to
    ''' CHH; byte 32 is the channel type, and only 0 and 1 are listed. Bytes 70-71 are rewritten in
    ''' D to position + 1 when they differ.
    ''' </summary>
    Public Sub DataToCH1(D() As Byte, ByRef CHH(,) As Byte)
        Dim i, i1, pb, PJ As Integer '1=D,2=A
        Dim R300(256) As Integer
        Dim R400(256) As Integer
        Dim Rs As Integer
        ' Index and type tables are reset for all 257 slots, so channels missing from this load
        ' are not listed.
        For j = 0 To 256    '预处理部分
            Chdi(j) = 0
            Chai(j) = 0
            CHP(j) = 0
            Chz(j) = -1
            R400(j) = -1
            R300(j) = -1
        Next
        Rs = 0
        For j = 0 To 255
            P = 16 + j * 72
            pb = D(P + 32)
            i1 = Dint(D, P + 70)
            i = j + 1
            If i1 <> i Then IntToD(D, P + 70, i)
            If i = 65535 Then Continue For
            For P1 As Integer = 0 To 71 Step 1
                CHH(i, P1) = D(P + P1)
            Next
            CHName(i) = DDtoUniName(D, P, 16)
            ' Types above 1 are still copied and named, but keep Chz at -1 and stay out of both
            ' lists.
            If pb > 1 Then Continue For
            ' A digital channel's RX group (50-51) is the group's record number, now its row.
            If pb = 0 Then IntToDD(CHH, i, 50, Array.IndexOf(E5P, Dint(D, P + 50), 0, E5num) + 1)
            Chz(i) = pb
            ' The word at 66 is the list position. The first channel of each type at a position is
            ' kept; later ones at the same position are only counted in Rs.
            PJ = Dint(D, P + 66)
            Select Case pb
                Case 0
                    If R300(PJ) = -1 Then R300(PJ) = i Else Rs = Rs + 1
                Case 1
                    If R400(PJ) = -1 Then R400(PJ) = i Else Rs = Rs + 1
            End Select
        Next
        ' Positions 1-256 are walked in order, so Chdi lists type-0 rows and CHAI type-1 rows by
        ' position, and CHP marks each listed row. Example: type-0 records 0 and 1 at positions 5
        ' and 2 give Chdi(0) = 2, Chdi(1) = 1 and Chdn = 2. Position 0 is never listed.
        Chdn = 0
        For j = 1 To 256
            i = R300(j)
            If i = -1 Then Continue For
            CHP(i) = i
            Chdi(Chdn) = i : Chdn = Chdn + 1
        Next
        CHAn = 0
        For j = 1 To 256
            i = R400(j)
            If i = -1 Then Continue For
            CHP(i) = i
            CHAI(CHAn) = i : CHAn = CHAn + 1
        Next
    End Sub
    ''' <summary>
    ''' Copies the RR blocks into WW shifted up by one. Each block is read from 15 through an end
    ''' one below RRtoWW1's, so WW receives the same indices as RRtoWW1 fills; for example, RR01
    ''' 15-270 lands in WW01 16-271.
    ''' </summary>
    Public Function 读频RR转WW数组() As Boolean
        Dim JW As Integer = 15
        Try
            DataToWW(RR01, WW01, JW, 270)
            DataToWW(RR02, WW02, JW, 2182)
            DataToWW(RR03, WW03, JW, 46)
            DataToWW(RR04, WW04, JW, 10318)
            DataToWW(RR05, WW05, JW, 786)
            DataToWW(RR06, WW06, JW, 2894)
            DataToWW(RR07, WW07, JW, RRmax07 - 5)
            DataToWW(RR08, WW08, JW, 18446)
            DataToWW(RRFF, WWFF, JW, 614)
            DataToWW(RR32, WW32, JW, 46)
            DataToWW(RR0A, WW0A, JW, 48)
            DataToWW(RRKL, WWKL, JW, 38)
            DataToWW(RRML, WWML, JW, 16526)
        Catch ex As Exception
            DSTFF(TVDebug, True, "读频RR转WW数组 移转失败!", 0)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Sets W(x + 1) = R(x) for x from RP1 to RP2 inclusive, so W must reach RP2 + 1.
    ''' </summary>
    Public Sub DataToWW(R() As Byte, W() As Byte, RP1 As Integer, RP2 As Integer)
        For x = RP1 To RP2
            W(x + 1) = R(x)
        Next
    End Sub
End Module
