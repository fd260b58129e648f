''' <summary>
''' Edits the digital channel list: one grid row per channel, overlay editors shown over clicked
''' cells, and a detail panel for the current row. DGV1RI is the current row and CHDI maps it to its
''' record, so each handler writes CH(Z, byte) for that record. Skip keeps handlers out while no row
''' is current. Values flow from an overlay editor to the panel control, then into CH and back to
''' the grid cell. Adds and deletes rebuild the list through CHListReset, which renumbers the order
''' keys.
''' </summary>
Public Class AF6数字信道1

    ''' <summary>
    ''' Enables or disables the frequency-offset controls: the offset box, its label and the two
    ''' offset copy buttons.
    ''' </summary>
    Public Sub FREQOFFSETenable(ByVal bl As Boolean)
        UP偏移.Enabled = bl
        LB偏移.Enabled = bl
        BNcopyR.Enabled = bl
        BNcopyT.Enabled = bl
    End Sub

    ' Handlers do nothing while Forminit is True, nor while the designer is still setting values.
    Private Function Off() As Boolean
        Return Forminit OrElse Not IsHandleCreated
    End Function

    ' As Off, and also while no row is current.
    Private Function Skip() As Boolean
        ' Z indexes CHDI with DGV1RI, so DGV1RI must lie in 0..CHDn - 1.
        Return Off() OrElse DGV1RI < 0 OrElse DGV1RI >= CHDn
    End Function

    ' The record of the current row.
    Private Function Z() As Integer
        ' Grid row i shows record CHDI(i), so rows and records are not the same numbers.
        Return CHDI(DGV1RI)
    End Function

    Private Sub AF6数字信道1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Off() Then Exit Sub
        SetDGV双缓冲(DGV1, True)
        TTBalias.Text = CHDTitle
        ' Refilled on each load, as AF5 does after a delete, so a page made again shows the
        ' current systems.
        EM紧急报警_ListINIT(True)
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Off() Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, CHDTitle, AFsetting.TTA数字信道)
    End Sub

    ' A grid click makes the row current and places the column's overlay editor on the cell.
    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        ' Header clicks (row -1) and rows past the channel count are ignored.
        If Off() OrElse e.RowIndex < 0 OrElse e.RowIndex >= CHDn Then Exit Sub
        ' Any overlay still shown is hidden first, and the panel is refilled for the clicked row
        ' before the new overlay appears.
        DGV1控件Hide(False)
        DGV1RI = e.RowIndex
        AF6CHDsetup(DGV1RI)
        ' Joining with an empty string turns a Nothing cell value into an empty string.
        Dim L As Integer = DGV1RI, S As String = "" & DGV1(e.ColumnIndex, L).Value
        Select Case e.ColumnIndex
            Case 1 : TextShow(DGV1, TextBoxD, 1, L, CHname(Z))
            ' FreqPP records which frequency column the overlay belongs to; the overlay
            ' ValueChanged handlers act only when it matches.
            Case 2 : FreqPP = 2 : DGVupShow(DGV1, UPDrxfreq, 2, L, S)
            Case 3 : FreqPP = 3 : DGVupShow(DGV1, UPDtxfreq, 3, L, S)
            Case 4 : DGVListboxSHow(DGV1, LTpower, 4, L, S)
            ' The list sizes passed are 16 colour codes, E4num + 1 contacts, E5num + 1 receive
            ' groups and the scan list's own item count.
            Case 5 : DGVListboxSHow6(DGV1, LTCC, 5, L, S, 16, DGV1.Rows.Count)
            Case 6 : DGVListboxSHow(DGV1, LTSlot, 6, L, S)
            Case 7 : DGVListboxSHow6(DGV1, LTTxContact, 7, L, S, E4num + 1, DGV1.Rows.Count)
            Case 8 : DGVListboxSHow6(DGV1, LTRxGroup, 8, L, S, E5num + 1, DGV1.Rows.Count)
            Case 9 : DGVListboxSHow6(DGV1, LTScan, 9, L, S, LTScan.Items.Count, DGV1.Rows.Count)
        End Select
    End Sub

    Private Sub DGV1_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV1.Scroll
        If Off() Then Exit Sub
        ' Scrolling would leave an overlay over the wrong cell, so it is hidden.
        DGV1控件Hide(False)
    End Sub

    Private Sub CB信道编号_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB信道编号.SelectedIndexChanged
        If Off() OrElse CB信道编号.SelectedIndex < 0 Then Exit Sub
        DGV1RI = CB信道编号.SelectedIndex
        AF6CHDsetup(DGV1RI)
    End Sub

    '名称
    Private Sub TextBoxD_Leave(sender As Object, e As EventArgs) Handles TextBoxD.Leave
        If Skip() Then Exit Sub
        ' The overlay box and the panel box both go through NameSet, so both apply the same
        ' checks.
        NameSet(TextBoxD.Text)
        TextBoxD.Visible = False
    End Sub

    Private Sub TT信道别名_Leave(sender As Object, e As EventArgs) Handles TT信道别名.Leave
        If Skip() Then Exit Sub
        NameSet(TT信道别名.Text)
    End Sub

    Private Sub TT信道别名_KeyDown(sender As Object, e As KeyEventArgs) Handles TT信道别名.KeyDown, TextBoxD.KeyDown
        If Off() Then Exit Sub
        ' Moving focus to the grid raises Leave on the box, and that stores the name.
        If e.KeyCode = Keys.Enter Then DGV1.Focus()
    End Sub

    ' A name too long for the record or already used by another channel is refused.
    Private Sub NameSet(NS As String)
        ' The limit is twice WorkAliasLength; for example, 16 when WorkAliasLength is 8.
        Dim L As Integer, MaxL As Integer = WorkAliasLength * 2
        NS = Trim(NS)
        ' Unchanged or empty names are not stored. AndAlso short-circuits, so the duplicate check
        ' runs only on a name that fits.
        If NS <> CHname(Z) AndAlso NS <> "" AndAlso Not Alias长度检查失败(NS, L, MaxL, "信道别名") AndAlso NSname_CheckCH(NS) Then
            CHname(Z) = NS
            DGV1(1, DGV1RI).Value = NS
        End If
        ' The panel box is refilled from the record either way, so a refused name is replaced by
        ' the stored one.
        Forminit = True
        TT信道别名.Text = CHname(Z)
        Forminit = False
    End Sub

    '频率
    Private Sub UPDrxfreq_ValueChanged(sender As Object, e As EventArgs) Handles UPDrxfreq.ValueChanged
        If Skip() OrElse FreqPP <> 2 Then Exit Sub
        ' The overlay only forwards its value; the panel spinner's handler does the store.
        UP接收频率.Value = UPDrxfreq.Value
    End Sub

    Private Sub UPDtxfreq_ValueChanged(sender As Object, e As EventArgs) Handles UPDtxfreq.ValueChanged
        If Skip() OrElse FreqPP <> 3 Then Exit Sub
        UP发射频率.Value = UPDtxfreq.Value
    End Sub

    Private Sub UPDrxfreq_Leave(sender As Object, e As EventArgs) Handles UPDrxfreq.Leave
        If Off() Then Exit Sub
        ' Leaving the overlay hands it to UPFreqvisible with its column, 2 for receive and 3 for
        ' transmit.
        UPFreqvisible(UPDrxfreq, DGV1, DGV1RI, 2)
    End Sub

    Private Sub UPDtxfreq_Leave(sender As Object, e As EventArgs) Handles UPDtxfreq.Leave
        If Off() Then Exit Sub
        UPFreqvisible(UPDtxfreq, DGV1, DGV1RI, 3)
    End Sub

    Private Sub UP接收频率_ValueChanged(sender As Object, e As EventArgs) Handles UP接收频率.ValueChanged
        If Skip() Then Exit Sub
        ' Receive is stored from byte 36 and transmit from byte 40, both through FreqToCH.
        FreqToCH(CH, Z, 36, UP接收频率.Value)
        DGV1(2, DGV1RI).Value = CDbl(UP接收频率.Value)
        ' Setting the transmit spinner runs its handler, which stores the same frequency at byte
        ' 40.
        If CK频率同步.Checked Then UP发射频率.Value = UP接收频率.Value
        ' Talkaround is checked again after a change to either frequency.
        TalkaroundSet(CK脱网, UP接收频率, UP发射频率)
    End Sub

    Private Sub UP发射频率_ValueChanged(sender As Object, e As EventArgs) Handles UP发射频率.ValueChanged
        If Skip() Then Exit Sub
        FreqToCH(CH, Z, 40, UP发射频率.Value)
        DGV1(3, DGV1RI).Value = CDbl(UP发射频率.Value)
        TalkaroundSet(CK脱网, UP接收频率, UP发射频率)
    End Sub

    Private Sub CK频率同步_CheckedChanged(sender As Object, e As EventArgs) Handles CK频率同步.CheckedChanged
        If Skip() Then Exit Sub
        ' Toggling sync reapplies the receive-only state and refills the panel from the record.
        DRXonly_set(Not CK只接收.Checked)
        AF6CHDsetup(DGV1RI)
    End Sub

    Private Sub BNcopyR_Click(sender As Object, e As EventArgs) Handles BNcopyR.Click
        If Skip() Then Exit Sub
        ' The two buttons pass the same two spinners to BNCopyset in swapped order, with the
        ' offset box.
        BNCopyset(UP发射频率, UP接收频率, UP偏移)
    End Sub

    Private Sub BNcopyT_Click(sender As Object, e As EventArgs) Handles BNcopyT.Click
        If Skip() Then Exit Sub
        BNCopyset(UP接收频率, UP发射频率, UP偏移)
    End Sub

    '列表
    Private Sub CB功率级别_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB功率级别.SelectedIndexChanged, LTpower.Click
        If Skip() Then Exit Sub
        ' The panel combo and its overlay list share this handler, and the sender is passed on.
        CB功率级别SC(sender)
    End Sub

    Private Sub CB色码_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB色码.SelectedIndexChanged, LTCC.Click
        If Skip() Then Exit Sub
        CB色码SC(sender)
    End Sub

    Private Sub CB时隙_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB时隙.SelectedIndexChanged
        If Skip() Then Exit Sub
        CB时隙SC()
    End Sub

    Private Sub LTSlot_Click(sender As Object, e As EventArgs) Handles LTSlot.Click
        If Skip() OrElse LTSlot.SelectedIndex < 0 Then Exit Sub
        ' Setting the panel combo raises its handler, which stores the slot; if the index is
        ' unchanged, no event is raised and nothing is stored.
        CB时隙.SelectedIndex = LTSlot.SelectedIndex
        LTSlot.Visible = False
    End Sub

    Private Sub CB发射联系人_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB发射联系人.SelectedIndexChanged, LTTxContact.Click
        If Skip() Then Exit Sub
        CB发射联系人SC(sender)
    End Sub

    Private Sub CB接收组列表_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB接收组列表.SelectedIndexChanged, LTRxGroup.Click
        If Skip() Then Exit Sub
        CB接收组列表SC(sender)
    End Sub

    ' Byte 58 holds the list index; model 9 stores list n as n + 1 (see AF6CHDsetup).
    Private Sub CB扫描列表_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB扫描列表.SelectedIndexChanged, LTScan.Click
        If Skip() Then Exit Sub
        Dim N As Integer = sender.SelectedIndex
        If N < 0 Then Exit Sub
        ' For example, with model 9, list index 3 is stored as 4 and index 0 stays 0; other models
        ' store the index as it is.
        CH(Z, 58) = If(ModelType = 9 AndAlso N > 0, N + 1, N)
        ' Forminit stops the combo update below from running this handler a second time when the
        ' pick came from the overlay list.
        Forminit = True
        CB扫描列表.SelectedIndex = N
        DGV1(9, DGV1RI).Value = CB扫描列表.SelectedItem
        CK自动开始扫描.Enabled = N > 0
        LTScan.Visible = False
        Forminit = False
    End Sub

    Private Sub LT_Leave(sender As Object, e As EventArgs) Handles LTpower.Leave, LTCC.Leave, LTSlot.Leave, LTTxContact.Leave, LTRxGroup.Leave, LTScan.Leave
        If Off() OrElse DGV1.CurrentCell Is Nothing Then Exit Sub
        DLTvisible1(sender, DGV1, DGV1RI, DGV1.CurrentCell.ColumnIndex)
    End Sub

    Private Sub CB发射允许条件_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB发射允许条件.SelectedIndexChanged
        If Skip() OrElse CB发射允许条件.SelectedIndex < 0 Then Exit Sub
        ' Bits 4-5 of byte 33; for example, condition index 2 gives &H20, and the receive-only bit
        ' 6 is kept.
        CH(Z, 33) = (CH(Z, 33) And &HCF) Or (CB发射允许条件.SelectedIndex * 16)
    End Sub

    Private Sub CB短消息格式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB短消息格式.SelectedIndexChanged
        If Skip() OrElse CB短消息格式.SelectedIndex < 0 Then Exit Sub
        ' Bits 0-1 of byte 34; the message-confirm bit 7 is kept.
        CH(Z, 34) = (CH(Z, 34) And &HFC) Or CB短消息格式.SelectedIndex
    End Sub

    ' Byte 44: item 0 is off and item k is k + 2 seconds; model 9 lists 3..36 seconds.
    Private Sub CB超时禁发时间_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB超时禁发时间.SelectedIndexChanged
        If Skip() OrElse CB超时禁发时间.SelectedIndex < 0 Then Exit Sub
        ' For example, item 0 stores 0, item 1 stores 3 and item 5 stores 7.
        CH(Z, 44) = If(CB超时禁发时间.SelectedIndex = 0, 0, CB超时禁发时间.SelectedIndex + 2)
    End Sub

    Private Sub CB超时禁发时间DP4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB超时禁发时间DP4.SelectedIndexChanged
        If Skip() OrElse CB超时禁发时间DP4.SelectedIndex < 0 Then Exit Sub
        ' This list has no off entry: item 0 stores 3 and item 33 stores 36.
        CH(Z, 44) = CB超时禁发时间DP4.SelectedIndex + 3
    End Sub

    Private Sub UP预告警时间_ValueChanged(sender As Object, e As EventArgs) Handles UP预告警时间.ValueChanged
        If Skip() Then Exit Sub
        CH(Z, 45) = UP预告警时间.Value
    End Sub

    Private Sub UP再按键时间_ValueChanged(sender As Object, e As EventArgs) Handles UP再按键时间.ValueChanged
        If Skip() Then Exit Sub
        CH(Z, 46) = UP再按键时间.Value
    End Sub

    Private Sub CB紧急报警系统_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB紧急报警系统.SelectedIndexChanged
        If Skip() OrElse CB紧急报警系统.SelectedIndex < 0 Then Exit Sub
        ' The index is the 1-based system row that AF5 renumbers in byte 56 when it deletes a
        ' system.
        CH(Z, 56) = CB紧急报警系统.SelectedIndex
    End Sub

    Private Sub CB定时前导首选项_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB定时前导首选项.SelectedIndexChanged
        If Skip() OrElse CB定时前导首选项.SelectedIndex < 0 Then Exit Sub
        ' Bits 0-1 of byte 54; the other six bits are kept.
        CH(Z, 54) = (CH(Z, 54) And &HFC) Or CB定时前导首选项.SelectedIndex
    End Sub

    ' With WorkENC the key list starts with None and byte 61 is the index; otherwise item n is key n + 1.
    Private Sub CB加密密钥_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB加密密钥.SelectedIndexChanged
        If Skip() OrElse CB加密密钥.SelectedIndex < 0 Then Exit Sub
        If WorkENC Then
            ' For example, index 0 stores 0 and clears bit 0 of byte 60, while index 2 stores 2
            ' and sets it.
            CH(Z, 61) = CB加密密钥.SelectedIndex
            CKsetDD(CH, Z, 60, 0, CB加密密钥.SelectedIndex > 0)
            E7enc_CKenable(CB加密密钥.SelectedIndex > 0)
        ElseIf CK加密.Checked Then
            ' Without WorkENC, the key is written only while encryption is on; for example, item 2
            ' becomes key 3.
            CH(Z, 61) = CB加密密钥.SelectedIndex + 1
        End If
    End Sub

    '复选框
    Private Sub CK加密_CheckedChanged(sender As Object, e As EventArgs) Handles CK加密.CheckedChanged
        If Skip() Then Exit Sub
        CKsetDD(CH, Z, 60, 0, CK加密.Checked)
        ' Turning encryption on takes the shown key, or key 1 when nothing is selected (index -1
        ' gives 0 + 1); turning it off stores 0.
        CH(Z, 61) = If(CK加密.Checked, Math.Max(CB加密密钥.SelectedIndex, 0) + 1, 0)
        AF6加密enable(CK加密.Checked)
    End Sub

    Private Sub CK只接收_CheckedChanged(sender As Object, e As EventArgs) Handles CK只接收.CheckedChanged
        If Skip() Then Exit Sub
        ' Receive-only is bit 6 of byte 33, beside the transmit-condition bits 4-5.
        CKsetDD(CH, Z, 33, 6, CK只接收.Checked)
        DRXonly_set(Not CK只接收.Checked)
    End Sub

    Private Sub CK紧急警报指示_CheckedChanged(sender As Object, e As EventArgs) Handles CK紧急警报指示.CheckedChanged
        If Skip() Then Exit Sub
        CKsetDD(CH, Z, 57, 0, CK紧急警报指示.Checked)
        ' The alarm reply can be set only while the alarm indicator is on.
        CK紧急警报回复.Enabled = CK紧急警报指示.Checked
    End Sub

    Private Sub CK_CheckedChanged(sender As Object, e As EventArgs) Handles CK脱网.CheckedChanged, CK短消息确认.CheckedChanged, CK个呼确认.CheckedChanged,
            CK紧急呼叫指示.CheckedChanged, CK紧急警报回复.CheckedChanged, CK自动开始扫描.CheckedChanged, CK单独工作.CheckedChanged,
            CK随机密钥加密.CheckedChanged, CK多密钥解密.CheckedChanged, CK直通双时隙.CheckedChanged
        If Skip() Then Exit Sub
        Dim J, BT As Integer
        ' The first matching sender wins. CK直通双时隙 falls to Case Else, which is bit 3 of byte 62.
        ' Byte 57 holds the reply (bit 1) and call indicator (bit 2), and byte 59 holds auto scan
        ' (bit 0), talkaround (bit 1) and lone work (bit 3).
        Select Case True
            Case sender Is CK脱网 : J = 59 : BT = 1
            Case sender Is CK短消息确认 : J = 34 : BT = 7
            Case sender Is CK个呼确认 : J = 52 : BT = 4
            Case sender Is CK紧急呼叫指示 : J = 57 : BT = 2
            Case sender Is CK紧急警报回复 : J = 57 : BT = 1
            Case sender Is CK自动开始扫描 : J = 59 : BT = 0
            Case sender Is CK单独工作 : J = 59 : BT = 3
            Case sender Is CK随机密钥加密 : J = 60 : BT = 1
            Case sender Is CK多密钥解密 : J = 60 : BT = 2
            Case Else : J = 62 : BT = 3
        End Select
        CKsetDD(CH, Z, J, BT, sender.Checked)
    End Sub

    '增加 删除
    ' New channels copy the current one and go to the end of the list, named DCHn.
    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        If Skip() Then Exit Sub
        ' CHListReset then makes the appended channel the current row.
        CHAddN(CHDI, CHDn, 0, "DCH", Z(), 1)
        CHListReset(CHDn - 1)
    End Sub

    ' AFCDN takes the amount, the start frequencies, the interval and the settings; the new
    ' channels step from the start, stop at the band's stop frequency, and take the settings
    ' through this page's editors.
    Private Sub BNaddn_Click(sender As Object, e As EventArgs) Handles BNaddn.Click
        ' Nothing is added unless the dialog, given the count box and both frequency spinners,
        ' returns True.
        If Skip() OrElse Not AFCDN.Ask(UPADDn, UP接收频率, UP发射频率) Then Exit Sub
        Dim N0 As Integer = CHDn
        CHAddN(CHDI, CHDn, 0, "DCH", Z(), AFCDN.Amount(), AddressOf AFCDN.FreqSet)
        CHListReset(CHDn - 1)
        ' The loop variable is DGV1RI itself, so each new row becomes current and the editor
        ' copies write into that row's record.
        For DGV1RI = N0 To CHDn - 1
            AF6CHDsetup(DGV1RI)
            ' The frequency and sync editors are left out by name, so the stepped frequencies the
            ' new records got are not overwritten.
            EditorsCopy(AFCDN, Me, False, UP接收频率.Name, UP发射频率.Name, CK频率同步.Name)
        Next
        ' Built again so the grid shows the copied settings; the last new row ends as the current
        ' row.
        CHListReset(CHDn - 1)
    End Sub

    Private Sub BNdel_Click(sender As Object, e As EventArgs) Handles BNdel.Click
        ' The last remaining channel cannot be deleted.
        If Skip() OrElse CHDn < 2 Then Exit Sub
        CHDel(CHDI, CHDn, DGV1RI)
        ' Deleting the last row selects the new last row; for example, with 5 channels and row 4
        ' deleted, row 3 becomes current.
        CHListReset(Math.Min(DGV1RI, CHDn - 1))
    End Sub

    ' Order keys (bytes 66-67) follow the list so that DataToCH1 reads the same order back.
    Private Sub CHListReset(L As Integer)
        For I As Integer = 0 To CHDn - 1
            ' For example, three channels get keys 1, 2 and 3 in grid order.
            IntToDD(CH, CHDI(I), 66, I + 1)
        Next
        DGV1控件Hide(False)
        ' The grid is rebuilt before the row is set, and then the panel and buttons follow the new
        ' row.
        AF6DGV1_INIT()
        DGV1RI = L
        AF6CHDsetup(DGV1RI)
        ABNaddn_set()
        AFCHabnset()
    End Sub

End Class
