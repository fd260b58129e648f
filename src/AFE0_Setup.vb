' Fills the zone editor: a grid of zone lists, a member grid for the selected zone, a grid of
' channels that can still be added, and the add and delete button states. AFE0setup drives the
' order. 更新DGME0 lists the zone's members and marks each one in E0UU. It then rebuilds E0UP from
' the unmarked channels through E0UP更新, or through E0UP更新P4 for ModelType 9. 更新DGU then shows
' E0UP. Forminit is held set while grids are rebuilt so their events are skipped.
Imports System.Windows.Forms

Module AFE0_Setup
    ''' <summary>
    ''' When 建列表 is set, the zone list grid is rebuilt first. 列号 is the list row, mapped to a zone
    ''' through E0P, and BNadddel_set caps a zone list at 16 entries.
    ''' </summary>
    Function AFE0setup(ByVal 建列表 As Boolean, ByVal 列号 As Integer) As Boolean
        With AFE0区域
            If 建列表 Then
                DGV更新(.DGV, E0Namebuf, E0num, "", 1, E0DGV, E0P)
            End If

            更新DGME0(E0P(列号), E0M, E0Mn, E0UU, .DGVM, CHname, CHP, E0Mp)
            更新DGU(.DGVU, CHname, CHDn + CHAn, E0UU, E0UP, CHDI, "")
            BN状态更新(.DGVM, .DGVU, .BNIns, .BNMove, .BNup, .BNdown, 16)
            BNadddel_set(.BNAdd, .BNdel, E0num, 16)
        End With
        Forminit = False
        Return Runcode
    End Function

    Sub BNadddel_set(ByVal Bnadd As Button, ByVal Bndel As Button, ByVal 列表数 As Integer, ByVal 最大列表数 As Integer)
        ' Delete needs at least two lists, and for ModelType 9 it is also off while E0DGV is 0.
        ' Add is off once the count reaches the maximum.
        If 列表数 > 1 Then
            Select Case ModelType
                Case 0, 1, 2, 3, 4, 5, 6, 7, 8
                    Bndel.Enabled = True
                Case 9
                    If E0DGV = 0 Then
                        Bndel.Enabled = False
                    Else
                        Bndel.Enabled = True
                    End If
                Case Else
                    Bndel.Enabled = True
            End Select
        Else
            Bndel.Enabled = False
        End If
        If 列表数 = 最大列表数 Then
            Bnadd.Enabled = False
        Else
            Bnadd.Enabled = True
        End If

    End Sub

    Sub AFE0bnset()
        With AFE0区域

            If E0num > 1 Then
                .BNDel.Enabled = True
            Else
                .BNDel.Enabled = False
            End If
            If E0num = 16 Then
                .BNAdd.Enabled = False
            Else
                .BNAdd.Enabled = True
            End If
        End With
    End Sub
    Public Sub 更新DGME0(ByVal 列号 As Integer, ByVal MM(,) As Integer, ByVal MMn() As Integer, ByVal UU() As Integer, ByVal DGM As DataGridView, _
                    ByVal Name() As String, ByVal ExP() As Integer, ByVal PPP() As Integer)
        ' Clears the used marks and entries 1 to 256 of E0UP before the member grid is rebuilt.
        UUclear(UU)
        For e2 = 1 To 256
            E0UP(e2) = 0
        Next
        Dim e1, E3 As Integer
        Dim e0 As Integer
        e0 = MMn(列号)
        Forminit = True
        With DGM
            ' Keeps the current row so the selection can be restored. If the zone now has fewer
            ' members than that row, row 0 is selected instead.
            If .Rows.Count > 0 Then
                Try
                    E3 = .CurrentCell.RowIndex
                Catch ex As Exception

                End Try
            End If
            .Rows.Clear()
            If e0 <> 0 Then
                For e2 = 0 To e0 - 1
                    .Rows.Add(1)
                    .Rows(e2).Cells(0).Value = e2 + 1
                    e1 = MM(列号, e2)
                    .Rows(e2).Cells(1).Value = Name(e1)
                    ' Marks the member channel as used, so the available-list rebuild below leaves
                    ' it out.
                    UU(e1) = 1
                Next
                Try
                    If E3 < e0 Then
                        .Rows(E3).Cells(0).Selected = True
                    Else
                        .Rows(0).Cells(0).Selected = True
                    End If
                Catch ex As Exception

                End Try
            End If

        End With
        Select Case ModelType
            Case 9
                E0UP更新P4()
            Case Else
                E0UP更新()
        End Select
        Forminit = False
    End Sub

    ''' <summary>
    ''' Collects into E0UP, from index 0, only the analog channels when E0DGV is 0 and only the
    ''' digital ones otherwise, skipping those marked in E0UU. For example, CHDI = 3, 5, 7 with
    ''' channel 5 marked gives E0UP = 3, 7 and E0DGVUnn = 2.
    ''' </summary>
    Public Sub E0UP更新P4()
        Dim n As Integer = 0
        Dim an
        Select Case E0DGV
            Case 0
                If CHAn > 0 Then
                    For A = 0 To CHAn - 1
                        an = CHAI(A)
                        If E0UU(an) = 1 Then
                            Continue For
                        End If
                        E0UP(n) = an
                        n += 1
                    Next
                End If
            Case Else
                If CHDn > 0 Then
                    For A = 0 To CHDn - 1
                        an = CHDI(A)
                        If E0UU(an) = 1 Then
                            Continue For
                        End If
                        E0UP(n) = an
                        n += 1
                    Next
                End If
        End Select
        E0DGVUnn = n
    End Sub

    ''' <summary>
    ''' Same collection for the other models, with digital channels first and analog after, so the
    ''' available grid lists them in that order.
    ''' </summary>
    Public Sub E0UP更新()
        Dim n As Integer = 0
        Dim an As Integer
        If CHDn > 0 Then
            For A = 0 To CHDn - 1
                an = CHDI(A)
                If E0UU(an) = 1 Then
                    Continue For
                End If
                E0UP(n) = an
                n += 1
            Next
        End If
        If CHAn > 0 Then
            For A = 0 To CHAn - 1
                an = CHAI(A)
                If E0UU(an) = 1 Then
                    Continue For
                End If
                E0UP(n) = an
                n += 1
            Next
        End If
        E0DGVUnn = n

    End Sub


    ''' <summary>
    ''' The rows come from E0DGVUnn and E0UP. The row whose name equals Uname is selected (the last
    ''' one if several match), or row 0 when Uname is empty. Forminit is cleared before selecting so
    ''' the selection event runs.
    ''' </summary>
    Public Sub 更新DGU(ByVal DGU As DataGridView, ByVal NAME() As String, ByVal N As Integer, ByVal UU() As Integer, ByRef UP() As Integer, ByVal II() As Integer, ByVal Uname As String)

        Forminit = True
        Dim e1, e2 As Integer
        Dim AN
        e2 = 0
        With DGU
            .Rows.Clear()
            If E0DGVUnn <> 0 Then
                .Rows.Add(E0DGVUnn)
                For e1 = 0 To E0DGVUnn - 1
                    AN = E0UP(e1)
                    .Rows(e1).Cells(0).Value = NAME(AN)
                    If Uname <> "" Then
                        If NAME(AN) = Uname Then
                            e2 = e1
                        End If
                    End If
                Next
                .RefreshEdit()
                .Refresh()
                Sleep(1)
                Forminit = False

                Try
                    If Uname = "" Then
                        .Rows(0).Cells(0).Selected = True
                    Else
                        .Rows(e2).Cells(0).Selected = True
                    End If
                Catch ex As Exception
                    Forminit = False
                End Try
            End If

        End With
        Forminit = False
    End Sub

    ''' <summary>
    ''' Removes entry DGVUp from D by shifting the later entries down one place, up to the grid's
    ''' row count. For example, 3 rows and DGVUp = 1 copy D(2) to D(1) and D(3) to D(2), so D needs
    ''' an element at the index equal to the row count.
    ''' </summary>
    Sub D刷新(ByVal DGV As DataGridView, ByVal DGVUp As Integer, ByVal D() As Integer)
        Dim Uc As Integer = DGV.Rows.Count
        If Uc = 0 Then

        Else
            For k = DGVUp To Uc - 1
                D(k) = D(k + 1)
            Next
        End If
    End Sub
End Module
