' Keeps the contact editor and the receive group lists consistent with the contact and channel
' arrays. Contacts live in slots reached through E4P in display order, and each carries a name, an
' ID and a call type 0 to 2 in E4Namebuf, E4ID and E4TY. AFE4setup shows them in the grid and
' AFE4列表更新 reads edits back. If any contact has type 2, the call type dropdown LTY3 offers only
' the first two types; otherwise it offers three. So type 2 cannot be picked from it while a
' contact already has it.
Imports System.Windows.Forms

Module AFE4_Setup
    ''' <summary>
    ''' Walks the receive group lists from last to first, so deleting one does not shift lists still
    ''' to be visited. Each list with no members is removed, after every digital channel whose byte
    ''' 50 holds that list's number An is reset to 0. If anything was removed, the channel grid is
    ''' rebuilt. Errors are swallowed and the result is always True.
    ''' </summary>
    Function 检查接收组為空()
        Forminit = True
        Dim idx As Object
        Dim An, A1 As Integer
        Dim bl As Boolean = False
        Try
            For An = E5num To 1 Step -1
                A1 = E5P(An - 1)
                If E5Mn(A1) = 0 Then
                    bl = True
                    For A = 1 To CHDn
                        idx = CH(CHP(A), 50)
                        If idx = An Then
                            IntToDD(CH, CHP(A), 50, 0)
                        End If
                    Next
                    E5_Del1(An - 1)
                End If
            Next
            If bl Then
                AF6DGV1_INIT()
                AF6CHDsetup(DGV1RI)
            End If

        Catch ex As Exception
        End Try
        Forminit = False

        Return True
    End Function

    Sub E4IDTY建立()
        Dim Q1
        ' E4KP gets the 1-based display position of each slot. The ID is read from DataE4 starting
        ' at byte 32 and the type from byte 36.
        For k = 0 To E4num - 1
            Q1 = E4P(k)
            E4KP(Q1) = k + 1
            E4ID(Q1) = IDSSS1(DataE4, Q1, 32)
            E4TY(Q1) = DataE4(Q1, 36)
        Next
    End Sub
    Function AFE4setup(ByVal 建列表 As Boolean, ByVal 列号 As Integer) As Boolean
        With AFE4联系人
            Dim Checked_bl As Integer
            Dim Q1, Q2 As Integer
            ' Nothing is shown when there are no contacts.
            If E4num = 0 Then
                Return True
            End If
            If 建列表 Then
                DGV更新(.DGV, E4Namebuf, E4num, "", 1, E4DGV, E4P)
            End If
            Forminit = True
            Dim Ty3N As Integer = 3
            For k = 0 To E4num - 1
                Q1 = E4P(k)
                .DGV(2, k).Value = E4ID(Q1).ToString
                Q2 = E4TY(Q1)
                .DGV(3, k).Value = LangStr(117 + Q2)
                .DGV(2, k).ReadOnly = True
                .DGV(3, k).ReadOnly = True
                If Q2 = 2 Then
                    Ty3N = 2
                End If
            Next
            LTY3清单更新N(Ty3N)
            ' Delete needs at least two contacts, and add stops at 200.
            If E4num > 1 Then
                .BNdel.Enabled = True
            Else
                .BNdel.Enabled = False
            End If
            If E4num = 200 Then
                .BNAdd.Enabled = False
            Else
                .BNAdd.Enabled = True
            End If
            ' When exactly one contact has type 1 and the selected row 列号 is that contact, delete
            ' is turned off so the last type-1 contact stays.
            Checked_bl = 检查E4TY(1)
            If Checked_bl = 1 Then
                If 列号 <> -1 Then
                    If E4TY(E4P(列号)) = 1 Then
                        .BNdel.Enabled = False
                    End If
                End If
            End If


            E4UPADDn_Recount()
            E4GPinit()
        End With
        Return Runcode
    End Function

    Sub E4UPADDn_Recount()
        Dim undone As Integer
        ' Offers all free slots by default: with 185 contacts the spinner gets maximum and value
        ' 15. With no free slots, both controls are disabled.
        undone = 200 - E4num
        With AFE4联系人
            If undone = 0 Then
                .UPADDn.Enabled = False
                .BNaddn.Enabled = False
            Else
                .UPADDn.Value = 0
                .UPADDn.Maximum = undone
                .UPADDn.Value = undone
                .UPADDn.Enabled = True
                .BNaddn.Enabled = True
            End If
        End With
    End Sub
    Sub AFE4bnset()
        With AFE4联系人
            If E4num > 1 Then
                .BNdel.Enabled = True
            Else
                .BNdel.Enabled = False
            End If
            If E4num = 200 Then
                .BNAdd.Enabled = False
            Else
                .BNAdd.Enabled = True
            End If
        End With
    End Sub

    Function 检查E4TY(ByVal TY As Integer) As Integer
        Dim TN, Q1 As Integer
        TN = 0
        ' Counts the contacts of type TY over the displayed slots.
        For k = 0 To E4num - 1
            Q1 = E4P(k)
            If E4TY(Q1) = TY Then
                TN += 1
            End If
        Next
        Return TN
    End Function

    Public Function AFE4列表更新()
        Dim Ty3N As Integer = 3
        Dim VV As Byte
        Dim ty12

        With AFE4联系人
            Try

                .DGV.RefreshEdit()

                ' The arrays are rewritten in grid row order, each row into its slot E4P(row).
                E4num = .DGV.Rows.Count
                If E4num > 0 Then
                    For e0 = 0 To E4num - 1
                        E4Namebuf(E4P(e0)) = .DGV(1, e0).Value
                        E4ID(E4P(e0)) = .DGV(2, e0).Value
                        ty12 = .DGV(3, e0).Value
                        ' The type text is matched against 呼叫类型, and text matching none of them
                        ' stores type 0. Any failure returns False.
                        Select Case ty12
                            Case 呼叫类型(0)
                                VV = 0
                            Case 呼叫类型(1)
                                VV = 1
                            Case 呼叫类型(2)
                                VV = 2
                                Ty3N = 2
                            Case Else
                                VV = 0
                        End Select
                        E4TY(E4P(e0)) = VV
                    Next
                End If
                LTY3清单更新N(Ty3N)
                Return True
            Catch ex As Exception
            End Try
        End With
        Return False
    End Function

    ''' <summary>
    ''' Returns True when any contact has type 2, and trims the dropdown to match.
    ''' </summary>
    Public Function E4ID_检查全呼1() As Boolean
        Dim Ty3N As Integer = 3
        Dim AN As Integer
        With AFE4联系人
            .DGV.Refresh()
            For k = 0 To E4num - 1
                AN = E4P(k)
                If E4TY(AN) = 2 Then
                    Ty3N = 2
                    Exit For
                End If
            Next
        End With
        LTY3清单更新N(Ty3N)
        If Ty3N = 2 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub LTY3清单更新N(ByVal N As Integer)
        Dim k As Integer
        Forminit = True
        With AFE4联系人.LTY3
            .Items.Clear()
            For k = 0 To N - 1
                .Items.Add(呼叫类型(k))
            Next
            ' The list height fits 2 or 3 items, and any other count keeps the current height.
            Select Case N
                Case 2
                    .Height = 32
                Case 3
                    .Height = 46
            End Select
        End With
        Forminit = False
    End Sub

End Module
