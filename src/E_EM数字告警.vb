''' <summary>
''' Runs the emergency alarm settings page of form AF5. It fills the alarm list, loads one alarm
''' record from DataEM into the controls and keeps the jump-channel combo box matched to the channel
''' list. EMP maps a list row to its DataEM record. AFEMsetup reads byte 34 (mode in bits 4–5, type
''' in bits 0–2), bytes 35–39 and the jump channel at offset 32, and rewrites out-of-range mode and
''' type bits in place. 报警跳转信道init must run before 报警跳转信道index, because the index lookup searches
''' the 报警跳转信道List that init builds.
''' </summary>
Module E_EM数字告警


    Sub AFEMsetup_init()
        Adim.Forminit = True
        With AF5
            Dim T As Integer
            Try
                .DGV.Rows.Clear()
                If EMnum > 0 Then
                    For I = 0 To EMnum - 1
                        .DGV.Rows.Add(1)
                        T = EMP(I)
                        .DGV.Rows(I).Cells(0).Value = I + 1
                        .DGV.Rows(I).Cells(1).Value = EMNamebuf(T)
                    Next

                    EMDGV = 0
                    ' This runs only when rows exist, so with EMnum 0 no cell is selected and
                    ' EMDGV keeps its previous value.
                    .DGV.Rows(0).Cells(0).Selected = True
                End If

            Catch ex As Exception

            End Try

        End With
        Adim.Forminit = False


    End Sub
    Sub 报警跳转信道init()
        报警跳转信道List(0) = 0
        Dim CHDC, CHDT As Integer
        ' DN starts at 1 because slot 0 of 报警跳转信道List holds 0, which pairs with the first combo
        ' item, the current-channel text.
        Dim DN As Integer = 1
        For I = 0 To CHDn - 1
            CHDC = CHDI(I) '获取信道序号
            CHDT = DDint(CH, CHDC, 48) '获取信道类型
            ' Only channels whose contact (row CHDT, slot E4P(CHDT - 1)) is of type 1 can be alarm
            ' targets.
            If CHDT > 0 AndAlso E4TY(E4P(CHDT - 1)) = 1 Then
                报警跳转信道List(DN) = CHDC
                DN = DN + 1
            End If
        Next

        Adim.Forminit = True
        With AF5.CB报警跳转信道


            Try

                Dim X As ComboBox.ObjectCollection
                X = .Items
                X.Clear()
                X.Add(Lang当前信道)
                If DN > 0 Then
                    For I = 1 To DN - 1
                        CHDC = 报警跳转信道List(I)
                        X.Add(CHname(CHDC))
                    Next
                End If
            Catch ex As Exception

            End Try

        End With
        Adim.Forminit = False

    End Sub
    Sub AFEMsetup(ByVal L As Integer)
        Dim EMM, EMXZ As Byte
        Dim T As Integer
        With AF5

            T = EMP(L)
            If T = -1 Then Exit Sub
            .TextBox1.Text = EMNamebuf(T)
            EMM = DataEM(T, 34)
            ' Mode sits in bits 4–5. For example, byte &H25 gives (&H25 And &H30) \ 16 = 2. Mode 3
            ' is not a valid choice, so it becomes 0 by clearing those bits with &HCF.
            EMXZ = (EMM And &H30) \ 16

            If EMXZ = 3 Then
                EMXZ = 0
                DataEM(T, 34) = (EMM And &HCF)
            End If
            Try
                .CB报警模式.SelectedIndex = EMXZ
                Adim.Forminit = True
                ' Modes 0 and 1 enable only the count controls, and every other mode also enables
                ' the duration controls.
                Select Case EMXZ
                    Case 0, 1
                        EMOBJ次数(True)
                        EMOBJTimeEnable(False)
                    Case Else

                        EMOBJ次数(True)

                        EMOBJTimeEnable(True)


                End Select
                Adim.Forminit = False
            Catch ex As Exception

            End Try
            ' Type sits in bits 0–2. For example, &H25 gives 5, which is above 4, so it is cleared
            ' to 0 with &HF8. Types 0 and 1 then disable the jump-channel and mode controls.
            EMXZ = EMM And &H7
            If EMXZ > 4 Then
                EMXZ = 0
                DataEM(T, 34) = (DataEM(T, 34) And &HF8)
            End If
            Try
                .CB报警类型.SelectedIndex = EMXZ
                Select Case EMXZ
                    Case 0, 1
                        EMOBJTypeEnable(False)
                    Case Else
                        EMOBJTypeEnable(True)

                End Select
            Catch ex As Exception

            End Try
            报警跳转信道init()
            报警跳转信道index(T)

            Try
                .UP礼貌发射次数.Value = DDCheck(DataEM, T, 36, 1, 15, 1, "礼貌发射次数")
            Catch ex As Exception

            End Try
            Try
                .UP不礼貌发射次数.Value = DDCheck(DataEM, T, 35, 1, 15, 1, "不礼貌发射次数")
            Catch ex As Exception

            End Try
            Try
                .UP热麦克持续时间.Value = DDCheck(DataEM, T, 38, 10, 120, 10, "热麦克持续时间")
            Catch ex As Exception

            End Try
            Try
                .UP接收持续时间.Value = DDCheck(DataEM, T, 39, 10, 120, 10, "热麦克持续时间")
            Catch ex As Exception

            End Try
            ' 16 is the entry limit used here. At 1 entry, delete is disabled, and at 16, add is
            ' disabled. AFEMbnset applies the same limits with > 1, so it also disables delete at
            ' 0.
            Select Case EMnum
                Case 1
                    .BNAdd.Enabled = True
                    .BNDel.Enabled = False
                Case 16
                    .BNAdd.Enabled = False
                    .BNDel.Enabled = True
                Case Else
                    .BNAdd.Enabled = True
                    .BNDel.Enabled = True

            End Select


        End With

    End Sub
    Sub AFEMbnset()
        With AF5
            If EMnum > 1 Then
                .BNDel.Enabled = True
            Else
                .BNDel.Enabled = False
            End If
            If EMnum = 16 Then
                .BNAdd.Enabled = False
            Else
                .BNAdd.Enabled = True
            End If

        End With


    End Sub
    ''' <summary>
    ''' The combo is rebuilt first, then records pointing at the deleted channel are cleared, then
    ''' the current row's record is reselected against the new list.
    ''' </summary>
    Sub 报警跳转信道_Reset(ByVal delsn As Integer)

        报警跳转信道init()


        跳转信道成员删除更新DataEM(delsn)
        If AF5.DGV.Rows.Count > 0 Then
            Try
                ' A missing CurrentCell makes this throw, and the catch falls back to row 0.
                EMDGV = AF5.DGV.CurrentCell.RowIndex
                If EMDGV = -1 Then EMDGV = 0
            Catch ex As Exception
                EMDGV = 0
            End Try
            报警跳转信道index(EMP(EMDGV))

        End If
    End Sub
    Sub 报警跳转信道index(ByVal Z As Integer)
        Adim.Forminit = True
        Dim CHDC As Integer = DDint(DataEM, Z, 32)
        ' Stored values above 256 are written back as 0, but CHDC keeps the old value for the
        ' lookup below.
        If CHDC > 256 Then
            IntToDD(DataEM, Z, 32, 0)
        End If

        With AF5.CB报警跳转信道

            Dim sn
            sn = GetIndex1(报警跳转信道List, .Items.Count, CHDC)

            Try
                ' An index below -1 or past the item count throws, and the catch leaves the
                ' previous selection in place.
                .SelectedIndex = sn
            Catch ex As Exception

            End Try
        End With


        Adim.Forminit = False

    End Sub
    Sub 跳转信道成员删除更新DataEM(ByVal Delsn As Integer)
        Dim Z As Integer
        Dim X

        For I = 0 To EMnum - 1
            Z = EMP(I)
            X = DDint(DataEM, Z, 32)
            ' Any record whose jump channel equals Delsn, or is above 256, is reset to 0.
            If X = Delsn Or X > 256 Then
                IntToDD(DataEM, Z, 32, 0)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns the first channel, in CHDI order, whose name equals S. It returns 0 when nothing
    ''' matches, the same value as the current-channel entry.
    ''' </summary>
    Function Check跳转信道(ByVal S As String) As Integer
        Dim CHDC As Integer
        For I = 0 To CHDn - 1
            CHDC = CHDI(I)
            If CHname(CHDC) = S Then
                Return CHDC
            End If

        Next

        Return 0
    End Function
    '-------------热麦克ENABLE

    Sub EMOBJTypeEnable(ByVal bl As Boolean)
        With AF5
            .LB报警跳转信道.Enabled = bl
            .CB报警跳转信道.Enabled = bl
            .LB报警模式.Enabled = bl
            .CB报警模式.Enabled = bl
        End With

    End Sub
    Sub EMOBJ次数(ByVal bl As Boolean)
        With AF5
            .LB礼貌发射次数.Enabled = bl
            .UP礼貌发射次数.Enabled = bl
            .LB不礼貌发射次数.Enabled = bl
            .UP不礼貌发射次数.Enabled = bl

        End With

    End Sub
    Sub EMOBJTimeEnable(ByVal bl As Boolean)
        With AF5
            .LB热麦克持续时间.Enabled = bl
            .UP热麦克持续时间.Enabled = bl
            .LB接收持续时间.Enabled = bl
            .UP接收持续时间.Enabled = bl
        End With

    End Sub


End Module
