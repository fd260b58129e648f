''' <summary>
''' Shows and edits digital channels on the AF6数字信道1 page, reading and normalizing each channel's
''' bytes in CH(record, offset) where a channel's record number comes from CHDI. AF6DGV1_INIT builds
''' the grid one row at a time through AF6DGV1_add1, and AF6CHDsetup loads one row into the editors,
''' clamping out-of-range bytes and writing them back as it reads. The Group_, RxGroup_, DScan_, E7_
''' and EM紧急报警_ helpers refill a combo box from parallel index, name and count arrays and can then
''' select the entry stored for row DGV1RI; they skip that selection while DGV1RI is -1. CHAddN,
''' CHDel, CHDvalueset and the 移除成员 routines keep channel slots, list membership and stored
''' reference numbers consistent when entries are added or removed. Forminit is raised around
''' programmatic control changes and lowered at the end of most routines, and the shared Runcode and
''' Runng carry status and debug text between calls.
''' </summary>
Module DCHD数字信道
    ''' <summary>
    ''' Copies LangStr captions onto the AFCDN form's labels, group boxes, tick boxes and combo
    ''' items, and also fills the shared 功率表 and 时隙表 tables; it returns at once while Forminit is
    ''' True and lowers Forminit when done.
    ''' </summary>
    Public Sub AFCDN_Lang()
        If Forminit = True Then
            Exit Sub
        End If
        With AFCDN
            .LB模式.Text = LangStr(161)
            .GroupBox1.Text = LangStr(356)
            '模式
            .LB信道序号.Text = LangStr(269) : .LB信道别名.Text = LangStr(270)

            .Label5.Text = LangStr(444)
            .Label212.Text = LangStr(445)

            .Label6.Text = LangStr(446) : .GB2.Text = LangStr(443) : .Label7.Text = LangStr(215) : .Label8.Text = LangStr(227)
            .LBFreqMHz.Text = LangStr(441) : .LB频率间隔.Text = LangStr(442)
            .CK频率同步.Text = LangStr(284)
            .LB色码.Text = LangStr(203)
            .CK只接收.Text = LangStr(205) : .CK脱网.Text = LangStr(206)

            .LB时隙.Text = LangStr(259) : .CK直通双时隙.Text = LangStr(204)
            .LB定时前导首选项.Text = LangStr(291)
            ' Combo items are relabelled only when the expected item count is present, so an index
            ' that does not exist is never written in these guarded cases.
            If .CB定时前导首选项.Items.Count = 3 Then
                .CB定时前导首选项.Items(0) = LangStr(248) : .CB定时前导首选项.Items(1) = LangStr(249) : .CB定时前导首选项.Items(2) = LangStr(250)
            End If

            .LB扫描列表.Text = LangStr(208) : .CK自动开始扫描.Text = LangStr(209)
            .CK单独工作.Text = LangStr(211)

            .GB接收.Text = LangStr(215) : .LB接收组列表.Text = LangStr(217)
            .CK紧急呼叫指示.Text = LangStr(218) : .CK紧急警报指示.Text = LangStr(219) : .CK紧急警报回复.Text = LangStr(220)


            .UG加密.Text = LangStr(221)
            .LB基本加密密钥.Text = LangStr(223) : .CK随机密钥加密.Text = LangStr(282) : .CK多密钥解密.Text = LangStr(283)

            .GB发射.Text = LangStr(227)
            .LB发射联系人.Text = LangStr(230) : .LB发射允许条件.Text = LangStr(229) : .LB功率级别.Text = LangStr(231)
            .LB紧急报警系统.Text = LangStr(232)
            .CK个呼确认.Text = LangStr(240)
            .CB超时禁发时间.Items(0) = LangStr(241) : .LB超时禁发时间.Text = LangStr(234) : .LB预告警时间.Text = LangStr(235) : .LB再按键时间.Text = LangStr(236)

            If .CB发射允许条件.Items.Count >= 3 Then
                .CB发射允许条件.Items(0) = LangStr(241) : .CB发射允许条件.Items(1) = LangStr(242) : .CB发射允许条件.Items(2) = LangStr(243)
            End If
            If .CB功率级别.Items.Count >= 2 Then
                .CB功率级别.Items(0) = LangStr(244) : .CB功率级别.Items(1) = LangStr(245)
            End If
            功率表(0) = LangStr(244) : 功率表(1) = LangStr(245)
            时隙表(0) = "Slot1" : 时隙表(1) = "Slot2"

            .CB紧急报警系统.Items(0) = LangNone

            .CK短消息确认.Text = LangStr(191) : .LB短消息格式.Text = LangStr(192)
            .CK加密.Text = LangStr(222)
            .BNok.Text = LangStr(171) : .BNcancel.Text = LangStr(173)
        End With
        Forminit = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and the channel-number combo from scratch, with grid row N showing digital
    ''' channel CHDI(N), in CHDI order. Under WorkENC, any channel whose byte 60 has bit 0 clear
    ''' also gets byte 61 zeroed. An exception ends the loop quietly and leaves the rows added so
    ''' far; the function returns True in every case.
    ''' </summary>
    Public Function AF6DGV1_INIT()
        Forminit = True
        SC_FREQ.Freqrange(F终止频率, F起始频率)

        With AF6数字信道1
            Dim N As Integer, I As Integer

            .DGV1.Rows.Clear() : .CB信道编号.Items.Clear()
            Try
                For N = 0 To CHDn - 1
                    I = CHDI(N)
                    Call AF6DGV1_add1(N, I)

                    If WorkENC = True Then
                        If (CH(I, 60) And 1) = 0 Then '非加密
                            CH(I, 61) = 0  '密钥清零
                        End If
                    End If
                Next
                ' Row 0 becomes DGV1RI, so the list helpers, which only skip their selection step
                ' while DGV1RI is -1, can now act on it.
                DGV1RI = 0  '准备初始就绪 0
            Catch ex As Exception

            End Try
        End With
        Forminit = False
        Return True
    End Function

    Public Sub AF6DGV1_add1(ByVal I As Integer, ByVal Z As Integer)
        Forminit = True
        Dim O As Object, N As Integer, Z1 As Byte, Z2 As Byte, Buf As String
        Dim RXfreq As Double, TXfreq As Double

        With AF6数字信道1
            .CB信道编号.Items.Add(I + 1)
            Try
                .DGV1.Rows.Add(1)
                .DGV1(0, I).Value = I + 1
                .DGV1(1, I).Value = CHname(Z)
                RXfreq = CHFreqMHz(Z, 36)
                TXfreq = CHFreqMHz(Z, 40)
                .DGV1(2, I).Value = RXfreq
                .DGV1(3, I).Value = TXfreq
                ' When receive and transmit frequencies are equal, bit 1 (value 2) of byte 59 is
                ' cleared. 253 is the mask for that bit, so 0x07 And 253 = 0x05. AF6CHDsetup keeps
                ' the same rule.
                If RXfreq = TXfreq Then
                    P = 59 '办异频同频
                    Z1 = CH(Z, P)
                    If Z1 And 2 Then
                        CH(Z, P) = Z1 And 253
                    End If
                End If
            Catch ex As Exception

            End Try

            '4功率****************************************************************************
            Z1 = CH(Z, 33)
            ' The low two bits of byte 33 choose the power text. 0 shows LangStr(244). Any other
            ' value shows LangStr(245) and is rewritten as 2 while the other bits are kept, so
            ' 0x13 becomes (0x13 And 252) Or 2 = 0x12.
            Z2 = Z1 And 3
            Buf = LangStr(244)
            If Z2 Then
                Buf = LangStr(245)
                If Z2 <> 2 Then
                    CH(Z, 33) = (Z1 And 252) Or 2
                End If
            End If
            .DGV1(4, I).Value = Buf

            '5色码****************************************************************
            Z2 = (CH(Z, 52) And &HF)

            ' Byte 52's low nibble goes to column 5, and bit 5 (value 32) goes to column 6 as 1 or
            ' 2. For example, byte 0x2A shows 10 and 2.
            .DGV1(5, I).Value = Z2
            Z2 = (CH(Z, 52) And 32) \ 32
            .DGV1(6, I).Value = Z2 + 1

            '7通话联系人
            N = CHCheckInt(CH, Z, 48, 0, E4num, "0")
            ' The number N returned by CHCheckInt is treated as 1-based: 0 shows LangStr(1900),
            ' and n shows the name of entry E4P(n - 1).
            Buf = LangStr(1900)
            If N > 0 Then
                Buf = E4Namebuf(E4P(N - 1))
            End If
            .DGV1(7, I).Value = Buf

            '8接收组
            N = CHCheckInt(CH, Z, 50, 0, E5num, "0")
            ' Same 1-based scheme for the two-byte field at offset 50, resolved through E5P and
            ' E5Namebuf.
            Buf = LangStr(1900)
            If N > 0 Then
                Buf = E5Namebuf(E5P(N - 1))
            End If
            .DGV1(8, I).Value = Buf

            '9扫描列表
            N = CHcheckByte(Z, 58, 0, E1num, "0")
            ' N of 0 shows LangNone and a positive N names entry E1P(N - 1). If that lookup throws
            ' or yields -1, the name at index 0 is shown instead. N = -1 leaves column 9 as it
            ' was.
            Select Case N
                Case 0
                    .DGV1(9, I).Value = LangNone
                Case Is > 0
                    Try
                        O = E1P(N - 1)
                    Catch
                        O = 0
                    End Try
                    If O = -1 Then
                        O = 0
                    End If
                    Buf = E1Namebuf(O)
                    If Buf = "" Then
                        Buf = ""
                    End If
                    .DGV1(9, I).Value = Buf
                Case -1
            End Select
        End With
        Forminit = False
    End Sub

    ''' <summary>
    ''' Linear search for SN among the first Num entries of EXP, returning its position. It returns
    ''' 0 for SN = 0, for a miss, and for a match at position 0 alike.
    ''' </summary>
    Public Function GetIndex1(EXP() As Integer, Num As Integer, SN As Integer) As Integer
        If SN = 0 Then
            Return 0
        End If
        For I As Integer = 0 To Num - 1
            If EXP(I) = SN Then
                Return I
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Same search as GetIndex1, but a hit returns its position plus N1, so SN at position 2 with
    ''' N1 = 1 gives 3. SN = 0 and a miss still return 0.
    ''' </summary>
    Public Function GetIndex(EXP() As Integer, Num As Integer, SN As Integer, N1 As Integer) As Integer
        If SN = 0 Then
            Return 0
        End If
        For I As Integer = 0 To Num - 1
            If EXP(I) = SN Then
                Return I + N1
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Finds the record whose CHname equals s exactly. Mode 0 searches the CHAI order, Mode 1 the
    ''' CHDI order, and Mode 2 searches CHDI first and then CHAI. It returns 0 when nothing matches
    ''' or Mode is any other value, the same result as a match in record 0.
    ''' </summary>
    Public Function Scan_GetCHno(ByVal Mode As Integer, s As String) As Integer

        Select Case Mode
            Case 0
                Dim P As Integer
                For N As Integer = 0 To CHAn - 1
                    P = CHAI(N)
                    If CHname(P) = s Then
                        Return P
                    End If
                Next
            Case 1
                Dim P As Integer
                For N As Integer = 0 To CHDn - 1
                    P = CHDI(N)
                    If CHname(P) = s Then
                        Return P
                    End If
                Next
            Case 2
                Dim P As Integer
                '先数字
                For N As Integer = 0 To CHDn - 1
                    P = CHDI(N)
                    If CHname(P) = s Then
                        Return P
                    End If
                Next
                For N As Integer = 0 To CHAn - 1
                    P = CHAI(N)
                    If CHname(P) = s Then
                        Return P
                    End If
                Next
            Case Else

        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Renumbers a stored reference at offset P in every digital channel after list entry DelSN is
    ''' removed. A value equal to DelSN becomes NewSN, and grid column GP shows News when GP &gt; 0.
    ''' Larger values drop by one and smaller ones stay, so with DelSN = 3, 3 becomes NewSN, 5
    ''' becomes 4 and 2 stays. Bytes = 1 treats the field as one byte, and Bytes = 2 uses
    ''' DDint/IntToDD.
    ''' </summary>
    Public Sub CHDvalueset(ByVal P As Integer, Bytes As Integer, ByVal DelSN As Integer, ByVal NewSN As Integer, GP As Integer, News As String)
        Forminit = True
        Dim N As Integer, Z As Integer

        For Y As Integer = 0 To CHDn - 1
            N = CHDI(Y)
            If Bytes = 1 Then
                Z = CH(N, P)
            End If
            If Bytes = 2 Then
                Z = DDint(CH, N, P) ' 取编号
            End If

            Select Case Z
                Case DelSN
                    If Bytes = 1 Then
                        CH(N, P) = NewSN
                    End If
                    If Bytes = 2 Then
                        IntToDD(CH, N, P, NewSN)
                    End If
                    Forminit = True
                    If GP > 0 Then
                        AF6数字信道1.DGV1.Rows(Y).Cells(GP).Value = News
                    End If
                Case Is > DelSN
                    If Bytes = 1 Then
                        CH(N, P) = Z - 1
                    End If
                    If Bytes = 2 Then
                        IntToDD(CH, N, P, Z - 1)
                    End If
                Case Else
            End Select
        Next
        Forminit = False
    End Sub

    ''' <summary>
    ''' Loads digital row L (record CHDI(L)) into every editor on the page. It clamps or normalizes
    ''' many bytes of the record while reading them, so merely opening a channel can change its
    ''' stored data. It returns False when the channel-number combo has no item L. Otherwise it
    ''' returns Runcode as the list helpers called here last set it.
    ''' </summary>
    Public Function AF6CHDsetup(L As Integer) As Boolean
        Dim Z As Integer, P As Integer, RX As Integer
        Dim O As Object, Buf As Byte, B2 As Byte, B3 As Byte
        Dim CH1up As Double, CH1dn As Double

        Z = CHDI(L)
        With AF6数字信道1
            If .CB信道编号.Items.Count - 1 < L Then
                Return False
            End If
            Forminit = True

            .CB信道编号.SelectedIndex = L  '序号
            .LBCHno.Text = L + 1
            .TT信道别名.Text = CHname(Z)
            Try
                .DGV1.Rows(L).Cells(0).Selected = True
            Catch ex As Exception

            End Try
            CH1dn = CHFreqMHz(Z, 36)
            CH1up = CHFreqMHz(Z, 40)
            Try
                ' Forminit is lowered just before each frequency box is set and raised again
                ' afterwards, so these two assignments, unlike most of this method, run with the
                ' flag False.
                Forminit = False
                .UP接收频率.Value = CH1dn
            Catch ex As Exception

            End Try
            ' With frequency sync ticked, the transmit frequency is forced to the receive
            ' frequency and stored at offset 40 through FreqToCH.
            If .CK频率同步.Checked = True Then
                If CH1dn <> CH1up Then
                    CH1up = CH1dn
                    FreqToCH(CH, Z, 40, CH1dn)
                End If
            End If

            Try
                Forminit = False
                .UP发射频率.Value = CH1up
            Catch ex As Exception
            End Try
            Forminit = True
            '脱网==========================================================
            P = 59
            ' This follows the same rule as AF6DGV1_add1. With equal frequencies the 脱网 box is
            ' disabled and cleared together with bit 1 of byte 59; otherwise the box mirrors that
            ' bit.
            If CH1up = CH1dn Then '不允许手动脱网
                .CK脱网.Enabled = False : .CK脱网.Checked = False
                CH(Z, P) = (CH(Z, P) And 253)
            Else
                .CK脱网.Enabled = True
                .CK脱网.Checked = VBL(CH(Z, P) And 2)
            End If
            '=============================================================================================
            Buf = CH(Z, 33)
            ' The power combo index is 0 when byte 33's low two bits are 0, and 1 otherwise.
            ' Nonzero bits are rewritten as 2 here as well.
            B2 = Buf And 3
            If B2 Then
                If B2 <> 2 Then
                    CH(Z, 33) = (Buf And 252) Or 2
                End If
                B2 = 1
            End If
            Try
                .CB功率级别.SelectedIndex = B2
            Catch ex As Exception
            End Try

            '只收（33H的第6bit值）
            .CK只接收.Checked = VBL(Buf And &H40)
            ' Bit 6 (0x40) of byte 33 ticks 只接收, and DRXonly_set receives the opposite value, so a
            ' set bit disables the transmit-side editors.
            DRXonly_set(Not (.CK只接收.Checked))
            '============================================================================
            Buf = CH(Z, 33)
            ' Bits 4-5 of byte 33 give the TX-allow index. For example, 0x25 And 48 = 0x20, and
            ' 0x20 \ 0x10 = 2. A value of 3 is shown as 0 but is not written back.
            B2 = (Buf And 48) \ &H10
            If B2 = 3 Then
                B2 = 0
            End If
            Try
                .CB发射允许条件.SelectedIndex = B2
            Catch ex As Exception
            End Try
            Buf = CH(Z, 34)
            ' Bit 7 of byte 34 drives the SMS confirm box. Bits 0-1 give the format index 0-2, and
            ' a value of 3 is shown as 0 and cleared in the record.
            B2 = Buf And &H80
            .CK短消息确认.Checked = VBL(B2)

            B2 = Buf And 3  '0x00：PDT，0x01：短数据，0x02：SMS文本
            Try
                Select Case B2
                    Case 0 To 2
                        .CB短消息格式.SelectedIndex = B2
                    Case Else
                        .CB短消息格式.SelectedIndex = 0
                        B2 = CH(Z, 34) And 252
                        CH(Z, 34) = B2
                End Select
            Catch ex As Exception
            End Try
            ' For ModelType 9, byte 44 is clamped to 3..36 and stored, and the combo index is the
            ' value minus 3, so 40 becomes 36 and then index 33. Other models map 0 to index 0 and
            ' n from 3 to 99 to n - 2, so 10 gives 8. For those models, 1, 2 and anything over 99
            ' are reset to 0 and stored.
            Select Case ModelType
                Case 9
                    Buf = CH(Z, 44)
                    If Buf < 3 Then
                        Buf = 3
                    End If
                    If Buf > 36 Then
                        Buf = 36
                    End If
                    CH(Z, 44) = Buf
                    Try
                        .CB超时禁发时间DP4.SelectedIndex = Buf - 3
                    Catch ex As Exception
                    End Try

                Case Else
                    B2 = CH(Z, 44)
                    If (B2 = 1) Or (B2 = 2) Or (B2 > 99) Then
                        B2 = 0
                        CH(Z, 44) = 0
                    End If
                    If B2 > 0 Then
                        B2 = B2 - 2
                    End If
                    Try
                        .CB超时禁发时间.SelectedIndex = B2
                    Catch ex As Exception
                    End Try

            End Select
            ' Byte 45 is capped at 10 and byte 46 at 60; a capped value is written back to the
            ' record.
            B2 = CH(Z, 45)
            If B2 > 10 Then
                B2 = 10
                CH(Z, 45) = 10
            End If
            .UP预告警时间.Value = B2

            B2 = CH(Z, 46)
            If B2 > 60 Then
                B2 = 60
                CH(Z, 46) = 60
            End If
            Try
                .UP再按键时间.Value = B2
            Catch ex As Exception
            End Try
            ' Group_ListINIT(True) refills and selects the contact lists, then the two-byte number
            ' at 48 is applied here again. A number above E4num is only reported under TVDebug.
            ' Otherwise it is used directly as the combo index, and LBcall shows LangStr(117 +
            ' E4TY(...)) for entry P - 1, or nothing when P is 0.
            Try
                Group_ListINIT(True)
                P = DDint(CH, Z, 48)
                '========================================
                If P > E4num Then
                    If TVDebug Then
                        Runng = "第" & Z & "列:联系人序号出界" & P & "," & E4num
                        Call DSTFS(TVDebug, True, Runng, 0)
                        Call FormMsgBox(LangStr(500), 213, Runng)
                    End If
                Else
                    .CB发射联系人.SelectedIndex = P
                End If
                If P = 0 Then
                    .LBcall.Text = ""
                Else
                    .LBcall.Text = LangStr(117 + E4TY(E4P(P - 1)))
                End If
            Catch ex As Exception
            End Try
            '=========================================================================================================
            Forminit = True
            Try
                RxGroup_ListINIT(True)
            Catch ex As Exception
                If TVDebug Then
                    Runng = "接收组列表序号出界"
                    Call DSTFS(TVDebug, True, Runng, 0)
                    Call FormMsgBox(LangStr(500), 213, Runng)
                End If
            End Try

            Forminit = True
            ' In byte 52, the low nibble is the color-code index 0-15, bit 4 (0x10) ticks 个呼确认,
            ' and bit 5 (0x20) becomes slot index 0 or 1.
            B2 = CH(Z, 52)

            Buf = B2 And &HF
            .CB色码.SelectedIndex = Buf
            .CK个呼确认.Checked = VBL(B2 And &H10)
            Buf = B2 And &H20
            If Buf > 0 Then
                Buf = 1
            End If
            .CB时隙.SelectedIndex = Buf

            Try
                ' The alarm combo is refilled before selecting, and the stored value at byte 56 is
                ' used directly as its index; an index out of range lands in the Catch block.
                ComboBox刷新1(.CB紧急报警系统, LangNone, EMP, EMNamebuf, EMnum)
                RX = CH(Z, 56)
                .CB紧急报警系统.SelectedIndex = RX
            Catch ex As Exception
                Runng = "第" & RX & "列:紧急报警系统序号出界" & RX & "," & E4num
                Call DSTFS(TVDebug, True, Runng, 0)
                If TVDebug Then
                    Call FormMsgBox(LangStr(500), 213, Runng)
                End If
            End Try
            Forminit = True
            .CK紧急呼叫指示.Enabled = True
            .CK紧急警报指示.Enabled = True
            ' In byte 57, bit 2 (0x4) drives 紧急呼叫指示, bit 0 drives 紧急警报指示 and bit 1 drives 紧急警报回复.
            ' The reply box can be changed only while 紧急警报指示 is ticked.
            B2 = CH(Z, 57)
            .CK紧急呼叫指示.Checked = VBL(B2 And &H4)
            .CK紧急警报指示.Checked = VBL(B2 And &H1)
            .CK紧急警报回复.Checked = VBL(B2 And &H2)

            .CK紧急警报回复.Enabled = .CK紧急警报指示.Checked
            '========================================================================================
            '扫描列表（58H）取值1-36，1即不指定扫描列表。
            '扫描设置（59H）：第0bit：1-被呼自动开始扫描/0-不启用自动开始扫描；
            '第3bit：1-单独工作
            Try
                ' The scan lists are refilled without selection, then byte 58 is mapped here. For
                ' ModelType 9, stored values 0 and 1 both select item 0 and n > 1 selects n - 1,
                ' so 4 gives 3. The name lookup E1P(RX) uses RX before that shift, so a failing
                ' lookup skips the selection and lowers Forminit. Other models use the stored
                ' value directly as the index.
                DScan_listINIT(False)
                Select Case ModelType
                    Case 9

                        Try
                            RX = CH(Z, 58)
                            If RX = 1 Then
                                RX = 0
                            End If
                            Forminit = True
                            O = E1Namebuf(E1P(RX))

                            If RX > 1 Then
                                RX = RX - 1
                            End If
                            .CB扫描列表.SelectedIndex = RX
                            .LTScan.SelectedIndex = RX
                            .CK自动开始扫描.Enabled = VBL(RX)
                        Catch ex As Exception
                            Forminit = False
                        End Try
                    Case Else
                        RX = CH(Z, 58)
                        .CB扫描列表.SelectedIndex = RX
                        .CK自动开始扫描.Enabled = VBL(RX)
                End Select

                Try
                    .CB扫描列表.DropDownHeight = .CB扫描列表.ItemHeight * (E1num + 2)
                Catch

                End Try

            Catch ex As Exception
                Runng = "第" & RX & "列:扫描列表序号出界" & RX & "," & E4num
                Call DSTFS(TVDebug, True, Runng, 0)
                If TVDebug Then
                    Call FormMsgBox(LangStr(500), 213, Runng)
                End If
            End Try

            Buf = CH(Z, 59)
            .CK自动开始扫描.Checked = VBL(Buf And 1) '0x01 ：被呼自动开始扫描
            Buf = CH(Z, 59)
            .CK单独工作.Checked = VBL(Buf And 8) '0x08 ：单独工作

            ' With WorkENC on, the encrypt box is hidden and E7_ListInit fills and selects the key
            ' list. Otherwise the key combo is filled with "" where other lists pass LangNone, and
            ' bit 0 of byte 60 decides the key. When the bit is clear, nothing is selected and
            ' byte 61 is zeroed. When it is set, the index is byte 61 minus 1, or 0 when byte 61
            ' is 0.
            If WorkENC Then
                .CK加密.Visible = False
                E7_ListInit(True)
            Else
                'INIT 加密密钥
                ComboBox刷新1(.CB加密密钥, "", E7P, E7Namebuf, E7num)
                Forminit = True
                B3 = CH(Z, 60) And 1 'enable
                .CK加密.Checked = VBL(B3)
                Try
                    If B3 = 0 Then
                        .CB加密密钥.SelectedIndex = -1
                        CH(Z, 61) = 0
                    Else
                        Buf = CH(Z, 61)
                        If Buf > 0 Then
                            .CB加密密钥.SelectedIndex = Buf - 1
                        Else
                            .CB加密密钥.SelectedIndex = 0
                        End If
                    End If
                Catch ex As Exception
                End Try

                ' Bits 1 and 2 of byte 60 drive the random-key and multi-key boxes; AF6加密enable
                ' then follows the encrypt box.
                Buf = CH(Z, 60)

                B2 = Buf And 2
                .CK随机密钥加密.Checked = VBL(B2)
                B2 = Buf And 4
                .CK多密钥解密.Checked = VBL(B2)
                Call AF6加密enable(.CK加密.Checked)
            End If

            ' This runs after the channel's encryption was shown, so value 66 overrides that
            ' display by disabling encryption and deselecting the key. Value 67 only re-enables
            ' the encrypt box.
            Buf = SC.WW02(140)
            If Buf = 66 Then '单纯接收机 允许发射清零
                Call AF6加密enable(False)
                .CK加密.Enabled = False
                .CB加密密钥.SelectedIndex = -1
            End If
            Forminit = True
            If Buf = 67 Then '单纯发送机 允许启用
                .CK加密.Enabled = True
            End If


            Forminit = True
            P = 62
            B2 = CH(Z, P) And &H8 '0x8:直通复选框
            .CK直通双时隙.Checked = VBL(B2)

            '*********************************
            '0x1-语音前端功能检测1:打开（缺省）
            B2 = CH(Z, 53)
            ' Byte 53 ends up as 1 whatever it held, and the record is rewritten when it differed.
            If B2 <> 1 Then
                B2 = 1
                CH(Z, 53) = 1
            End If


            '0x01-定时前导1 0x02-定时前导3 0x04-定时前导5 相加，定时前导的优先级次序
            B2 = CH(Z, 54) And 3  'bit0-1
            ' Bits 0-1 of byte 54 select the preamble-preference index. A value of 3 is shown as
            ' 0, and those two bits are cleared in the record.
            If B2 = 3 Then
                B2 = 0
                CH(Z, 54) = CH(Z, 54) And 252
            End If
            Try
                .CB定时前导首选项.SelectedIndex = B2
            Catch ex As Exception
            End Try
            .CB呼入时发射时限.SelectedIndex = 0  '别的机型无呼入时间限制
            CHnum_Recount()
        End With

        ' The add and delete buttons are refreshed after the editors are loaded.
        Call AFCHDbnset()
        Forminit = False
        Return Runcode
    End Function

    ''' <summary>
    ''' Sets the add-count spinner to the slots still free out of 256, which CHDn and CHAn share;
    ''' for example, 200 + 50 leaves a maximum of 6. With no free slot, the spinner and add button
    ''' are disabled. Otherwise Value is set to 0 before Maximum changes and to 1 afterwards.
    ''' </summary>
    Public Sub CHnum_Recount()
        With AF6数字信道1
            Dim Z As Object

            Z = 256 - CHDn - CHAn
            Try
                If Z = 0 Then
                    .UPADDn.Value = 0 : .UPADDn.Enabled = False : .BNaddn.Enabled = False
                Else
                    .UPADDn.Value = 0 : .UPADDn.Maximum = Z : .UPADDn.Value = 1
                    .UPADDn.Enabled = True : .BNaddn.Enabled = True
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Refills the alarm-system combo with a drop-down of EMnum + 2 items, returning after a log
    ''' entry if the fill throws. With BL set and a row present, it selects byte 56 of that channel,
    ''' or only reports the value when it exceeds EMnum.
    ''' </summary>
    Public Sub EM紧急报警_ListINIT(BL As Boolean)
        Dim RX As Object

        With AF6数字信道1
            Try
                ComboBox刷新1(.CB紧急报警系统, LangNone, EMP, EMNamebuf, EMnum)
            Catch ex As Exception
                Call DSTFS(TVDebug, True, "紧急报警列表 建表异常", 0)
                Exit Sub
            End Try

            Try
                .CB紧急报警系统.DropDownHeight = .CB紧急报警系统.ItemHeight * (EMnum + 2)
            Catch ex As Exception
            End Try

            If DGV1RI = -1 Then Exit Sub
            If BL = True Then
                Dim N As Integer = CHDI(DGV1RI)

                Try
                    RX = CH(N, 56)

                    If RX > EMnum Then
                        Runng = "第" & RX & "列:警急报警列表序号出界 " & RX & ">" & EMnum
                        Call DSTFS(TVDebug, True, Runng, 0)
                        If TVDebug Then
                            Call FormMsgBox(LangStr(500), 213, Runng)
                        End If
                    Else
                        Forminit = True
                        .CB紧急报警系统.SelectedIndex = RX
                        Forminit = False
                    End If
                Catch ex As Exception
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills the contact combo and list box from the E4 arrays and caps the drop-down at 320
    ''' pixels; for example, item height 16 with 30 entries gives 512, which is cut to 320. With BL
    ''' set, Group_ListIndex selects the stored contact and its result goes to Runcode.
    ''' </summary>
    Public Sub Group_ListINIT(BL As Boolean)
        Dim P As Integer

        With AF6数字信道1
            Try
                ComboBox刷新1(.CB发射联系人, LangNone, E4P, E4Namebuf, E4num)
                ListBox刷新1(.LTTxContact, LangNone, E4P, E4Namebuf, E4num)
            Catch ex As Exception
                If TVDebug Then
                    Call DSTFS(TVDebug, True, "联系人列表 下拉清单异常", 0)
                End If
            End Try
            Try
                P = .CB发射联系人.ItemHeight * (E4num + 2)
                If P > 320 Then
                    P = 320
                End If
                .CB发射联系人.DropDownHeight = P
            Catch ex As Exception
            End Try
        End With
        If BL Then
            Runcode = Group_ListIndex()
        End If
        Forminit = False
    End Sub ' 联系人列表

    ''' <summary>
    ''' Uses row DGV1RI's two-byte contact number at offset 48 directly as the combo index, with 0
    ''' meaning none and LBcall cleared. A number above E4num is only reported under TVDebug and
    ''' leaves the selection unchanged. The function returns True on every path.
    ''' </summary>
    Public Function Group_ListIndex() As Boolean
        If DGV1RI = -1 Then
            Return True
        End If
        Dim N As Integer = CHDI(DGV1RI), O As Object
        With AF6数字信道1
            O = DDint(CH, N, 48) ' 取编号
            If O > E4num Then
                If TVDebug Then
                    Runng = "数字信道第" & N & "列::联系人序号出界 " & O & ">" & E4num
                    Call DSTFS(TVDebug, True, Runng, 0)
                    Call FormMsgBox(LangStr(500), 213, Runng)
                End If
                Return True
            End If
            Forminit = True
            Try
                .CB发射联系人.SelectedIndex = O
            Catch ex As Exception

                If TVDebug Then
                    Call DSTFS(TVDebug, True, "联系人列表 序号异常", 0)
                    Call FormMsgBox(LangStr(500), 213, "联系人列表 序号异常")
                End If
            End Try

            If O = 0 Then
                .LBcall.Text = ""
            Else
                ' Stored contact numbers are 1-based, so the type label reads entry O - 1 of E4P.
                .LBcall.Text = LangStr(117 + E4TY(E4P(O - 1)))
            End If
            Forminit = False
        End With
        Return True
    End Function ' DCHD联系人列表序号定位

    ''' <summary>
    ''' Builds the ModelType 9 scan lists: item 0 is LangNone, and items 1 onward name E1P(1) to
    ''' E1P(E1num - 1), so entry 0 is never listed. The stored byte 58 maps 0 and 1 to item 0 and n
    ''' &gt; 1 to n - 1, so 5 gives 4. The tooltip shows the name of E1P(O) before that shift. The
    ''' function returns False on any failure and True when no row is present.
    ''' </summary>
    Public Function DScan_Listupdata_P4() As Boolean
        Dim P As Integer, Buf As String, Z As Integer
        Dim O As Object

        Try
            Try
                P = AF6数字信道1.CB扫描列表.ItemHeight
                P = P * (E1num + 2)
                If P > 400 Then
                    P = 400
                End If
                AF6数字信道1.CB扫描列表.DropDownHeight = P
            Catch ex As Exception
            End Try

            With AF6数字信道1.CB扫描列表
                .Items.Clear()
                .Items.Add(LangNone) '不指定扫描列表
                If E1num > 1 Then
                    For N As Integer = 1 To E1num - 1
                        Buf = E1Namebuf(E1P(N))
                        .Items.Add(Buf)
                    Next
                End If
            End With

            With AF6数字信道1.LTScan
                .Items.Clear()
                .Items.Add(LangNone) '不指定扫描列表
                If E1num > 1 Then
                    For N As Integer = 1 To E1num - 1
                        Buf = E1Namebuf(E1P(N))
                        .Items.Add(Buf)
                    Next
                End If
            End With
        Catch ex As Exception
            Return False
        End Try

        If DGV1RI = -1 Then
            Return True
        End If
        Z = CHDI(DGV1RI)
        With AF6数字信道1
            Try
                O = CH(Z, 58)
                If O = 1 Then
                    O = 0
                End If
                Forminit = True
                Buf = E1Namebuf(E1P(O))
                .ToolTip1.SetToolTip(.CB扫描列表, Buf)
                If O > 1 Then
                    O = O - 1
                End If

                .CB扫描列表.SelectedIndex = O
                .LTScan.SelectedIndex = O
                .CK自动开始扫描.Enabled = VBL(O)
            Catch ex As Exception

                Forminit = False
                Return False
            End Try
        End With
        Forminit = False
        Return True
    End Function

    ''' <summary>
    ''' Builds the scan lists according to ModelType. ModelType 9 uses DScan_Listupdata_P4, which
    ''' also selects when a row exists; other models list every E1 entry. The drop-down is capped at
    ''' 400 pixels, and with BL set, Scan_ListIndex selects the stored entry.
    ''' </summary>
    Public Sub DScan_listINIT(BL As Boolean)

        With AF6数字信道1
            Try
                Select Case ModelType
                    Case 9
                        Runcode = DScan_Listupdata_P4()   '绑定序号为指针*********
                    Case Else
                        Runcode = ComboBox刷新1(.CB扫描列表, LangNone, E1P, E1Namebuf, E1num)  ' 绑定序号为指针*********
                        Runcode = ListBox刷新1(.LTScan, LangNone, E1P, E1Namebuf, E1num)
                End Select

            Catch ex As Exception
                If TVDebug Then
                    Call DSTFS(TVDebug, True, "扫描列表 下拉清单异常", 0)
                End If
            End Try
            Try
                Dim P As Integer = .CB扫描列表.ItemHeight * (E1num + 2)
                If P > 400 Then
                    P = 400
                End If
                .CB扫描列表.DropDownHeight = P
            Catch ex As Exception
            End Try
        End With
        If BL Then
            Runcode = Scan_ListIndex()
        End If
        Forminit = False
    End Sub

    ''' <summary>
    ''' Selects byte 58 of row DGV1RI in both scan lists, applying the ModelType 9 mapping used by
    ''' DScan_Listupdata_P4. Other models use the value as stored. An index out of range returns
    ''' False, with a report under TVDebug.
    ''' </summary>
    Public Function Scan_ListIndex() As Boolean
        If DGV1RI = -1 Then
            Return True
        End If
        Dim N As Integer = CHDI(DGV1RI), O As Object

        With AF6数字信道1
            Try
                Forminit = True
                O = CH(N, 58)
                Select Case ModelType
                    Case 9
                        If O = 1 Then
                            O = 0
                        End If
                        If O > 1 Then
                            O = O - 1
                        End If
                End Select
                .CB扫描列表.SelectedIndex = O
                .LTScan.SelectedIndex = O

                .CK自动开始扫描.Enabled = VBL(O)
            Catch ex As Exception
                If TVDebug Then
                    Call DSTFS(TVDebug, True, "扫描列表 序号异常", 0)
                    Call FormMsgBox(LangStr(500), 213, "扫描列表 序号异常")
                End If
                Return False
            End Try
        End With
        Return True
    End Function

    Public Sub RxGroup_ListINIT(BL As Boolean)
        With AF6数字信道1
            Try
                Runcode = ComboBox刷新1(.CB接收组列表, LangNone, E5P, E5Namebuf, E5num)
                Runcode = ListBox刷新1(.LTRxGroup, LangNone, E5P, E5Namebuf, E5num)
            Catch ex As Exception
                Call DSTFS(TVDebug, True, "接收组列表 建表异常", 0)
            End Try

            Try
                .CB接收组列表.DropDownHeight = .CB接收组列表.ItemHeight * (E5num + 2)
            Catch ex As Exception
            End Try
        End With

        If BL Then
            Runcode = RxGroup_ListIndex()
        End If
        Forminit = False
    End Sub ' 接收组列表

    ''' <summary>
    ''' Uses row DGV1RI's two-byte receive-group number at offset 50 as the index of both
    ''' receive-group lists. A number above E5num, or a failed selection, sets Runcode False and is
    ''' reported only under TVDebug. The function returns True regardless.
    ''' </summary>
    Public Function RxGroup_ListIndex() As Boolean
        If DGV1RI = -1 Then
            Return True
        End If
        Dim Z As Integer = CHDI(DGV1RI), C As Integer
        With AF6数字信道1
            Runcode = True
            '接收组列表（32H）：0x0000-无设置 其它-接收组编号
            Try
                C = DDint(CH, Z, 50) ' 取编号 接收组
                If C > E5num Then
                    Runcode = False
                Else
                    Forminit = True
                    .CB接收组列表.SelectedIndex = C
                    .LTRxGroup.SelectedIndex = C
                    Forminit = False
                End If
            Catch ex As Exception
                Runcode = False
            End Try

            If Runcode = False Then
                If TVDebug Then
                    Runng = "数字信道: 第" & C & "接收组列表序号出界. " & C & ">" & E5num
                    Call FormMsgBox(LangStr(500), 213, Runng)
                    Call DSTFS(TVDebug, True, Runng, 0)
                End If
            End If

        End With
        Return True
    End Function ' DCHD接收组列表序号定位

    ''' <summary>
    ''' Returns False without touching the key combo while no row is present. Otherwise it fills the
    ''' combo from the E7 arrays and, with BL set, selects through E7_ListIndex.
    ''' </summary>
    Public Function E7_ListInit(BL As Boolean) As Boolean
        Dim Z As Integer

        If DGV1RI = -1 Then
            Return False
        End If
        Z = CHDI(DGV1RI)
        With AF6数字信道1
            Try
                Runcode = ComboBox刷新1(.CB加密密钥, LangNone, E7P, E7Namebuf, E7num)
            Catch ex As Exception
                Call DSTFS(TVDebug, True, "加密列表 建表异常", 0)
                Return False
            End Try
            If BL Then
                E7_ListIndex()
            End If
            Forminit = False
        End With
        Return True
    End Function

    '基本加密密钥：enable = (CH(I, 60) And 0x01)
    Public Function E7_ListIndex() As Boolean
        If DGV1RI = -1 Then
            Return True  '尚未就绪
        End If
        Dim I As Integer = CHDI(DGV1RI), J As Integer = 60
        Dim PZ As Byte = CH(I, J) And 1 'enable
        Dim O As Object, P As Object

        With AF6数字信道1
            Forminit = True
            O = CH(I, 61)
            If O > 30 Then
                O = 0
            End If
            Try
                If O = 0 Then
                    '密钥序号为0，加密使能无效
                    E7enc_CKenable(False)
                    CH(I, J) = CH(I, J) And 254 ' 0xfe
                    .CB加密密钥.SelectedIndex = 0
                Else
                    If PZ = 0 Then
                        E7enc_CKenable(False)
                        CH(I, 61) = 0 : .CB加密密钥.SelectedIndex = 0
                    Else
                        E7enc_CKenable(True)
                        CH(I, J) = CH(I, J) Or 1 '置加密密钥标志位 0x01
                        .CB加密密钥.SelectedIndex = O '选择密钥
                    End If
                End If
            Catch ex As Exception '序号越界
            End Try
            Try
                O = CH(I, J)
                P = O And &H2 '0x02: Randkey Enable
                .CK随机密钥加密.Checked = VBL(P)
                P = O And &H4
                .CK多密钥解密.Checked = VBL(P)
            Catch ex As Exception
            End Try
        End With
        Forminit = False
        Return Runcode
    End Function

    ''' <summary>
    ''' Enables or disables the random-key and multi-key boxes, and unchecks them when disabling.
    ''' That path leaves Forminit False, so in E7_ListIndex the later box assignments run with the
    ''' flag lowered.
    ''' </summary>
    Public Sub E7enc_CKenable(BL As Boolean)
        With AF6数字信道1
            .CK随机密钥加密.Enabled = BL : .CK多密钥解密.Enabled = BL
            If BL = False Then
                Forminit = True
                .CK随机密钥加密.Checked = False
                .CK多密钥解密.Checked = False
                Forminit = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Removes member DELno from every E5 group and renumbers the others: members above DELno drop
    ''' by one and order is kept. For example, {2,5,7} with DELno 5 becomes {2,6}. E5Mn takes the
    ''' new count. The scratch array has 16 slots, so at most 16 kept members fit.
    ''' </summary>
    Public Sub 移除成员1(DELno As Integer)

        Dim N1 As Integer, N2 As Integer, o As Integer
        Dim Array(15) As Integer
        Dim Z As Integer, I As Integer
        For N As Integer = 0 To E5num - 1
            N1 = E5P(N)
            o = E5Mn(N1)
            If o = 0 Then
                Continue For
            End If
            I = 0
            For N2 = 0 To o - 1
                Z = E5M(N1, N2)
                If Z = DELno Then
                Else
                    If Z > DELno Then
                        Z = Z - 1
                    End If
                    Array(I) = Z
                    I = I + 1
                End If
            Next
            E5Mn(N1) = I
            For N2 = 0 To I - 1
                E5M(N1, N2) = Array(N2)
            Next
        Next
    End Sub '移除接收组成员

    ''' <summary>
    ''' For each of the first Num lists named by Exp, removes every member equal to Delno and keeps
    ''' the order. Unlike 移除成员1, it does not renumber the remaining members, so {4,9,4} with Delno 4
    ''' becomes {9}. The scratch array holds 101 members.
    ''' </summary>
    Public Sub 移除成员(Exp() As Integer, Num As Integer, ExM(,) As Integer, ExMn() As Integer, Delno As Integer)

        Dim N1 As Integer, N2 As Integer, o As Integer
        Dim Array(100) As Integer
        Dim Z As Integer, I As Integer
        For N As Integer = 0 To Num - 1
            Z = Exp(N)
            o = ExMn(Z)
            If o = 0 Then
                Continue For
            End If
            I = 0
            For N2 = 0 To o - 1
                N1 = ExM(Z, N2)
                If N1 = Delno Then
                Else
                    Array(I) = N1
                    I = I + 1
                End If
            Next
            ExMn(Z) = I
            For N2 = 0 To I - 1
                ExM(Z, N2) = Array(N2)
            Next
        Next
    End Sub '移除成员

    ''' <summary>
    ''' Adds N channels of type TY (0 digital, 1 analog) to the end of list XI (Xn entries): each
    ''' copies record S and is named Prefix with the first free number; Freq, when given, sets the
    ''' frequencies of new channel K (from 0) in record A. A slot is free when no list holds it
    ''' (CHP), which FindAddrCH reads from Chz. Both lists together hold at most 256.
    ''' </summary>
    Public Sub CHAddN(XI() As Integer, ByRef Xn As Integer, TY As Integer, Prefix As String, S As Integer, N As Integer,
                      Optional Freq As Action(Of Integer, Integer) = Nothing)
        ' U(I) is 0 where Chz(I) is -1 and 1 otherwise. It is rebuilt on every pass, after slots
        ' whose CHP is 0 are reset, so the slot taken on the previous pass is counted.
        Dim U(256) As Integer
        For K As Integer = 1 To N
            ' The loop stops once both lists reach 256 together, so fewer than N channels may be
            ' added.
            If CHDn + CHAn >= 256 Then Exit For
            For I As Integer = 1 To 256
                If CHP(I) = 0 Then Chz(I) = -1
                U(I) = If(Chz(I) = -1, 0, 1)
            Next
            Dim A As Integer = FindAddrCH(XI, Chz, 256, Xn, TY)
            ' All 72 bytes are copied from record S, then byte 32 becomes TY and the two-byte
            ' field at offset 70 becomes the new record number A.
            For J As Integer = 0 To 71
                CH(A, J) = CH(S, J)
            Next
            CH(A, 32) = TY
            IntToDD(CH, A, 70, A)
            CHname(A) = NewName_CheckCH(256, CHname, Prefix, U)
            ' Freq receives the new record A and this channel's 0-based place K - 1 in the batch.
            If Freq IsNot Nothing Then Freq(A, K - 1)
            ' Nonzero CHP(A) keeps the next pass from resetting Chz(A) to -1.
            CHP(A) = A
            Xn += 1
        Next
    End Sub

    ''' <summary>Talkaround (CK) is offered only while Rx and Tx differ; it is cleared when they are equal.</summary>
    Public Sub TalkaroundSet(CK As CheckBox, RX As NumericUpDown, TX As NumericUpDown)
        CK.Enabled = RX.Value <> TX.Value
        If Not CK.Enabled Then CK.Checked = False
    End Sub

    ''' <summary>
    ''' Sets every tick box, choice and number of From on the control of the same name in Into,
    ''' with the choices' items and the numbers' limits too when Lists is True; Leave names those
    ''' passed over. The add-N dialogs open on a channel page's editors this way, and the page's
    ''' editors store the dialog's settings into a new channel.
    ''' </summary>
    Public Sub EditorsCopy(From As Control, Into As Control, Lists As Boolean, ParamArray Leave() As String)
        For Each C As Control In From.Controls
            ' The recursion runs first, so editors inside containers are copied; a container
            ' itself matches none of the three types handled below.
            EditorsCopy(C, Into, Lists, Leave)
            If String.IsNullOrEmpty(C.Name) OrElse Leave.Contains(C.Name) Then Continue For
            ' Find searches all descendants of Into, and when several controls share the name only
            ' the first found is used.
            Dim Found() As Control = Into.Controls.Find(C.Name, True)
            If Found.Length = 0 Then Continue For
            ' Late-bound Object variables let Checked, SelectedIndex, Items, Minimum, Maximum and
            ' Value be read and set without casting.
            Dim F As Object = C, T As Object = Found(0)
            If TypeOf C Is CheckBox Then
                T.Checked = F.Checked
            ElseIf TypeOf C Is ComboBox Then
                If Lists Then T.Items.Clear() : T.Items.AddRange(CType(C, ComboBox).Items.Cast(Of Object).ToArray())
                ' The index is capped at the target's last item, and a source index of -1, or an
                ' empty target, gives -1.
                T.SelectedIndex = Math.Min(F.SelectedIndex, T.Items.Count - 1)
            ElseIf TypeOf C Is NumericUpDown Then
                ' Limits are copied before Value, so the new value is checked against the source's
                ' range.
                If Lists Then T.Minimum = F.Minimum : T.Maximum = F.Maximum
                T.Value = F.Value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes row R of list XI (Xn entries): the channel leaves the zones and scan lists, its
    ''' slot is emptied for FindAddrCH, and the later rows move up one.
    ''' </summary>
    Public Sub CHDel(XI() As Integer, ByRef Xn As Integer, R As Integer)
        ' Zone and scan-list membership is removed by record number A, not by row R.
        Dim A As Integer = XI(R)
        移除成员(E0P, E0num, E0M, E0Mn, A)
        移除成员(E1P, E1num, E1M, E1Mn, A)
        ' All 72 bytes of the record are set to 255.
        For J As Integer = 0 To 71
            CH(A, J) = 255
        Next
        CHname(A) = "" : Chz(A) = -1 : CHP(A) = 0
        ' Later rows move up one. The old last entry XI(Xn - 1) is left in place but falls outside
        ' the reduced count.
        For I As Integer = R To Xn - 2
            XI(I) = XI(I + 1)
        Next
        Xn -= 1
    End Sub

    ''' <summary>
    ''' Deletes member P of list z by shifting later members down one, zeroing slot N3 and
    ''' decrementing the count. For example, with count 3 and P = 1, slot 1 takes slot 2, slot 2
    ''' takes slot 3, and slot 3 becomes 0. The shift reads slot N3, one past the last member, so DD
    ''' needs that column. When P is the last member, only the count drops.
    ''' </summary>
    Public Sub Data上移(DD(,) As Integer, z As Integer, P As Integer, ExMn() As Integer)
        Dim N3 As Integer
        N3 = ExMn(z)
        If P <> N3 - 1 Then

            For J As Integer = P To N3 - 1
                DD(z, J) = DD(z, J + 1)
            Next

        End If
        DD(z, N3) = 0
        ExMn(z) -= 1
    End Sub

    ''' <summary>
    ''' Delete is enabled only while more than one digital channel exists, so the last one cannot be
    ''' removed. Add is disabled once the two lists total 256.
    ''' </summary>
    Public Sub AFCHDbnset()
        With AF6数字信道1

            If CHDn > 1 Then
                .BNdel.Enabled = True
            Else
                .BNdel.Enabled = False
            End If
            If CHDn + CHAn = 256 Then
                .BNAdd.Enabled = False
            Else
                .BNAdd.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lists each E4 entry as its 1-based position, its name and its slot number E4P(N), passed
    ''' through No33 with width 3 and No22 with 27.
    ''' </summary>
    Public Sub DCHListbox1刷新()
        Dim Z As Integer
        AF6数字信道1.ListBox1.Items.Clear()
        For N As Integer = 0 To E4num - 1
            Z = E4P(N)
            AF6数字信道1.ListBox1.Items.Add(No33(N + 1, 3) & " " & No22(E4Namebuf(Z), 27) & No33(Z, 3))
        Next
    End Sub

    ''' <summary>
    ''' BL True enables the transmit-side labels, combos and spinners, and False disables them. The
    ''' frequency-offset editors follow BL only while frequency sync is unticked, and stay disabled
    ''' while it is ticked.
    ''' </summary>
    Public Sub DRXonly_set(BL As Boolean)
        With AF6数字信道1
            .CK频率同步.Enabled = BL
            If .CK频率同步.Checked = True Then
                .FREQOFFSETenable(False)
            Else
                .FREQOFFSETenable(BL)
            End If
            .LB发射频率.Enabled = BL : .LB功率级别.Enabled = BL : .LB发射允许条件.Enabled = BL
            .LB超时禁发时间.Enabled = BL : .LB预告警时间.Enabled = BL : .LB再按键时间.Enabled = BL : .UP发射频率.Enabled = BL
            .CB功率级别.Enabled = BL : .CB发射允许条件.Enabled = BL : .CB超时禁发时间.Enabled = BL
            .UP预告警时间.Enabled = BL
            .UP再按键时间.Enabled = BL
            .LB发射联系人.Enabled = BL : .CB发射联系人.Enabled = BL : .CK个呼确认.Enabled = BL

        End With
    End Sub

End Module
