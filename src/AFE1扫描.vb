''' <summary>
''' Edits scan lists in place. The row chosen in DGV is kept in E1DGV, Z turns it into a storage
''' slot through E1P, and every settings or member handler writes to that slot before AFE1setup1
''' redraws the grids. Adding takes a free slot from FindAddr and appends a row. Deleting frees the
''' slot, closes the gap in E1P and renumbers channel references that use the 1-based list row.
''' Member edits go through the shared AFE0区域 helpers, with row 0 (the current channel) kept in
''' place, and Forminit stops handlers from acting on events raised while code itself fills the
''' controls.
''' </summary>
Public Class AFE1扫描
    ' Scan lists: E1P(row) = slot, members E1M(slot, 0..E1Mn-1) are channel numbers (0 = the
    ' current channel, member row 0), settings in Scan(slot, 32..53). DataToWrite packs them into
    ' WW06.

    Private Sub AFE1扫描_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TTBalias.Text = E1Title
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Forminit Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, E1Title, AFsetting.TTA扫描)
    End Sub

    ''' <summary>
    ''' Slot of the selected list; every setting write below goes through it, so E1DGV must already
    ''' point at the row being shown.
    ''' </summary>
    Private ReadOnly Property Z As Integer
        Get
            Return E1P(E1DGV)
        End Get
    End Property

    Private Sub ListShow(Row As Integer)
        ' E1DGV is set both before and after the setup call, so it ends equal to Row whatever
        ' selection events the grid rebuild raises.
        E1DGV = Row
        AFE1setup1(True, Row)
        E1DGV = Row
        AFE0区域.RowSelect(DGV, Row)
        E1BN控件状态更新(16)
        E1BN状态更新()
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If Forminit Then Exit Sub
        If DGV.CurrentCell Is Nothing Then Exit Sub
        E1DGV = DGV.CurrentCell.RowIndex
        AFE1setup1(False, E1DGV)
        E1ch1()
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If Forminit Then Exit Sub
        If e.ColumnIndex <> 1 Then Exit Sub
        Dim S As Integer = E1P(e.RowIndex)
        Dim NS As String = Trim(DGV(1, e.RowIndex).Value & "")
        ' A taken name leaves E1Namebuf unchanged, and the cell is then rewritten with whichever
        ' name is stored; Forminit keeps that write from re-entering this handler.
        If AFE0区域.NameFree(E1Namebuf, E1P, E1num, e.RowIndex, NS) Then E1Namebuf(S) = NS
        Forminit = True
        DGV(1, e.RowIndex).Value = E1Namebuf(S)
        Forminit = False
    End Sub

    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        ' 32 lists is the limit; at 32 the click does nothing.
        If Forminit Or E1num >= 32 Then Exit Sub
        Dim NS As String = NewName_Checkp(32, E1Namebuf, E1num, "Scan", E1P)
        ' The new list gets the next row: with 3 lists it becomes row 3, and ListShow(3) selects
        ' it.
        Dim S As Integer = FindAddr(E1P, E1z, 32, E1num)
        E1Namebuf(S) = NS
        ' A new list holds the current channel only; no priority or designated channel.
        E1M(S, 0) = 0
        E1Mn(S) = 1
        For K = 32 To 53
            Scan(S, K) = 0
        Next
        ' Bytes 34..39 start at 255, the same value the reply-channel handler puts in 34 and 35
        ' when no designated channel is used.
        For K = 34 To 39
            Scan(S, K) = 255
        Next
        E1num += 1
        ListShow(E1num - 1)
    End Sub

    Private Sub BNdel_Click(sender As Object, e As EventArgs) Handles BNdel.Click
        ' One list always remains.
        If Forminit Or E1num <= 1 Then Exit Sub
        Dim R As Integer = E1DGV
        Dim S As Integer = E1P(R)
        ' The slot is cleared before E1P is compacted, because S was read from E1P(R), which the
        ' shift overwrites.
        E1z(S) = 0
        E1Namebuf(S) = ""
        E1Mn(S) = 0
        地址删除上移1(E1P, R, E1num)
        E1num -= 1
        ' Channels on the deleted list lose it, the later lists move down one number.
        CHDvalueset(58, 1, R + 1, 0, 9, LangNone)
        CHAvalueset(54, 1, R + 1, 0, 8, LangNone)
        ' When the last row was deleted, the selection moves up one: with 4 lists and R = 3, E1num
        ' becomes 3 and R becomes 2.
        If R > E1num - 1 Then R = E1num - 1
        ListShow(R)
    End Sub

    Private Sub BNIns_Click(sender As Object, e As EventArgs) Handles BNIns.Click
        If Forminit Then Exit Sub
        AFE0区域.MemberIns(DGVU, E1UP, E1M, E1Mn, Z)
        AFE1setup1(False, E1DGV)
        E1BN控件状态更新(16)
    End Sub

    Private Sub BNMove_Click(sender As Object, e As EventArgs) Handles BNMove.Click
        If Forminit Then Exit Sub
        ' DGVSelectN fills D with one entry per DGVM row, up to 17; entries other than -1 mark
        ' rows to remove.
        Dim D(16) As Integer
        DGVSelectN(DGVM, D)
        ' Row 0, the current channel, stays.
        For R = DGVM.Rows.Count - 1 To 1 Step -1
            If D(R) <> -1 Then AFE0区域.MemberDel(E1M, E1Mn, Z, R)
        Next
        AFE1setup1(False, E1DGV)
        E1BN控件状态更新(16)
    End Sub

    Private Sub MemberMove(K As Integer)
        If DGVM.CurrentRow Is Nothing Then Exit Sub
        Dim R As Integer = DGVM.CurrentRow.Index
        ' Row 0 never moves and nothing moves into it: R = 1 with K = -1 gives 0 and exits, as
        ' does any move past the last row.
        If R + K < 1 Or R < 1 Or R + K >= DGVM.Rows.Count Then Exit Sub
        AFE0区域.MemberSwap(E1M, Z, R, R + K)
        AFE1setup1(False, E1DGV)
        AFE0区域.RowSelect(DGVM, R + K)
        MemberButtons()
    End Sub

    Private Sub BNUP_Click(sender As Object, e As EventArgs) Handles BNUP.Click
        If Forminit Then Exit Sub
        MemberMove(-1)
    End Sub

    Private Sub BNDown_Click(sender As Object, e As EventArgs) Handles BNDown.Click
        If Forminit Then Exit Sub
        MemberMove(1)
    End Sub

    Private Sub DGVM_SelectionChanged(sender As Object, e As EventArgs) Handles DGVM.SelectionChanged
        If Forminit Then Exit Sub
        If DGVM.CurrentRow Is Nothing Then Exit Sub
        MemberButtons()
    End Sub

    Private Sub MemberButtons()
        E1DGM = DGVM.CurrentRow.Index
        ' The shared up/down setting runs first, and the checks below then override it for rows 0
        ' and 1.
        E1BNupdownSet()
        BNMove.Enabled = True
        ' Row 0 is fixed; row 1 cannot go above it.
        If E1DGM = 0 Then
            BNUP.Enabled = False
            BNDown.Enabled = False
            BNMove.Enabled = False
        ElseIf E1DGM = 1 Then
            BNUP.Enabled = False
        End If
    End Sub

    ''' <summary> Sets priority channel N (1 or 2) to the selected member, or clears it when it is that member already. </summary>
    Private Sub Priority(P As Integer, LB As Label)
        If DGVM.CurrentRow Is Nothing Then Exit Sub
        Dim CHn As Integer = E1M(Z, DGVM.CurrentRow.Index)
        ' Pressing again on the member already set clears it: if P holds channel 5 and member 5 is
        ' selected, 65535 is written.
        If DDint(Scan, Z, P) = CHn Then CHn = 65535
        IntToDD(Scan, Z, P, CHn)
        ' The label is rebuilt from the stored value, not from the selection.
        LB.Text = 优先信道Get(P, Z)
        Forminit = False
    End Sub

    Private Sub BNPriority1_Click(sender As Object, e As EventArgs) Handles BNPriority1.Click
        If Forminit Then Exit Sub
        Priority(36, LBPCH1)
    End Sub

    Private Sub BNPriority2_Click(sender As Object, e As EventArgs) Handles BNPriority2.Click
        If Forminit Then Exit Sub
        Priority(38, LBPCH2)
    End Sub

    Private Sub CB回复信道_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB回复信道.SelectedIndexChanged
        If Forminit Or CB回复信道.SelectedIndex < 0 Then Exit Sub
        Dim S As Integer = Z
        ' Setting 33 stores the reply-channel index directly; index 1 is the only one that uses a
        ' designated channel.
        Scan(S, 33) = CB回复信道.SelectedIndex
        If CB回复信道.SelectedIndex = 1 Then
            更新CB指定信道()
            CB指定信道_Enable(True)
            ' Selecting item 0 raises CB指定信道_SelectedIndexChanged, which writes that channel into
            ' setting 34.
            If CB指定信道.Items.Count > 0 Then CB指定信道.SelectedIndex = 0
        Else
            CB指定信道_Enable(False)
            Scan(S, 34) = 255
            Scan(S, 35) = 255
        End If
    End Sub

    Private Sub CB指定信道_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB指定信道.SelectedIndexChanged
        If Forminit Or CB指定信道.SelectedIndex < 0 Then Exit Sub
        IntToDD(Scan, Z, 34, KP指定信道(CB指定信道.SelectedIndex))
    End Sub

    Private Sub CBHangTime_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBHangTime.SelectedIndexChanged
        If Forminit Or CBHangTime.SelectedIndex < 0 Then Exit Sub
        ' The value is stored one above the index, so the first item saves 1.
        Scan(Z, 42) = CBHangTime.SelectedIndex + 1
    End Sub

    Private Sub CBSweepTimers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBSweepTimers.SelectedIndexChanged
        If Forminit Or CBSweepTimers.SelectedIndex < 0 Then Exit Sub
        ' The value is stored two above the index, so the first item saves 2.
        Scan(Z, 40) = CBSweepTimers.SelectedIndex + 2
    End Sub

    Private Sub CKTalkBack_CheckedChanged(sender As Object, e As EventArgs) Handles CKTalkBack.CheckedChanged
        ' The three boxes write setting 44 with arguments 1, 5 and 7. These handlers do not check
        ' Forminit, so they also run when setup code sets the boxes.
        CKsetDD(Scan, Z, 44, 1, CKTalkBack.Checked)
    End Sub

    Private Sub CKNuisanceDelete_CheckedChanged(sender As Object, e As EventArgs) Handles CKNuisanceDelete.CheckedChanged
        CKsetDD(Scan, Z, 44, 5, CKNuisanceDelete.Checked)
    End Sub

    Private Sub CKScanLED_CheckedChanged(sender As Object, e As EventArgs) Handles CKScanLED.CheckedChanged
        CKsetDD(Scan, Z, 44, 7, CKScanLED.Checked)
    End Sub
End Class
