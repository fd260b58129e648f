''' <summary>
''' Loads the AF3 form's key-assignment combos and its six-row one-key table from WW02 and WWKL,
''' normalising stored values as it goes. AF3setup first pairs codes 12 and 13 within each
''' short/long byte pair, then maps each byte to a combo index through BNselect, and finally calls
''' AF3onekeyinit. AF3onekeyinit rebuilds the contact and message lists before filling the grid,
''' because the grid shows entries from those lists. OKClist, filled by OneKeyContactCreat, turns
''' stored contact numbers into list positions.
''' </summary>
Module AF3_Setup
    ''' <summary>
    ''' Stores in KeyNoneIndex the first position whose BSK1S code is 0; if no entry is 0,
    ''' KeyNoneIndex keeps its old value, and any exception is swallowed.
    ''' </summary>
    Public Sub KeyNoneCheck()
        Try
            Dim i As Integer
            For i = 0 To UBound(BSK1S)
                If (BSK1S(i) = 0) Then
                    KeyNoneIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False if filling the key combos or the one-key table throws, True otherwise;
    ''' corrections already made to bytes 106 to 111 stay in WW02 either way.
    ''' </summary>
    Public Function AF3setup() As Boolean
        Dim i, j As Byte
        With AF3
            Try
                '长按启动时间
                .CB长按时间.SelectedIndex = DCheck(WW02, 104, 0, 9, 0)
                '以下SK1 短按，SK1长按设置
                i = WW02(108)
                ' Key codes 12 and 13 go together on one key: a short press of 13 forces the long
                ' press to 12, and 12 forces 13. The second check reads the long press again, so
                ' 13/13 becomes 13/12.
                j = WW02(109)
                Select Case i
                    Case 13
                        If j <> 12 Then
                            WW02(109) = 12
                        End If
                    Case 12
                        If j <> 13 Then
                            WW02(109) = 13
                        End If
                End Select
                j = WW02(109)
                Select Case j
                    Case 13
                        If i <> 12 Then
                            WW02(108) = 12
                        End If
                    Case 12
                        If i <> 13 Then
                            WW02(108) = 13
                        End If
                End Select

                Call BNselect(.CB短按SK1, 108, BSK1S, DFK1S)       '新增HL689按键设置标准操作流程中的短按SK1
                Call BNselect(.CB长按SK1, 109, BSK1L, DFK1L)       '新增HL689按键设置标准操作流程中的长按SK1

                ' Same 12/13 pairing for the SK2 bytes 110 and 111.
                i = WW02(110)
                j = WW02(111)
                Select Case i
                    Case 13
                        If j <> 12 Then
                            WW02(111) = 12
                        End If
                    Case 12
                        If j <> 13 Then
                            WW02(111) = 13
                        End If
                End Select
                j = WW02(111)
                Select Case j
                    Case 13
                        If i <> 12 Then
                            WW02(110) = 12
                        End If
                    Case 12
                        If i <> 13 Then
                            WW02(110) = 13
                        End If
                End Select

                Call BNselect(.CB短按SK2, 110, BSK2S, DFK2S)       '新增HL689按键设置标准操作流程中的短按SK2
                Call BNselect(.CB长按SK2, 111, BSK2L, DFK2L)       '新增HL689按键设置标准操作流程中的长按SK2
            ' The third pair, bytes 106 and 107, is only paired and shown when WorkTK is set.
            If WorkTK Then
                i = WW02(106)
                j = WW02(107)
                Select Case i
                    Case 13
                        If j <> 12 Then
                            WW02(107) = 12
                        End If
                    Case 12
                        If j <> 13 Then
                            WW02(107) = 13
                        End If
                End Select
                j = WW02(107)
                Select Case j
                    Case 13
                        If i <> 12 Then
                            WW02(106) = 12
                        End If
                    Case 12
                        If i <> 13 Then
                            WW02(106) = 13
                        End If
                End Select
                Call BNselect(.CBTKS, 106, BTKS, DFTKS)            '新增HL689按键设置标准操作流程中的短按T1K面板按键
                Call BNselect(.CBTKL, 107, BTKL, DFTKL)            '新增HL689按键设置标准操作流程中的长按T1K面板按键
            End If
            Catch ex As Exception
                ' An exception in the key section returns False before AF3onekeyinit is reached.
                Forminit = False
                Return False
            End Try
            Try
                Call AF3onekeyinit()
            Catch ex As Exception
                Return False
            End Try
        End With
        Return True
    End Function

    ''' <summary>
    ''' Each of the six rows reads a four-byte WWKL record at 16 + 4 * row (row 2 starts at 24):
    ''' offset 0 enable, 1 contact number, 2 send mode, 3 message number. Invalid bytes are
    ''' rewritten in WWKL as the row is built.
    ''' </summary>
    Public Sub AF3onekeyinit()
        Dim e, i, j, c As Integer
        Dim M As String
        Dim DGV1 As DataGridView
        DGV1 = AF3.DGV
        ' The contact lookup below reads OKClist and LT呼叫, and the message cell reads LT短信, so
        ' both lists are rebuilt first.
        Call OneKeyContactCreat()     '生成下拉框的联系人列表
        Call OneKeyMessageCreat("")    '生成下拉框的信息列表
        DGV1.Rows.Clear()
        DGV1.Rows.Add(6)
        For i = 0 To 5
            P = 16 + 4 * i            '取数据起始位置

            DGV1.Rows(i).Cells(0).Value = i + 1       'No
            j = WWKL(P + 0)     '读取启动状态
            ' A zero enable byte closes the row and zeroes its whole record; any other value is
            ' normalised to 1.
            If j = 0 Then
                Call OnekeynoneD(P, i)
                Continue For
            End If
            WWKL(P + 0) = 1
            DGV1.Rows(i).Cells(1).Value = LangStr(165)       '有效
            Try                             '联系人检测是否存在
                e = WWKL(P + 1)     '读取联系人
                M = ""              '默认联系人为空
                ' The stored number is matched against OKClist; if it exceeds E4num or nothing
                ' matches, the record falls back to contact 1 and the first list item. If LT呼叫 is
                ' empty, Items(0) throws and the row skips its send mode and message cells.
                If e <= E4num Then
                    For j = 0 To E4num - 1
                        If e = OKClist(j) Then
                            M = AF3.LT呼叫.Items(j)
                            Exit For
                        End If
                    Next
                End If
                If M = "" Then
                    WWKL(P + 0) = 1    '默认有效
                    WWKL(P + 1) = 1    '默认联系人为第一个
                    M = AF3.LT呼叫.Items(0)
                End If
                DGV1.Rows(i).Cells(2).Value = M
            Catch ex As Exception
                Continue For
            End Try

            j = WWKL(P + 2)     '读取发射状态
            ' Modes 2 to 6 are kept only when WorkOneKeyD is set and take their text from
            ' LangStr(405 + mode), so mode 3 uses string 408. Otherwise those modes, and any value
            ' other than 0 to 6, are reset to 0.
            Select Case j
                Case 0
                    M = LangStr(167)
                    Call OneKeynone1(i, 4)
                Case 1
                    M = LangStr(168)
                    j = 1
                    WWKL(P + 2) = 1
                Case 2 To 6
                    If WorkOneKeyD Then
                        M = LangStr(405 + j)
                        Call OneKeynone1(i, 4)
                    Else
                        WWKL(P + 2) = 0
                        M = LangStr(167)
                        Call OneKeynone1(i, 4)
                    End If
                Case Else
                    j = 0
                    WWKL(P + 2) = 0
                    M = LangStr(167)
                    Call OneKeynone1(i, 4)
            End Select
            DGV1.Rows(i).Cells(3).Value = M
            ' Only mode 1 goes on to the message cell; every other mode has already greyed it.
            If j <> 1 Then
                Continue For
            End If
            c = AF3.LT短信.Items.Count    '信息总数
            e = WWKL(P + 3)            '取数据位置
            ' The message number is 1-based: 1 to the item count shows item number - 1. A value of
            ' 0 or above the count is reset to 1 and shows the first item, or an empty cell if the
            ' list is empty.
            If e <= c And e <> 0 Then    '检测是否存在
                Try
                    M = AF3.LT短信.Items(e - 1)
                Catch ex As Exception
                    M = ""
                End Try

            Else
                WWKL(P + 3) = 1
                Try
                    M = AF3.LT短信.Items(0)
                Catch ex As Exception
                    M = ""
                End Try
            End If
            DGV1.Rows(i).Cells(4).Value = M
        Next
        DGV1 = Nothing
    End Sub

    ''' <summary>
    ''' Marks row L as closed with LangStr(600), greys cells 2 to 4 and zeroes the four record bytes
    ''' from P, so the row reads as disabled on the next load.
    ''' </summary>
    Public Sub OnekeynoneD(P As Integer, L As Integer)
        Forminit = True
        Dim DGV1 As DataGridView
        DGV1 = AF3.DGV
        DGV1.Rows(L).Cells(1).Value = LangStr(600) '"关闭"
        Dim X As Integer
        For X = 2 To 4
            Call OneKeynone1(L, X)
        Next
        WWKL(P + 0) = 0
        WWKL(P + 1) = 0
        WWKL(P + 2) = 0
        WWKL(P + 3) = 0
        DGV1 = Nothing
        Forminit = False
    End Sub

    ''' <summary>
    ''' Shows row L as empty with LangStr(246) and greys cells 2 to 4, but leaves the WWKL record
    ''' untouched.
    ''' </summary>
    Public Sub Onekeynone(L As Integer)
        Forminit = True
        Dim DGV1 As DataGridView
        DGV1 = AF3.DGV
        DGV1.Rows(L).Cells(1).Value = LangStr(246) '"无"
        Dim X As Integer
        For X = 2 To 4
            Call OneKeynone1(L, X)
        Next
        DGV1 = Nothing
        Forminit = False
    End Sub

    Public Sub OneKeynone1(L As Integer, X As Integer)
        Forminit = True

        AF3.DGV.Rows(L).Cells(X).Value = ""
        AF3.DGV.Rows(L).Cells(X).Style.BackColor = Color.Gray
        AF3.DGV.Rows(L).Cells(X).ReadOnly = True

        Forminit = False

    End Sub
    ''' <summary>
    ''' Unlike OneKeynone1, this shows text S on white, but the cell stays read-only.
    ''' </summary>
    Public Sub OneKeyV1(L As Integer, X As Integer, S As String)
        Forminit = True

        AF3.DGV.Rows(L).Cells(X).Value = S
        AF3.DGV.Rows(L).Cells(X).Style.BackColor = Color.White
        AF3.DGV.Rows(L).Cells(X).ReadOnly = True

        Forminit = False

    End Sub

    ''' <summary>
    ''' Selects the LT呼叫 item whose OKClist entry equals the contact stored in the record at 16 + 4
    ''' * L. When no item matches, the stored contact becomes 0 and the first item is selected.
    ''' </summary>
    Public Sub OneKeyContactSelect(ByVal S As String, L As Integer)    '一键呼叫联系人修改
        Dim P As Integer
        '取一键呼叫数据区不同位置
        P = 16 + 4 * L
        Dim i, j, e As Integer
        e = WWKL(P + 1)
        Dim lt As ListBox
        lt = AF3.LT呼叫
        j = lt.Items.Count
        For i = 0 To j - 1
            If OKClist(i) = e Then
                lt.SelectedIndex = i
                Exit Sub
            End If
        Next
        '联系人已删除
        WWKL(P + 1) = 0
        lt.SelectedIndex = 0
        lt = Nothing

        Forminit = False
    End Sub

    ''' <summary>
    ''' Rebuilds LT短信 with one item per message in EMLP order and selects the first item; on an
    ''' empty list that selection throws and is ignored.
    ''' </summary>
    Public Sub OneKeyMessageCreat(S As String)                           '一键呼叫信息表创建
        Dim n As Integer = EMLnum   '行数
        Dim emlbuf As Boolean = True
        Dim i, j, e, c As Integer
        Dim L As ListBox
        L = AF3.LT短信
        Forminit = True
        '先清空列表，然后重新创建
        L.Items.Clear()
        e = 0
        For c = 0 To n - 1
            j = EMLP(c)
            If emlbuf Then
                L.Items.Add(EMLNamebuf(j))
            Else
                L.Items(c) = (EMLNamebuf(j))
            End If
            If S <> "" And e = 0 Then   '取第一个需要选择的值
                If S = EMLNamebuf(j) Then
                    e = c
                End If
            End If
        Next    '信息列表生成完毕

        Try
            L.SelectedIndex = 0
        Catch ex As Exception

        End Try

        L = Nothing
        Forminit = False
    End Sub

    ''' <summary>
    ''' Lists contacts in E4P order, skipping those whose E4TY type is 2, and records in OKClist the
    ''' 1-based position of each listed contact. If position 1 has type 2, item 0 maps to 1 and item
    ''' 1 to 3.
    ''' </summary>
    Public Sub OneKeyContactCreat()                           '一键呼叫联系人表创建
        Dim n As Integer = E4num   '行数
        Dim S As String = ""
        Dim c As Integer = 0      '加0到下拉框
        Dim P, i, m As Integer

        '扫描联系人生成通信列表
        Dim LT As ListBox = AF3.LT呼叫
        LT.Items.Clear()
        For i = 0 To n - 1
            S = ""
            P = E4P(i)
            m = E4TY(P)
            If m = 2 Then  '合包联系人
                Continue For '不进入单呼联系人
            End If
            LT.Items.Add(S & E4Namebuf(P))
            OKClist(c) = i + 1
            c += 1

        Next    '联系人列表生成完毕

        LT = Nothing

    End Sub
    ''' <summary>
    ''' Passes table BKKK, byte position P and DFindex to KeyCodeIndex_Find and applies the returned
    ''' index to BN; an index the control rejects is ignored.
    ''' </summary>
    Public Sub BNselect(BN As Object, P As Integer, BKKK() As Byte, DFindex As Integer)
        Dim SK As Byte
        Dim X As Integer = KeyCodeIndex_Find(BKKK, P, DFindex, SK)
        Try
            BN.SelectedIndex = X
        Catch ex As Exception

        End Try


    End Sub
End Module
