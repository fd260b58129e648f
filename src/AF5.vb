''' <summary>
''' Edits the list of digital emergency alarm systems: it adds, deletes and renames rows and stores
''' each row's type, mode, jump channel, counts and durations. The selected row EMDGV maps through
''' EMP to a slot, and T returns that slot, so every handler writes the slot of the selected row.
''' ListShow resets the editors, selects a row and refills them. Deleting a system renumbers the
''' channels that point at systems after it.
''' </summary>
Public Class AF5
    ' Digital emergency systems: EMP(row) = slot (-1 = none), EMNamebuf and DataEM(slot, 32..47)
    ' by slot. Channels hold the 1-based row in CH byte 56 (digital) and 52 (analog).
    ' DataToWrite packs them into WW05.

    Private Sub AF5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TTBalias.Text = EMtitle
    End Sub

    Private Sub TTBalias_Leave(sender As Object, e As EventArgs) Handles TTBalias.Leave
        If Forminit Then Exit Sub
        ZZ.TTBaliasLeave(TTBalias, EMtitle, AFsetting.TTA报警)
    End Sub

    ''' <summary>
    ''' Handlers read and write DataEM through this slot, so EMDGV must name a row that holds one.
    ''' </summary>
    Private ReadOnly Property T As Integer
        Get
            Return EMP(EMDGV)
        End Get
    End Property

    Private Sub ListShow(Row As Integer)
        ' Order matters: the editors are reset before EMDGV is set and the row is selected, then
        ' AFEMsetup fills them for that row and AFEMbnset runs last.
        AFEMsetup_init()
        EMDGV = Row
        AFE0区域.RowSelect(DGV, Row)
        AFEMsetup(Row)
        AFEMbnset()
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If Forminit Then Exit Sub
        If DGV.CurrentCell Is Nothing Then Exit Sub
        EMDGV = DGV.CurrentCell.RowIndex
        AFEMsetup(EMDGV)
    End Sub

    Private Sub BNAdd_Click(sender As Object, e As EventArgs) Handles BNAdd.Click
        ' At most 16 systems, the same 16 passed to NewName_Checkp and FindAddr.
        If Forminit Or EMnum >= 16 Then Exit Sub
        Dim NS As String = NewName_Checkp(16, EMNamebuf, EMnum, "Alarm", EMP)
        Dim S As Integer = FindAddr(EMP, EMz, 16, EMnum)
        EMNamebuf(S) = NS
        ' Type and mode 0, current channel; AFEMsetup brings the counts and times into range.
        For K = 32 To 47
            DataEM(S, K) = 0
        Next
        EMnum += 1
        ' The new system is the last row, index EMnum - 1 once the count has risen.
        ListShow(EMnum - 1)
    End Sub

    Private Sub BNDel_Click(sender As Object, e As EventArgs) Handles BNDel.Click
        ' At least one system always stays.
        If Forminit Or EMnum <= 1 Then Exit Sub
        Dim R As Integer = EMDGV
        Dim S As Integer = EMP(R)
        EMz(S) = -1
        EMNamebuf(S) = ""
        地址删除上移1(EMP, R, EMnum)
        EMnum -= 1
        ' After the rows move up, the old last entry is cleared to -1.
        EMP(EMnum) = -1
        ' Channels on the deleted system lose it, the later systems move down one number.
        CHDvalueset(56, 1, R + 1, 0, 0, "")
        CHAvalueset(52, 1, R + 1, 0, 0, "")
        EM紧急报警_ListINIT(True)
        ' Deleting the last row selects the new last row; for example, with 3 systems and row 2
        ' deleted, R becomes 1.
        If R > EMnum - 1 Then R = EMnum - 1
        ListShow(R)
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        If Forminit Or EMnum = 0 Then Exit Sub
        Dim NS As String = Trim(TextBox1.Text)
        ' The name is stored only when NameFree accepts it. Either way, the box and the grid cell
        ' are refilled from EMNamebuf under Forminit, so a refused name shows the stored one.
        If AFE0区域.NameFree(EMNamebuf, EMP, EMnum, EMDGV, NS) Then EMNamebuf(T) = NS
        Forminit = True
        TextBox1.Text = EMNamebuf(T)
        DGV(1, EMDGV).Value = EMNamebuf(T)
        Forminit = False
    End Sub

    Private Sub CB报警类型_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB报警类型.SelectedIndexChanged
        If Forminit Or CB报警类型.SelectedIndex < 0 Or EMnum = 0 Then Exit Sub
        ' Type takes bits 0-2 of byte 34 and mode takes bits 4-5, so each handler keeps the
        ' other's bits; for example, &H21 with type 3 gives &H23.
        DataEM(T, 34) = (DataEM(T, 34) And &HF8) Or CB报警类型.SelectedIndex
        EMOBJTypeEnable(CB报警类型.SelectedIndex > 1)
    End Sub

    Private Sub CB报警模式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB报警模式.SelectedIndexChanged
        If Forminit Or CB报警模式.SelectedIndex < 0 Or EMnum = 0 Then Exit Sub
        ' Mode index 2 puts &H20 into bits 4-5.
        DataEM(T, 34) = (DataEM(T, 34) And &HCF) Or (CB报警模式.SelectedIndex * 16)
        EMOBJTimeEnable(CB报警模式.SelectedIndex > 1)
    End Sub

    Private Sub CB报警跳转信道_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB报警跳转信道.SelectedIndexChanged
        If Forminit Or CB报警跳转信道.SelectedIndex < 0 Or EMnum = 0 Then Exit Sub
        ' The value Check跳转信道 makes from the picked text is written from byte 32 onward.
        IntToDD(DataEM, T, 32, Check跳转信道(CB报警跳转信道.SelectedItem & ""))
    End Sub

    Private Sub UP礼貌发射次数_ValueChanged(sender As Object, e As EventArgs) Handles UP礼貌发射次数.ValueChanged
        If Forminit Or EMnum = 0 Then Exit Sub
        ' The courteous count is byte 36 and the discourteous count is byte 35, not the other way
        ' round.
        DataEM(T, 36) = UP礼貌发射次数.Value
    End Sub

    Private Sub UP不礼貌发射次数_ValueChanged(sender As Object, e As EventArgs) Handles UP不礼貌发射次数.ValueChanged
        If Forminit Or EMnum = 0 Then Exit Sub
        DataEM(T, 35) = UP不礼貌发射次数.Value
    End Sub

    Private Sub UP热麦克持续时间_ValueChanged(sender As Object, e As EventArgs) Handles UP热麦克持续时间.ValueChanged
        If Forminit Or EMnum = 0 Then Exit Sub
        DataEM(T, 38) = UP热麦克持续时间.Value
    End Sub

    Private Sub UP接收持续时间_ValueChanged(sender As Object, e As EventArgs) Handles UP接收持续时间.ValueChanged
        If Forminit Or EMnum = 0 Then Exit Sub
        DataEM(T, 39) = UP接收持续时间.Value
    End Sub
End Class
