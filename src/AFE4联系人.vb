''' <summary>
''' Edits the contact list. DGV rows map to slots through E4P, names, IDs and call types live in
''' slot-indexed arrays, and E4DGV holds the selected row. Adding takes free slots and the lowest
''' free group-call ID. Deleting compacts E4P and renumbers every 1-based contact reference in RX
''' groups and digital channels, and can drop RX groups left empty. ID and type cells are edited
''' through a double-click and a pop-up list, and each is checked for uniqueness within its call
''' type before AFE4列表更新 runs.
''' </summary>
Public Class AFE4联系人
    ' Contacts: E4P(row) = slot, E4Namebuf/E4ID/E4TY by slot. RX group members (E5M) and the
    ' digital channels' contact (CH byte 48) hold the 1-based row number. DataToWrite packs WW04.

    Private Sub AFE4联系人_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TTBalias.Text = E4Title
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Forminit Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, E4Title, AFsetting.TTA联系人)
    End Sub

    Private Sub ListShow(Row As Integer)
        E4DGV = Row
        AFE4setup(True, Row)
        E4DGV = Row
        AFE0区域.RowSelect(DGV, Row)
    End Sub

    ''' <summary> Appends one group-call contact with a free name and the lowest free ID. </summary>
    Private Sub Add1()
        ' The name is unique among existing contacts, and FindAddr supplies an unused slot out of
        ' 200.
        Dim NS As String = NewName_Checkp(200, E4Namebuf, E4num, "Group", E4P)
        Dim S As Integer = FindAddr(E4P, E4z, 200, E4num)
        E4Namebuf(S) = NS
        E4TY(S) = 1
        E4ID(S) = E4id_Check(1)
        E4num += 1
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If Forminit Then Exit Sub
        If DGV.CurrentCell Is Nothing Then Exit Sub
        E4DGV = DGV.CurrentCell.RowIndex
        LTY3.Visible = False
        AFE4setup(False, E4DGV)
    End Sub

    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        If Forminit Or E4num >= 200 Then Exit Sub
        Add1()
        ListShow(E4num - 1)
    End Sub

    Private Sub BNaddn_Click(sender As Object, e As EventArgs) Handles BNaddn.Click
        If Forminit Then Exit Sub
        ' UPADDn gives the count, and the loop stops early at 200 contacts, so asking for 10 with
        ' 195 present adds 5.
        Dim N As Integer = UPADDn.Value
        If N = 0 Then Exit Sub
        For I = 1 To N
            If E4num >= 200 Then Exit For
            Add1()
        Next
        ListShow(E4num - 1)
    End Sub

    Private Sub BNdel_Click(sender As Object, e As EventArgs) Handles BNdel.Click
        If Forminit Or E4num <= 1 Then Exit Sub
        Dim R As Integer = E4DGV
        Dim S As Integer = E4P(R)
        E4z(S) = 0
        E4Namebuf(S) = ""
        地址删除上移1(E4P, R, E4num)
        E4num -= 1
        ' Row numbers after R move down one in the RX groups and the channels.
        移除成员1(R + 1)
        CHDvalueset(48, 2, R + 1, 0, 7, LangNone)
        ' Removing a contact can leave an RX group empty; with the option set, such groups are
        ' deleted, and E5DGV falls back to 0 if it now points past the last list.
        If AFE5接收组.CK无成员删除列表.Checked Then 检查接收组為空()
        If E5DGV > E5num - 1 Then E5DGV = 0
        If R > E4num - 1 Then R = E4num - 1
        ListShow(R)
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If Forminit Then Exit Sub
        If e.ColumnIndex <> 2 Or e.RowIndex < 0 Then Exit Sub
        ' The all-call contact keeps its ID.
        If E4TY(E4P(e.RowIndex)) = 2 Then Exit Sub
        DGV.CurrentCell = DGV(2, e.RowIndex)
        ' The ID cell is editable only for this edit; CellEndEdit sets it read-only again.
        DGV(2, e.RowIndex).ReadOnly = False
        DGV.BeginEdit(True)
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If Forminit Then Exit Sub
        Dim S As Integer = E4P(e.RowIndex)
        Select Case e.ColumnIndex
            Case 1
                Dim NS As String = Trim(DGV(1, e.RowIndex).Value & "")
                If Not AFE0区域.NameFree(E4Namebuf, E4P, E4num, e.RowIndex, NS) Then NS = E4Namebuf(S)
                Forminit = True
                DGV(1, e.RowIndex).Value = NS
                Forminit = False
            Case 2
                ' An ID is 1..16776415 and unique among the contacts of the same call type.
                Dim ID As Integer
                ' Any rejected entry restores the stored ID, so "abc", 0 or an ID held by another
                ' contact of the same type all leave E4ID(S) as it was; keeping its own ID skips
                ' the duplicate check.
                If Not Integer.TryParse(Trim(DGV(2, e.RowIndex).Value & ""), ID) OrElse ID < 1 OrElse ID > 16776415 _
                    OrElse (ID <> E4ID(S) AndAlso E4ID_重复检查(ID, E4TY(S))) Then ID = E4ID(S)
                Forminit = True
                DGV(2, e.RowIndex).Value = ID.ToString
                DGV(2, e.RowIndex).ReadOnly = True
                Forminit = False
            Case Else
                Exit Sub
        End Select
        AFE4列表更新()
    End Sub

    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        If Forminit Then Exit Sub
        If e.ColumnIndex <> 3 Or e.RowIndex < 0 Then Exit Sub
        ' Only one all-call contact: the list offers it only while none exists.
        E4ID_检查全呼1()
        ListboxSHow(DGV, LTY3, 3, e.RowIndex, DGV(3, e.RowIndex).Value & "", 0)
    End Sub

    Private Sub LTY3_Click(sender As Object, e As EventArgs) Handles LTY3.Click
        If Forminit Or LTY3.SelectedIndex < 0 Then Exit Sub
        Dim R As Integer = E4DGV
        Dim S As Integer = E4P(R)
        Dim TY As Integer = LTY3.SelectedIndex
        If TY <> E4TY(S) Then
            ' A type change keeps the ID unless the new type already uses it, in which case the
            ' lowest free ID for that type goes into the cell.
            If E4ID_重复检查(E4ID(S), TY) Then DGV(2, R).Value = E4id_Check(TY).ToString
            DGV(3, R).Value = 呼叫类型(TY)
            AFE4列表更新()
            AFE4setup(False, R)
        End If
        DLTvisible1(LTY3, DGV, R, 3)
    End Sub

    Private Sub LTY3_Leave(sender As Object, e As EventArgs) Handles LTY3.Leave
        LTY3.Visible = False
    End Sub

    Private Sub BN关闭_Click(sender As Object, e As EventArgs) Handles BN关闭.Click
        ' Closes the tab page that is currently selected.
        AF.TCclose(AF.TC.SelectedIndex)
    End Sub
End Class
