''' <summary>
''' Edits RX group lists. DGV rows map to slots through E5P; the member grid DGVM shows the selected
''' slot's contacts and DGVU shows the group-call contacts not yet in it, both filled by AFE5setup.
''' Z gives the slot for the selected row, so member inserts, removals and swaps act on E5M and E5Mn
''' and then refresh the grids and buttons. Deleting a list goes through E5_Del1, which also
''' renumbers the digital channels' list field.
''' </summary>
Public Class AFE5接收组
    ' RX group lists: E5P(row) = slot, members E5M(slot, 0..E5Mn-1) are 1-based contact rows
    ' (group-call contacts only). The digital channels hold the 1-based list row in CH byte 50.
    ' DataToWrite packs them into WW04 from 8016.

    Private Sub AFE5接收组_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TTBalias.Text = E5Title
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Forminit Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, E5Title, AFsetting.TTA接收组)
    End Sub

    Private ReadOnly Property Z As Integer
        Get
            Return E5P(E5DGV)
        End Get
    End Property

    Private Sub ListShow(Row As Integer)
        E5DGV = Row
        ' E5DGV is set on both sides of AFE5setup, so it ends equal to Row even if the grid
        ' rebuild raises selection events.
        AFE5setup(True, Row)
        E5DGV = Row
        AFE0区域.RowSelect(DGV, Row)
        BN控件状态更新(16)
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If Forminit Then Exit Sub
        If DGV.CurrentCell Is Nothing Then Exit Sub
        E5DGV = DGV.CurrentCell.RowIndex
        AFE5setup(False, E5DGV)
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If Forminit Then Exit Sub
        If e.ColumnIndex <> 1 Then Exit Sub
        Dim S As Integer = E5P(e.RowIndex)
        Dim NS As String = Trim(DGV(1, e.RowIndex).Value & "")
        ' A taken name keeps the stored one, and the cell is written back with Forminit set so
        ' this handler is not re-entered.
        If AFE0区域.NameFree(E5Namebuf, E5P, E5num, e.RowIndex, NS) Then E5Namebuf(S) = NS
        Forminit = True
        DGV(1, e.RowIndex).Value = E5Namebuf(S)
        Forminit = False
    End Sub

    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        If Forminit Or E5num >= 32 Then Exit Sub
        Dim NS As String = NewName_Checkp(32, E5Namebuf, E5num, "RxGrp", E5P)
        Dim S As Integer = FindAddr(E5P, E5z, 32, E5num)
        E5Namebuf(S) = NS
        ' A new list starts with no members.
        E5Mn(S) = 0
        E5num += 1
        ListShow(E5num - 1)
    End Sub

    Private Sub BNDel_Click(sender As Object, e As EventArgs) Handles BNDel.Click
        If Forminit Or E5num <= 1 Then Exit Sub
        Dim R As Integer = E5DGV
        ' E5_Del1 clears the slot and shifts channel references before the selection is clamped to
        ' the new last row.
        E5_Del1(R)
        If R > E5num - 1 Then R = E5num - 1
        ListShow(R)
    End Sub

    Private Sub BNIns_Click(sender As Object, e As EventArgs) Handles BNIns.Click
        If Forminit Then Exit Sub
        AFE0区域.MemberIns(DGVU, E4UP, E5M, E5Mn, Z)
        AFE5setup(False, E5DGV)
        BN控件状态更新(16)
    End Sub

    Private Sub BNMove_Click(sender As Object, e As EventArgs) Handles BNMove.Click
        If Forminit Then Exit Sub
        Dim D(16) As Integer
        DGVSelectN(DGVM, D)
        ' Unlike scan lists, row 0 is an ordinary member here, so the loop runs down to 0; going
        ' bottom up keeps unvisited indexes valid.
        For R = DGVM.Rows.Count - 1 To 0 Step -1
            If D(R) <> -1 Then AFE0区域.MemberDel(E5M, E5Mn, Z, R)
        Next
        AFE5setup(False, E5DGV)
        BN控件状态更新(16)
    End Sub

    Private Sub MemberMove(K As Integer)
        If DGVM.CurrentRow Is Nothing Then Exit Sub
        Dim R As Integer = DGVM.CurrentRow.Index
        ' Any move inside the grid is allowed; only moves past either end are dropped.
        If R + K < 0 Or R + K >= DGVM.Rows.Count Then Exit Sub
        AFE0区域.MemberSwap(E5M, Z, R, R + K)
        AFE5setup(False, E5DGV)
        AFE0区域.RowSelect(DGVM, R + K)
        BN控件状态更新(16)
    End Sub

    Private Sub BNup_Click(sender As Object, e As EventArgs) Handles BNup.Click
        If Forminit Then Exit Sub
        MemberMove(-1)
    End Sub

    Private Sub BNdown_Click(sender As Object, e As EventArgs) Handles BNdown.Click
        If Forminit Then Exit Sub
        MemberMove(1)
    End Sub

    Private Sub DGVM_SelectionChanged(sender As Object, e As EventArgs) Handles DGVM.SelectionChanged
        If Forminit Then Exit Sub
        If DGVM.CurrentRow Is Nothing Then Exit Sub
        BN控件状态更新(16)
    End Sub

    Private Sub CK无成员删除列表_CheckedChanged(sender As Object, e As EventArgs) Handles CK无成员删除列表.CheckedChanged
        If Forminit Or Not CK无成员删除列表.Checked Then Exit Sub
        检查接收组為空()
        ' The check can remove lists, so row 0 is shown as the one row sure to exist while any
        ' lists remain.
        If E5num > 0 Then ListShow(0)
    End Sub
End Class
