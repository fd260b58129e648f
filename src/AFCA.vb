''' <summary>
''' Edits the channel records in CH through a grid and a panel of editors. A grid click or the
''' channel-number box sets DGV2RI, and AF6CHAsetup fills the editors from that row's record. Each
''' editor's handler then writes its value into CH at a fixed byte offset and copies it into the
''' grid cell. Handlers return early through Off or Skip while Forminit is set, so code that loads
''' values must raise Forminit first. Adding or deleting channels changes CHAI and CHAn, and
''' CHListReset then renumbers the order keys and rebuilds the grid and editors.
''' </summary>
Public Class AFCA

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
        ' The range check keeps Z() and the grid writes inside the CHAn listed rows.
        Return Off() OrElse DGV2RI < 0 OrElse DGV2RI >= CHAn
    End Function

    ' The record of the current row.
    Private Function Z() As Integer
        ' Grid rows and CH records are numbered differently, and CHAI maps one to the other, so
        ' every CH(Z, ...) write lands in the record of the row being shown.
        Return CHAI(DGV2RI)
    End Function

    Private Sub AFCA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A page that loads while Forminit is True also skips double buffering, the title and the
        ' scan list setup.
        If Off() Then Exit Sub
        SetDGV双缓冲(DGV, True)
        TTBalias.Text = CHATitle
        AScan_listINIT(True)
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Off() Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, CHATitle, AFsetting.TTA模拟信道)
    End Sub

    ' A grid click makes the row current and places the column's overlay editor on the cell.
    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        ' Header clicks (row -1) and rows past CHAn are ignored.
        If Off() OrElse e.RowIndex < 0 OrElse e.RowIndex >= CHAn Then Exit Sub
        ' Hides any overlay editor left over from an earlier cell before the new row becomes
        ' current.
        DGV2控件Hide(False)
        DGV2RI = e.RowIndex
        ' The editors are reloaded from the record before an overlay is placed, so the overlay
        ' starts from the stored values.
        AF6CHAsetup(DGV2RI)
        ' Concatenating with "" turns an empty cell's Nothing into an empty string.
        Dim L As Integer = DGV2RI, S As String = "" & DGV(e.ColumnIndex, L).Value
        Select Case e.ColumnIndex
            Case 1 : TextShow(DGV, TextBoxD, 1, L, CHname(Z))
            ' FreqPPA records which frequency overlay is open, so only that overlay's ValueChanged
            ' handler passes its value on.
            Case 2 : FreqPPA = 2 : DGVupShow(DGV, UPDrxfreq, 2, L, S)
            Case 3 : FreqPPA = 3 : DGVupShow(DGV, UPDTxfreq, 3, L, S)
            Case 4 : DGVListboxSHow(DGV, LTpower, 4, L, S)
            Case 5 : DGVListboxSHow(DGV, LTrxonly, 5, L, S)
            Case 6 : DGVListboxSHow6(DGV, LTRxtone, 6, L, S, LTRxtone.Items.Count, DGV.Rows.Count)
            Case 7 : DGVListboxSHow6(DGV, LTTxtone, 7, L, S, LTTxtone.Items.Count, DGV.Rows.Count)
            Case 8 : DGVListboxSHow6(DGV, LTScan, 8, L, S, LTScan.Items.Count, DGV.Rows.Count)
        End Select
    End Sub

    Private Sub DGV_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV.Scroll
        If Off() Then Exit Sub
        DGV2控件Hide(False)
    End Sub

    Private Sub CB信道编号_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB信道编号.SelectedIndexChanged
        If Off() OrElse CB信道编号.SelectedIndex < 0 Then Exit Sub
        DGV2RI = CB信道编号.SelectedIndex
        AF6CHAsetup(DGV2RI)
    End Sub

    '名称
    Private Sub TextBoxD_Leave(sender As Object, e As EventArgs) Handles TextBoxD.Leave
        If Skip() Then Exit Sub
        NameSet(TextBoxD.Text)
        TextBoxD.Visible = False
    End Sub

    Private Sub TT信道别名_Leave(sender As Object, e As EventArgs) Handles TT信道别名.Leave
        If Skip() Then Exit Sub
        NameSet(TT信道别名.Text)
    End Sub

    Private Sub TT信道别名_KeyDown(sender As Object, e As KeyEventArgs) Handles TT信道别名.KeyDown, TextBoxD.KeyDown
        If Off() Then Exit Sub
        ' Moving focus to the grid makes the box raise Leave, which is where the name is stored.
        If e.KeyCode = Keys.Enter Then DGV.Focus()
    End Sub

    ' A name too long for the record or already used by another channel is refused.
    Private Sub NameSet(NS As String)
        Dim L As Integer, MaxL As Integer = WorkAliasLength * 2
        NS = Trim(NS)
        ' The name is taken only if the trimmed text differs from the stored name, is not empty,
        ' passes the length check and passes NSname_CheckCH. For example, "CH1 " against a stored
        ' "CH1" trims to the same name and changes nothing.
        If NS <> CHname(Z) AndAlso NS <> "" AndAlso Not Alias长度检查失败(NS, L, MaxL, "信道别名") AndAlso NSname_CheckCH(NS) Then
            CHname(Z) = NS
            DGV(1, DGV2RI).Value = NS
        End If
        ' The alias box is reset to the stored name whether or not the new name was taken, so a
        ' refused name disappears from view.
        Forminit = True
        TT信道别名.Text = CHname(Z)
        Forminit = False
    End Sub

    '频率
    Private Sub UPDrxfreq_ValueChanged(sender As Object, e As EventArgs) Handles UPDrxfreq.ValueChanged
        If Skip() OrElse FreqPPA <> 2 Then Exit Sub
        ' Sets the panel editor only; that editor's handler stores the value in CH and writes it
        ' to the grid.
        UP接收频率.Value = UPDrxfreq.Value
    End Sub

    Private Sub UPDTxfreq_ValueChanged(sender As Object, e As EventArgs) Handles UPDTxfreq.ValueChanged
        If Skip() OrElse FreqPPA <> 3 Then Exit Sub
        UP发射频率.Value = UPDTxfreq.Value
    End Sub

    Private Sub UPDrxfreq_Leave(sender As Object, e As EventArgs) Handles UPDrxfreq.Leave
        If Off() Then Exit Sub
        UPFreqvisible(UPDrxfreq, DGV, DGV2RI, 2)
    End Sub

    Private Sub UPDTxfreq_Leave(sender As Object, e As EventArgs) Handles UPDTxfreq.Leave
        If Off() Then Exit Sub
        UPFreqvisible(UPDTxfreq, DGV, DGV2RI, 3)
    End Sub

    Private Sub UP接收频率_ValueChanged(sender As Object, e As EventArgs) Handles UP接收频率.ValueChanged
        If Skip() Then Exit Sub
        ' The receive frequency goes to bytes from 36 and the transmit frequency to bytes from 40.
        FreqToCH(CH, Z, 36, UP接收频率.Value)
        DGV(2, DGV2RI).Value = CDbl(UP接收频率.Value)
        ' Setting the transmit editor raises its own handler, so the copied value is also stored
        ' at byte 40.
        If CK频率同步.Checked Then UP发射频率.Value = UP接收频率.Value
        TalkaroundSet(CK脱网, UP接收频率, UP发射频率)
    End Sub

    Private Sub UP发射频率_ValueChanged(sender As Object, e As EventArgs) Handles UP发射频率.ValueChanged
        If Skip() Then Exit Sub
        FreqToCH(CH, Z, 40, UP发射频率.Value)
        DGV(3, DGV2RI).Value = CDbl(UP发射频率.Value)
        TalkaroundSet(CK脱网, UP接收频率, UP发射频率)
    End Sub

    Private Sub CK频率同步_CheckedChanged(sender As Object, e As EventArgs) Handles CK频率同步.CheckedChanged
        If Skip() Then Exit Sub
        ' The checkbox state is not written to CH here; the handler only re-runs RXONLY_SET and
        ' reloads the editors.
        RXONLY_SET(Not CK只接收.Checked)
        AF6CHAsetup(DGV2RI)
    End Sub

    Private Sub BNcopyR_Click(sender As Object, e As EventArgs) Handles BNcopyR.Click
        If Skip() Then Exit Sub
        BNCopyset(UP发射频率, UP接收频率, UP偏移)
    End Sub

    Private Sub BNcopyT_Click(sender As Object, e As EventArgs) Handles BNcopyT.Click
        If Skip() Then Exit Sub
        BNCopyset(UP接收频率, UP发射频率, UP偏移)
    End Sub

    '列表
    ' Bits 0-1 of byte 33: 0 for item 0, 2 for item 1 (as AF6CHAsetup reads them).
    Private Sub CB功率级别A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB功率级别A.SelectedIndexChanged, LTpower.Click
        If Skip() Then Exit Sub
        ' The sender is either the combobox or the grid's overlay list; both expose SelectedIndex.
        Dim N As Integer = sender.SelectedIndex
        If N < 0 Then Exit Sub
        ' Worked example: byte &H2D with N = 1 gives (&H2D And &HFC) Or 2 = &H2E.
        CH(Z, 33) = (CH(Z, 33) And &HFC) Or (N * 2)
        ' Forminit stops the combobox assignment from re-entering this handler through Skip.
        Forminit = True
        CB功率级别A.SelectedIndex = N
        ' LangStr(244 + N) is the grid text for item N.
        DGV(4, DGV2RI).Value = LangStr(244 + N)
        LTpower.Visible = False
        Forminit = False
    End Sub

    Private Sub LTrxonly_Click(sender As Object, e As EventArgs) Handles LTrxonly.Click
        If Skip() OrElse LTrxonly.SelectedIndex < 0 Then Exit Sub
        ' Setting the checkbox raises CK只接收_CheckedChanged, which stores bit 6 of byte 33 and
        ' updates the grid.
        CK只接收.Checked = (LTrxonly.SelectedIndex = 1)
        LTrxonly.Visible = False
    End Sub

    Private Sub CK只接收_CheckedChanged(sender As Object, e As EventArgs) Handles CK只接收.CheckedChanged
        If Skip() Then Exit Sub
        CKsetDD(CH, Z, 33, 6, CK只接收.Checked)
        ' String 513 is used for receive-only and 514 otherwise.
        DGV(5, DGV2RI).Value = LangStr(If(CK只接收.Checked, 513, 514))
        RXONLY_SET(Not CK只接收.Checked)
    End Sub

    ' Tone item n is stored as the two bytes Tonelist(n) (low byte first), which Toneindex reads back.
    Private Sub CB亚音解码_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB亚音解码.SelectedIndexChanged, LTRxtone.Click
        If Skip() Then Exit Sub
        Dim N As Integer = sender.SelectedIndex
        If N < 0 Then Exit Sub
        ' Bytes 58-59 hold the decode tone, and bytes 60-61 hold the encode tone.
        CH(Z, 58) = Tonelist(N, 0) : CH(Z, 59) = Tonelist(N, 1)
        Forminit = True
        CB亚音解码.SelectedIndex = N
        DGV(6, DGV2RI).Value = CB亚音解码.SelectedItem
        LTRxtone.Visible = False
        Forminit = False
        ' This line runs after Forminit is cleared, so the encode handler fires and stores bytes
        ' 60-61 as well.
        If Ck亚音同步.Checked Then CB亚音编码.SelectedIndex = N
    End Sub

    Private Sub CB亚音编码_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB亚音编码.SelectedIndexChanged, LTTxtone.Click
        If Skip() Then Exit Sub
        Dim N As Integer = sender.SelectedIndex
        If N < 0 Then Exit Sub
        CH(Z, 60) = Tonelist(N, 0) : CH(Z, 61) = Tonelist(N, 1)
        Forminit = True
        CB亚音编码.SelectedIndex = N
        DGV(7, DGV2RI).Value = CB亚音编码.SelectedItem
        LTTxtone.Visible = False
        Forminit = False
    End Sub

    Private Sub Ck亚音同步_CheckedChanged(sender As Object, e As EventArgs) Handles Ck亚音同步.CheckedChanged
        If Skip() Then Exit Sub
        ' Copying the index raises the encode handler, which stores the tone.
        If Ck亚音同步.Checked Then CB亚音编码.SelectedIndex = CB亚音解码.SelectedIndex
    End Sub

    Private Sub CB扫描列表A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB扫描列表A.SelectedIndexChanged, LTScan.Click
        If Skip() Then Exit Sub
        CB扫描列表SCA(sender.SelectedIndex)
    End Sub

    Private Sub LT_Leave(sender As Object, e As EventArgs) Handles LTpower.Leave, LTrxonly.Leave, LTRxtone.Leave, LTTxtone.Leave, LTScan.Leave
        ' The current cell's column index is passed on, so a current cell is needed.
        If Off() OrElse DGV.CurrentCell Is Nothing Then Exit Sub
        DLTvisible1(sender, DGV, DGV2RI, DGV.CurrentCell.ColumnIndex)
    End Sub

    ' Bits 2-3 of byte 33: 0 for 12.5 kHz, 8 for 25 kHz.
    Private Sub CB信道间隔_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB信道间隔.SelectedIndexChanged
        If Skip() OrElse CB信道间隔.SelectedIndex < 0 Then Exit Sub
        ' Mask &HF3 clears bits 2-3. Worked example: &H0F with index 1 gives &H03 Or 8 = &H0B.
        CH(Z, 33) = (CH(Z, 33) And &HF3) Or (CB信道间隔.SelectedIndex * 8)
        FreqStepKHZ(CB信道间隔.SelectedIndex)
    End Sub

    Private Sub CB发射允许条件_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB发射允许条件.SelectedIndexChanged
        If Skip() OrElse CB发射允许条件.SelectedIndex < 0 Then Exit Sub
        ' Mask &HCF clears bits 4-5, and index * 16 fills them. For example, index 2 gives &H20.
        CH(Z, 33) = (CH(Z, 33) And &HCF) Or (CB发射允许条件.SelectedIndex * 16)
    End Sub

    Private Sub CB亚音频尾音消除_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB亚音频尾音消除.SelectedIndexChanged
        If Skip() OrElse CB亚音频尾音消除.SelectedIndex < 0 Then Exit Sub
        ' Mask &HF9 clears bits 1-2, and index * 2 fills them with 0, 2, 4 or 6.
        CH(Z, 56) = (CH(Z, 56) And &HF9) Or (CB亚音频尾音消除.SelectedIndex * 2)
    End Sub

    Private Sub CBTailHZ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBTailHZ.SelectedIndexChanged
        If Skip() OrElse CBTailHZ.SelectedIndex < 0 Then Exit Sub
        ' Bit 0 of byte 56 is set only for item 1.
        CKsetDD(CH, Z, 56, 0, CBTailHZ.SelectedIndex = 1)
    End Sub

    Private Sub CK尾音消除_CheckedChanged(sender As Object, e As EventArgs) Handles CK尾音消除.CheckedChanged
        If Skip() Then Exit Sub
        ' The tail-elimination flag is bit 4 of byte 56.
        CKsetDD(CH, Z, 56, 4, CK尾音消除.Checked)
        TailEnable(CK尾音消除.Checked)
    End Sub

    Private Sub CB接收静噪模式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB接收静噪模式.SelectedIndexChanged
        If Skip() OrElse CB接收静噪模式.SelectedIndex < 0 Then Exit Sub
        CH(Z, 62) = CB接收静噪模式.SelectedIndex
    End Sub

    Private Sub CB紧急报警系统_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB紧急报警系统.SelectedIndexChanged
        If Skip() OrElse CB紧急报警系统.SelectedIndex < 0 Then Exit Sub
        CH(Z, 52) = CB紧急报警系统.SelectedIndex
    End Sub

    ' Byte 44: item 0 is off and item k is k + 2 seconds; model 9 lists 3..36 seconds.
    Private Sub CB超时禁发时间_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB超时禁发时间.SelectedIndexChanged
        If Skip() OrElse CB超时禁发时间.SelectedIndex < 0 Then Exit Sub
        ' Worked example: item 5 stores 7. Item 0 stores 0, so the other items never store 1 or 2.
        CH(Z, 44) = If(CB超时禁发时间.SelectedIndex = 0, 0, CB超时禁发时间.SelectedIndex + 2)
    End Sub

    Private Sub CB超时禁发时间AP4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB超时禁发时间AP4.SelectedIndexChanged
        If Skip() OrElse CB超时禁发时间AP4.SelectedIndex < 0 Then Exit Sub
        ' This list has no off item: item 0 stores 3. It writes the same byte 44 as the list
        ' above.
        CH(Z, 44) = CB超时禁发时间AP4.SelectedIndex + 3
    End Sub

    Private Sub UP_ValueChanged(sender As Object, e As EventArgs) Handles UP预告警时间.ValueChanged, UP再按键时间.ValueChanged, UP复位时间.ValueChanged
        If Skip() Then Exit Sub
        ' Bytes 45, 46 and 47 belong to the three editors in handler order; any sender other than
        ' the first two falls to 47.
        CH(Z, If(sender Is UP预告警时间, 45, If(sender Is UP再按键时间, 46, 47))) = sender.Value
    End Sub

    Private Sub CK_CheckedChanged(sender As Object, e As EventArgs) Handles CK自动开始扫描.CheckedChanged, CK耳语.CheckedChanged, CK脱网.CheckedChanged
        If Skip() Then Exit Sub
        ' Byte 55 bits: 0 for auto scan start, 4 for whisper, 1 for talkaround.
        CKsetDD(CH, Z, 55, If(sender Is CK自动开始扫描, 0, If(sender Is CK耳语, 4, 1)), sender.Checked)
    End Sub

    '增加 删除
    ' BNadd adds the channels AFCAN asks for: the amount (from UPADDn), frequencies stepped up to
    ' the band's stop frequency. New channels copy the current one, take the dialog's settings
    ' through this page's editors and go to the end of the list, named ACHn.
    Private Sub BNadd_Click(sender As Object, e As EventArgs) Handles BNadd.Click
        ' Nothing is added if there is no current row or the dialog is not closed with OK.
        If Skip() OrElse Not AFCAN.Ask(UPADDn, UP接收频率, UP发射频率) Then Exit Sub
        ' N0 is the row index of the first new channel.
        Dim N0 As Integer = CHAn
        ' Amount trims the count at the stop frequency. For example, starting at 439.9 with a 50
        ' kHz step and a stop of 440, N = 0, 1 and 2 fit (440.0 ≤ 440), but 440.05 does not,
        ' giving 3.
        CHAddN(CHAI, CHAn, 1, "ACH", Z(), AFCAN.Amount(), AddressOf AFCAN.FreqSet)
        ' The grid is rebuilt first so that rows for the new records exist before the loop makes
        ' each one current.
        CHListReset(CHAn - 1)
        ' DGV2RI is the loop variable, so each pass makes one new row current and Z() points at
        ' its record.
        For DGV2RI = N0 To CHAn - 1
            AF6CHAsetup(DGV2RI)
            EditorsCopy(AFCAN, Me, False, UP接收频率.Name, UP发射频率.Name, CK频率同步.Name)
        Next
        ' The second rebuild leaves the last new channel current and refreshes the grid with the
        ' stored values.
        CHListReset(CHAn - 1)
    End Sub

    Private Sub BNdel_Click(sender As Object, e As EventArgs) Handles BNdel.Click
        ' At least one channel always remains.
        If Skip() OrElse CHAn < 2 Then Exit Sub
        CHDel(CHAI, CHAn, DGV2RI)
        ' Deleting the last row moves to the new last row. For example, with 5 channels, deleting
        ' row 4 leaves CHAn = 4 and row 3 current.
        CHListReset(Math.Min(DGV2RI, CHAn - 1))
    End Sub

    ' Order keys (bytes 66-67) follow the list so that DataToCH1 reads the same order back.
    Private Sub CHListReset(L As Integer)
        ' Keys start at 1 in list order. For example, the record in row 0 gets 1 and the record in
        ' row 3 gets 4.
        For I As Integer = 0 To CHAn - 1
            IntToDD(CH, CHAI(I), 66, I + 1)
        Next
        ' Overlays are hidden before the grid is rebuilt so none is left over a row that may have
        ' moved.
        DGV2控件Hide(False)
        AF6DGV2_INIT()
        DGV2RI = L
        AFCHA_CHNo_init(L)
        AF6CHAsetup(DGV2RI)
        ' The channel count and button states are refreshed last, after the current row is set.
        CHnum_Recount()
        AFCHDbnset()
    End Sub

End Class
