''' <summary>
''' Edits encryption keys. DGV rows map to slots through E7P, and each slot's name, key type and hex
''' key are checked as cells are edited, before AFE7列表更新 runs. Adding and deleting keep E7P compact,
''' with -1 past the last key, and deleting renumbers the digital channels' key references. The
''' key-fill choice goes straight into the write buffer.
''' </summary>
Public Class AFE7加密
    ' Encryption keys: E7P(row) = slot (-1 = none), name, key text, key type and ID by slot.
    ' DataToWrite packs them into WW02 from 144, with E7coden (key fill) at WW02(141).

    Private Sub AFE7加密_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TTBalias.Text = E7title
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Forminit Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, E7title, AFsetting.TTA加密)
    End Sub

    Private Sub ListShow(Row As Integer)
        E7DGV = Row
        AFE7setup(Row)
        E7DGV = Row
        AFE0区域.RowSelect(DGV, Row)
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If Forminit Then Exit Sub
        If DGV.CurrentCell Is Nothing Then Exit Sub
        ' Only the row is recorded; no setup runs on selection here.
        E7DGV = DGV.CurrentCell.RowIndex
    End Sub

    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        If Forminit Or E7num >= 30 Then Exit Sub
        Dim NS As String = NewName_Checkp(30, E7Namebuf, E7num, "Key", E7P)
        Dim S As Integer = FindAddr(E7P, E7Z, 30, E7num)
        E7Namebuf(S) = NS
        E7KTY(S) = 1
        E7密钥List(S) = ""
        ' The ID is one above the count at the time of adding, so the third key gets ID 3.
        E7ID(S) = E7num + 1
        E7num += 1
        ListShow(E7num - 1)
    End Sub

    Private Sub BNDel_Click(sender As Object, e As EventArgs) Handles BNDel.Click
        If Forminit Or E7num <= 1 Then Exit Sub
        Dim R As Integer = E7DGV
        Dim S As Integer = E7P(R)
        ' A freed key slot is marked -1, where contacts and lists use 0.
        E7Z(S) = -1
        E7Namebuf(S) = ""
        E7密钥List(S) = ""
        地址删除上移1(E7P, R, E7num)
        E7num -= 1
        ' The entry past the last key is reset to -1 after the shift.
        E7P(E7num) = -1
        ' Channels on the deleted key lose it, the later keys move down one number.
        CHDvalueset(61, 1, R + 1, 0, 0, "")
        If R > E7num - 1 Then R = E7num - 1
        ListShow(R)
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If Forminit Then Exit Sub
        Dim S As Integer = E7P(e.RowIndex)
        Dim TS As String = Trim(DGV(e.ColumnIndex, e.RowIndex).Value & "")
        ' Forminit is set before any cell write, so the write-back does not re-enter this handler.
        Forminit = True
        Select Case e.ColumnIndex
            Case 1
                If Not AFE0区域.NameFree(E7Namebuf, E7P, E7num, e.RowIndex, TS) Then TS = E7Namebuf(S)
                DGV(1, e.RowIndex).Value = TS
            Case 3
                ' The algorithm is stored as the key type 1..3.
                Select Case UCase(TS)
                    Case "ARC4" : E7KTY(S) = 1
                    Case "AES128" : E7KTY(S) = 2
                    Case "AES256" : E7KTY(S) = 3
                End Select
                ' Unknown text keeps the old type, and the cell always shows the canonical name,
                ' so "aes128" stores 2 and displays "AES128".
                DGV(3, e.RowIndex).Value = Choose(E7KTY(S), "ARC4", "AES128", "AES256")
            Case 4
                ' The key is hex digits, at most the 64 its record holds (bytes 36..67).
                If Len(TS) > 64 Or TS Like "*[!0-9A-Fa-f]*" Then TS = E7密钥List(S)
                DGV(4, e.RowIndex).Value = TS
        End Select
        Forminit = False
        AFE7列表更新()
    End Sub

    Private Sub CK语音加密_CheckedChanged(sender As Object, e As EventArgs) Handles CK语音加密.CheckedChanged
        If Forminit Then Exit Sub
        AFE7enable(CK语音加密.Checked)
    End Sub

    Private Sub LTcode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LTcode.SelectedIndexChanged
        If Forminit Or LTcode.SelectedIndex < 0 Then Exit Sub
        E7coden = LTcode.SelectedIndex
        ' The value is written both to E7coden and directly into WW02(141).
        WW02(141) = E7coden
    End Sub

    Private Sub BN关闭_Click(sender As Object, e As EventArgs) Handles BN关闭.Click
        AF.TCclose(AF.TC.SelectedIndex)
    End Sub
End Class
