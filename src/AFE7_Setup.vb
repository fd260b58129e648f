''' <summary>
''' Shows the encryption key list on the AFE7 page and copies grid edits back into the key slots.
''' AFE7setup stores &amp;H43 in WW02(140) and always turns voice encryption on, along with its
''' controls. It reads the code choice from WW02(141) and fills one grid row per key through the
''' slot map Adim.E7P. AFE7列表更新 is the reverse path and depends on E7P holding a slot for every grid
''' row.
''' </summary>
Module AFE7_Setup

    Public Sub AFE7enable(ByVal bl As Boolean)
        With AFE7加密

            .BNAdd.Enabled = bl
            .BNDel.Enabled = bl

            .DGV.Enabled = bl
            If .DGV.Rows.Count > 0 Then
                Try
                    ' Enabling selects the first row and disabling deselects the current one. Any
                    ' error, such as having no current row, is ignored.
                    If bl Then .DGV.Rows(0).Selected = True Else .DGV.Rows(.DGV.CurrentRow.Index).Selected = False
                Catch ex As Exception
                End Try

            End If
        End With
    End Sub

    Public Function AFE7setup(ByRef J As Integer) As Boolean

        ' J is ByRef, so the caller also sees -1 replaced by 0.
        If J = -1 Then J = 0
        Dim N As Integer
        Dim CKState As Boolean = True
        Dim I As Integer
        WW02(140) = &H43
        Adim.Forminit = True
        With AFE7加密
            Adim.Forminit = True
            .CK语音加密.Checked = CKState
            AF6数字信道1.CK加密.Enabled = CKState
            AFE7enable(CKState)

            .LTcode.SelectedIndex = Z_SUB.DCheck(WW02, 141, 0, 1, 0)
            Adim.E7coden = .LTcode.SelectedIndex

            .DGV.Rows.Clear()

            If Adim.E7num > 0 Then
                For I = 0 To Adim.E7num - 1
                    .DGV.Rows.Add(1)
                    N = Adim.E7P(I)

                    ' A slot of -1 still leaves its added row, with no cells filled. Key type 1, 2
                    ' or 3 sets the text in column 3, and any other type leaves it empty.
                    If N = -1 Then Continue For
                    .DGV.Item(0, I).Value = I + 1
                    .DGV.Item(1, I).Value = Adim.E7Namebuf(N)

                    Select Case Adim.E7KTY(N)
                        Case 1
                            .DGV.Item(3, I).Value = "ARC4"
                        Case 2
                            .DGV.Item(3, I).Value = "AES128"
                        Case 3
                            .DGV.Item(3, I).Value = "AES256"
                    End Select

                    .DGV.Item(4, I).Value = Adim.E7密钥List(N)
                    .DGV.Item(5, I).Value = Adim.E7ID(N)
                Next
                If CKState Then
                    Adim.Forminit = True
                    Try
                        Adim.E7DGV = 0
                        .DGV.Rows(0).Cells(0).Selected = True
                    Catch ex As Exception
                    End Try
                End If
                If CKState = False Then .DGV.ClearSelection()
            End If

            ' Delete needs more than one key, and Add stops at 30 keys.
            If Adim.E7num > 1 Then .BNDel.Enabled = True Else .BNDel.Enabled = False
            If Adim.E7num = 30 Then .BNAdd.Enabled = False Else .BNAdd.Enabled = True
        End With
        Adim.Forminit = False
        Adim.Working = False

        Return Adim.Runcode
    End Function


    ''' <summary>
    ''' Copies grid rows back into their slots E7P(I); the key type is not copied. Any error
    ''' returns False and disables Delete.
    ''' </summary>
    Public Function AFE7列表更新()
        With AFE7加密
            Try
                ' The count is taken from the grid, so rows added or removed there change E7num.
                Adim.E7num = .DGV.Rows.Count
                Dim N As Integer = Adim.E7num - 1
                For I = 0 To N
                    Adim.E7Namebuf(Adim.E7P(I)) = .DGV.Item(1, I).Value
                    Adim.E7密钥List(Adim.E7P(I)) = .DGV.Item(4, I).Value
                    Adim.E7ID(Adim.E7P(I)) = .DGV.Item(5, I).Value
                Next
                Return True
            Catch ex As Exception
                If .DGV.Rows.Count = 1 Then .BNDel.Enabled = False Else .BNDel.Enabled = False
                Return False
            End Try
        End With
    End Function

End Module
