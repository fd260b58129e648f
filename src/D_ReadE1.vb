''' <summary>
''' Parses the raw buffers WW04 and WW06 into the module-level contact (E4) and scan-list (E1)
''' arrays, then drives the grids, combo boxes and buttons of the AFE1扫描 form from those arrays.
''' DataTo成员数组E4 and DataTo成员数组E1 fill the shared arrays: name buffers, the position-to-slot maps
''' E4P/E1P, presence flags, member lists and the Scan setting bytes. AFE1setup1 then rebuilds the
''' member grid via 更新DGME1, whose E1UP list of unused channels feeds 更新DGUE1, and loads the
''' per-list settings via E1参数初始化. Many routines set the shared Forminit flag to True while they
''' write control values and reset it afterwards, and several reuse the shared variable P. The E4
''' helpers search the contact arrays for a duplicate ID, a free ID and the type-2 (all-call) entry.
''' </summary>
Module D_ReadE1
    ''' <summary>
    ''' Reads up to 200 records of 40 bytes each from WW04, starting at offset 16, so record i
    ''' begins at 16 + i*40 (record 2 at 96). A record whose value at offset 38 is 0 or 65535 ends
    ''' the list. The function returns False, with a message in Runng, for a type byte above 2, a
    ''' second type-2 record, or an ID of 0 from IDSSS.
    ''' </summary>
    Public Function DataTo成员数组E4() As Boolean
        Dim i As Integer
        Dim II As Integer
        Dim szj As Integer
        Dim n As Integer
        Dim m As Integer
        Dim spid As Integer
        Dim idn As Integer
        Runng = ""
        E4num = 0
        ' Clears 200 entries of the order and presence tables before refilling them; E4num counts
        ' only the records that are accepted.
        EindexClear(E4P, E4z, 200)
        m = 0
        n = 0

        Try
            For i = 0 To 199

                ' P is the shared module-level position variable, not a local.
                P = 16 + i * 40
                ' Slots are 1-based: record i fills slot i+1, and E4P(i) maps display position i
                ' to that slot.
                II = i + 1
                szj = Dint(WW04, P + 38)

                spid = WW04(P + 36)
                If szj = 65535 Or szj = 0 Then '全零或全FF表示结束
                    Exit For
                End If
                If spid > 2 Then
                    Runng = "类型异常:第" & II & "列 =" & spid
                    Return False
                End If
                ' n counts type-2 records; a second one fails the whole load.
                If spid = 2 Then n += 1
                If n > 1 Then
                    Runng = "全呼笔数重复:第" & II & "列 "
                    Return False
                End If

                ' Name, order and presence are written before the ID check, so a record rejected
                ' for its ID still has these three entries set while E4num does not count it.
                E4Namebuf(II) = DDtoUniName(WW04, P, 16)
                E4P(i) = II
                E4z(II) = 1
                idn = IDSSS(WW04, P + 32)

                If idn = 0 Then
                    Runng = "ID >16776415:第" & II & "列 "
                    Return False
                End If

                E4TY(II) = spid
                E4ID(II) = idn

                E4num += 1
            Next
        Catch ex As Exception
            m += 1
        End Try
        If m > 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Reads up to 32 scan-list records of 90 bytes each from WW06, starting at offset 16. The
    ''' value at offset 56 is the member count; 0 or 65535 ends the list. Member channel numbers
    ''' follow from offset 58, spaced two bytes apart, and any value above 256 returns False at
    ''' once.
    ''' </summary>
    Public Function DataTo成员数组E1() As Boolean

        Dim nowp As Integer
        Dim II As Integer
        Dim m As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim spid As Integer

        E1num = 0
        EindexClear(E1P, E1z, 32)
        m = 0
        For i = 0 To 31

            P = 16 + i * 90
            II = i + 1
            ' For example, list i=1 starts at 16+90=106, its count is read at 162 and its first
            ' member at 164.
            nowp = Dint(WW06, P + 56) '信道数量

            If nowp = 0 Or nowp = 65535 Then
                Exit For
            End If

            E1Namebuf(II) = DDtoUniName(WW06, P, 16)
            E1P(i) = II
            E1z(II) = 1
            Try

                ' nowp is not capped here. If it exceeds what E1M can hold, the resulting
                ' exception is caught below and the function returns False.
                For j = 0 To nowp - 1
                    spid = Dint(WW06, P + 58 + j * 2)
                    If spid > 256 Then
                        m += 1
                        Return False
                    End If
                    E1M(II, j) = spid
                Next
            Catch ex As Exception
                m += 1
            End Try
            If m > 0 Then
                Return False
            End If


            ' The member count and E1num are updated only after every member has passed the check,
            ' so a failing list is not counted.
            E1Mn(II) = nowp

            E1num += 1


            ' Copies record bytes 32 to 53 into Scan(II, 32..53) at the same offsets. Later code
            ' reads settings by record offset: 44 holds flags, 42 the hang time, 40 the sweep
            ' interval, 36/38 the priority channels and 33/34 the reply channel.
            For k = 32 To 53

                Scan(II, k) = WW06(P + k)

            Next
        Next

        If m > 0 Then
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Copies each 每列字节数-byte record from D into row 编号 of DD, where 编号 is the record's own slot
    ''' number, read at offset P列号 and 1 or 2 bytes wide. Empty records (0, 65535, or 255 in the
    ''' 1-byte case) are skipped. An out-of-range number sets Runcode to False, logs the error and
    ''' stops. The byte at J排序号 gives each record's sort position, and the final loop turns that
    ''' into ExP, so ExP(0) holds the slot with sort number 1.
    ''' </summary>
    Public Sub DatatoDDE1(ByVal D() As Byte, ByVal DD(,) As Byte, ByVal 最大列数 As Integer,
        ByVal 起始位 As Integer, ByVal 每列字节数 As Integer, ByVal P列号 As Integer,
        ByVal 列号字节数 As Integer,
        ByRef 列表数 As Integer, ByVal 列号名称 As String, ByVal 别名() As String,
        ByVal ExP() As Integer, ByVal ExZ() As Integer,
        ByVal J排序号 As Integer)
        Dim i As Integer
        Dim n As Integer
        ' 编号 is declared As Object, so the comparisons below are late-bound.
        Dim 编号 As Object
        Dim 排序号 As Integer
        Dim 序号(255) As Integer
        Dim j As Integer
        ' 序号 maps a sort number to a slot number, so sort numbers must stay within 1..255.
        For j = 1 To 最大列数
            序号(j) = 0
        Next
        For i = 0 To 最大列数 - 1
            P = 起始位 + i * 每列字节数
            Select Case 列号字节数
                Case 1
                    编号 = D(P + P列号)
                Case 2
                    编号 = Dint(D, P + P列号)
                Case Else
                    编号 = Dint(D, P + P列号)
            End Select

            If 编号 = 65535 Or 编号 = 0 Then Continue For
            If 列号字节数 = 1 And 编号 = 255 Then Continue For
            ' With 最大列数 = 16, a slot number of 17 aborts here; records already copied stay in DD.
            If 编号 < 1 Or 编号 > 最大列数 Then
                Runcode = False
                DSTFF(LogonLoad, False, 列号名称 & "列号出界,当前列号" & 编号, 0)
                Exit Sub
            End If

            For n = 0 To 每列字节数 - 1
                DD(编号, n) = D(P + n)
            Next

            别名(编号) = DDtoUniName(D, P, 16)

            排序号 = DD(编号, J排序号)
            序号(排序号) = 编号
            ' ExZ marks the slot as present. 列表数 is ByRef and is added to rather than reset, so
            ' the caller sets its starting value.
            ExZ(编号) = 1
            列表数 += 1

        Next

        ' Only nonzero entries are written, so positions whose sort number no record used keep
        ' their old ExP value. For example, slot 3 with sort byte 1 and slot 5 with sort byte 2
        ' give ExP(0)=3 and ExP(1)=5.
        For i = 0 To 最大列数 - 1
            编号 = 序号(i + 1)
            If 编号 > 0 Then
                ExP(i) = 编号
            End If

        Next

    End Sub
    ''' <summary>
    ''' Refreshes the scan form for the list at position 列号. It optionally rebuilds the list grid,
    ''' then rebuilds the member grid and the unused-channel grid, loads the settings controls, and
    ''' sets the button states from the current member row. It returns the shared Runcode flag
    ''' rather than a value computed here.
    ''' </summary>
    Public Function AFE1setup1(ByVal 建列表 As Boolean, ByVal 列号 As Integer) As Boolean
        With AFE1扫描
            Dim k As Integer

            If 建列表 Then
                DGV更新(.DGV, E1Namebuf, E1num, "", 1, E1DGV, E1P)
            End If
            Forminit = True
            更新DGME1(E1P(列号), E1M, E1Mn, E1UU, .DGVM, CHname, CHP, E1Mp)
            更新DGUE1(.DGVU, CHname, E1DGVUnn, E1UU, E1UP, CHP)
            E1参数初始化(列号)

            k = .DGVM.Rows.Count
            If k > 0 Then
                Try
                    ' When CurrentCell is Nothing the exception is swallowed, and E1DGM keeps its
                    ' previous value.
                    E1DGM = .DGVM.CurrentCell.RowIndex
                Catch ex As Exception

                End Try
            End If
            ' Row 0 disables up, down and move. Row 1 can move down but not up. The last row (k-1)
            ' cannot move down. A value of -1 leaves the buttons unchanged.
            Select Case E1DGM
                Case -1
                Case 0
                    .BNUP.Enabled = False
                    .BNDown.Enabled = False
                    .BNMove.Enabled = False
                Case Else
                    .BNMove.Enabled = True

                    If E1DGM = 1 Then '移动时禁止上移
                        .BNUP.Enabled = False
                    Else
                        .BNUP.Enabled = True
                    End If
                    If E1DGM < k - 1 Then '移动时禁止下移
                        .BNDown.Enabled = True
                    Else
                        .BNDown.Enabled = False
                    End If

            End Select

            ' Delete needs at least two lists. For ModelType 9 it is also blocked while E1DGV is
            ' 0. Add stops at 32 lists, the count DataTo成员数组E1 can read.
            If E1num = 1 Then '只剩1行时不能再删除
                .BNdel.Enabled = False
            Else
                Select Case ModelType
                    Case 9
                        If E1DGV = 0 Then '删除列表不能全部清除
                            .BNdel.Enabled = False
                        Else
                            .BNdel.Enabled = True
                        End If
                    Case Else
                        .BNdel.Enabled = True
                End Select
            End If
            If E1num = 32 Then '只剩32行时不能再增加
                .BNAdd.Enabled = False
            Else
                .BNAdd.Enabled = True
            End If
            ' The member grid holds at most 16 rows, so insert is disabled at 16. Move is disabled
            ' with 0 or 1 rows and whenever the first row is current.
            k = .DGVM.Rows.Count
            Select Case k
                Case 0, 1
                    .BNIns.Enabled = True

                    .BNMove.Enabled = False
                Case 16
                    .BNIns.Enabled = False
                    If E1DGM = 0 Then
                        .BNMove.Enabled = False
                    Else
                        .BNMove.Enabled = True
                    End If
                Case Else
                    .BNIns.Enabled = True

                    If E1DGM = 0 Then
                        .BNMove.Enabled = False
                    Else
                        .BNMove.Enabled = True
                    End If

            End Select
        End With
        Forminit = False
        Return Runcode
    End Function
    ''' <summary>
    ''' Updates only add and delete: delete needs more than one list, and add needs fewer than 32.
    ''' </summary>
    Public Sub E1BN状态更新()

        With AFE1扫描
            If E1num > 1 Then
                .BNdel.Enabled = True
            Else
                .BNdel.Enabled = False
            End If
            If E1num < 32 Then '满32行时不能再增加
                .BNAdd.Enabled = True
            Else
                .BNAdd.Enabled = False
            End If

        End With

    End Sub
    ''' <summary>
    ''' Maxx is the member limit, and insert also needs at least one row in the unused-channel grid
    ''' DGVU. Up/down pass the current row and the first or last index to BNsameFalse. The shared
    ''' Working flag is cleared at the end.
    ''' </summary>
    Public Sub E1BN控件状态更新(ByVal Maxx As Integer)
        Dim n1 As Integer
        Dim n2 As Integer
        With AFE1扫描
            .DGVM.Refresh()
            .DGVU.Refresh()
            n1 = .DGVM.Rows.Count
            n2 = .DGVU.Rows.Count
            If n1 >= Maxx Or n2 = 0 Then
                .BNIns.Enabled = False
                ' Focus goes to move when insert becomes unavailable, and to insert when move does
                ' (single row).
                .BNMove.Focus()
            Else
                .BNIns.Enabled = True
            End If
            If n1 = 1 Then
                .BNMove.Enabled = False
                .BNIns.Focus()
            Else
                Try
                    If E1DGM = 0 Then .BNMove.Enabled = False Else .BNMove.Enabled = True
                Catch ex As Exception

                End Try
            End If
            Select Case n1
                Case 0, 1
                    .BNUP.Enabled = False
                    .BNDown.Enabled = False
                Case Else
                    Try
                        ' The current row index goes into the shared P; a missing current row
                        ' makes the Catch set -1.
                        P = .DGVM.CurrentRow.Index
                    Catch ex As Exception
                        P = -1
                    End Try

                    If P = -1 Then
                        .BNUP.Enabled = False
                        .BNDown.Enabled = False
                    Else
                        .BNUP.Enabled = BNsameFalse(P, 0)
                        .BNDown.Enabled = BNsameFalse(P, n1 - 1)
                    End If

            End Select
        End With
        Working = False
    End Sub
    ''' <summary>
    ''' Applies the same up/down rule as E1BN控件状态更新 without touching other buttons. Here a missing
    ''' current row is detected with If rather than through an exception.
    ''' </summary>
    Public Sub E1BNupdownSet()
        Dim k As Integer
        With AFE1扫描
            .DGVM.Refresh()
            k = .DGVM.Rows.Count
            Select Case k
                Case 0, 1
                    .BNUP.Enabled = False
                    .BNDown.Enabled = False
                Case Else
                    P = If(.DGVM.CurrentRow Is Nothing, -1, .DGVM.CurrentRow.Index)
                    If P = -1 Then
                        .BNUP.Enabled = False
                        .BNDown.Enabled = False
                    Else
                        .BNUP.Enabled = BNsameFalse(P, 0)
                        .BNDown.Enabled = BNsameFalse(P, k - 1)
                    End If
            End Select
        End With
        Working = False
    End Sub


    ''' <summary>
    ''' Rebuilds DGM from row 列号 of MM with MMn(列号) rows, numbering them from 1 and showing CHname
    ''' for each channel. Each used channel is marked in UU, and the unused-channel list E1UP is
    ''' then recomputed. The previous current row is kept if it still exists; otherwise row 0 is
    ''' selected.
    ''' </summary>
    Public Sub 更新DGME1(ByVal 列号 As Integer, ByVal MM(,) As Integer, ByVal MMn() As Integer, _
                         ByVal UU() As Integer, ByVal DGM As DataGridView, ByVal Name() As String, _
                         ByVal CxP() As Integer, ByVal PPP() As Integer)
        Dim P列 As Integer
        Dim i, n, ch, m As Integer

        ' UU and E1UP entries 1 to 256 are reset first, so marks left from the previously shown
        ' list do not carry over.
        UUclear(UU)
        For n = 1 To 256
            E1UP(n) = 0
        Next

        i = 列号
        n = MMn(i)
        Forminit = True
        With DGM
            If .Rows.Count > 0 Then
                Try
                    P列 = .CurrentCell.RowIndex
                Catch ex As Exception

                End Try
            End If
            .Rows.Clear()
            If n <> 0 Then
                For m = 0 To n - 1
                    .Rows.Add(1)
                    .Rows(m).Cells(0).Value = m + 1
                    ch = MM(i, m)
                    ' Channel 0 is shown with the undefined label and is not marked as used.
                    If ch = 0 Then
                        .Rows(m).Cells(1).Value = LangStr(361)       '显示未定义，解析到0时显示此行
                    Else
                        .Rows(m).Cells(1).Value = CHname(ch)
                        UU(ch) = 1
                    End If
                Next
                Try
                    ' P列 stays 0 if the grid was empty or CurrentCell failed. For example, a
                    ' previous row 5 with a new 3-member list selects row 0.
                    If P列 < n Then
                        .Rows(P列).Cells(0).Selected = True
                    Else
                        .Rows(0).Cells(0).Selected = True
                    End If
                Catch ex As Exception

                End Try
            End If

        End With

        ' ModelType 9 lists one channel group chosen by E1DGV; other models list both groups.
        Select Case ModelType
            Case 9
                E1UP更新P4()
            Case Else
                E1UP更新(E1UU, E1UP, E1DGVUnn)
        End Select

        Forminit = False
    End Sub
    ''' <summary>
    ''' Fills E1UP with the CHAI channels (when E1DGV is 0) or the CHDI channels (otherwise),
    ''' skipping those marked in E1UU and keeping the source order. The count is stored in E1DGVUnn.
    ''' </summary>
    Public Sub E1UP更新P4()
        Dim P列, i, n As Integer
        n = 0
        Select Case E1DGV
            Case 0
                If CHAn > 0 Then
                    For i = 0 To CHAn - 1
                        P列 = CHAI(i)
                        If E1UU(P列) = 1 Then Continue For
                        E1UP(n) = P列
                        n += 1
                    Next
                End If
            Case Else '发射信道
                If CHDn > 0 Then
                    For i = 0 To CHDn - 1
                        P列 = CHDI(i)
                        If E1UU(P列) = 1 Then Continue For
                        E1UP(n) = P列
                        n += 1
                    Next
                End If
        End Select
        E1DGVUnn = n
    End Sub
    ''' <summary>
    ''' Puts the unused CHDI channels and then the unused CHAI channels into UP, with N as the
    ''' count. For example, CHDI = 3,5 and CHAI = 7 with channel 5 used gives UP = 3,7 and N = 2.
    ''' </summary>
    Public Sub E1UP更新(ByVal UU() As Integer, ByVal UP() As Integer, ByRef N As Integer)
        Dim i, P列 As Integer

        N = 0
        If CHDn > 0 Then
            For i = 0 To CHDn - 1
                P列 = CHDI(i)
                If UU(P列) = 1 Then Continue For
                UP(N) = P列
                N += 1
            Next
        End If

        If CHAn > 0 Then
            For i = 0 To CHAn - 1
                P列 = CHAI(i)
                If UU(P列) = 1 Then Continue For
                UP(N) = P列
                N += 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Selects the first member row, lets BN状态更新 set the buttons with a limit of 16, and then
    ''' disables up, down and move again, so those three stay off whatever BN状态更新 set. Exceptions
    ''' are swallowed.
    ''' </summary>
    Public Sub E1ch1()
        Dim k As Integer
        Dim n As Integer
        With AFE1扫描
            Try
                k = .DGVM.Rows.Count
                If k > 0 Then
                    Try
                        .DGVM.Rows(0).Cells(0).Selected = True
                    Catch ex As Exception

                    End Try
                    n = 0
                    If n = 0 Then
                        .BNUP.Enabled = False
                        .BNDown.Enabled = False
                        .BNMove.Enabled = False
                    ElseIf n = 1 Then
                        .BNUP.Enabled = False
                    End If


                End If
                BN状态更新(.DGVM, .DGVU, .BNIns, .BNMove,
                                  .BNUP, .BNDown, 16)
                If n = 0 Then
                    .BNUP.Enabled = False
                    .BNDown.Enabled = False
                    .BNMove.Enabled = False
                ElseIf n = 1 Then
                    .BNUP.Enabled = False
                End If

            Catch ex As Exception

            End Try
        End With
    End Sub
    ''' <summary>
    ''' Shows NAME for the first N channels in UP and selects row 0. UP and N come from E1UP更新 or
    ''' E1UP更新P4.
    ''' </summary>
    Public Sub 更新DGUE1(ByVal DGU As DataGridView, ByVal NAME() As String, ByVal N As Integer,
                         ByVal UU() As Integer, ByRef UP() As Integer, ByVal II() As Integer)

        Dim i, m, LP As Integer


        Forminit = True
        With DGU
            .Rows.Clear()
            m = 0

            If N <> 0 Then
                For i = 0 To N - 1
                    LP = UP(i)
                    .Rows.Add(1)
                    .Rows(i).Cells(0).Value = NAME(LP)

                Next
                Try
                    .Rows(0).Cells(0).Selected = True
                Catch ex As Exception

                End Try
                .RefreshEdit()
            End If
        End With
        Forminit = False
    End Sub

    ''' <summary>
    ''' Fills the designated-channel combo and KP指定信道 in parallel, so combo index k maps to channel
    ''' KP指定信道(k). ModelType 9 uses only CHAI or only CHDI, depending on E1DGV; other models list
    ''' CHDI and then CHAI, the same order as E1UP更新.
    ''' </summary>
    Public Sub 更新CB指定信道()
        Dim i, k As Integer

        k = 0
        Forminit = True
        With AFE1扫描
            .CB指定信道.Items.Clear()
            Select Case ModelType
                Case 9
                    If E1DGV = 0 Then
                        For i = 0 To CHAn - 1
                            .CB指定信道.Items.Add(CHname(CHAI(i)))
                            KP指定信道(k) = CHAI(i)
                            k += 1
                        Next
                    Else
                        For i = 0 To CHDn - 1
                            .CB指定信道.Items.Add(CHname(CHDI(i)))
                            KP指定信道(k) = CHDI(i)
                            k += 1
                        Next
                    End If
                    KP指定信道n = k
                Case Else


                    For i = 0 To CHDn - 1
                        .CB指定信道.Items.Add(CHname(CHDI(i)))
                        KP指定信道(k) = CHDI(i)
                        k += 1
                    Next
                    If CHAn > 0 Then
                        For i = 0 To CHAn - 1
                            .CB指定信道.Items.Add(CHname(CHAI(i)))
                            KP指定信道(k) = CHAI(i)
                            k += 1
                        Next
                    End If

                    KP指定信道n = k
            End Select

        End With

        Forminit = False
    End Sub

    ''' <summary>
    ''' Returns the index of the item in ob whose text equals CHname(CHP(J)), or -1 if there is
    ''' none. ob is late-bound, so any object with items.count and items.item is accepted.
    ''' </summary>
    Public Function E1优先信道check(ByVal ob As Object, ByVal J As Integer) As Integer
        Dim item As String
        Dim Value As Integer
        Dim idx As Object
        item = CHname(CHP(J))


        Value = -1
        For idx = 0 To ob.items.count - 1
            If (ob.items.item(idx)) = item Then
                Value = idx
                Exit For
            End If
        Next
        Return Value
    End Function
    ''' <summary>
    ''' Reads a channel number from Scan row Z at offset P through DDint and turns it into display
    ''' text. 0 gives the undefined label; 65535 gives LangStr(600). Values above 256, a failing
    ''' lookup or an empty name also end with LangStr(600), and the stored value is overwritten with
    ''' 65535.
    ''' </summary>
    Public Function 优先信道Get(ByVal P As Integer, ByVal Z As Integer) As String
        Dim k As Integer
        Dim s As String

        Forminit = True

        k = DDint(Scan, Z, P)
        Select Case k
            Case 0
                s = LangStr(361)
            Case 65535
                s = LangStr(600)
            Case Is > 256
                s = ""
            Case Else
                Try
                    s = CHname(k)
                Catch ex As Exception
                    s = ""
                End Try
        End Select
        If s = "" Then
            s = LangStr(600)
            IntToDD(Scan, Z, P, 65535)
        End If
        Return s
    End Function

    ''' <summary>
    ''' Loads the controls for the list at position 列号 from its Scan row. Bits 2, 32 and 128 of byte
    ''' 44 drive the three check boxes, bytes 36 and 38 are the priority channels, and byte 33, read
    ''' via DDCheck, selects the reply mode. Mode 1 keeps its channel only if the byte-34 channel is
    ''' offered by the combo. Otherwise, and for any other mode, bytes 34-35 become 255 and the
    ''' combo is disabled.
    ''' </summary>
    Public Sub E1参数初始化(ByVal 列号 As Integer)
        Dim itemindex As Integer
        Dim CHP As Integer
        Dim noch As String
        Dim b2 As Byte


        ' This local CHP hides the module-level CHP that other routines in this module use.
        CHP = E1P(列号)
        With AFE1扫描
            b2 = Scan(CHP, 44)
            .CKTalkBack.Checked = VBL(b2 And 2)
            .CKNuisanceDelete.Checked = VBL(b2 And 32)
            .CKScanLED.Checked = VBL(b2 And 128)
            Forminit = True
            .LBPCH1.Text = 优先信道Get(36, CHP)
            .LBPCH2.Text = 优先信道Get(38, CHP)
            Forminit = True
            itemindex = DDCheck(Scan, CHP, 33, 0, 2, 0, "回复信道 " & itemindex)
            .CB回复信道.SelectedIndex = itemindex

            Dim b As Boolean = True
            Select Case itemindex
                Case 1
                Case Else
                    b = False
            End Select


            Select Case itemindex
                Case 1
                    itemindex = DDint(Scan, CHP, 34)
                    If itemindex <> 65535 Then
                        noch = CHname(itemindex)
                        更新CB指定信道()
                        Dim item0 As Integer = -1
                        For i As Integer = 0 To .CB指定信道.Items.Count - 1

                            If itemindex = KP指定信道(i) Then
                                item0 = i
                                Exit For
                            End If
                        Next
                        Try
                            If item0 > -1 Then
                                .CB指定信道.SelectedIndex = item0
                                CB指定信道_Enable(True)
                                b = True
                            Else
                                b = False
                            End If
                        Catch ex As Exception

                        End Try
                    Else
                        b = False
                    End If
                    ' A rejected mode-1 channel switches the reply combo back to index 0 while
                    ' Forminit is True.
                    If b = False Then
                        Forminit = True
                        .CB回复信道.SelectedIndex = 0
                        Forminit = False
                    End If
            End Select
            If b = False Then

                Scan(CHP, 34) = 255
                Scan(CHP, 35) = 255
                CB指定信道_Enable(False)
            End If
        End With

        Forminit = False

        ' The hang time is clamped to 1..20 and written back, and the combo index is value-1: a
        ' stored 0 becomes 1 (index 0), and 25 becomes 20 (index 19).
        b2 = Scan(CHP, 42) '驻留时间 CBHangTime

        If b2 = 0 Then b2 = 1
        If b2 > 20 Then b2 = 20
        Scan(CHP, 42) = b2



        AFE1扫描.CBHangTime.SelectedIndex = b2 - 1

        ' The sweep interval is clamped to 2..30 and written back, and the combo index is value-2:
        ' 2 gives index 0, and 30 gives index 28.
        b2 = Scan(CHP, 40) '扫描间隔 CBSweepTimers

        If b2 < 2 Then b2 = 2
        If b2 > 30 Then b2 = 30
        Scan(CHP, 40) = b2


        AFE1扫描.CBSweepTimers.SelectedIndex = b2 - 2

    End Sub

    ''' <summary>
    ''' Lists entries 1..N whose UU flag is 0, showing NAME(II(i)), and records each row's source
    ''' index in UP; UP slots left unused hold -1. The row whose text equals Mname is selected, and
    ''' with duplicate names the last match wins.
    ''' </summary>
    Public Sub 更新DGU1(ByVal DGU As DataGridView, ByVal NAME() As String, ByVal N As Integer, _
                         ByVal UU() As Integer, ByRef UP() As Integer, ByVal II() As Integer, ByVal Mname As String)
        Dim n1 As Integer
        Dim s As String
        Dim i, sn, kk As Integer

        n1 = UBound(UP)
        For i = 0 To n1
            UP(i) = -1
        Next
        Forminit = True
        n1 = -1
        sn = 0
        kk = -1
        With DGU
            .Rows.Clear()

            If N <> 0 Then
                For i = 1 To N
                    If UU(i) = 0 Then
                        kk += 1
                        .Rows.Add(1)
                        s = NAME(II(i))
                        .Rows(sn).Cells(0).Value = s
                        If s = Mname Then n1 = kk
                        UP(sn) = i
                        sn += 1
                    End If
                Next
                Try
                    If n1 <> -1 Then
                        .Rows(n1).Cells(0).Selected = True
                    End If
                Catch ex As Exception

                End Try

                .RefreshEdit()
            End If
        End With
        Forminit = False
    End Sub

    ''' <summary>
    ''' Returns True when any contact listed in E4P(0..E4num-1) has both type TY and the given ID.
    ''' </summary>
    Public Function E4ID_重复检查(ByVal ID As Integer, ByVal TY As Integer) As Boolean
        Dim i As Integer
        Dim x As Integer
        For x = 0 To E4num - 1
            i = E4P(x)
            If E4TY(i) = TY Then
                If E4ID(i) = ID Then Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns the smallest ID from 1 to 200 not used by a contact of type TY, or 16776415 when all
    ''' 200 are taken. For example, IDs 1, 2 and 4 in use give 3.
    ''' </summary>
    Public Function E4id_Check(ByVal TY As Integer) As Integer
        Dim Value As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        For i = 1 To 200
            Value = True
            For k = 0 To E4num - 1
                j = E4P(k)
                If E4TY(j) = TY Then
                    If E4ID(j) = i Then
                        Value = False
                        Exit For
                    End If
                End If
            Next
            If Value Then Return i
        Next
        Return 16776415
    End Function

    ''' <summary>
    ''' Returns True when a type-2 contact exists; DataTo成员数组E4 accepts at most one when loading.
    ''' </summary>
    Public Function E4ID_检查全呼() As Boolean
        Dim j As Integer
        Dim i As Integer
        With AFE4联系人

            .DGV.Refresh()
            For i = 0 To E4num - 1
                j = E4P(i)
                If E4TY(j) = 2 Then
                    Return True
                End If
            Next
        End With
        Return False
    End Function

    ''' <summary>
    ''' Enables or disables the designated-channel combo together with its label; disabling also
    ''' clears the selection. Exceptions are ignored.
    ''' </summary>
    Public Sub CB指定信道_Enable(ByVal bl As Boolean)
        With AFE1扫描
            Try
                .CB指定信道.Enabled = bl
                .LBDesignatedChannel.Enabled = bl

                If bl = False Then
                    .CB指定信道.SelectedIndex = -1
                End If

            Catch ex As Exception

            End Try
        End With

    End Sub
End Module
