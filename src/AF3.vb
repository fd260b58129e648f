Public Class AF3
    ' Row and column of the one-touch cell being edited, and the list shown over it.
    Private KR, KC As Integer
    Private LTon As ListBox

    Public Sub New()
        InitializeComponent()
        ' The key lists hold text 600 + code for each code of the key tables, so a page made again
        ' after closing has them too. BSKset ends with Forminit False; the caller's state is kept.
        Dim F As Boolean = Forminit
        BSKset(BSK1S, CB短按SK1)
        BSKset(BSK1L, CB长按SK1)
        BSKset(BSK2S, CB短按SK2)
        BSKset(BSK2L, CB长按SK2)
        BSKset(BTKS, CBTKS)
        BSKset(BTKL, CBTKL)
        Forminit = F
    End Sub

    Private Sub CB长按时间_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB长按时间.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW02(104) = CB长按时间.SelectedIndex
    End Sub

    ''' <summary>
    ''' Stores the code of table T picked in CB at WW02(P). Codes 12 and 13 go together on one key
    ''' (AF3setup): picking one puts its partner on the key's other press (byte Q, combo CQ, table
    ''' TQ); leaving the pair puts the other press back to its default entry DQ.
    ''' </summary>
    Private Sub KeySet(CB As ComboBox, P As Integer, T() As Byte, CQ As ComboBox, Q As Integer, TQ() As Byte, DQ As Integer)
        If Forminit Then Exit Sub
        WW02(P) = T(CB.SelectedIndex)
        Select Case WW02(P)
            Case 12, 13
                WW02(Q) = 25 - WW02(P)
            Case Else
                If WW02(Q) = 12 Or WW02(Q) = 13 Then WW02(Q) = TQ(DQ)
        End Select
        Forminit = True
        BNselect(CQ, Q, TQ, DQ)
        Forminit = False
    End Sub

    Private Sub CB短按SK1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB短按SK1.SelectedIndexChanged
        KeySet(CB短按SK1, 108, BSK1S, CB长按SK1, 109, BSK1L, DFK1L)
    End Sub

    Private Sub CB长按SK1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB长按SK1.SelectedIndexChanged
        KeySet(CB长按SK1, 109, BSK1L, CB短按SK1, 108, BSK1S, DFK1S)
    End Sub

    Private Sub CB短按SK2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB短按SK2.SelectedIndexChanged
        KeySet(CB短按SK2, 110, BSK2S, CB长按SK2, 111, BSK2L, DFK2L)
    End Sub

    Private Sub CB长按SK2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB长按SK2.SelectedIndexChanged
        KeySet(CB长按SK2, 111, BSK2L, CB短按SK2, 110, BSK2S, DFK2S)
    End Sub

    Private Sub CBTKS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBTKS.SelectedIndexChanged
        KeySet(CBTKS, 106, BTKS, CBTKL, 107, BTKL, DFTKL)
    End Sub

    Private Sub CBTKL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBTKL.SelectedIndexChanged
        KeySet(CBTKL, 107, BTKL, CBTKS, 106, BTKS, DFTKS)
    End Sub

    ''' <summary>
    ''' Shows the list for a one-touch cell: column 1 mode, 2 contact, 3 call type, 4 message.
    ''' Entry k uses WWKL 16+4k: on/off, contact (OKClist value), type, message (1-based).
    ''' </summary>
    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        If Forminit Or e.RowIndex < 0 Then Exit Sub
        KR = e.RowIndex
        KC = e.ColumnIndex
        Dim P As Integer = 16 + 4 * KR
        ' Contact and type need the entry on; the message needs type 1.
        If (KC > 1 And WWKL(P) = 0) Or (KC = 4 And WWKL(P + 2) <> 1) Then Exit Sub
        Select Case KC
            Case 1
                LTon = LT模式
                ListboxSHow(DGV, LTon, KC, KR, "", WWKL(P))
            Case 2
                Forminit = True
                OneKeyContactSelect(DGV.Rows(KR).Cells(2).Value, KR)
                Forminit = False
                LTon = LT呼叫
                ListboxSHow(DGV, LTon, KC, KR, "", LT呼叫.SelectedIndex)
            Case 3
                LTon = If(WorkOneKeyD, LT呼叫类型1, LT呼叫类型)
                ListboxSHow(DGV, LTon, KC, KR, "", WWKL(P + 2))
            Case 4
                LTon = LT短信
                ListboxSHow(DGV, LTon, KC, KR, "", WWKL(P + 3) - 1)
        End Select
    End Sub

    Private Sub LT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LT模式.SelectedIndexChanged, LT呼叫.SelectedIndexChanged, LT呼叫类型.SelectedIndexChanged, LT呼叫类型1.SelectedIndexChanged, LT短信.SelectedIndexChanged
        ' Only a pick in the list shown over the cell counts.
        If Forminit Or sender IsNot LTon Then Exit Sub
        LTon = Nothing
        Dim P As Integer = 16 + 4 * KR
        Dim X As Integer = sender.SelectedIndex
        Select Case KC
            Case 1
                If X = 0 Then
                    ' None turns the entry off and clears its four bytes.
                    For k As Integer = 0 To 3
                        WWKL(P + k) = 0
                    Next
                    Onekeynone(KR)
                Else
                    WWKL(P) = 1
                    AF3onekeyinit()
                End If
            Case 2
                WWKL(P + 1) = OKClist(X)
                OneKeyV1(KR, 2, sender.SelectedItem)
            Case 3
                WWKL(P + 2) = X
                AF3onekeyinit()
            Case 4
                WWKL(P + 3) = X + 1
                OneKeyV1(KR, 4, sender.SelectedItem)
        End Select
        DLTvisible1(sender, DGV, KR, KC)
    End Sub

    Private Sub LT_Leave(sender As Object, e As EventArgs) Handles LT模式.Leave, LT呼叫.Leave, LT呼叫类型.Leave, LT呼叫类型1.Leave, LT短信.Leave
        LTon = Nothing
        DLTvisible1(sender, DGV, KR, KC)
    End Sub
End Class
