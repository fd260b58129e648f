''' <summary>
''' The list pages (zones 13, scan lists 16, contacts 23, RX groups 24, keys 22, alarms 466,
''' messages 190) driven through their controls, then saved to a .dat file and opened again
''' (DataToWrite, WWxxToFILE, OpenToolStripButtonClick0); and the rules they rest on. Each test
''' restores the built-in defaults at the end.
''' </summary>
Public Class ListPagesTests

    ''' <summary> A user's click: only an enabled button can be clicked. </summary>
    Private Shared Sub Click(B As Button)
        Assert.True(B.Enabled, B.Name)
        Raise(B, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Pick(G As DataGridView, Row As Integer, Optional Col As Integer = 0)
        G.CurrentCell = G(Col, Row)
        G.ClearSelection()
        G.Rows(Row).Selected = True
    End Sub

    ''' <summary> Types Text into a cell as a user does (a read-only cell is double-clicked first). </summary>
    Private Shared Sub Edit(G As DataGridView, Col As Integer, Row As Integer, Text As String)
        G.CurrentCell = G(Col, Row)
        If G(Col, Row).ReadOnly Then Raise(G, "OnCellDoubleClick", New DataGridViewCellEventArgs(Col, Row))
        If Not G.IsCurrentCellInEditMode Then Assert.True(G.BeginEdit(True))
        G.EditingControl.Text = Text
        G.EndEdit()
    End Sub

    Private Shared ReadOnly PH As String = IO.Path.Combine(IO.Path.GetTempPath(), "listpages.dat")

    ''' <summary> File → Save to a .dat file, then File → Open of it, with no message. </summary>
    Private Shared Sub SaveOpen()
        Messages.Clear()
        Assert.True(SaveTo(PH))
        Assert.True(OpenToolStripButtonClick0(PH, False))
        Assert.Equal("", String.Join("|", Messages))
    End Sub

    ''' <summary> The built-in defaults again; RR is cleared so no list of the saved file stays. </summary>
    Private Shared Sub Restore()
        Forms.AFE5接收组.CK无成员删除列表.Checked = False
        RRclear(False)
        Assert.True(OpenToolStripButtonClick0("", False))
        Assert.False(Forminit)
    End Sub

    Private Shared Function Rows(Of T)(N As Integer, F As Func(Of Integer, T)) As T()
        Return Enumerable.Range(0, N).Select(F).ToArray()
    End Function

    <Fact>
    Public Sub ZonesAddRenameMembersMoveDelete()
        Run(Sub()
                Try
                    OpenPage(13)
                    Dim P = Forms.AFE0区域, N As Integer = E0num
                    Assert.Equal(E0Title, P.TTBalias.Text)
                    Click(P.BNAdd)
                    Assert.Equal(N + 1, E0num)
                    Assert.Equal(N, P.DGV.CurrentCell.RowIndex)
                    Edit(P.DGV, 1, N, "Roof")
                    ' A name another zone carries is refused.
                    Edit(P.DGV, 1, 0, "Roof")
                    Assert.NotEqual("Roof", E0Namebuf(E0P(0)))
                    ' So is a name longer than the field.
                    Edit(P.DGV, 1, N, "Roof" & New String("x"c, 15))
                    Assert.Equal("Roof", E0Namebuf(E0P(N)))
                    ' Two channels into the new zone, then the second moved up.
                    Pick(P.DGV, N, 1)
                    Dim C1 As Integer = E0UP(0), C2 As Integer = E0UP(1)
                    P.DGVU.Rows(1).Selected = True
                    Click(P.BNIns)
                    Assert.Equal(2, P.DGVM.Rows.Count)
                    Pick(P.DGVM, 1)
                    Click(P.BNup)
                    SaveOpen()
                    Dim Z As Integer = E0P(N)
                    Assert.Equal(N + 1, E0num)
                    Assert.Equal("Roof", E0Namebuf(Z))
                    Assert.Equal({C2, C1}, {E0M(Z, 0), E0M(Z, 1)})
                    ' One member removed, then the zone deleted.
                    OpenPage(13)
                    Pick(P.DGV, N, 1)
                    Pick(P.DGVM, 0)
                    Click(P.BNMove)
                    Assert.Equal(1, E0Mn(Z))
                    Assert.Equal(C1, E0M(Z, 0))
                    Click(P.BNdel)
                    Assert.Equal(N, E0num)
                    Assert.DoesNotContain("Roof", Rows(E0num, Function(r) E0Namebuf(E0P(r))))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ZonesStopAtSixteenWithDistinctNames()
        Run(Sub()
                Try
                    OpenPage(13)
                    Dim P = Forms.AFE0区域
                    Do While E0num < 16
                        Click(P.BNAdd)
                    Loop
                    Assert.False(P.BNAdd.Enabled)
                    Assert.Equal(16, Rows(16, Function(r) E0Namebuf(E0P(r))).Distinct().Count())
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ScanListMembersAndSettings()
        Run(Sub()
                Try
                    OpenPage(16)
                    Dim P = Forms.AFE1扫描, N As Integer = E1num
                    Click(P.BNAdd)
                    Assert.Equal(N + 1, E1num)
                    ' A new list holds the current channel in its fixed first row.
                    Assert.Equal(1, P.DGVM.Rows.Count)
                    Dim C1 As Integer = E1UP(0), C2 As Integer = E1UP(1)
                    P.DGVU.Rows(1).Selected = True
                    Click(P.BNIns)
                    Assert.Equal(3, P.DGVM.Rows.Count)
                    ' Row 1 moved down to the last row, where Down is off.
                    Pick(P.DGVM, 1)
                    Assert.False(P.BNUP.Enabled)
                    Click(P.BNDown)
                    Assert.Equal(2, P.DGVM.CurrentRow.Index)
                    Assert.False(P.BNDown.Enabled)
                    Click(P.BNPriority1)
                    P.CBHangTime.SelectedIndex = 4
                    P.CBSweepTimers.SelectedIndex = 0
                    P.CKTalkBack.Checked = Not P.CKTalkBack.Checked
                    Dim TB As Boolean = P.CKTalkBack.Checked
                    P.CB回复信道.SelectedIndex = 1
                    SaveOpen()
                    Dim Z As Integer = E1P(N)
                    Assert.Equal({0, C2, C1}, {E1M(Z, 0), E1M(Z, 1), E1M(Z, 2)})
                    Assert.Equal(C1, DDint(Scan, Z, 36))
                    Assert.Equal(65535, DDint(Scan, Z, 38))
                    Assert.Equal({5, 2, 1}, {CInt(Scan(Z, 42)), CInt(Scan(Z, 40)), CInt(Scan(Z, 33))})
                    Assert.Equal(TB, (Scan(Z, 44) And 2) <> 0)
                    Assert.Equal(KP指定信道(0), DDint(Scan, Z, 34))
                    ' A chosen member is removed.
                    OpenPage(16)
                    Pick(P.DGV, N, 1)
                    Pick(P.DGVM, 1)
                    Click(P.BNMove)
                    Assert.Equal({0, C1}, {E1M(Z, 0), E1M(Z, 1)})
                    Assert.Equal(2, E1Mn(Z))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ScanListDeleteRenumbersChannels()
        Run(Sub()
                Try
                    OpenPage(16)
                    Dim P = Forms.AFE1扫描
                    Click(P.BNAdd)
                    Click(P.BNAdd)
                    Dim N As Integer = E1num, D1 As Integer = CHDI(0)
                    ' A digital channel on the last list follows it down; then it loses list 1.
                    CH(D1, 58) = N
                    Pick(P.DGV, 0, 1)
                    Click(P.BNdel)
                    Assert.Equal(N - 1, E1num)
                    Assert.Equal(N - 1, CInt(CH(D1, 58)))
                    CH(D1, 58) = 1
                    Pick(P.DGV, 0, 1)
                    Click(P.BNdel)
                    Assert.Equal(0, CInt(CH(D1, 58)))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ContactsAddNameIDTypeKept()
        Run(Sub()
                Try
                    OpenPage(23)
                    Dim P = Forms.AFE4联系人, N As Integer = E4num
                    Click(P.BNAdd)
                    Assert.Equal(N + 1, E4num)
                    Dim S As Integer = E4P(N)
                    Assert.Equal(1, E4TY(S))
                    Assert.DoesNotContain(E4ID(S), Rows(N, Function(r) If(E4TY(E4P(r)) = 1, E4ID(E4P(r)), 0)))
                    P.UPADDn.Value = 2
                    Click(P.BNaddn)
                    Assert.Equal(N + 3, E4num)
                    Edit(P.DGV, 1, N + 1, "Dispatch")
                    Edit(P.DGV, 2, N + 1, "4242")
                    ' The ID of another group contact is refused.
                    Edit(P.DGV, 2, N + 2, "4242")
                    Assert.NotEqual(4242, E4ID(E4P(N + 2)))
                    ' Call type of the first new contact: private call, through the type list.
                    Pick(P.DGV, N, 3)
                    Raise(P.DGV, "OnCellClick", New DataGridViewCellEventArgs(3, N))
                    Assert.True(P.LTY3.Visible)
                    P.LTY3.SelectedIndex = 0
                    Raise(P.LTY3, "OnClick", EventArgs.Empty)
                    Assert.Equal(0, E4TY(E4P(N)))
                    Dim IDs = Rows(E4num, Function(r) E4ID(E4P(r)))
                    Dim TYs = Rows(E4num, Function(r) E4TY(E4P(r)))
                    ' The radio read path (blocks back to lists, here into cleared IDs) keeps them.
                    Assert.True(DataToWrite())
                    Array.Clear(E4ID, 0, E4ID.Length)
                    Assert.True(WW转列表数组())
                    Assert.Equal(IDs, Rows(E4num, Function(r) E4ID(E4P(r))))
                    SaveOpen()
                    Assert.Equal(N + 3, E4num)
                    Assert.Equal("Dispatch", E4Namebuf(E4P(N + 1)))
                    Assert.Equal(4242, E4ID(E4P(N + 1)))
                    Assert.Equal(IDs, Rows(E4num, Function(r) E4ID(E4P(r))))
                    Assert.Equal(TYs, Rows(E4num, Function(r) E4TY(E4P(r))))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ContactDeleteLeavesGroupsAndChannels()
        Run(Sub()
                Try
                    OpenPage(23)
                    Dim P = Forms.AFE4联系人
                    Click(P.BNAdd)
                    Click(P.BNAdd)
                    Dim N As Integer = E4num, D1 As Integer = CHDI(0)
                    ' A group of the last two contacts; a channel calls the last one.
                    OpenPage(24)
                    Click(Forms.AFE5接收组.BNAdd)
                    Dim G As Integer = E5P(E5num - 1)
                    E5M(G, 0) = N - 1 : E5M(G, 1) = N : E5Mn(G) = 2
                    IntToDD(CH, D1, 48, N)
                    ' The contact deleted is a private call, so the group call moves to another row.
                    E4TY(E4P(N - 2)) = 0
                    OpenPage(23)
                    Pick(P.DGV, N - 2, 1)
                    Click(P.BNdel)
                    Assert.Equal(N - 1, E4num)
                    Assert.Equal(1, E5Mn(G))
                    Assert.Equal(N - 1, E5M(G, 0))
                    Assert.Equal(N - 1, DDint(CH, D1, 48))
                    ' The channel still calls a group, so an alarm can jump to it.
                    OpenPage(466)
                    Assert.Contains(CHname(D1), Forms.AF5.CB报警跳转信道.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub RxGroupsMembersDelete()
        Run(Sub()
                Try
                    OpenPage(23)
                    Click(Forms.AFE4联系人.BNAdd)
                    Click(Forms.AFE4联系人.BNAdd)
                    OpenPage(24)
                    Dim P = Forms.AFE5接收组, N As Integer = E5num
                    Click(P.BNAdd)
                    Click(P.BNAdd)
                    Assert.Equal(N + 2, E5num)
                    ' Two contacts into each new group; the second group's moved up.
                    For Each R In {N, N + 1}
                        Pick(P.DGV, R, 1)
                        P.DGVU.Rows(1).Selected = True
                        Click(P.BNIns)
                        Assert.Equal(2, P.DGVM.Rows.Count)
                    Next
                    Dim Z2 As Integer = E5P(N + 1)
                    Dim M0 As Integer = E5M(Z2, 0), M1 As Integer = E5M(Z2, 1), Name2 As String = E5Namebuf(Z2)
                    Pick(P.DGVM, 1)
                    Click(P.BNup)
                    ' A channel on the second new group follows it down when the first is deleted.
                    Dim D1 As Integer = CHDI(0)
                    IntToDD(CH, D1, 50, N + 2)
                    Pick(P.DGV, N, 1)
                    Click(P.BNDel)
                    Assert.Equal(N + 1, E5num)
                    Assert.Equal(N + 1, DDint(CH, D1, 50))
                    ' Clearing lists with no members keeps every list that has some.
                    P.CK无成员删除列表.Checked = True
                    Assert.Equal(N + 1, E5num)
                    SaveOpen()
                    Dim Z As Integer = E5P(N)
                    Assert.Equal(Name2, E5Namebuf(Z))
                    Assert.Equal({M1, M0}, {E5M(Z, 0), E5M(Z, 1)})
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub EmptyZoneAndRxGroupLeaveNoGapOnOpen()
        Run(Sub()
                Try
                    ' Three zones and three RX groups, the middle ones without members; a channel
                    ' on the last group.
                    OpenPage(13)
                    Dim Z = Forms.AFE0区域, N0 As Integer = E0num
                    For Each M In {True, False, True}
                        Click(Z.BNAdd)
                        If M Then Click(Z.BNIns)
                    Next
                    Dim Last0 As String = E0Namebuf(E0P(N0 + 2))
                    OpenPage(24)
                    Dim G = Forms.AFE5接收组, N5 As Integer = E5num, D1 As Integer = CHDI(0)
                    For Each M In {True, False, True}
                        Click(G.BNAdd)
                        If M Then Click(G.BNIns)
                    Next
                    Dim Last5 As String = E5Namebuf(E5P(N5 + 2))
                    IntToDD(CH, D1, 50, N5 + 3)
                    SaveOpen()
                    Assert.Equal(N0 + 2, E0num)
                    Assert.Equal(Last0, E0Namebuf(E0P(N0 + 1)))
                    Assert.Equal(N5 + 2, E5num)
                    Assert.Equal(Last5, E5Namebuf(E5P(N5 + 1)))
                    Assert.Equal(N5 + 2, DDint(CH, D1, 50))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub KeysAddEditDelete()
        Run(Sub()
                Try
                    OpenPage(22)
                    Dim P = Forms.AFE7加密
                    ' Key fill chosen first stays chosen through the adds and deletes after it.
                    P.LTcode.SelectedIndex = 1
                    Click(P.BNAdd)
                    Click(P.BNAdd)
                    ' The first key goes, so the rows no longer sit in slots 1, 2, ...
                    Pick(P.DGV, 0, 1)
                    Click(P.BNDel)
                    Dim N As Integer = E7num - 2
                    Edit(P.DGV, 1, N, "Ops")
                    Edit(P.DGV, 3, N, "AES128")
                    Edit(P.DGV, 4, N, "0123456789")
                    ' A key of other than hex digits, or longer than its 64, is refused.
                    Edit(P.DGV, 4, N, "XYZ123")
                    Edit(P.DGV, 4, N, New String("1"c, 65))
                    Edit(P.DGV, 1, N + 1, "Spare")
                    SaveOpen()
                    Assert.Equal(N + 2, E7num)
                    Dim S As Integer = E7P(N)
                    Assert.Equal("Ops", E7Namebuf(S))
                    Assert.Equal(2, CInt(E7KTY(S)))
                    Assert.Equal("0123456789", E7密钥List(S))
                    Assert.Equal(1, CInt(WW02(141)))
                    ' Key fill follows the file opened, whatever it was before.
                    E7coden = 0
                    Assert.True(OpenToolStripButtonClick0(PH, False))
                    SaveOpen()
                    Assert.Equal(1, CInt(WW02(141)))
                    ' A channel on the last key stays on it when the one before goes.
                    Dim D1 As Integer = CHDI(0)
                    CH(D1, 61) = N + 2
                    OpenPage(22)
                    Pick(P.DGV, N, 1)
                    Click(P.BNDel)
                    Assert.Equal(N + 1, E7num)
                    Assert.Equal("Spare", E7Namebuf(E7P(N)))
                    Assert.Equal(N + 1, CInt(CH(D1, 61)))
                Finally
                    E7coden = 0
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AlarmSystemEditAddDelete()
        Run(Sub()
                Try
                    OpenPage(466)
                    Dim P = Forms.AF5
                    ' Down to one alarm system.
                    Do While EMnum > 1
                        Pick(P.DGV, 0, 1)
                        Click(P.BNDel)
                    Loop
                    If EMnum = 0 Then Click(P.BNAdd)
                    Pick(P.DGV, 0, 1)
                    P.TextBox1.Text = "Lone"
                    Raise(P.TextBox1, "OnLeave", EventArgs.Empty)
                    P.CB报警类型.SelectedIndex = 2
                    P.CB报警模式.SelectedIndex = 2
                    P.UP礼貌发射次数.Value = 7
                    P.UP接收持续时间.Value = 60
                    Dim J As Integer = 0
                    If P.CB报警跳转信道.Items.Count > 1 Then
                        P.CB报警跳转信道.SelectedIndex = 1
                        J = Check跳转信道(P.CB报警跳转信道.Items(1))
                    End If
                    ' A zone more: the alarm page's buttons follow the alarms, not the zones.
                    OpenPage(13)
                    Click(Forms.AFE0区域.BNAdd)
                    Click(Forms.AFE0区域.BNIns)
                    SaveOpen()
                    Assert.Equal(2, E0num)
                    Dim T As Integer = EMP(0)
                    Assert.Equal("Lone", EMNamebuf(T))
                    Assert.Equal({&H22, 7, 60, J}, {CInt(DataEM(T, 34)), CInt(DataEM(T, 36)), CInt(DataEM(T, 39)), DDint(DataEM, T, 32)})
                    Assert.False(P.BNDel.Enabled)
                    ' A second system; a channel on it loses it when it is deleted.
                    OpenPage(466)
                    Click(P.BNAdd)
                    Assert.Equal(2, EMnum)
                    Assert.NotEqual("Lone", EMNamebuf(EMP(1)))
                    CH(CHDI(0), 56) = 2
                    Pick(P.DGV, 1, 1)
                    Click(P.BNDel)
                    Assert.Equal(1, EMnum)
                    Assert.Equal(0, CInt(CH(CHDI(0), 56)))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub MessagesEditLimitDelete()
        Run(Sub()
                Try
                    OpenPage(190)
                    Dim P = Forms.AFML, N As Integer = EMLnum
                    Click(P.BNAdd)
                    ' A text longer than its record's 256 characters is cut to them.
                    Edit(P.DGV, 1, N, New String("m"c, 300))
                    Assert.Equal(256, Len(EMLNamebuf(EMLP(N))))
                    Edit(P.DGV, 1, N, "On my way")
                    SaveOpen()
                    Assert.Equal(N + 1, EMLnum)
                    Assert.Equal("On my way", EMLNamebuf(EMLP(N)))
                    OpenPage(190)
                    Do While EMLnum < 32
                        Click(P.BNAdd)
                    Loop
                    Assert.False(P.BNAdd.Enabled)
                    Pick(P.DGV, N, 1)
                    Click(P.BNdel)
                    Assert.Equal(31, EMLnum)
                    Assert.True(P.BNAdd.Enabled)
                    Assert.DoesNotContain("On my way", Rows(EMLnum, Function(r) EMLNamebuf(EMLP(r))))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub NewNamesFreeEvenWhenAllNumbersTaken()
        Dim Names(16) As String, XP(16) As Integer
        For I = 0 To 15
            Names(I + 1) = "Zone" & (I + 1) : XP(I) = I + 1
        Next
        Assert.Equal("Zone17", NewName_Checkp(16, Names, 16, "Zone", XP))
        Assert.Equal("Zone17", NewName_Check(16, Names, 16, "Zone"))
        Names(5) = "Zone99"
        Assert.Equal("Zone5", NewName_Checkp(16, Names, 16, "Zone", XP))
        Dim CHn(256) As String, Used(256) As Integer
        For I = 1 To 256
            CHn(I) = "CH" & I : Used(I) = 1
        Next
        Assert.Equal("CH257", NewName_CheckCH(256, CHn, "CH", Used))
    End Sub
End Class
