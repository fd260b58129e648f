''' <summary>
''' Lets the user edit the message list in a grid. ListShow rebuilds the grid, selects a row and
''' sets the buttons after each add or delete. Add appends a row, up to 32 entries. Delete frees the
''' row's slot, moves later rows up and never goes below one entry. Each handler returns while
''' Forminit is set.
''' </summary>
Public Class AFML
    ' Messages: EMLP(row) = slot (-1 = none), the text in EMLNamebuf(slot). DataToWrite packs
    ' them into WWML.

    Private Sub AFML_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TTBalias.Text = EMLTitle
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Forminit Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, EMLTitle, AFsetting.TTA短信)
    End Sub

    Private Sub ListShow(Row As Integer)
        AFmessageDGV_init()
        EMLDGV = Row
        AFE0区域.RowSelect(DGV, Row)
        AFML_BNset()
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If Forminit Then Exit Sub
        If DGV.CurrentCell Is Nothing Then Exit Sub
        EMLDGV = DGV.CurrentCell.RowIndex
        AFmessagesetup(EMLDGV)
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If Forminit Or e.ColumnIndex <> 1 Then Exit Sub
        ' The record holds at most 256 characters.
        EMLNamebuf(EMLP(e.RowIndex)) = Mid(DGV(1, e.RowIndex).Value & "", 1, 256)
        ' Writing the cut text back into the cell shows the user what was kept.
        DGV(1, e.RowIndex).Value = EMLNamebuf(EMLP(e.RowIndex))
    End Sub

    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        If Forminit Or EMLnum >= 32 Then Exit Sub
        Dim S As Integer = FindAddr(EMLP, EMLz, 32, EMLnum)
        EMLNamebuf(S) = ""
        EMLnum += 1
        ListShow(EMLnum - 1)
    End Sub

    Private Sub BNdel_Click(sender As Object, e As EventArgs) Handles BNdel.Click
        If Forminit Or EMLnum <= 1 Then Exit Sub
        Dim R As Integer = EMLDGV
        Dim S As Integer = EMLP(R)
        EMLz(S) = -1
        EMLNamebuf(S) = ""
        地址删除上移1(EMLP, R, EMLnum)
        EMLnum -= 1
        EMLP(EMLnum) = -1
        ' Deleting the last row selects the new last one: removing row 4 of 5 leaves EMLnum at 4,
        ' so R becomes 3.
        If R > EMLnum - 1 Then R = EMLnum - 1
        ListShow(R)
    End Sub
End Class
