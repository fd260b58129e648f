''' <summary>
''' Shared form helpers. They keep a title text box and a toolbar alias box in step, refill list,
''' combo and grid controls from name arrays through index maps, set button enabling from row counts
''' and the current row, shift index arrays after a deletion, and remove members from lists packed
''' in byte buffers. Many of them set the global Forminit to True while they change controls and
''' back to False afterwards, and TTA_TC returns at once while it is set, so change handlers can
''' tell code updates from user edits. Z_Disp adds timestamped lines to log list boxes and appends
''' them to a file under the startup path. Z_KEY copies a key byte table and lists a language string
''' for each byte.
''' </summary>
Module ZZ

    ''' <summary>
    ''' On leaving the toolbar box, blank text restores the current TITLE. Other new text becomes
    ''' the caller's TITLE (ByRef) and is copied into TTA, so both boxes show the same title.
    ''' </summary>
    Public Sub TTBaliasLeave(TTBalias As ToolStripTextBox, ByRef TITLE As String, TTA As TextBox)
        Dim StrM = TTBalias.Text
        If StrM = TITLE Then Exit Sub
        If StrM = "" Then
            TTBalias.Text = TITLE
        Else
            TITLE = StrM
            TTA.Text = StrM
        End If
    End Sub

    ''' <summary>
    ''' Text-box counterpart of TTBaliasLeave. Forminit is set before either box is written, so a
    ''' re-entrant call (for example from a TextChanged event raised by writing TTA.Text) returns at
    ''' the first line instead of looping.
    ''' </summary>
    Public Sub TTA_TC(TTA As TextBox, ByRef TITLE As String, TTBalias As ToolStripTextBox)
        If Forminit Then Exit Sub
        Dim StrM = TTA.Text
        If StrM = TITLE Then Exit Sub
        Forminit = True
        If StrM = "" Then
            TTA.Text = TITLE
        Else
            TITLE = StrM
            TTBalias.Text = StrM
        End If
        Forminit = False
    End Sub

    ''' <summary>
    ''' Returns True after showing a message when a problem is found. Message 546 is added if any
    ''' entry listed in E0P (first E0num) has E0Mn equal to zero, and message 547 is added for the
    ''' same test on E5P/E5Mn. Each scan stops at its first hit.
    ''' </summary>
    Public Function MemberCheck0() As Boolean
        Dim Check As Integer = 0
        Dim mi As Integer, n As Integer
        Dim StrM As String = ""
        n = E0num - 1
        For mi = 0 To n
            Check = E0P(mi)
            If E0Mn(Check) = 0 Then
                StrM = LangStr(546)
                Exit For
            End If
        Next
        n = E5num - 1
        For mi = 0 To n
            Check = E5P(mi)
            If E5Mn(Check) = 0 Then
                ' The carriage return separates the two messages only when the first one was
                ' added.
                If StrM <> "" Then StrM += vbCr
                StrM += LangStr(547)
                Exit For
            End If
        Next
        If StrM <> "" Then
            FormMsgBox(LangStr(500), 625, StrM)
            Return True
        End If
        Return False
    End Function
    ''' <summary>存储里,输出报文用</summary>
    Public Function No33(s As String, n As Integer) As String
        ' Pads on the left with spaces up to width n, e.g. ("7", 3) gives "  7". Longer strings
        ' are returned unchanged, not cut.
        Dim ii As Integer = n - Len(s)
        If ii > 0 Then
            For i = 1 To ii
                s = " " & s
            Next
        End If
        Return s
    End Function

    Public Function No22(s As String, n As Integer) As String

        ' Right-padding twin of No33, e.g. ("ab", 4) gives "ab  ". Longer strings are returned as
        ' they are.
        Dim ii As Integer = n - Len(s)
        If ii > 0 Then
            For i = 1 To ii
                s += " "
            Next
        End If
        Return s
    End Function

#Region "DGV 0-N 选中"
    ''' <summary>
    ''' D must have at least Rows.Count slots. Each slot becomes -1 and each selected row writes its
    ''' own index into its own slot, e.g. 4 rows with rows 1 and 3 selected give D = -1,1,-1,3 and
    ''' return 2. An empty grid returns 0 and leaves D untouched.
    ''' </summary>
    Public Function DGVSelectN(dgv As DataGridView, ByRef D() As Integer) As Integer
        With dgv
            Dim n = .Rows.Count
            If n = 0 Then
                Return 0
            End If
            For r = 0 To n - 1
                D(r) = -1
            Next
            Dim 选中 As Integer = 0
            Dim ROW As DataGridViewRow
            For Each ROW In .SelectedRows
                D(ROW.Index) = ROW.Index
                选中 += 1
            Next
            Return 选中
        End With

    End Function
#End Region

    ''' <summary>
    ''' With 0 or 1 rows Delete is off. At exactly Maxx rows Add is off. Because the 0 and 1 tests
    ''' come first, a Maxx of 0 or 1 never disables Add. The result is always False.
    ''' </summary>
    Public Function 列数更新按钮状态NG1(ByVal DGV As DataGridView, ByVal BNAdd As Button, ByVal BNDel As Button, ByVal Maxx As Integer)
        Dim d As Integer = DGV.Rows.Count
        If d = 1 Then
            BNAdd.Enabled = True
            BNDel.Enabled = False
        ElseIf d = 0 Then
            BNAdd.Enabled = True
            BNDel.Enabled = False
        ElseIf d = Maxx Then
            BNAdd.Enabled = False
            BNDel.Enabled = True
        Else
            BNAdd.Enabled = True
            BNDel.Enabled = True
        End If
        Return False
    End Function

#Region "---功能函数"

    Public Sub BN状态更新(ByVal DGVM As DataGridView, ByVal DGVU As DataGridView, ByVal BNINS As Button, ByVal BNMove As Button,
    ByVal BNup As Button, ByVal BNdown As Button, ByVal 成员总数 As Integer)
        DGVM.Refresh()
        DGVU.Refresh()
        Dim MC As Integer = DGVM.Rows.Count
        Dim UC As Integer = DGVU.Rows.Count
        ' Insert is allowed only while DGVM has fewer than 成员总数 rows and DGVU has something to
        ' take from.
        If MC >= 成员总数 Or UC = 0 Then
            BNINS.Enabled = False
            BNMove.Focus()
        Else
            BNINS.Enabled = True
        End If

        If MC = 0 Then
            BNMove.Enabled = False
            BNINS.Focus()
        Else
            ' Move ends up enabled only when DGVM has two or more rows.
            BNMove.Enabled = False
            If MC > 1 Then
                BNMove.Enabled = True
            End If
        End If
        If MC < 2 Then
            BNup.Enabled = False
            BNdown.Enabled = False
            Exit Sub
        End If
        ' P is a module-level variable shared with other helpers, so this call overwrites it. Up
        ' is off on the first row and Down on the last, e.g. 5 rows with current row 4 enable Up
        ' only.
        P = If(DGVM.CurrentRow Is Nothing, -1, DGVM.CurrentRow.Index)
        If P = -1 Then
            BNup.Enabled = False
            BNdown.Enabled = False
            Exit Sub
        End If
        BNup.Enabled = BNsameFalse(P, 0)
        BNdown.Enabled = BNsameFalse(P, MC - 1)
    End Sub
    Public Sub BN状态更新UPDN(ByVal DGVM As DataGridView, ByVal BNup As Button, ByVal BNdown As Button)
        Dim MC As Integer = DGVM.Rows.Count
        If MC < 2 Then
            BNup.Enabled = False
            BNdown.Enabled = False
            Exit Sub
        End If
        P = If(DGVM.CurrentRow Is Nothing, -1, DGVM.CurrentRow.Index)
        ' With no current row, row 0 is taken as current and selected if possible, so this variant
        ' still sets Up/Down instead of disabling both.
        If P = -1 Then
            P = 0
            Try
                DGVM.Rows(0).Cells(0).Selected = True
            Catch ex As Exception
            End Try
        End If

        If P = -1 Then
            BNup.Enabled = False
            BNdown.Enabled = False
            Exit Sub
        End If
        BNup.Enabled = BNsameFalse(P, 0)
        BNdown.Enabled = BNsameFalse(P, MC - 1)
    End Sub

    ''' <summary>
    ''' Used for boundary tests: it gives False exactly when the index equals the edge index, which
    ''' disables that button.
    ''' </summary>
    Public Function BNsameFalse(ByVal K As Integer, ByVal J As Integer) As Boolean
        If K = J Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Rebuilds DGV with Dn rows, putting Name(Exp(r)) in column CI of row r and a 1-based number
    ''' in column 0 when CI is 1. After filling, DGVV is reset to 0 and the first cell is selected.
    ''' Dn = 0 leaves the grid empty and DGVV unchanged.
    ''' </summary>
    Public Sub DGV更新(ByVal DGV As DataGridView, ByVal Name() As String, ByVal Dn As Integer, ByVal T1S As String,
               ByVal CI As Integer, ByRef DGVV As Integer, ByVal Exp() As Integer)
        Forminit = True
        With DGV
            .Rows.Clear()
            Dim r As Integer
            If Dn = 0 Then
            Else
                For r = 0 To Dn - 1
                    .Rows.Add(1)
                    .Rows(r).Cells(CI).Value = Name(Exp(r))
                    If CI = 1 Then
                        .Rows(r).Cells(0).Value = r + 1
                    End If
                Next
                DGVV = 0
                .Rows(0).Cells(0).Selected = True
            End If
        End With
        Forminit = False
    End Sub

    ''' <summary>
    ''' Lists an optional leading Nones entry, then Dn names mapped through FXP. Any exception stops
    ''' filling and leaves a partial list. Forminit is cleared on every path and the result is
    ''' always True.
    ''' </summary>
    Public Function ListBox刷新1(ByVal ob As ListBox, ByVal Nones As String, ByVal FXP() As Integer, ByVal Name() As String, ByVal Dn As Integer) As Boolean
        Forminit = True
        With ob
            Try
                ob.Items.Clear()
                If Nones <> "" Then
                    ob.Items.Add(Nones)
                End If
                If Dn = 0 Then
                    Forminit = False
                    Return True
                End If
                For y = 0 To Dn - 1
                    ob.Items.Add(Name(FXP(y)))
                Next
            Catch ex As Exception
            End Try
        End With
        Forminit = False
        Return True
    End Function

    ''' <summary>
    ''' When T1S is empty only Dn-1 mapped items are added, otherwise T1S heads the list followed by
    ''' all Dn. For Dn = 3 that gives D(Exp(0)), D(Exp(1)) or T1S plus three items. A failing index
    ''' skips only that item. Forminit is not touched here.
    ''' </summary>
    Public Function ComboBox刷新(ByVal ob As ComboBox, ByVal D() As String, ByVal Dn As Integer, ByVal T1S As String, ByVal Exp() As Integer) As Boolean
        Dim Ds As Integer
        Dim Rn As Integer = Dn
        With ob
            ob.Items.Clear()
            If Dn = 0 Then
                Return True
            Else
                If T1S = "" Then
                    Rn -= 1
                Else
                    ob.Items.Add(T1S)
                End If
                For Y = 0 To Rn - 1
                    Ds = Exp(Y)
                    Try
                        ob.Items.Add(D(Ds))
                    Catch ex As Exception
                    End Try
                Next
            End If
        End With
        Return True
    End Function
    ''' <summary>
    ''' Combo box version of ListBox刷新1, with the same Nones entry, FXP mapping and partial-fill
    ''' behaviour on an exception.
    ''' </summary>
    Public Function ComboBox刷新1(ByVal ob As ComboBox, ByVal Nones As String, ByVal FXP() As Integer, ByVal Name() As String, ByVal Dn As Integer) As Boolean
        Forminit = True
        With ob
            Try
                ob.Items.Clear()
                If Nones <> "" Then
                    ob.Items.Add(Nones)
                End If
                If Dn = 0 Then
                    Forminit = False
                    Return True
                End If
                For y = 0 To Dn - 1
                    ob.Items.Add(Name(FXP(y)))
                Next
            Catch ex As Exception
            End Try
        End With
        Forminit = False
        Return True
    End Function

    ''' <summary>
    ''' Unlike ComboBox刷新, an empty T1S does not reduce the count, so all Dn mapped items are always
    ''' attempted.
    ''' </summary>
    Public Function ComboBox刷新e7(ByVal ob As ComboBox, ByVal D() As String, ByVal Dn As Integer, ByVal T1S As String, ByVal Exp() As Integer) As Boolean
        Dim Ds As Integer
        Dim Rn As Integer = Dn
        With ob
            ob.Items.Clear()
            If Dn = 0 Then
                Return True
            Else
                If T1S = "" Then
                Else
                    ob.Items.Add(T1S)
                End If
                For Y = 0 To Rn - 1
                    Ds = Exp(Y)
                    Try
                        ob.Items.Add(D(Ds))
                    Catch ex As Exception
                    End Try
                Next
            End If
        End With
        Return True
    End Function


    ''' <summary>
    ''' List box version of ComboBox刷新: an empty T1S drops the last mapped item, and a non-empty one
    ''' is added first. Ds is untyped here.
    ''' </summary>
    Public Function ListBox刷新(ByVal ob As ListBox, ByVal D() As String, ByVal Dn As Integer, ByVal T1S As String, ByVal Exp() As Integer) As Boolean
        Dim Ds
        Dim Rn As Integer = Dn
        With ob
            ob.Items.Clear()
            If Dn = 0 Then
                Return True
            Else
                If T1S = "" Then
                    Rn -= 1
                Else
                    ob.Items.Add(T1S)
                End If
                For Y = 0 To Rn - 1
                    Ds = Exp(Y)
                    Try
                        ob.Items.Add(D(Ds))
                    Catch ex As Exception
                    End Try
                Next
            End If
        End With
        Return True
    End Function


    Public Sub DGVno更新(ByVal DGV As DataGridView)
        ' Renumbers column 0 from 1 so the numbers follow the row order after inserts, deletes or
        ' moves.
        Dim DN As Integer = DGV.Rows.Count - 1
        For d0 = 0 To DN
            DGV.Rows(d0).Cells(0).Value = d0 + 1
        Next
    End Sub

    '上移素有的,
    Public Sub 地址删除上移1(ByVal D() As Integer, ByVal Delrow As Integer, ByVal N As Integer)
        ' Removes slot Delrow from the first N slots by shifting later ones down and zeroing slot
        ' N-1, e.g. N = 4, D = 5,6,7,8, Delrow = 1 gives 5,7,8,0.
        If Delrow <> N - 1 Then
            For y = Delrow + 1 To N - 1
                D(y - 1) = D(y)
            Next
        End If
        D(N - 1) = 0
    End Sub

    ''' <summary>
    ''' Here N is the last index used, so D needs N+1 slots. For N = 3, D = 5,6,7,8 and Delrow = 1
    ''' the result is 5,7,8,0. A Delrow of N or more only zeroes D(N).
    ''' </summary>
    Public Sub 地址删除上移(ByVal D() As Integer, ByVal Delrow As Integer, ByVal N As Integer)
        If Delrow < N Then
            For y = Delrow To N - 1
                D(y) = D(y + 1)
            Next
        Else
            D(N) = 0
        End If
        D(N) = 0
    End Sub

    ''' <summary>
    ''' Shifts D and DP in step from Delno up to N. When Delno &lt; N, the old values at N stay in
    ''' place, so slots N-1 and N end up equal. Only when Delno ≥ N is D(N) set to 0.
    ''' </summary>
    Public Sub 地址删除上移P(ByVal D() As Integer, ByVal DP() As Integer, ByVal Delno As Integer, ByVal N As Integer)
        If Delno < N Then
            For y = Delno To N - 1
                D(y) = D(y + 1)
                DP(y) = DP(y + 1)
            Next
        Else
            D(N) = 0
        End If
    End Sub

    Public Sub 数组成员移除(ByVal D() As Byte, ByVal 列号 As Integer, ByVal 每列字节数 As Integer,
             ByVal J起始位置 As Integer, ByVal J成员数 As Integer, ByVal j成员清单 As Integer, ByVal 移除序号 As Integer)
        Dim ADR As Integer, X As Integer
        ' The record for column 列号 starts at J起始位置 plus 列号 times 每列字节数. Its member count is the
        ' byte at offset J成员数, and its member list holds two-byte entries from offset j成员清单, read
        ' with Dint. P is the shared variable.
        P = J起始位置 + 列号 * 每列字节数
        X = D(P + J成员数) '成员数
        Dim ADR0 As Integer
        For A = 0 To X - 1
            ADR0 = P + j成员清单 + A * 2
            ADR = Dint(D, ADR0)
            ' Only the first matching entry is removed. Later entries move down one slot, the
            ' freed last slot is filled with 255,255 and the count drops by one. For entries 4,9,2
            ' and 移除序号 9 the list becomes 4,2,(255,255) with count 2. No match leaves D unchanged.
            If ADR = 移除序号 Then
                If A <> X - 1 Then
                    For M = A To X - 2
                        ADR0 = P + j成员清单 + M * 2
                        D(ADR0) = D(ADR0 + 2)
                        D(ADR0 + 1) = D(ADR0 + 3)
                    Next
                    ' After the shift ADR0 points at entry X-2, so adding 2 reaches the old last
                    ' entry. If the match was already last, ADR0 points at it without this step.
                    ADR0 += 2
                End If
                D(ADR0) = 255
                D(ADR0 + 1) = 255
                D(P + J成员数) = X - 1
                Exit For
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' obC is late-bound, so any control with SelectedIndex and Items works. If item L was
    ''' selected, both controls move to index 0 before item L is removed from each, keeping the two
    ''' lists aligned.
    ''' </summary>
    Public Sub 数字信道更新控件(ByVal obC As Object, ByVal obL As ListBox, ByVal L As Integer)
        Forminit = True
        If obC.SelectedIndex = L Then
            obC.SelectedIndex = 0
            obL.SelectedIndex = 0
        End If
        obC.Items.RemoveAt(L)
        obL.Items.RemoveAt(L)
        Forminit = False
    End Sub

#Region "显示转换"

    '把m--n单元，转成字符串.0，255不转
    Public Function Data_Chr(ByVal D() As Byte, ByVal P1 As Integer, ByVal P2 As Integer) As String
        ' P1 and P2 are both inclusive. An index outside D ends the loop through the catch and
        ' returns the characters gathered so far.
        Dim DS As String = ""
        Try
            For I = P1 To P2
                Select Case D(I)
                    Case 0, 255
                    Case Else
                        DS += Chr(D(I))
                End Select
            Next
        Catch ex As Exception

        End Try
        Return DS
    End Function


    Public Function OtoDEC(ByVal SS As String) As Integer
        ' The first character is ignored, and characters 2–4 are read as octal digits, e.g. "X101"
        ' gives 1*64+0*8+1 = 65. A non-digit counts as 0.
        Return CInt(Val(Mid(SS, 2, 1)) * 64 + Val(Mid(SS, 3, 1)) * 8 + Val(Mid(SS, 4, 1)))
    End Function
#End Region

End Module

Module Z_Disp

    ''' <summary>
    ''' Appended directly to Application.StartupPath, so the leading slash acts as the path
    ''' separator.
    ''' </summary>
    Public Const RunMessFilename = "/RunMess.dat"

    Public ISPlog As Boolean

    Public Snow As Date
    ''' <summary>
    ''' TnowDD keeps the last elapsed tick difference and is set only by DSTFF.
    ''' </summary>
    Public TnowDD As Long

    Public Sub SetDGV双缓冲(ByVal DGV As DataGridView, ByVal BL As Boolean)
        Dim myType As Type = DGV.[GetType]()
        ' DoubleBuffered is a protected member of Control, so it is reached through reflection
        ' with NonPublic and Instance flags.
        Dim myProperty As System.Reflection.PropertyInfo = myType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
        myProperty.SetValue(DGV, BL, Nothing)
    End Sub
    ''' <summary> 编程用调试显示 </summary>
    Public Sub ISPFF(ByVal B As Boolean, ByVal st As String, ByVal TT As Long)

        Snow = Date.Now
        ' The "hh" pattern gives a 12-hour clock with no AM/PM. The line reads time.milliseconds,
        ' a six-character field, then st, e.g. 14:05:09.042 with TT 1000 and tick 1250 gives
        ' "02:05:09.042 00250 st".
        Dim sTnow As String = Format(Snow, "hh:mm:ss") + "." + Format(Snow.Millisecond, "000 ")
        If TT = 0 Then
            ' Six spaces keep the text column aligned with lines that carry a five-digit elapsed
            ' time and a space.
            sTnow += "      "
        Else
            sTnow += Format(My.Computer.Clock.TickCount - TT, "00000 ")
        End If
        sTnow += st
        With AFISP.ISPList
            .Items.Add(sTnow)
            ' Selecting the newest item scrolls the list so the last message stays visible.
            .SelectedIndex = .Items.Count - 1
        End With
        Try
            Dim F_Filename As String = Application.StartupPath + RunMessFilename
            ' The append flag creates the file or adds to its end. Any I/O error is caught, so a
            ' failed write does not interrupt the caller.
            Dim F_Streamwr As New IO.StreamWriter(F_Filename, True)
            F_Streamwr.Flush()
            F_Streamwr.WriteLine(sTnow)
            F_Streamwr.Close()
        Catch ex As Exception
        End Try
        ' Pumping messages lets the list box repaint while a long operation keeps the UI thread
        ' busy.
        Application.DoEvents()
        Application.DoEvents()
    End Sub
    ''' <summary> 读写都使用它 </summary>
    Public Sub DSTFF(ByVal DB As Boolean, ByVal B As Boolean, ByVal st As String, Optional ByVal TT As Long = 0)
        ' Nothing is logged unless DB is True. The line is built as in ISPFF and goes to every log
        ' list whose mode flag in SC_密码 is set (more than one can be), then to the file.
        If DB = False Then Exit Sub
        Snow = Date.Now
        Dim sTnow As String = Format(Snow, "hh:mm:ss") + "." + Format(Snow.Millisecond, "000 ")
        If TT = 0 Then
            sTnow += "      "
        Else
            TnowDD = My.Computer.Clock.TickCount - TT
            sTnow += Format(TnowDD, "00000 ")
        End If
        sTnow += st
        If SC_密码.Readmode Then
            With AF读频.RRList
                .Items.Add(sTnow)
                .SelectedIndex = .Items.Count - 1
            End With
        End If
        If SC_密码.ISPmode Then
            With AFISP.ISPList
                .Items.Add(sTnow)
                .SelectedIndex = .Items.Count - 1
            End With
        End If
        If SC_密码.Writemode Then
            With AF写频.WWList
                .Items.Add(sTnow)
                .SelectedIndex = .Items.Count - 1
            End With
        End If
        Try
            Dim F_Filename As String = Application.StartupPath + RunMessFilename
            Dim F_Streamwr As New IO.StreamWriter(F_Filename, True)
            F_Streamwr.Flush()
            F_Streamwr.WriteLine(sTnow)
            F_Streamwr.Close()
        Catch ex As Exception
        End Try
        Application.DoEvents()
    End Sub


End Module
Module Z_KEY

    Public Sub ButtonArraySet(ByVal A() As Byte, ByRef D() As Byte, ByVal CB As ComboBox)
        Dim ii As Integer
        ii = UBound(A)
        ' ReDim on the ByRef D gives the caller a new array of A's length holding a copy of its
        ' bytes.
        ReDim D(ii)
        For i = 0 To ii
            D(i) = A(i)
        Next
        Try
            BSKset(D, CB)
        Catch ex As Exception
            ' A failure is only reported through DSTFF, which writes it when Csetting.TVDebug is
            ' on.
            DSTFF(Csetting.TVDebug, True, "Error:BSKset", 0)
        End Try
    End Sub

    Public Function BSKset(ByVal D() As Byte, ByVal CB As ComboBox) As Boolean
        ' Adds one item per byte, using language string 600 plus the byte for the current
        ' LangCode, e.g. byte 3 shows string 603. Runcode records success. A failure part-way
        ' leaves a partial list and returns False.
        Dim N As Integer = UBound(D)
        Forminit = True
        Try
            CB.Items.Clear()
            For i = 0 To N
                CB.Items.Add(Csetting.LS(Csetting.LangCode, 600 + D(i)))
            Next
            Runcode = True
        Catch ex As Exception
            Runcode = False
        End Try
        Forminit = False
        Return Runcode
    End Function

End Module
