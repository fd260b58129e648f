' Loads a page's configuration through an external open routine, then checks raw byte tables and
' copies channel, zone, scan and contact records into arrays indexed by each record's own list
' number. Records sit at a fixed stride after a 16-byte header. Each check reads a list number at
' a fixed offset, copies the record into that row, then verifies that rows 1 to n are consecutive
' and that member indexes stay in range. Failures are logged through DSTFF to LogonLoad and
' returned as False, and several checks also set the shared Runcode and Adim.P.
Imports Valredex.Adim

Module C_DataLoad


    ''' <summary>
    ''' 加载指定页的配置信息
    ''' </summary>
    ''' <param name="J">页号</param>
    ''' <returns></returns>
    Function NewLoad_Load(J As Integer) As Boolean
        ' BandIndex and PathNewLoad keep the requested page and its path even when the open below
        ' fails.
        BandIndex = J
        ' The list entry is appended directly to the startup path, so it must carry its own
        ' leading separator.
        PathNewLoad = Application.StartupPath + NewLoadList(J)

        Forminit = False
        ' Any exception from the open routine becomes a False result instead of propagating, and
        ' Runcode keeps that outcome for other code.
        Try
            Runcode = File.OpenToolStripButtonClick0(PathNewLoad, False)
        Catch ex As Exception
            Runcode = False

        End Try

        Return Runcode

    End Function
    ''' <summary>
    ''' Sorts up to 256 channel records of 72 bytes in SC.RR08 by their type byte: type 0 goes to
    ''' plane 1 of CopyCH and type 1 to plane 2, and each plane is counted in Copy信道数. Returns False
    ''' only when a copy fails. An unknown type logs and stops the scan but still reaches the True
    ''' return.
    ''' </summary>
    Function Check列表数() As Boolean

#Disable Warning BC42105 ' 函数的所有路径都未返回值
#Disable Warning BC42106 ' 不能将会返回值的表达式用作过程。
        Dim CHRECnumber As Object
        Dim local As Byte
        Dim CH条数 As Integer
        Dim CH列号 As Integer
        ' The counts restart at zero on each call, but CopyCH itself is not cleared, so rows from
        ' an earlier load stay in place.
        Copy信道数(1) = 0
        Copy信道数(2) = 0
        Runcode = True
        For A = 0 To 255
            ' Record A starts at 16 + A*72. For A=3 that is byte 232, which holds the type, and
            ' the list number is read at byte 302.
            P = 16 + A * 72
            local = SC.RR08(P)
            CHRECnumber = Dint(SC.RR08, P + 70)

            ' A list number above 256 ends the scan without a log entry, and later records are
            ' neither copied nor counted.
            If (CHRECnumber > 256) Then Exit For
            Select Case (local)
                Case 0
                    ' The target row is CHRECnumber, so the row is chosen by the record's own
                    ' number and not by its position A.
                    Runcode = TrsCHRRtoDD(SC.RR08, CopyCH, 1, CHRECnumber, A)
                    Copy信道数(1) += 1
                Case 1
                    Runcode = TrsCHRRtoDD(SC.RR08, CopyCH, 2, CHRECnumber, A)
                    Copy信道数(2) += 1
                ' Types 2 and 3 are accepted but neither copied nor counted.
                Case 2
                Case 3
                Case Else
                    DSTFF(LogonLoad, False, "数据出界-信道类型(0~3), " & CStr(local), 0)
                    Exit For
            End Select
            If (Runcode = False) Then Exit For
        Next

        ' Leaving without a value returns False, the Boolean default, which the disabled BC42105
        ' warning allows.
        If (Runcode = False) Then Exit Function
        ' Rows are filled by list number, so rows 1 to n must each carry their own number. A
        ' mismatch is only logged, and the function still returns True.
        For tt = 1 To 2    '检查 信道数据 列号，数量，有无跳号
            CH条数 = Copy信道数(tt)
            If (CH条数 > 0) Then
                For Y As Object = 0 To CH条数 - 1
                    ' DDDint reads the list number back from byte 70 of the copied row. If records
                    ' numbered 1 to n were all stored, row Y+1 holds Y+1.
                    CH列号 = DDDint(CopyCH, tt, Y + 1, 70)
                    If (CH列号 <> Y + 1) Then DSTFF(LogonLoad, False, "数据异常=信道列号不一致或跳号 ", 0)
                Next
            End If
        Next

        Copy信道总数 = Copy信道数(1) + Copy信道数(2)
        Return (True)
    End Function
    ''' <summary>
    ''' Copies one raw 72-byte channel record into DD(TY, Z, 0..71). It recomputes the record offset
    ''' and writes it to the shared Adim.P. An out-of-range TY or Z, or a read past the end of the
    ''' source, raises an exception that is logged and returned as False.
    ''' </summary>
    Function TrsCHRRtoDD(CHRR As Byte(), DD(,,) As Byte, TY As Integer, Z As Integer, A As Integer) As Boolean
        Try
            ' The 72-byte record A is copied into row Z, its list number; A=2 copies from byte 160.
            Adim.P = 16 + A * 72
            For YB = 0 To 71
                DD(TY, Z, YB) = CHRR(P + YB)
            Next
        Catch ex As Exception
            DSTFF(LogonLoad, False, "信道数据转入Copy数组异常!", 0)
            Return (False)
        End Try
        Return (True)
    End Function
    ''' <summary>
    ''' Copies 16 zone records of E0n bytes into the CopyD rows named by the number at offset 32,
    ''' then checks them. A number outside 1 to 16 fails at once and also clears Runcode. When the
    ''' first loop completes, CopyNum ends at 16.
    ''' </summary>
    Function Check区域(D As Byte(), CopyD(,) As Byte, ByRef CopyNum As Integer, CHmaxNow As Integer) As Boolean
        Dim Qu优先 As Integer
        Dim QU成员数 As Integer
        Dim CHindex As Integer

        CopyNum = 0                   '区域数组
        For A = 0 To 15
            P = 16 + A * E0n
            Qu优先 = Dint(D, P + 32)
            If (Qu优先 < 1 Or Qu优先 > 16) Then
                Runcode = False
                DSTFF(LogonLoad, False, "区域列号出界,当前列号" + CStr(Qu优先), 0)
                Return (False)
            End If
            For j = 0 To E0n - 1
                CopyD(Qu优先, j) = D(P + j)
            Next
            CopyNum += 1
        Next
        If (CopyNum > 0) Then
            For Y = 0 To CopyNum - 1
                P = 16 + Y * E0n
                Qu优先 = Dint(D, P + 32)
                ' This pass reads the raw table again, so the record at position Y must carry
                ' number Y+1. Records stored out of order fail even when every number is present.
                If (Qu优先 <> Y + 1) Then
                    DSTFF(LogonLoad, False, "数据异常=区域列号不一致或跳号 ", 0)
                    Return (False)
                End If
                ' The member count is the single byte at offset 34 of the copied row, limited to
                ' 34. Members are two-byte channel indexes from offset 36, so entry y2=2 is read
                ' at byte 40.
                QU成员数 = CopyD(Y + 1, 34)
                If (QU成员数 > 34) Then
                    DSTFF(LogonLoad, False, "数据出界=区域成员数超出上限" + CStr(CHindex), 0)
                    Return (False)
                End If
                For y2 = 0 To QU成员数 - 1
                    CHindex = DDint(CopyD, Y + 1, 36 + y2 * 2)
                    ' Only the upper bound is checked against CHmaxNow, so an index of 0 passes.
                    If (CHindex > CHmaxNow) Then
                        DSTFF(LogonLoad, False, "数据出界=区域成员的信道列表序号出界" + CStr(CHindex), 0)
                        Return (False)
                    End If
                Next

            Next
        End If
        Return (True)
    End Function
    ''' <summary>
    ''' Follows the same scheme as Check区域 for 16 scan records of 90 bytes. The list number at
    ''' offset 54 must lie in 1 to 32, the member count at offset 56 may be at most 16, and two-byte
    ''' channel indexes start at offset 58.
    ''' </summary>
    Function Check扫描(D As Byte(), CopyD(,) As Byte, ByRef CopyNum As Integer, CHmaxNow As Integer) As Boolean
        Dim ScanLB As Integer
        Dim ScanCHNumber As Integer
        Dim CHindex As Integer

        CopyNum = 0
        For A = 0 To 15
            P = 16 + A * 90
            ScanLB = Dint(D, P + 54)
            If (ScanLB < 1 Or ScanLB > 32) Then
                Runcode = False
                DSTFF(LogonLoad, False, "扫描列号出界,当前列号" + CStr(ScanLB), 0)
                Return (False)
            End If
            For j = 0 To 89
                CopyD(ScanLB, j) = D(P + j)
            Next
            CopyNum += 1
        Next
        If (CopyNum > 0) Then
            For Y = 0 To CopyNum - 1
                P = 16 + Y * 90
                ScanLB = Dint(D, P + 54)
                ' Only 16 records are read, so a number from 17 to 32 passes the range test above
                ' but fails here.
                If (ScanLB <> Y + 1) Then
                    DSTFF(LogonLoad, False, "数据异常=扫描列号不一致或跳号 ", 0)
                    Return (False)
                End If
                ScanCHNumber = CopyD(Y + 1, 56)
                If (ScanCHNumber > 16) Then
                    DSTFF(LogonLoad, False, "数据出界=扫描成员数超出上限" + CStr(CHindex), 0)
                    Return (False)
                End If
                For y2 = 0 To ScanCHNumber - 1
                    CHindex = DDint(CopyD, Y + 1, 58 + y2 * 2)
                    If (CHindex > CHmaxNow) Then
                        DSTFF(LogonLoad, False, "数据出界=扫描成员的信道列表序号出界" + CStr(CHindex), 0)
                        Return (False)
                    End If
                Next

            Next
        End If


        Return (True)
    End Function

    ''' <summary>
    ''' Copies 200 contact records of 40 bytes into the CopyD rows given by the number at offset 38,
    ''' which must be 1 to 200. It then checks that no list number repeats and that no four-byte ID
    ''' at offset 32 repeats.
    ''' </summary>
    Function Check联系人(D As Byte(), CopyD(,) As Byte, ByRef CopyNum As Integer) As Boolean
        Dim 主键(200) As Integer
        Dim LiZB As Integer
        Dim LiID As Integer
        Dim kindLXR As Integer
        Dim IDNumber As Integer
        Dim IDnumberStore(200) As Integer

        Dim iStore As Integer = 0

        CopyNum = 0
        For A = 0 To 199
            P = 16 + A * 40
            LiZB = Dint(D, P + 38)
            If (LiZB < 1 Or LiZB > 200) Then
                Runcode = False
                DSTFF(LogonLoad, False, "联系人列号出界,当前列号" + CStr(LiZB), 0)
                Return (False)
            End If
            For j = 0 To 39
                CopyD(LiZB, j) = D(P + j)
            Next
            CopyNum += 1
        Next
        ' 主键 records each list number already seen by storing that record's ID in its slot.
        For A = 0 To 199
            主键(A) = 0
        Next
        IDNumber = 0
        For A = 0 To 199         '检查数据主键，LiSQ是主键
            P = 16 + A * 40
            LiZB = Dint(D, P + 38)
            LiID = D4int(D, P + 32)
            kindLXR = 1
            Select Case (kindLXR)
                Case 0, 1
                    ' A nonzero entry means an earlier record already used this list number.
                    If (主键(LiZB) <> 0) Then
                        DSTFF(LogonLoad, False, "联系人列表序号重复", 0)
                        Return (False)
                    End If
                    主键(LiZB) = LiID

                    ' IDs are kept from index 1 in IDnumberStore and compared one by one, with at
                    ' most 200 entries.
                    If (iStore > 0) Then
                        For j = 1 To iStore
                            If (IDnumberStore(j) = LiID) Then                           '单呼不得ID重复
                                DSTFF(LogonLoad, False, "联系人 ID重复", 0)
                                Return (False)
                            End If
                        Next
                    End If
                    iStore += 1
                    IDnumberStore(iStore) = LiID
                    主键(LiZB) = LiID
                Case 2
                    IDNumber += 1
                    If (IDNumber > 1) Then
                        DSTFF(LogonLoad, False, "全呼限定1个,数量超出", 0)
                        Return (False)
                    End If
                    If (LiID <> &HFFFFFF) Then
                        DSTFF(LogonLoad, False, "全呼 ID错误" + CStr(LiID), 0)
                        Return (False)
                    End If
                Case Else
                    DSTFF(LogonLoad, False, "联系人类型出界" + CStr(kindLXR) + ",列号=" + CStr(LiZB), 0)
                    Return (False)
            End Select
        Next

        Return True
    End Function
    ''' <summary>
    ''' Checks member lists in place in D, which holds 列表最大数 lists of 每列字节数 bytes starting at P起始列.
    ''' Each list has a one-byte list number at P列号, a one-byte member count at P成员数, and up to
    ''' 成员最大数 two-byte member numbers from P成员清单, ended by FFFF. Zero, out-of-range and repeated
    ''' members are logged and dropped. Only a bad list number returns False.
    ''' </summary>
    Function Check成员(D As Byte(), 列表最大数 As Integer, 成员最大数 As Integer, 每列字节数 As Integer, P起始列 As Integer, P列号 As Integer, P成员数 As Integer, P成员清单 As Integer,
                      成员列表总数 As Integer, 列表名称 As String, 成员列表名称 As String) As Boolean
        Dim LiZB, ChengYuanLBQnumber, ChengYuanCounterTotle As Integer
        Dim ChengYuanlbQ(成员最大数) As Integer
        Dim 发现新号, 成员数异常 As Boolean
        Dim Counter As Integer = 0
        For ii = 0 To 列表最大数 - 1
            P = P起始列 + ii * 每列字节数
            ' Unlike the other checks, the list number here is read as a single byte.
            LiZB = D(P + P列号)
            If (LiZB < 1 Or LiZB > 列表最大数) Then
                Runcode = False

                DSTFF(LogonLoad, False, 列表名称 + "列号出界,当前列号=" + CStr(LiZB), 0)
                Return (False)
            End If
            ChengYuanCounterTotle = 0
            Counter = 0

            For Y2 = 0 To 成员最大数 - 1
                ChengYuanLBQnumber = Dint(D, P + P成员清单 + Y2 * 2)
                ' FFFF ends the list, and entries after it are not read.
                If (ChengYuanLBQnumber = &HFFFF) Then Exit For 'unrecord point
                ' The total counts every entry before FFFF, including zero, too-large and repeated
                ' ones, while Counter counts only distinct valid numbers.
                ChengYuanCounterTotle += 1
                Select Case ChengYuanLBQnumber
                    Case 0
                        DSTFF(LogonLoad, False, 列表名称 + "列表(" + ii.ToString + ")  " + 成员列表名称 + "序号=0", 0)
                    Case Is > 成员列表总数
                        DSTFF(LogonLoad, False, 列表名称 + "列表的 " + 成员列表名称 + "序号>" + 成员列表名称 + "总列表数" + 成员列表总数.ToString, 0)

                    Case Else
                        发现新号 = True
                        ' ChengYuanlbQ is filled from index 1 and holds distinct numbers in
                        ' first-seen order.
                        If (Counter > 0) Then
                            For j = 1 To Counter
                                If (ChengYuanlbQ(j) = ChengYuanLBQnumber) Then

                                    DSTFF(LogonLoad, False, 列表名称 + "列表(" + ii.ToString + ")  " + 成员列表名称 + "序号重复" + CStr(ChengYuanLBQnumber), 0)

                                    发现新号 = False
                                    Exit For
                                End If
                            Next
                        End If
                        If (发现新号 = True) Then
                            Counter += 1
                            ChengYuanlbQ(Counter) = ChengYuanLBQnumber
                        End If

                End Select
            Next
            ' The stored count is set to the distinct valid count whether or not the list is
            ' rewritten below.
            If (D(P + P成员数) <> Counter) Then D(P + P成员数) = Counter
            成员数异常 = False
            If (ChengYuanCounterTotle > 成员最大数) Then
                成员数异常 = True
            Else
                If (ChengYuanCounterTotle <> Counter) Then 成员数异常 = True
            End If
            ' If the total differs from Counter, the kept numbers are written back from the first
            ' slot in first-seen order and the slots after them are marked unused, so 3,0,3,5
            ' becomes 3,5,FFFF,FFFF.
            If (成员数异常 = True) Then
                For Y2 = 0 To Counter - 1
                    IntToD(D, P + P成员清单 + Y2 * 2, ChengYuanlbQ(Y2 + 1))
                Next
                ' Slots from Counter up to the old total are overwritten with FFFF, and slots
                ' after the old terminator are left as they were.
                For Y2 = Counter To ChengYuanCounterTotle - 1
                    IntToD(D, P + P成员清单 + Y2 * 2, &HFFFF)
                Next
                D(P + P成员数) = Counter  ' 若前面发现有ID重复，则 就把有效数赋值给设定好的成员数，
            End If

        Next

        Return True
    End Function

End Module
