' Loads the analog-channel table into the AFCA editor and writes edits back, keeping each
' channel's bytes in CH consistent with what the controls show. AF6DGV2_INIT rebuilds the grid one
' row per analog channel through AF6DGV2_add1, mapping grid row N to CH row CHAI(N). AF6CHAsetup
' then fills the detail controls for one row, clamping or rewriting out-of-range bytes as it reads
' them. Helpers rebuild the scan-list choices, size and place the list boxes and up-downs that
' edit a grid cell, and turn controls on or off for receive-only and add/delete limits. Forminit
' is raised around most programmatic control changes and cleared afterwards, and several routines
' clear it on exit, so callers re-raise it when they still need it.
Imports Valredex.Adim
Imports Valredex.Csetting
Imports Valredex.D_ReadToLoad
Imports Valredex.ZZ
Imports Valredex.D_Lang
Imports Valredex.File_Save
Imports Valredex.Z_SUB
Imports Valredex.Z_show
Imports Valredex.MsgBox
Imports Valredex.Friend_Sub
Imports Valredex.Form初始化
Imports Valredex.Z_Disp
Module DCHA模拟信道
#Region "FormModelA单元"
    ''' <summary>
    ''' Puts the current language's strings on the AFCAN form; combo items are only replaced where
    ''' they already exist, behind count checks or Try blocks.
    ''' </summary>
    Sub AFCAN_Lang()
        With AFCAN
            .LB模式.Text = LangStr(161)
            .GroupBox1.Text = LangStr(356)
            .LB信道序号.Text = LangStr(269)
            .LB信道别名.Text = LangStr(270)
            .Label5.Text = LangStr(444)
            .Label212.Text = LangStr(445)
            .Label6.Text = LangStr(446)
            .Label2.Text = LangStr(149)
            .Label7.Text = LangStr(215)
            .Label8.Text = LangStr(227)
            .LBFreqMHz.Text = LangStr(441)
            .LB频率间隔.Text = LangStr(442)
            .CK频率同步.Text = LangStr(284)
            .LB信道间隔.Text = LangStr(253)
            .LB扫描漫游列表.Text = LangStr(208)
            .CB扫描列表A.Items(0) = LangStr(1900)
            .CK自动开始扫描.Text = LangStr(209)
            .GroupBox2.Text = LangStr(297)
            .LB亚音频尾音消除.Text = LangStr(265)
            .CK尾音消除.Text = LangStr(266)
            .CK只接收.Text = LangStr(205)
            .CK脱网.Text = LangStr(206)
            .LB亚音解码.Text = LangStr(263)
            .LB亚音编码.Text = LangStr(264)
            .LB发射允许条件.Text = LangStr(229)
            Try
                If .CB发射允许条件.Items.Count >= 2 Then
                    .CB发射允许条件.Items(0) = LangStr(241)
                    .CB发射允许条件.Items(1) = LangStr(242)
                End If
            Catch ex As Exception
            End Try
            .LB功率级别.Text = LangStr(231)
            If .CB功率级别A.Items.Count >= 2 Then
                .CB功率级别A.Items(0) = LangStr(244) '"低"
                .CB功率级别A.Items(1) = LangStr(245) '"高"
            End If
            .CB超时禁发时间.Items(0) = LangStr(241)
            .LB超时禁发时间.Text = LangStr(234)
            .LB预告警时间.Text = LangStr(235)
            .LB再按键时间.Text = LangStr(236)
            .GB1.Text = LangStr(215)
            .GB2.Text = LangStr(443)
            .BNok.Text = LangStr(171) : .BNcancel.Text = LangStr(173)
            Try
                ' Forminit is raised before the tone combos' first item is replaced and is cleared
                ' after the With block, even when the Try fails.
                Forminit = True
                .CB亚音解码.Items(0) = LangNone
                .CB亚音编码.Items(0) = LangNone
            Catch ex As Exception
            End Try
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' Clears and refills the grid and the channel-number combo from CH, with one row per analog
    ''' channel in CHAI order; the value is True on every path.
    ''' </summary>
    Public Function AF6DGV2_INIT()
        Forminit = True
        Freqrange(F终止频率, F起始频率)
        Dim CI As Integer
        ' The scan-list and alarm choices list the scan and alarm pages' entries as they are now.
        AScan_listINIT(False)
        ComboBox刷新1(AFCA.CB紧急报警系统, LangNone, EMP, EMNamebuf, EMnum)
        ' AScan_listINIT clears Forminit on exit, so it is raised again before the grid is
        ' rebuilt.
        Forminit = True
        With AFCA
            .DGV.Rows.Clear()
            .CB信道编号.Items.Clear()
            ' With no analog channels the detail panel is disabled and the grid stays empty.
            If CHAn = 0 Then
                .Panel2.Enabled = False
                Forminit = False
                Return True
            End If
            .Panel2.Enabled = True
            ' Rows must be added in order, because AF6DGV2_add1 appends one row and then writes to
            ' index L, so L has to equal the row count before the call.
            For N = 0 To CHAn - 1
                CI = CHAI(N)
                AF6DGV2_add1(N, CI)
            Next
            .DGV.Refresh()
        End With
        Forminit = False
        Return True
    End Function
    ''' <summary>
    ''' Appends grid row L for CH row Z, with columns 0 number, 1 name, 2 and 3 frequencies, 4
    ''' power, 5 receive-only text, 6 and 7 tones, and 8 scan list. It also normalizes some bytes of
    ''' Z and leaves the tone and scan combos on Z's values.
    ''' </summary>
    Public Sub AF6DGV2_add1(ByVal L As Integer, ByVal Z As Integer)
        Forminit = True '当前rowindex 变成L
        Dim NM As String
        Dim CI As Integer
        Dim A1, A2 As Byte
        Dim DD, DD1 As Double
        With AFCA
            .CB信道编号.Items.Add(L + 1)
            Try
                .DGV.Rows.Add(1)
                .DGV.Item(0, L).Value = L + 1
                .DGV.Item(1, L).Value = CHname(Z)
                DD = CHFreqMHz(Z, 36)
                DD1 = CHFreqMHz(Z, 40)
                .DGV.Item(2, L).Value = DD
                .DGV.Item(3, L).Value = DD1
                ' When receive and transmit frequencies are equal, bit 1 of byte 55 is cleared
                ' (253 masks out only that bit), the same rule AF6CHAsetup applies to CK脱网.
                If DD = DD1 Then
                    P = 55
                    A1 = CH(Z, P)
                    If (A1 And 2) > 0 Then CH(Z, P) = A1 And 253
                End If
            Catch ex As Exception
            End Try
            Try
                A1 = CH(Z, 33)       '发射功率
                A2 = A1 And 3
                NM = LangStr(244) '"低"
                ' Any nonzero power code in bits 0–1 of byte 33 is shown as the second string and
                ' stored as 2; for example byte &H43 becomes &H42. And binds tighter than Or here.
                If A2 <> 0 Then
                    NM = LangStr(245) '"高"
                    If A2 <> 2 Then CH(Z, 33) = A1 And 252 Or 2
                End If
                .DGV.Item(4, L).Value = NM
            Catch ex As Exception
            End Try
            ' Bit 6 of byte 33 drives both CK只接收 and column 5; &H40 gives A2 = 1.
            A1 = CH(Z, 33)
            A2 = (A1 And 64) \ 64   '只接收
            .CK只接收.Checked = VBL(A2)
            NM = LangStr(514)
            If A2 = 1 Then NM = LangStr(513)
            .DGV.Item(5, L).Value = NM
            Try
                ' The tone text comes from setting the form's combo to Toneindex's result and
                ' reading back SelectedItem, so the combos end on this channel's tones; an
                ' out-of-range index is swallowed and the cell keeps its previous value.
                CI = Toneindex(Z, 58)       '亚音解码
                .CB亚音解码.SelectedIndex = CI
                .DGV.Item(6, L).Value = .CB亚音解码.SelectedItem
            Catch ex As Exception
            End Try
            Try
                .CB亚音编码.SelectedIndex = Toneindex(Z, 60)       '亚音编码
                .DGV.Item(7, L).Value = .CB亚音编码.SelectedItem
            Catch ex As Exception
            End Try
            Try
                ' Scan-list byte 54 is read through DDCheck with range 0..E1num, matching the
                ' combo's None entry plus E1num lists.
                A1 = DDCheck(CH, Z, 54, 0, E1num, 0, "扫描列表A")
                .CB扫描列表A.SelectedIndex = A1
            Catch ex As Exception
            End Try
            .DGV.Item(8, L).Value = .CB扫描列表A.SelectedItem
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' Renumbers references stored at offset P (one byte, or two bytes through DDint/IntToDD) in
    ''' every analog channel. A value equal to DelSN becomes NewSN and its grid cell in column GP
    ''' gets News when GP &gt; 0. Larger values drop by one, so with DelSN = 2 and NewSN = 0 the
    ''' values 1, 2 and 3 become 1, 0 and 2.
    ''' </summary>
    Sub CHAvalueset(ByVal P As Integer, Bytes As Integer, DelSN As Integer, NewSN As Integer, GP As Integer, News As String)
        Dim N As Integer
        Dim Znn As Integer
        Dim X As Integer
        For N = 0 To CHAn - 1
            X = CHAI(N)
            If Bytes = 1 Then
                Znn = CH(X, P)
            End If
            If Bytes = 2 Then
                Znn = DDint(CH, X, P)
            End If
            ' Values below DelSN fall to Case Else and stay unchanged; shifted values get no grid
            ' update, only matched ones do.
            Select Case Znn
                Case DelSN
                    If Bytes = 1 Then
                        CH(X, P) = NewSN
                    End If
                    If Bytes = 2 Then
                        IntToDD(CH, X, P, NewSN)
                    End If
                    Forminit = True
                    If GP > 0 Then
                        AFCA.DGV.Rows(N).Cells(GP).Value = News
                    End If
                Case Is > DelSN
                    If Bytes = 1 Then
                        CH(X, P) = Znn - 1
                    End If
                    If Bytes = 2 Then
                        IntToDD(CH, X, P, Znn - 1)
                    End If
                Case Else
            End Select
        Next N

        Forminit = False
    End Sub
    ''' <summary>
    ''' Fills every detail control from channel CHAI(L) and corrects invalid bytes in CH as it goes;
    ''' returns True.
    ''' </summary>
    Public Function AF6CHAsetup(ByVal L As Integer) As Boolean
        Dim S As Integer
        S = CHAI(L)
        Dim A1, A2 As Integer
        Dim B8 As Boolean
        Dim QVp1 As Object
        Dim DD, DD1 As Double
        With AFCA
            If CHAn = 0 Then Return True
            Forminit = True
            ' The combo selection is skipped when L is beyond its items, and a failed grid-cell
            ' selection is ignored.
            If .CB信道编号.Items.Count > L Then
                .CB信道编号.SelectedIndex = L
            End If
            .TT信道别名.Text = CHname(S)
            Try
                .DGV.Rows(L).Cells(0).Selected = True
            Catch ex As Exception
            End Try
            ' DD1 holds the receive frequency (offset 36) and DD the transmit frequency (offset
            ' 40), the reverse of the names used in AF6DGV2_add1.
            DD1 = CHFreqMHz(S, 36)
            DD = CHFreqMHz(S, 40)
            Try
                ' Forminit is left cleared while the two frequency up-downs are set, and is raised
                ' again only before CK耳语.
                Forminit = False
                .UP接收频率.Value = DD1
            Catch ex As Exception
            End Try
            '   确定频率偏差  发射频率=接收频率,
            If .CK频率同步.Checked = True Then
                ' With frequency sync on, a differing transmit frequency is overwritten in CH with
                ' the receive one before it is displayed.
                If DD1 <> DD Then
                    DD = DD1
                    FreqToCH(CH, S, 40, DD1)
                End If
            End If
            Try
                Forminit = False
                .UP发射频率.Value = DD
            Catch ex As Exception
            End Try
            P = 55
            ' Equal frequencies force bit 1 of byte 55 off and lock CK脱网; otherwise the box shows
            ' that bit and can be changed.
            If DD = DD1 Then
                .CK脱网.Enabled = False
                .CK脱网.Checked = False
                CH(S, P) = CH(S, P) And 253
            Else
                .CK脱网.Enabled = True
                .CK脱网.Checked = VBL(CH(S, P) And 2)
            End If

            A1 = CH(S, 33)
            A2 = A1 And &HC '频道间隔
            ' Spacing bits 2–3 of byte 33 accept only 0 or 8; the codes 4 and 12 are cleared in
            ' CH, and 8 maps to combo index 1.
            If A2 = 4 Or A2 = 12 Then
                CH(S, 33) = A1 And &HF3
                A2 = 0
            End If
            If A2 > 0 Then A2 = 1  '13k band 25k
            .CB信道间隔.SelectedIndex = A2
            ' The spacing index also sets the frequency step on both channel forms through
            ' FreqStepKHZ.
            FreqStepKHZ(A2)
            Try '扫描列表
                ' Byte 54 is used directly as the combo index; an index beyond the combo's items
                ' throws, and the Try leaves the previous selection in place.
                QVp1 = CH(S, 54)
                .CB扫描列表A.SelectedIndex = QVp1
                .CK自动开始扫描.Enabled = VBL(QVp1) '扫描列表序号>0
            Catch ex As Exception
            End Try
            ' Byte 55 carries auto-scan in bit 0 and CK耳语 in bit 4.
            A1 = CH(S, 55)
            .CK自动开始扫描.Checked = VBL(A1 And 1) '被设置返回后自动开始  CB自动开始扫描
            Try
                .CB扫描列表A.DropDownHeight = .CB扫描列表A.ItemHeight * (E1num + 2)
            Catch ex As Exception
            End Try
            .ToolTip1.SetToolTip(.CB扫描列表A, .CB扫描列表A.SelectedItem)
            Forminit = True
            .CK耳语.Checked = VBL(A1 And &H10) '耳语
            A1 = CH(S, 56)
            ' Bits 1–2 of byte 56 select the tail-tone entry, and code 3 is shown as 0 without
            ' being written back. Bit 4 turns tail elimination on and enables its controls through
            ' TailEnable, and bit 0 picks CBTailHZ.
            A2 = (A1 And 6) / 2
            If A2 = 3 Then A2 = 0
            .CB亚音频尾音消除.SelectedIndex = A2
            B8 = VBL(A1 And &H10)
            .CK尾音消除.Checked = B8    '尾音消除 Bit4
            .CBTailHZ.SelectedIndex = A1 And 1
            TailEnable(B8)
            A1 = CH(S, 33)        '只接收
            .CK只接收.Checked = VBL(A1 And &H40)
            ' RXONLY_SET receives the inverse of the receive-only bit, so transmit-side controls
            ' are enabled only when bit 6 of byte 33 is clear.
            RXONLY_SET(Not .CK只接收.Checked)
            A2 = DDCheck(CH, S, 62, 0, 1, 0, "接收静噪模式") ' "0"
            .CB接收静噪模式.SelectedIndex = A2

            A1 = CH(S, 33)        '发射允许条件
            ' Bits 4–5 of byte 33 give the transmit-permit choice; codes 2 and 3 are reset to 0 in
            ' CH, because the combo holds two entries.
            A2 = (A1 And &H30) / 16
            If A2 > 1 Then
                A2 = 0 : CH(S, 33) = A1 And &HCF
            End If
            .CB发射允许条件.SelectedIndex = A2

            A1 = CH(S, 33)        '发射功率
            A2 = A1 And 3
            ' Power code 0 keeps index 0, and any other code is stored as 2 and shown as index 1.
            If A2 = 0 Then
            Else
                If (A2 <> 2) Then CH(S, 33) = CH(S, 33) And 252 Or 2
                A2 = 1
            End If
            .CB功率级别A.SelectedIndex = A2

            Try
                .CB亚音解码.SelectedIndex = Toneindex(S, 58)
            Catch ex As Exception
            End Try
            Try
                .CB亚音编码.SelectedIndex = Toneindex(S, 60)
            Catch ex As Exception
            End Try

            ' Emergency alarm byte 52 is limited to 0..EMnum (None and the alarm page's entries),
            ' and squelch byte 62 above to 0..1.
            A2 = DDCheck(CH, S, 52, 0, EMnum, 0, "紧急报警系统") ' "0"
            .CB紧急报警系统.SelectedIndex = A2

            ' The timeout byte 44 is read two ways. For ModelType 9 it is clamped to 3..36 and
            ' stored, and the index is the value minus 3, so 10 selects index 7.
            Select Case ModelType
                Case 9
                    A1 = CH(S, 44) ' "发射超时禁发时间（秒）"
                    If A1 < 3 Then A1 = 3
                    If A1 > 36 Then A1 = 36
                    CH(S, 44) = A1
                    .CB超时禁发时间AP4.SelectedIndex = A1 - 3
                Case Else
                    ' For other models, values 1, 2 and anything above 99 are reset to 0. A
                    ' nonzero value maps to index value minus 2, so 3 selects index 1 and 30
                    ' selects index 28, while 0 selects index 0.
                    A1 = CH(S, 44) ' "发射超时禁发时间（秒）"
                    If A1 = 1 Or A1 = 2 Or A1 > 99 Then
                        A1 = 0 : CH(S, 44) = 0
                    End If
                    If A1 > 0 Then A1 = A1 - 2
                    .CB超时禁发时间.SelectedIndex = A1
            End Select

            ' Pre-alert byte 45 is limited to 0..10 and re-key byte 46 to 0..60; reset byte 47 is
            ' shown without a range check.
            A2 = DDCheck(CH, S, 45, 0, 10, 0, "TOT预告警") ' "0"
            .UP预告警时间.Value = A2 ' "TOT预告警"
            A2 = DDCheck(CH, S, 46, 0, 60, 0, "TOT再按键") ' "0"
            .UP再按键时间.Value = A2 ' "TOT再按键"
            A1 = CH(S, 47) ' "TOT复位时间"
            .UP复位时间.Value = A1

            Forminit = False
            ' With tone sync on, the encode tone is copied from the decode tone after Forminit is
            ' cleared, so this is handled as a normal selection change.
            If .Ck亚音同步.Checked = True Then
                .CB亚音编码.SelectedIndex = .CB亚音解码.SelectedIndex
            End If
        End With '收发机 信道
        ' The add-count up-down and the add/delete buttons are refreshed last, from the current
        ' channel totals.
        ABNaddn_set()
        AFCHabnset()
        Forminit = False

        Return True

    End Function

    ''' <summary>
    ''' For ModelType 9 the scan choices are only None and the first scan list, E1Namebuf(E1P(0)),
    ''' in both the combo and LTScan, each sized for that short list.
    ''' </summary>
    Function AScan_Listupdata_P4() As Boolean
        Dim Vz As Integer
        Dim NM As String, P1 As Integer
        With AFCA
            Try
                .CB扫描列表A.DropDownHeight = .CB扫描列表A.ItemHeight * (3)
                .LTScan.Height = 2 * 23
            Catch ex As Exception
            End Try

            P1 = E1P(0)
            NM = E1Namebuf(P1)
            .CB扫描列表A.Items.Clear()
            .CB扫描列表A.Items.Add(LangNone)
            .CB扫描列表A.Items.Add(NM)
            .LTScan.Items.Clear()
            .LTScan.Items.Add(LangNone)
            .LTScan.Items.Add(NM)
        End With
        ' With no current grid row (DGV2RI = -1) only the lists are rebuilt.
        If DGV2RI = -1 Then Return True
        Vz = CHAI(DGV2RI)

        With AFCA
            Dim QV1
            Try
                QV1 = CH(Vz, 54) ' "扫描列表A"
                ' A stored index above 1 is logged and shown as None; QV1 is changed but CH is not
                ' written here.
                If QV1 > 1 Then
                    DSTFF(TVDebug, True, "模拟信道 数据第" & Vz & "列 扫描序号>1! 已修改=0", 0)
                    QV1 = 0
                End If
                Forminit = True
                .CB扫描列表A.SelectedIndex = QV1
                .CK自动开始扫描.Enabled = VBL(QV1) '扫描
                .ToolTip1.SetToolTip(.CB扫描列表A, .CB扫描列表A.SelectedItem)
            Catch ex As Exception
                ' On failure Forminit is cleared and False is returned, so the caller can tell the
                ' selection was not restored.
                If TVDebug Then FormMsgBox(LangStr(500), 213, "扫描列表 序号异常")
                Forminit = False
                Return False
            End Try

        End With

        Forminit = False

        Return True

    End Function
    ''' <summary>
    ''' Rebuilds the scan-list combo and LTScan from the scan page's entries; when BL is True it
    ''' then re-selects the current row's list.
    ''' </summary>
    Sub AScan_listINIT(BL As Boolean)
        Dim H As Integer
        With AFCA
            Try
                ' ModelType 9 uses the two-entry list; other models list None plus E1num entries
                ' in E1P order.
                Select Case ModelType
                    Case 9
                        AScan_Listupdata_P4()
                    Case Else
                        Runcode = ComboBox刷新1(.CB扫描列表A, LangNone, E1P, E1Namebuf, E1num)
                        Runcode = ListBox刷新1(.LTScan, LangNone, E1P, E1Namebuf, E1num)
                End Select
            Catch ex As Exception
                If TVDebug Then DSTFS(TVDebug, True, "扫描列表 建表异常", 0)
            End Try
            ' This height is set after the model branch, so it also replaces the three-item height
            ' set for ModelType 9.
            H = .CB扫描列表A.ItemHeight * (E1num + 2)
            Try
                .CB扫描列表A.DropDownHeight = H
            Catch ex As Exception
            End Try
        End With '收发机 信道

        ' Forminit is cleared on exit whatever the caller had set.
        If BL = True Then
            Runcode = AScan_ListIndex()
        End If
        Forminit = False
    End Sub


    ''' <summary>
    ''' Selects the current row's scan list from byte 54; for ModelType 9 an index above 1 is reset
    ''' to 0 in CH as well.
    ''' </summary>
    Function AScan_ListIndex() As Boolean
        If DGV2RI = -1 Then Return True
        Dim Vz As Integer = CHAI(DGV2RI)
        With AFCA
            Dim QV1
            Try
                QV1 = CH(Vz, 54) ' "扫描列表A"
                Select Case ModelType
                    Case 9
                        If QV1 > 1 Then QV1 = 0 : CH(Vz, 54) = 0
                End Select
                .CB扫描列表A.SelectedIndex = QV1
                .CK自动开始扫描.Enabled = VBL(QV1) '扫描
                .ToolTip1.SetToolTip(.CB扫描列表A, .CB扫描列表A.SelectedItem)
            Catch ex As Exception
                If TVDebug Then DSTFS(TVDebug, True, "扫描列表 序号异常", 0) : FormMsgBox(LangStr(500), 213, "扫描列表 序号异常")
                Return False
            End Try
        End With
        Return True
    End Function


    ''' <summary>
    ''' Sets the up-down step for all eight frequency editors on both the analog and digital channel
    ''' forms; 0.00125 MHz is 1.25 kHz, and BW = 1 gives 0.025 MHz, which is 25 kHz.
    ''' </summary>
    Sub FreqStepKHZ(ByVal BW As Integer)
        Dim DFP As Double
        DFP = 0.00125
        If BW = 1 Then DFP = 0.025
        With AFCA
            .UP接收频率.Increment = DFP
            .UP发射频率.Increment = DFP
            .UPDrxfreq.Increment = DFP
            .UPDTxfreq.Increment = DFP

        End With
        With AF6数字信道1
            .UP接收频率.Increment = DFP
            .UP发射频率.Increment = DFP
            .UPDrxfreq.Increment = DFP
            .UPDtxfreq.Increment = DFP
        End With
    End Sub
    Sub TailEnable(BL As Boolean)
        With AFCA
            .LB亚音频尾音消除.Enabled = BL
            .Label2.Enabled = BL
            .CB亚音频尾音消除.Enabled = BL
            .CBTailHZ.Enabled = BL
        End With
    End Sub
    ''' <summary>
    ''' Delete is allowed only while more than one analog channel exists, so the last one cannot be
    ''' removed. Add is blocked when analog and digital channels together reach exactly 256.
    ''' </summary>
    Sub AFCHabnset()
        With AFCA
            If CHAn > 1 Then
                .BNdel.Enabled = True
            Else
                .BNdel.Enabled = False
            End If
            If (CHDn + CHAn) = 256 Then
                .BNadd.Enabled = False
            Else
                .BNadd.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Turns the two tone bytes at J (low) and J+1 (high) into a list index. Bits 6–7 of the high
    ''' byte choose the table, and its low nibble with the low byte form the code, so high &amp;H81
    ''' and low &amp;H23 look up &amp;H123 with CdcssIndex.
    ''' </summary>
    Function Toneindex(ByVal z As Integer, ByVal J As Integer) As Integer
        Dim A1, A2, CP As Integer
        A2 = CH(z, J)
        A1 = CH(z, J + 1)
        ' A pair of 255 and 255 means no tone and returns 0 untouched; 255 with 63 also returns 0
        ' but first rewrites the high byte to 255.
        If A2 = 255 Then
            If A1 = 255 Then Return 0
            If A1 = 63 Then CH(z, J + 1) = 255 : Return 0
        End If
        ' The high-byte pattern &H40 has no table and falls to 0.
        Select Case A1 And &HC0
            Case 0
                CP = A1 And &HF
                Toneindex = CtcssIndex(CP * &H100 + A2)
            Case &H80
                CP = A1 And &HF
                Toneindex = CdcssIndex(CP * &H100 + A2)
            Case &HC0
                CP = A1 And &HF
                Toneindex = CcdssIndex(CP * &H100 + A2)
            Case Else
                Toneindex = 0
        End Select
        ' An unknown code is logged and replaced by the pair &HFF/&H3F, which the next call reads
        ' as no tone and turns into &HFF/&HFF.
        If Toneindex = 0 Then
            DSTFF(TVDebug, True, "亚音数值出界" & A1 & "," & A2, 0)
            CH(z, J + 1) = &H3F
            CH(z, J) = &HFF
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Shows or hides the in-grid editors only while a tab page is open and the analog tab passes
    ''' TCcheckBL.
    ''' </summary>
    Sub DGV2控件visible(ByVal BL As Boolean)
        If AF.TC.TabPages.Count > 0 Then
            If TCcheckBL(LangStr(18)) Then '"模拟信道" Then
                With AFCA
                    .TextBoxD.Visible = BL
                    .UPDrxfreq.Visible = BL
                    .UPDTxfreq.Visible = BL
                    .LTpower.Visible = BL
                    .LTTxtone.Visible = BL
                    .LTRxtone.Visible = BL
                    .LTScan.Visible = BL
                End With
            End If
        End If
        ' Only the analog tab's editors are hidden here. DGV2控件Hide also hides LTrxonly.
        If BL = False Then FreqPPA = 0
    End Sub
    ''' <summary>
    ''' JN is the number of free channel slots out of 256. With none left the add-count up-down is
    ''' zeroed and disabled; otherwise its maximum becomes JN and it starts at 1, and a failed
    ''' assignment is swallowed.
    ''' </summary>
    Sub ABNaddn_set()
        Dim JN
        With AFCA
            JN = 256 - CHDn - CHAn '信道数
            Try
                If JN = 0 Then
                    .UPADDn.Value = 0
                    .UPADDn.Enabled = False
                Else
                    .UPADDn.Value = 0
                    .UPADDn.Maximum = JN
                    .UPADDn.Value = 1
                    .UPADDn.Enabled = True
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub
    '其他控件
    Sub DGVupShow(DGV As DataGridView, OB As NumericUpDown, CI As Integer, L As Integer, S As String)
        ' Places the up-down over cell (CI, L) and gives it S as its value.
        ' GetCellDisplayRectangle returns an empty rectangle for a cell that is off screen, which
        ' puts the editor at the grid's top-left.
        Dim L1 As Integer
        With OB
            Forminit = True
            .Top = DGV.Top + DGV.GetCellDisplayRectangle(CI, L, False).Y
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Visible = True
            .Focus()
            .Value = S

            ' String.Format with no placeholder returns the format text itself, so L1 is always 10
            ' and the first ten characters are selected.
            S = String.Format("000.000000", S)
            L1 = Len(S)
            .Select(0, L1)
            Forminit = False
        End With
    End Sub

    ''' <summary>
    ''' Places list box OB over cell (CI, L) and keeps its own height. LY2 is row 0's top plus 23
    ''' pixels for each of DGVn rows.
    ''' </summary>
    Sub DGVListboxSHow6A(DGV As DataGridView, OB As ListBox, CI As Integer, L As Integer, S As String, Num As Integer, DGVn As Integer)
        Dim DLY1, DLY2 As Integer
        Dim DLH1, DLH2 As Integer
        DLY1 = DGV.GetCellDisplayRectangle(CI, 0, False).Y '标题行的top值
        DLH1 = 23 '行的height值
        DLY2 = DGV.GetCellDisplayRectangle(CI, L, False).Y  '当前行的top值
        DLH2 = DGV.GetCellDisplayRectangle(CI, 0, False).Height '行的height值
        Dim DHH2 As Integer = 17
        Dim Num1, HS, LH, LY2 As Integer
        Num1 = Num
        HS = DGV.Height
        LY2 = DLY1 + (DLH1 * DGVn)
        With OB
            Forminit = True
            LH = OB.Height
            ' If the list would pass LY2 it is lifted to end one pixel above it; with LY2 = 230,
            ' height 100 and a row top of 180, the top becomes 129.
            If LY2 < DLY2 + LH Then
                DLY2 = LY2 - LH - 1
            Else
                DLY2 = DGV.GetCellDisplayRectangle(CI, L, False).Y
            End If

            .Top = DGV.Top + DLY2
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = LH
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub

    ''' <summary>
    ''' Places OB over cell (CI, L) with no height or overflow handling and selects S.
    ''' </summary>
    Sub DGVListboxSHow(DGV As DataGridView, OB As ListBox, CI As Integer, L As Integer, S As String)
        With OB
            Forminit = True
            .Top = DGV.Top + DGV.GetCellDisplayRectangle(CI, L, False).Y
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Sizes OB for Num items and keeps it inside the grid as far as the rules below allow.
    ''' </summary>
    Sub DGVListboxSHow6(DGV As DataGridView, OB As ListBox, CI As Integer, L As Integer, S As String, Num As Integer, DGVn As Integer)
        Dim DLY1, DLY2 As Integer
        Dim DLH1 As Integer
        DLY1 = DGV.GetCellDisplayRectangle(CI, 0, False).Y '标题行的top值
        DLH1 = 23 '行的height值
        DLY2 = DGV.GetCellDisplayRectangle(CI, L, False).Y  '当前行的top值
        Dim DHH2 As Integer = 17
        Dim DHH1, HS, LH, LY2 As Integer
        HS = DGV.Height
        LY2 = DLY1 + (DLH1 * DGVn)
        With OB
            Forminit = True
            ' When Num*12 - 23 is larger than the grid height, the list starts at 23 and fills the
            ' rest of the grid.
            If (((Num * 12) - 23)) > HS Then
                DLY2 = 23
                LH = HS - 23
            Else
                ' Otherwise the height is 17 pixels per item, rounded up to whole 23-pixel rows;
                ' Num = 5 gives 85, which becomes 4 rows or 92.
                LH = DHH2 * Num : DHH1 = LH \ DLH1
                If LH Mod DLH1 > 0 Then DHH1 += 1
                LH = DHH1 * DLH1
                If LH > HS Then
                    DLY2 = DGV.GetCellDisplayRectangle(CI, 0, False).Y
                Else
                    ' A list that would pass LY2 is moved up so it ends 27 pixels below the row's
                    ' top.
                    If LY2 < DLY2 + LH Then
                        DLY2 = DLY2 + 27 - LH
                    Else
                        DLY2 = DGV.GetCellDisplayRectangle(CI, L, False).Y
                    End If
                End If
            End If
            ' The 138-pixel minimum is applied after the top is chosen, so a raised height can
            ' reach past the point used above.
            If LH < 138 Then LH = 138
            .Top = DGV.Top + DLY2
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = LH
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Always opens a 145-pixel list (nine 16-pixel items plus 1) at row 0's top; Num and DGVn do
    ''' not affect placement.
    ''' </summary>
    Sub DGVListboxSHow32(DGV As DataGridView, OB As ListBox, CI As Integer, L As Integer, S As String, Num As Integer, DGVn As Integer)
        Dim DLY1, DLY2 As Integer
        Dim DLH1, DLH2 As Integer
        DLY1 = DGV.GetCellDisplayRectangle(CI, 0, False).Y '标题行的top值
        DLH1 = 23 '行的height值
        DLY2 = DGV.GetCellDisplayRectangle(CI, L, False).Y  '当前行的top值
        DLH2 = DGV.GetCellDisplayRectangle(CI, 0, False).Height '行的height值
        Dim DHH2 As Integer = 17
        Dim Num1, HS, LH, LY2 As Integer
        Num1 = Num
        HS = DGV.Height
        LY2 = DLY1 + (DLH1 * DGVn)
        With OB
            Forminit = True
            LH = 16 * 9 + 1
            DLY2 = DGV.GetCellDisplayRectangle(CI, 0, False).Y
            .Top = DGV.Top + DLY2
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = LH
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Sizes OB at 16 pixels per item, plus 2 and one spare item, and fits it inside the grid
    ''' height.
    ''' </summary>
    Sub DGVListboxSHow22(DGV As DataGridView, OB As ListBox, CI As Integer, L As Integer, S As String, Num As Integer, DGVn As Integer)
        Dim DLY1, DLY2 As Integer
        Dim DLH1, DLH2 As Integer
        DLY1 = DGV.GetCellDisplayRectangle(CI, 0, False).Y '标题行的top值
        DLY2 = DGV.GetCellDisplayRectangle(CI, L, False).Y  '当前行的top值
        DLH1 = DGV.GetCellDisplayRectangle(CI, 0, False).Height '行的height值
        DLH2 = DGV.GetCellDisplayRectangle(CI, 0, False).Height '行的height值
        Dim HDGV, HLB, H2LB, H3LB, Bottomlb As Integer
        HDGV = DGV.Height
        HLB = HDGV - DLH1
        Dim Num1 As Double
        Num1 = 16
        H2LB = Num * Num1
        H3LB = Num * Num1 + Num1
        Bottomlb = HDGV - DLH2
        With OB
            Forminit = True
            H3LB = Num1 * Num + 2 + Num1
            ' A list taller than the grid minus one row starts at row 0 and takes the whole grid
            ' height.
            If H3LB > HLB Then
                DLY2 = DLY1
                H3LB = HDGV
            Else
                ' A list that fits below the row gets 5 extra pixels; otherwise its top moves so
                ' its bottom meets the grid's height. For Num = 4 in a 300-pixel grid the height
                ' is 82 and the top becomes 218.
                If DLY2 + H3LB < Bottomlb Then
                    H3LB = H3LB + 5
                Else
                    DLY2 = Bottomlb - H3LB + DLH2
                End If
                ' Heights below three items, 48 pixels, are raised to 48.
                If H3LB < (3 * Num1) Then H3LB = (3 * Num1)
            End If
            .Top = DGV.Top + DLY2
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = H3LB
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Uses the same rounded height as DGVListboxSHow6 but against a fixed 645-pixel limit instead
    ''' of the grid height, with no minimum height.
    ''' </summary>
    Sub DGVListboxSHow1(DGV As DataGridView, OB As ListBox, CI As Integer, L As Integer, S As String, Num As Integer, DGVn As Integer)
        Dim DLY1, DLY2 As Integer
        Dim DLH1, DLH2 As Integer
        DLY1 = DGV.GetCellDisplayRectangle(CI, 0, False).Y '标题行的top值
        DLH1 = 23 '行的height值
        DLY2 = DGV.GetCellDisplayRectangle(CI, L, False).Y  '当前行的top值
        DLH2 = DGV.GetCellDisplayRectangle(CI, 0, False).Height '行的height值
        Dim DHH2 As Integer = 17
        Dim Num1, DHH1, HS, LH, LY2 As Integer
        Num1 = Num
        HS = 645
        LY2 = DLY1 + (DLH1 * DGVn)
        With OB
            Forminit = True
            LH = DHH2 * Num : DHH1 = LH \ DLH1
            If LH Mod DLH1 > 0 Then DHH1 += 1
            LH = DHH1 * DLH1
            If LH > HS Then
                DLY2 = HS
                DLY2 = DGV.GetCellDisplayRectangle(CI, 0, False).Y
            Else
                If LY2 < DLY2 + LH Then
                    DLY2 = DLY2 + 27 - LH
                Else
                    DLY2 = DGV.GetCellDisplayRectangle(CI, L, False).Y
                End If
            End If
            .Top = DGV.Top + DLY2
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width
            .Height = LH
            .Visible = True
            .Focus()
            .SelectedItem = S
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Sets every in-grid editor, LTrxonly included, without the tab check done by DGV2控件visible.
    ''' </summary>
    Sub DGV2控件Hide(ByVal BL As Boolean)
        With AFCA
            .TextBoxD.Visible = BL
            .UPDrxfreq.Visible = BL
            .UPDTxfreq.Visible = BL
            .LTpower.Visible = BL
            .LTTxtone.Visible = BL
            .LTRxtone.Visible = BL
            .LTrxonly.Visible = BL
            .LTScan.Visible = BL
        End With
        If BL = False Then FreqPPA = 0
    End Sub

    ''' <summary>
    ''' Refills the channel-number combo with 1..CHAn and selects index L; an out-of-range L is
    ''' ignored and leaves nothing selected.
    ''' </summary>
    Sub AFCHA_CHNo_init(L As Integer)
        With AFCA
            Forminit = True '开始设置CB
            .CB信道编号.Items.Clear()
            If CHAn = 0 Then Forminit = False : Exit Sub
            For N = 1 To CHAn
                .CB信道编号.Items.Add(N)
            Next
            Try
                .CB信道编号.SelectedIndex = L
            Catch ex As Exception
            End Try
            Forminit = False
        End With
    End Sub
    ''' <summary>
    ''' Handles a scan-list pick for the current grid row: stores Index in byte 54, updates column 8
    ''' and closes LTScan. Index -1 means no pick and changes nothing.
    ''' </summary>
    Sub CB扫描列表SCA(Index As Integer)
        If Index = -1 Then Exit Sub
        Dim ZZN As Integer
        ZZN = CHAI(DGV2RI) '序号
        Forminit = True
        With AFCA
            .CB扫描列表A.SelectedIndex = Index
            .CK自动开始扫描.Enabled = VBL(Index) '扫描
            ' Auto-scan can be set only when a list other than None (index 0) is chosen.
            CH(ZZN, 54) = Index
            .DGV.Rows(DGV2RI).Cells(8).Value = .CB扫描列表A.SelectedItem
            .LTScan.Visible = False
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' BL True means the channel may transmit; it enables or disables every transmit-side label and
    ''' editor together.
    ''' </summary>
    Sub RXONLY_SET(BL As Boolean)
        With AFCA
            '0不选部分控件不能选 
            .CK频率同步.Enabled = BL
            ' While frequency sync is on, the offset controls stay disabled even when transmitting
            ' is allowed.
            If .CK频率同步.Checked = True Then
                .FREQOFFSETenable(False) '不选部分 禁止设置控件
            Else
                .FREQOFFSETenable(BL)
            End If

            .GB2.Enabled = BL '发射频率
            .LB发射频率.Enabled = BL
            .LB亚音编码.Enabled = BL
            .LB功率级别.Enabled = BL
            .LB发射允许条件.Enabled = BL
            .LB超时禁发时间.Enabled = BL
            .LB预告警时间.Enabled = BL
            .LB再按键时间.Enabled = BL

            .UP发射频率.Enabled = BL
            .CB亚音编码.Enabled = BL
            .CB功率级别A.Enabled = BL
            .CB发射允许条件.Enabled = BL
            .CB超时禁发时间.Enabled = BL
            .UP预告警时间.Enabled = BL
            .UP再按键时间.Enabled = BL

        End With
    End Sub
#End Region '("FormModelA单元")
End Module
