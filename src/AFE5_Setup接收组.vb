''' <summary>
''' Drives the receive-group page, which shows a list of up to 32 groups, the members of the
''' selected group and the contacts still free to add. AFE5setup can rebuild the group list, then
''' fills the member grid before the free-contact grid. That order matters because the member fill
''' marks used contacts in Adim.E4UU, and the second fill reads those marks to leave them out.
''' Contacts are addressed by 1-based number, and Adim.E4P maps number minus one to a storage slot.
''' Deleting a group clears its slot, closes the gap in Adim.E5P and renumbers the group references
''' held by digital channels.
''' </summary>
Module AFE5_Setup接收组
    Public Function AFE5setup(ByVal 建列表 As Boolean, ByVal 列号 As Integer) As Boolean
        With AFE5接收组

            If 建列表 Then ZZ.DGV更新(.DGV, Adim.E5Namebuf, Adim.E5num, "", 1, Adim.E5DGV, Adim.E5P)
            D_Datae4.E4GPinit()

            更新DGME5(Adim.E5P(列号), Adim.E5M, Adim.E5Mn, Adim.E5UU, .DGVM, Adim.E4Namebuf, Adim.E4P, Adim.E5Mp)
            更新DGUE5(.DGVU, Adim.E4Namebuf, Adim.E4num, Adim.E5UU, Adim.E5UP, Adim.E4P)

            ZZ.BN状态更新(.DGVM, .DGVU, .BNIns, .BNMove, .BNup, .BNdown, 16)

            ' Move is disabled for a single group or a single member row, but the next line
            ' enables it again whenever the member grid has more than one row.
            If Adim.E5num = 1 Or .DGVM.Rows.Count = 1 Then .BNMove.Enabled = False
            If .DGVM.Rows.Count > 1 Then .BNMove.Enabled = True
            If Adim.E5num > 1 Then .BNDel.Enabled = True Else .BNDel.Enabled = False

            If Adim.E5num = 32 Then .BNAdd.Enabled = False Else .BNAdd.Enabled = True
        End With
        Adim.Forminit = False
        Return Adim.Runcode
    End Function

    Public Sub AFE5bnset()
        With AFE5接收组
            If Adim.E5num > 1 Then .BNDel.Enabled = True Else .BNDel.Enabled = False
            If Adim.E5num = 32 Then .BNAdd.Enabled = False Else .BNAdd.Enabled = True
        End With
    End Sub

    Public Sub 更新DGME5(ByVal z As Integer, ByVal MM(,) As Integer, ByVal MMn() As Integer, ByVal UU() As Integer,
                         ByVal DGV As DataGridView, ByVal Name() As String, ByVal ExP() As Integer, ByVal PPP() As Integer)

        Z_SUB.UUclear(Adim.E4UU)
        Dim No As Integer, NO1 As Integer
        ' N is the member count of group slot z, and each member is stored in E5M(z, I) as a
        ' 1-based contact number. For example, E5M(z, 0) = 3 marks E4UU(3) and takes its name from
        ' Name(E4P(2)).
        Dim N As Integer = Adim.E5Mn(z)
        Adim.Forminit = True

        Dim DGVM As DataGridView = DGV
        DGVM.Rows.Clear()
        If N <> 0 Then
            For I = 0 To N - 1
                DGVM.Rows.Add(1)
                DGVM.Rows(I).Cells(0).Value = I + 1
                NO1 = Adim.E5M(z, I)
                Adim.E4UU(NO1) = 1
                No = Adim.E4P(NO1 - 1)
                DGVM.Rows(I).Cells(1).Value = Name(No)
            Next
            DGVM.Refresh()
            Try
                DGVM.Rows(0).Cells(0).Selected = True
            Catch ex As Exception
            End Try
            DGVM = Nothing
        End If

        Adim.Forminit = False
    End Sub

    Public Sub 更新DGUE5(ByVal DGU As DataGridView, ByVal NAME() As String, ByVal N As Integer, ByVal UU() As Integer, ByRef UP() As Integer, ByVal ExP() As Integer)
        Dim No As Integer, NO1 As Integer
        Dim R As Integer
        Dim UP1 As Integer = UBound(UP)
        For I = 0 To UP1
            Adim.E4UP(I) = 0
        Next
        Adim.Forminit = True

        Dim DGVU As DataGridView = DGU
        DGVU.Rows.Clear()
        If Adim.E4num <> 0 Then

            ' R counts the rows added, and E4UP(R) keeps the 1-based contact number behind each
            ' row. Only unmarked contacts whose E4TY is 1 are listed.
            R = 0

            For I = 1 To Adim.E4num
                If Adim.E4UU(I) = 0 Then
                    NO1 = Adim.E4P(I - 1)
                    If Adim.E4TY(NO1) = 1 Then
                        DGVU.Rows.Add(1)
                        DGVU.Rows(R).Cells(0).Value = Adim.E4Namebuf(NO1)
                        Adim.E4UP(R) = I
                        R += 1
                    End If
                End If
            Next

            Try
                If R > 0 Then
                    DGVU.Rows(0).Cells(0).Selected = True
                    DGVU.RefreshEdit()
                End If
            Catch ex As Exception
            End Try
            DGVU = Nothing
        End If

        Adim.Forminit = False
    End Sub

    ''' <summary>
    ''' Returns True only when the group grid is empty or holds Maxx rows; in that case Add is
    ''' disabled and Delete is enabled. With exactly one row, Delete is disabled.
    ''' </summary>
    Public Function F9列数更新按钮状态NG(ByVal Maxx As Integer) As Boolean
        With AFE5接收组
            Dim N As Integer = .DGV.Rows.Count
            If N = 1 Then
                .BNAdd.Enabled = True : .BNDel.Enabled = False
            ElseIf N = Maxx OrElse N = 0 Then
                .BNAdd.Enabled = False : .BNDel.Enabled = True
                Return True
            Else
                .BNAdd.Enabled = True : .BNDel.Enabled = True
            End If
        End With
        Return False
    End Function

    Public Sub BN控件状态更新(ByVal Maxx As Integer)

        With AFE5接收组
            .DGVM.Refresh()
            .DGVU.Refresh()
            Adim.E5DGM = .DGVM.Rows.Count
            Adim.E5DGU = .DGVU.Rows.Count
            ' Insert needs fewer than Maxx member rows and at least one free contact. Move needs
            ' at least one member row.
            If Adim.E5DGM >= Maxx Or Adim.E5DGU = 0 Then
                .BNIns.Enabled = False : .BNMove.Focus()
            Else
                .BNIns.Enabled = True
            End If
            If Adim.E5DGM = 0 Then
                .BNMove.Enabled = False : .BNIns.Focus()
            Else
                .BNMove.Enabled = True
            End If
            BNupdownSet()
        End With
        Adim.Working = False
    End Sub

    Public Sub BNupdownSet()


        With AFE5接收组
            .DGVM.Refresh()
            Dim N As Integer = .DGVM.Rows.Count
            ' With two or more member rows, the current index is compared through ZZ.BNsameFalse
            ' with the first and last row to set Up and Down.
            If N > 1 Then
                Adim.P = .DGVM.CurrentRow.Index
                If Adim.P = -1 Then
                    .BNup.Enabled = False : .BNdown.Enabled = False
                Else
                    .BNup.Enabled = ZZ.BNsameFalse(Adim.P, 0)
                    .BNdown.Enabled = ZZ.BNsameFalse(Adim.P, N - 1)
                End If
            Else
                .BNup.Enabled = False
                .BNdown.Enabled = False
            End If
        End With
        Adim.Working = False
    End Sub


    Public Function E5_Del1(ByVal delrow As Integer) As Boolean
        If delrow = -1 Then Return True
        Dim I As Integer = delrow + 1
        Dim B As Integer
        With AFE5接收组
            Try
                Adim.Forminit = True
                .DGV.Rows.RemoveAt(delrow)
                .DGV.Refresh()
                ZZ.DGVno更新(.DGV)
                Adim.Forminit = False
            Catch ex As Exception
                ' If removing the grid row fails, the function returns False before any group data
                ' is changed.
                Return False
            End Try
            ' Clears the group's storage slot, including all 16 member entries. It then shifts the
            ' later E5P entries up over the deleted position and lowers the count.
            B = Adim.E5P(delrow)
            Adim.E5z(B) = 0
            Adim.E5Namebuf(B) = ""
            Adim.E5Mn(B) = 0
            For J = 0 To 15
                Adim.E5M(B, J) = 0
            Next

            ZZ.地址删除上移(Adim.E5P, delrow, Adim.E5num)
            Adim.E5P(Adim.E5num) = -1

            Adim.E5num -= 1


        End With

        Dim T1
        With AF6数字信道1
            For J = 0 To Adim.CHDn - 1

                B = Adim.CHDI(J)
                T1 = Z_SUB.DDint(Adim.CH, B, 50)

                ' Channel references at offset 50 follow the deletion. With I = 3, a reference of
                ' 3 becomes 0 and is shown as LangStr(1900), 5 becomes 4, and 2 stays unchanged.
                Select Case T1
                    Case I
                        Z_SUB.IntToDD(Adim.CH, B, 50, 0)
                        .DGV1.Item(8, J).Value = LangStr(1900)
                    Case Is > I
                        Z_SUB.IntToDD(Adim.CH, B, 50, T1 - 1)
                End Select
            Next
        End With
        Try
            ' Rebuilds the digital channel page so it shows the renumbered references; errors here
            ' are ignored.
            DCHD数字信道.AF6CHDsetup(Adim.DGV1RI)
        Catch ex As Exception
        End Try

        Return True
    End Function
End Module
