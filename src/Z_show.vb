''' <summary>
''' UI helpers that place an in-place TextBox or ListBox editor over a DataGridView cell and hide it
''' again, fill numbered selection lists, check whether a name is already in use, and range-check or
''' set bits in byte tables. Routines that change a control's contents set Forminit to True around
''' the change and back to False afterwards, so code that tests Forminit, such as CKsetD and
''' CH_CKSET, does nothing during programmatic updates. DDCheck and DDCheckV clamp values the same
''' way as the checks in Z_SUB, but also report each correction through DSTFF.
''' </summary>
Module Z_show
    ''' <summary>
    ''' Fills ob through late binding with the numbers 1..N and selects index L. Forminit is cleared
    ''' on every exit path, including the early return when N is 0. An invalid L is ignored, so the
    ''' list is filled but nothing is selected.
    ''' </summary>
    Sub CHNo_init(ByVal ob As Object, N As Integer, L As Integer)
        With ob
            Forminit = True
            .Items.Clear()
            If N = 0 Then
                Forminit = False : Exit Sub
            End If
            For I = 1 To N
                .Items.Add(I)
            Next
            Try
                .SelectedIndex = L
            Catch ex As Exception
            End Try
            Forminit = False
        End With

    End Sub
    ''' <summary>
    ''' Overlays OB on cell (CI, Z) by offsetting the cell rectangle with the grid position, shrunk
    ''' by one pixel so the grid lines stay visible. The text is set only for real rows (Z &gt; -1).
    ''' The caret is placed after the last character.
    ''' </summary>
    Public Sub TextShow(DGV As DataGridView, OB As TextBox, CI As Integer, Z As Integer, S As String)

        With OB
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, Z, False).X
            .Top = DGV.Top + DGV.GetCellDisplayRectangle(CI, Z, False).Y
            .Width = DGV.GetCellDisplayRectangle(CI, Z, False).Width - 1
            .Height = DGV.GetCellDisplayRectangle(CI, Z, False).Height - 1
            .Enabled = True
            Forminit = True

            If Z > -1 Then .Text = S

            .SelectionStart = .TextLength
            Forminit = False
            .Visible = True
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Positions OB under the cell, then selects S by value when S is non-empty and by index IX
    ''' otherwise, with Forminit raised during the selection.
    ''' </summary>
    Public Sub ListboxSHow(DGV As DataGridView, OB As ListBox, CI As Integer, L As Integer, S As String, IX As Integer)

        With OB
            Forminit = True
            .Top = DGV.Top + DGV.GetCellDisplayRectangle(CI, L, False).Y
            .Left = DGV.Left + DGV.GetCellDisplayRectangle(CI, L, False).X
            .Width = DGV.GetCellDisplayRectangle(CI, L, False).Width

            .Visible = True
            .Focus()
            If S <> "" Then
                .SelectedItem = S
            Else
                .SelectedIndex = IX
            End If
            Forminit = False
        End With
    End Sub

    ''' <summary>
    ''' Returns False if NS equals CHname of any entry listed in CHDI(0..CHDn-1) or CHAI(0..CHAn-1),
    ''' and True otherwise. An exception inside either loop ends that loop without a match.
    ''' </summary>
    Function NSname_CheckCH(NS As String) As Boolean
        Dim P As Integer
        Try
            For I = 0 To CHDn - 1
                P = CHDI(I)
                If NS = CHname(P) Then Return False
            Next
        Catch
        End Try
        If CHAn = 0 Then Return True
        Try
            For I = 0 To CHAn - 1
                P = CHAI(I)
                If NS = CHname(P) Then Return False
            Next
        Catch
        End Try
        Return True
    End Function

    Public Sub TT_DClick(ob As TextBox)
        ob.Text = Trim(ob.Text)
        ob.SelectAll()
    End Sub
    ''' <summary>
    ''' Masks CH(Z, P1) with Bitand(J), then adds Bitor(J) when BL is True, and skips everything
    ''' while Forminit is True.
    ''' </summary>
    Public Sub CH_CKSET(Z As Integer, P1 As Integer, J As Byte, BL As Boolean)
        If Forminit Then Exit Sub
        Dim KK As Byte
        Try
            KK = CH(Z, P1)
            KK = KK And Bitand(J)
            If BL Then KK = KK + Bitor(J)
            CH(Z, P1) = KK
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Clamps D(Z, P) with the same rule as DCheck and, only when a correction was made, logs Mess,
    ''' the offset P, the original value and the corrected value.
    ''' </summary>
    Public Function DDCheck(D(,) As Byte, Z As Integer, P As Integer, SV As Integer, BV As Integer, DV As String, Mess As String) As Integer
        Dim LL As Integer
        Dim OLDV As Integer
        Dim BL As Boolean
        BL = False
        LL = D(Z, P)
        OLDV = LL
        Select Case LL
            Case Is < SV
                LL = SV
                If DV <> "" Then LL = Val(DV)
                BL = True
            Case Is > BV
                LL = BV
                If DV <> "" Then LL = Val(DV)
                BL = True
            Case Else

        End Select
        D(Z, P) = LL
        If BL Then
            DSTFF(Csetting.TVDebug, True, Mess & "[" & P & "]参数出界:" & "出界值=" & OLDV & "修正=" & LL, 0)
        End If


        Return LL


    End Function
    ''' <summary>
    ''' Two-byte form of DDCheck; its log message includes the original value but not the corrected
    ''' one.
    ''' </summary>
    Public Function DDCheckV(D(,) As Byte, Z As Integer, P As Integer, SV As Integer, BV As Integer, DV As String, mess As String) As Integer
        Dim LL As Integer
        Dim OLDV As Integer
        Dim BL As Boolean
        BL = False
        LL = D(Z, P) + D(Z, P + 1) * 256
        OLDV = LL
        Select Case LL
            Case Is < SV
                LL = SV
                If DV <> "" Then LL = Val(DV)
                BL = True
            Case Is > BV
                LL = BV
                If DV <> "" Then LL = Val(DV)
                BL = True
            Case Else

        End Select
        D(Z, P) = LL Mod 256
        D(Z, P + 1) = LL \ 256
        If BL Then DSTFF(Csetting.TVDebug, True, "参数出界:" & mess & " " & P & "出界值=" & OLDV, 0)


        Return LL


    End Function

    ''' <summary>
    ''' Hides the editor OB, returns focus to the grid and reselects cell (Y, X) if row Y still
    ''' exists.
    ''' </summary>
    Public Sub UPFreqvisible(ByVal OB As Object, DGV As DataGridView, Y As Integer, X As Integer)

        OB.Visible = False

        DGV.Focus()
        If DGV.Rows.Count > Y Then DGV.Rows(Y).Cells(X).Selected = True

    End Sub


    ''' <summary>
    ''' Same as UPFreqvisible, but it selects the cell before focusing the grid and ignores an
    ''' invalid column index L.
    ''' </summary>
    Public Sub DLTvisible1(OB As ListBox, DGV As DataGridView, Y As Integer, L As Integer)

        OB.Visible = False

        If DGV.Rows.Count > Y Then
            Try
                DGV.Rows(Y).Cells(L).Selected = True
            Catch ex As Exception
            End Try
        End If
        DGV.Focus()


    End Sub
End Module
