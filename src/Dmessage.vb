''' <summary>
''' Fills the AFML form's grid with one numbered row per entry, with names looked up in EMLNamebuf
''' through EMLP, and sets its add and delete buttons from the entry count EMLnum.
''' </summary>
Module Dmessage
'◆メール関連設定 AF用
    Sub AFmessageDGV_init()
        Dim G As DataGridView

        Forminit = True
        G = AFML.DGV
        G.Rows.Clear()
        ' With no entries the grid stays empty and nothing is selected, since row 0 would not
        ' exist.
        If EMLnum > 0 Then
            For i = 0 To EMLnum - 1
                G.Rows.Add(1)
                ' Entry 0 is shown as number 1.
                G.Rows(i).Cells(0).Value = i + 1
                G.Rows(i).Cells(1).Value = EMLNamebuf(EMLP(i))
                G.Rows(i).Height = DGVHeight
            Next
            ' EMLDGV is reset to 0 to match row 0, which is selected next.
            EMLDGV = 0
            G.Rows(0).Cells(0).Selected = True
        End If
        G = Nothing
        Forminit = False
    End Sub

    Sub AFmessagesetup(ByVal RI As Object)
        Dim F As AFML
        F = AFML

        Select Case EMLnum
            ' One entry turns delete off; 32, the limit, turns add off.
            Case 1
                F.BNAdd.Enabled = True
                F.BNdel.Enabled = False

            Case 32
                F.BNAdd.Enabled = False
                F.BNdel.Enabled = True

            Case Else
                F.BNAdd.Enabled = True
                F.BNdel.Enabled = True
        End Select
        F = Nothing
    End Sub

    Sub AFML_BNset()
        Dim F As AFML
        F = AFML

        ' Any count other than 1 or 32, including 0, enables both buttons.
        Select Case EMLnum
            Case 1
                F.BNAdd.Enabled = True
                F.BNdel.Enabled = False

            Case 32
                F.BNAdd.Enabled = False
                F.BNdel.Enabled = True

            Case Else
                F.BNAdd.Enabled = True
                F.BNdel.Enabled = True
        End Select
        F = Nothing
    End Sub
End Module
