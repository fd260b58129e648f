Public Class AF
    ''' <summary>
    ''' Start sequence: settings, texts, frame templates, model menu, band, ports, captions, then the
    ''' model's built-in default data into every page.
    ''' </summary>
    Private Sub AF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim MD(50, 20) As String
        SettingINI()
        ProgVer = ProgVerDF
        Lang_init()
        FormLoad()
        ModelListLoad(MD)
        For Each S As String In MList
            ModelMenuitem.DropDownItems.Add(S, Nothing, AddressOf OPENMenuitem_click)
        Next
        CommaCheck()
        TMBand_set()
        TMBandCheckState(BandIndex)
        Get_PortName(ComLS, AFcom.LTcom)
        Lang全部刷新()
        KeyNoneCheck()
        OpenToolStripButtonClick0("", False)
        If Dir(Application.StartupPath & "\Setting.ini") = "" Then SettingINI_save()
    End Sub

    ''' <summary>
    ''' The page shown under caption number n (the numbers TCremove uses), in the current language:
    ''' a closed page was disposed and is made again. The read/write pages label themselves on Load.
    ''' </summary>
    Private Function TCform(ByVal n As Integer) As Form
        Select Case n
            Case 5 : AF_Lang() : Return AFsetting
            Case 11 : AF1_Lang() : Return AF1
            Case 12 : AF2_Lang() : Return AF2A
            Case 28 : Lang_AF3按键() : Return AF3
            Case 32 : AF4_Lang() : Return AF4
            Case 13 : AFE0_Lang() : Return AFE0区域
            Case 16 : AFE1_Lang() : Return AFE1扫描
            Case 17 : AF数字信道_Lang() : Return AF6数字信道1
            Case 18 : AFCHA_Lang() : Return AFCA
            Case 19 : AFCHMD_Lang() : Return AF6混合数字
            Case 20 : Return AF6混合模拟
            Case 45 : Lang_AFADMR基本设置() : Return AFA
            Case 23 : AFE4_Lang() : Return AFE4联系人
            Case 24 : AFE5_Lang() : Return AFE5接收组
            Case 22 : AFE7_Lang() : Return AFE7加密
            Case 190 : AFML_Lang() : Return AFML
            Case 466 : Lang_AF5数字告警() : Return AF5
            Case 141 : Return AF读频
            Case 142 : Return AF写频
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Shows the page of caption number n in a tab of TC; an open page is selected again.
    ''' </summary>
    Public Sub TCopen(ByVal n As Integer)
        Dim i As Integer = TCcheck(LangStr(n))
        If i < 0 Then
            Dim F As Form = TCform(n)
            If F Is Nothing Then Exit Sub
            Dim TP As New TabPage(LangStr(n))
            F.TopLevel = False
            F.Dock = DockStyle.Fill
            F.Parent = TP
            TC.TabPages.Add(TP)
            TCTabPages语言index.Add(n)
            F.Show()
            i = TC.TabPages.Count - 1
        End If
        If TC.SelectedIndex = i Then Read后界面更新() Else TC.SelectedIndex = i
    End Sub

    Private Sub TC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TC.SelectedIndexChanged
        If Forminit Then Exit Sub
        DGV2控件visible(False)
        Read后界面更新()
    End Sub

    Private Sub TreeView1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim n As Integer
        Select Case e.Node.Name
            Case "Node1" : n = 11
            Case "Node2", "Node5" : n = 12
            Case "Node3" : n = 32
            Case "Node4" : n = 28
            Case "Node6" : n = 13
            Case "Node7" : n = 16
            Case "Node8" : n = 18
            Case "Node9" : n = 17
            Case "Node11" : n = 45
            Case "Node12" : n = 23
            Case "Node13" : n = 24
            Case "Node14" : n = 22
            Case "Node15" : n = 190
            Case "Node16" : n = 466
            Case Else : Exit Sub
        End Select
        TCopen(n)
    End Sub

    ''' <summary>
    ''' Closes tab page p and drops its caption number, so the list stays in step with the tabs.
    ''' </summary>
    Public Sub TCclose(ByVal p As Integer)
        If p < 0 Then Exit Sub
        TCremove(p, TCTabPages语言index(p))
        TCTabPages语言index.RemoveAt(p)
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        TCclose(TC.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Close other keeps the selected page; Close all closes every page.
    ''' </summary>
    Private Sub CloseOTHERMenuItem_Click(sender As Object, e As EventArgs) Handles CloseOTHERMenuItem.Click, Close4ToolStripMenuItem.Click
        Dim keep As Integer = If(sender Is CloseOTHERMenuItem, TC.SelectedIndex, -1)
        For p As Integer = TC.TabPages.Count - 1 To 0 Step -1
            If p <> keep Then
                TCremove1(p, TCTabPages语言index(p), True)
                TCTabPages语言index.RemoveAt(p)
            End If
        Next
    End Sub

    Private Sub New_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click, NewToolStrip.Click
        OpenToolStripButtonClick0("", True)
    End Sub

    Private Sub Open_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        OpenFileDialogOPEN("")
        If OFD.ShowDialog() = DialogResult.OK Then OpenToolStripButtonClick0(OFD.FileName, True)
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        SaveFileDialogSave()
    End Sub

    Private Sub R读频_Click(sender As Object, e As EventArgs) Handles R读频.Click, ToolStrip读频.Click
        TCopen(141)
    End Sub

    Private Sub W写频_Click(sender As Object, e As EventArgs) Handles W写频.Click, ToolStrip写频.Click
        TCopen(142)
    End Sub

    Private Sub TSM设置_Click(sender As Object, e As EventArgs) Handles TSM设置.Click
        TCopen(5)
    End Sub

    Private Sub ToolStripCOM_Click(sender As Object, e As EventArgs) Handles ToolStripCOM.Click
        AFcom.ShowDialog()
    End Sub

    Private Sub ClockMenu_Click(sender As Object, e As EventArgs) Handles ClockMenu.Click
        Colok同步()
    End Sub

    Private Sub ISPMenu_Click(sender As Object, e As EventArgs) Handles ISPMenu.Click
        AFISP.Show()
    End Sub

    Private Sub ToolRunMess_Click(sender As Object, e As EventArgs) Handles ToolRunMess.Click
        AFZsave.Show()
    End Sub

    Private Sub MenuItemAbout_Click(sender As Object, e As EventArgs) Handles MenuItemAbout.Click
        AFAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Langss is what Setting.ini keeps.
    ''' </summary>
    Private Sub Lang_Click(sender As Object, e As EventArgs) Handles LChinese.Click, LEnglish.Click, L韩文.Click, Toolchinese.Click, ToolEnglish.Click
        Dim LL As Integer = If(sender Is LChinese Or sender Is Toolchinese, 0, If(sender Is L韩文, 2, 1))
        Langss = Choose(LL + 1, "Chinese", "English", "Korean")
        LLang刷新(LL, True, 1)
    End Sub

    Private Sub TMBand_Click(sender As Object, e As EventArgs) Handles TMBand0.Click, TMBand1.Click, TMBand2.Click
        If Forminit Then Exit Sub
        BandChange(Array.IndexOf(New Object() {TMBand0, TMBand1, TMBand2}, sender))
    End Sub

    ''' <summary>
    ''' Switches to band J: its limits, menu checks and title, and its built-in default data. The
    ''' limits are set before the load, which checks channel frequencies against them. The current
    ''' band does nothing, so AF1's combo set by BandSwitch does not switch again.
    ''' </summary>
    Public Sub BandChange(ByVal J As Integer)
        If J = BandIndex Then Exit Sub
        BandSwitch(J)
        TMBandCheckState(J)
        W1SubTypeN(J, 0)
        FreqBandSelect()
        OpenToolStripButtonClick0("", True)
        AFsetting.AFTitleinit()
        SettingINI_save()
    End Sub
End Class
