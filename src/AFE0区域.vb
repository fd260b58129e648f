Public Class AFE0区域
    ' Zones: E0P(row) = slot, E0z(slot) = 1 when used, members E0M(slot, 0..E0Mn-1) are channel
    ' numbers. Every change goes into these arrays, which DataToWrite packs into WW07.

    Private Sub AFE0区域_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TTBalias.Text = E0Title
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Forminit Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, E0Title, AFsetting.TTA区域)
    End Sub

    ''' <summary>
    ''' True when NS is not empty, fits the name field (WorkAliasLength) and no other row of the
    ''' list (XP, N entries) carries it.
    ''' </summary>
    Friend Shared Function NameFree(Namebuf() As String, XP() As Integer, N As Integer, Row As Integer, NS As String) As Boolean
        Dim D(N) As String
        For r = 0 To N - 1
            If r <> Row Then D(r) = Namebuf(XP(r))
        Next
        Return NS <> "" AndAlso Len(NS) <= WorkAliasLength AndAlso NSname_Check(D, NS, N)
    End Function

    ''' <summary>
    ''' Adds the member UP(r) of each row r chosen in G to list Z, while it has fewer than 16.
    ''' </summary>
    Friend Shared Sub MemberIns(G As DataGridView, UP() As Integer, MM(,) As Integer, MMn() As Integer, Z As Integer)
        Dim D(G.Rows.Count) As Integer
        DGVSelectN(G, D)
        For R = 0 To G.Rows.Count - 1
            If D(R) = -1 Or MMn(Z) >= 16 Then Continue For
            MM(Z, MMn(Z)) = UP(R)
            MMn(Z) += 1
        Next
    End Sub

    ''' <summary> Drops member K of list Z; the later members move up one place. </summary>
    Friend Shared Sub MemberDel(MM(,) As Integer, MMn() As Integer, Z As Integer, K As Integer)
        For J = K To MMn(Z) - 2
            MM(Z, J) = MM(Z, J + 1)
        Next
        MMn(Z) -= 1
        MM(Z, MMn(Z)) = 0
    End Sub

    Friend Shared Sub MemberSwap(MM(,) As Integer, Z As Integer, K1 As Integer, K2 As Integer)
        Dim T As Integer = MM(Z, K1)
        MM(Z, K1) = MM(Z, K2)
        MM(Z, K2) = T
    End Sub

    ''' <summary> Makes Row the current row of G without raising the guarded handlers. </summary>
    Friend Shared Sub RowSelect(G As DataGridView, Row As Integer)
        If Row < 0 Or Row >= G.Rows.Count Then Exit Sub
        Forminit = True
        G.CurrentCell = G.Rows(Row).Cells(1)
        G.ClearSelection()
        G.Rows(Row).Selected = True
        Forminit = False
    End Sub

    ''' <summary> Rebuilds the page on zone Row and selects it. </summary>
    Private Sub ZoneShow(Row As Integer)
        E0DGV = Row
        AFE0setup(True, Row)
        E0DGV = Row
        RowSelect(DGV, Row)
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If Forminit Then Exit Sub
        If DGV.CurrentCell Is Nothing Then Exit Sub
        E0DGV = DGV.CurrentCell.RowIndex
        AFE0setup(False, E0DGV)
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If Forminit Then Exit Sub
        If e.ColumnIndex <> 1 Then Exit Sub
        Dim Z As Integer = E0P(e.RowIndex)
        Dim NS As String = Trim(DGV(1, e.RowIndex).Value & "")
        If NameFree(E0Namebuf, E0P, E0num, e.RowIndex, NS) Then E0Namebuf(Z) = NS
        Forminit = True
        DGV(1, e.RowIndex).Value = E0Namebuf(Z)
        Forminit = False
    End Sub

    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        If Forminit Or E0num >= 16 Then Exit Sub
        Dim NS As String = NewName_Checkp(16, E0Namebuf, E0num, "Zone", E0P)
        Dim Z As Integer = FindAddr(E0P, E0z, 16, E0num)
        E0Namebuf(Z) = NS
        E0Mn(Z) = 0
        E0num += 1
        ZoneShow(E0num - 1)
    End Sub

    Private Sub BNdel_Click(sender As Object, e As EventArgs) Handles BNdel.Click
        If Forminit Or E0num <= 1 Then Exit Sub
        Dim R As Integer = E0DGV
        Dim Z As Integer = E0P(R)
        E0z(Z) = 0
        E0Namebuf(Z) = ""
        E0Mn(Z) = 0
        地址删除上移1(E0P, R, E0num)
        E0num -= 1
        If R > E0num - 1 Then R = E0num - 1
        ZoneShow(R)
    End Sub

    Private Sub BNIns_Click(sender As Object, e As EventArgs) Handles BNIns.Click
        If Forminit Then Exit Sub
        MemberIns(DGVU, E0UP, E0M, E0Mn, E0P(E0DGV))
        AFE0setup(False, E0DGV)
    End Sub

    Private Sub BNMove_Click(sender As Object, e As EventArgs) Handles BNMove.Click
        If Forminit Then Exit Sub
        Dim Z As Integer = E0P(E0DGV)
        Dim D(16) As Integer
        DGVSelectN(DGVM, D)
        For R = DGVM.Rows.Count - 1 To 0 Step -1
            If D(R) <> -1 Then MemberDel(E0M, E0Mn, Z, R)
        Next
        AFE0setup(False, E0DGV)
    End Sub

    Private Sub MemberMove(K As Integer)
        If DGVM.CurrentRow Is Nothing Then Exit Sub
        Dim R As Integer = DGVM.CurrentRow.Index
        If R + K < 0 Or R + K >= DGVM.Rows.Count Then Exit Sub
        MemberSwap(E0M, E0P(E0DGV), R, R + K)
        AFE0setup(False, E0DGV)
        RowSelect(DGVM, R + K)
        BN状态更新UPDN(DGVM, BNup, BNdown)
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
        BN状态更新UPDN(DGVM, BNup, BNdown)
    End Sub
End Class
