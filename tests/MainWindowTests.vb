Imports System.Reflection

''' <summary>
''' Main window jobs through AF's menus, tree and context menu, and the rules they
''' rest on (Setting.ini round trip, band limits). Each test leaves language, band, model, pages and
''' Setting.ini as it found them.
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Setting.ini beside the executable; each test that changes settings reads its text before
    ''' acting and writes that text back through Restore.
    ''' </summary>
    Private Shared ReadOnly Ini As String = Path.Combine(Application.StartupPath, "Setting.ini")

    ''' <summary>
    ''' Clicks a TreeView1 node as a user does (AF's NodeMouseClick handler).
    ''' </summary>
    Private Shared Sub ClickNode(N As TreeNode)
        ' The handler is private, so reflection is needed. If it is renamed, GetMethod returns
        ' Nothing and the Invoke on the next line throws NullReferenceException.
        Dim M As MethodInfo = GetType(AF).GetMethod("TreeView1_NodeMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic)
        ' Passes TreeView1 as sender, as the real event would, with a single left click at point
        ' 0,0.
        M.Invoke(Forms.AF, New Object() {Forms.AF.TreeView1, New TreeNodeMouseClickEventArgs(N, MouseButtons.Left, 1, 0, 0)})
    End Sub

    Private Shared Function Node(Name As String) As TreeNode
        ' Find with searchAllChildren True matches the node's Name key at any depth and takes the
        ' first match. A missing name throws IndexOutOfRangeException.
        Return Forms.AF.TreeView1.Nodes.Find(Name, True)(0)
    End Function

    ''' <summary>
    ''' Closes every page (Close all) and puts Setting.ini and the globals it holds back.
    ''' </summary>
    Private Shared Sub Restore(Text As String)
        ' Pages are closed first. The kept text is then written back before SettingINI runs, so
        ' the globals reload from the saved file and not from the one the test edited.
        Forms.AF.Close4ToolStripMenuItem.PerformClick()
        IO.File.WriteAllText(Ini, Text)
        SettingINI()
    End Sub

    <Fact>
    Public Sub TreeOpensPagesAndContextMenuClosesThem()
        Run(Sub()
                Dim TC As TabControl = Forms.AF.TC
                ' Tab counts are taken relative to pages already open when the test starts.
                Dim N0 As Integer = TC.TabPages.Count
                Try
                ClickNode(Node("Node1"))
                Assert.Equal(N0 + 1, TC.TabPages.Count)
                Assert.Equal(LangStr(11), TC.SelectedTab.Text)
                Assert.Same(TC.SelectedTab, Forms.AF1.Parent)
                ClickNode(Node("Node11"))
                ClickNode(Node("Node1"))
                ' Clicking Node1 a second time reuses and reselects its tab instead of adding one,
                ' so two nodes give N0 + 2 tabs and not N0 + 3.
                Assert.Equal(N0 + 2, TC.TabPages.Count)
                Assert.Equal(LangStr(11), TC.SelectedTab.Text)
                ' Close other keeps the selected page only.
                Forms.AF.CloseOTHERMenuItem.PerformClick()
                Assert.Equal(1, TC.TabPages.Count)
                ' TCTabPages语言index holds one language index per open tab, kept in step with
                ' TC.TabPages. After Close other only Node1's 11 remains.
                Assert.Equal(New Integer() {11}, TCTabPages语言index.ToArray())
                Forms.AF.CloseToolStripMenuItem.PerformClick()
                Assert.Equal(0, TC.TabPages.Count)
                ' A page closed and opened again is filled again (AFA: caption 45).
                ClickNode(Node("Node11"))
                Assert.Equal(LangStr(45), TC.SelectedTab.Text)
                ' The reopened page shows the current ID本机 again, so closing a page does not leave
                ' its old values in place.
                Assert.Equal(CDec(ID本机), Forms.AFA.UP本机ID数字.Value)
                ' A page's own Close button closes its tab the same way.
                ClickNode(Node("Node12"))
                Forms.AFE4联系人.BN关闭.PerformClick()
                Assert.Equal(New Integer() {45}, TCTabPages语言index.ToArray())
                ClickNode(Node("Node6"))
                Forms.AF.Close4ToolStripMenuItem.PerformClick()
                Assert.Equal(0, TC.TabPages.Count)
                Assert.Empty(TCTabPages语言index)
                Finally
                    ' Closing all pages here also runs when an assert fails, so no tab leaks into
                    ' the next test.
                    Forms.AF.Close4ToolStripMenuItem.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LanguageRelabelsAndIsKept()
        Run(Sub()
                Dim Kept As String = IO.File.ReadAllText(Ini)
                Dim L0 As Integer = LangCode
                Try
                    OpenPage(11)
                    Forms.AF.LChinese.PerformClick()
                    Assert.Equal(0, LangCode)
                    Assert.True(Forms.AF.LChinese.Checked)
                    Assert.Equal(LS(0, 1), Forms.AF.FileMenu.Text)
                    Assert.Equal(LS(0, 11), Forms.AF.TreeView1.Nodes(0).Nodes(0).Text)
                    Assert.Equal(LS(0, 11), Forms.AF.TC.SelectedTab.Text)
                    ' The line is written with spaces around the equals sign, and the assert
                    ' matches that exact text.
                    Assert.Contains("Language = Chinese", IO.File.ReadAllLines(Ini))
                    ' The next start reads the choice back.
                    LangCode = 1
                    SettingINI()
                    ' LangCode was set to 1 just before, so getting 0 back shows SettingINI takes
                    ' the language from the file, not from the variable.
                    Assert.Equal(0, LangCode)
                    Forms.AF.ToolEnglish.PerformClick()
                    Assert.Equal(1, LangCode)
                    Assert.Equal(LS(1, 11), Forms.AF.TC.SelectedTab.Text)
                    Assert.Equal(LS(1, 171), Forms.AFCDN.BNok.Text)
                    ' Forms other than the main window (AFCDN, AFCAN) are relabelled as well, with
                    ' texts 171 and 173 of the chosen language.
                    Assert.Equal(LS(1, 173), Forms.AFCAN.BNcancel.Text)
                    Assert.Contains("Language = English", IO.File.ReadAllLines(Ini))
                    Forms.AF.L韩文.PerformClick()
                    Assert.Equal(LS(2, 1), Forms.AF.FileMenu.Text)
                    Assert.Contains("Language = Korean", IO.File.ReadAllLines(Ini))
                    SettingINI()
                    ' Korean is read back as code 2, following Chinese 0 and English 1.
                    Assert.Equal(2, LangCode)
                Finally
                    ' The original language is put back on the forms before Restore rewrites
                    ' Setting.ini with the kept text.
                    LLang刷新(L0, False, 1)
                    Restore(Kept)
                End Try
                Assert.Equal(LS(L0, 1), Forms.AF.FileMenu.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PagesMadeAgainAreInTheLanguage()
        Run(Sub()
                Dim Kept As String = IO.File.ReadAllText(Ini)
                Dim L0 As Integer = LangCode
                ' With no port found the firmware page opens the port dialog; it is closed.
                Dim T As New Timer With {.Interval = 50}
                ' This is a Windows Forms Timer, so Tick runs on the UI thread while the dialog
                ' pumps messages. Polling every 50 ms closes the port dialog so the firmware menu
                ' click can return.
                AddHandler T.Tick, Sub() If Forms.AFcom.Visible Then Forms.AFcom.Close()
                T.Start()
                Try
                    Forms.AF.ToolEnglish.PerformClick()
                    OpenPage(11)
                    Forms.AF.CloseToolStripMenuItem.PerformClick()
                    OpenPage(11)
                    ' The closed page is built again, and its label must come out in English (LS
                    ' row 1), not in the language it was first made in.
                    Assert.Equal(LS(1, 62), Forms.AF1.LB序列号.Text)
                    Forms.AF.ISPMenu.PerformClick()
                    Forms.AFISP.Close()
                    Forms.AF.ISPMenu.PerformClick()
                    ' The same check for AFISP: closed once, then opened again, its caption is
                    ' text 133 in English.
                    Assert.Equal(LS(1, 133), Forms.AFISP.Text)
                Finally
                    ' The timer is stopped before cleanup so it cannot fire while the forms are
                    ' being closed.
                    T.Stop()
                    Forms.AFISP.Close()
                    LLang刷新(L0, False, 1)
                    Restore(Kept)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ModelMenuChoosesModel()
        Run(Sub()
                Dim Kept As String = IO.File.ReadAllText(Ini)
                Dim M0 As String = ModelName
                Dim Items = Forms.AF.ModelMenuitem.DropDownItems.Cast(Of ToolStripItem)()
                ' The menu lists the models of MList, in the same order.
                Assert.Equal(MList, Items.Select(Function(I) I.Text).ToList())
                Try
                    Items.First(Function(I) I.Text = "SH-D580A").PerformClick()
                    Assert.Equal("SH-D580A", ModelName)
                    Assert.Equal("SH-D580A", Forms.AF.TreeView1.Nodes(0).Text)
                    Assert.Equal("SH-D580A", Forms.AF1.TTMcuMode.Text)
                    ' Here the line is written with a space only after the equals sign.
                    Assert.Contains("Model= SH-D580A", IO.File.ReadAllLines(Ini))
                Finally
                    Items.First(Function(I) I.Text = M0).PerformClick()
                    Restore(Kept)
                End Try
                ' The root tree node is checked after Restore to confirm the original model is
                ' back.
                Assert.Equal(M0, Forms.AF.TreeView1.Nodes(0).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ModelFilesOpenUnderTheirModel()
        Run(Sub()
                Dim Kept As String = IO.File.ReadAllText(Ini)
                ' The process id in the name keeps concurrent test runs from sharing one temp
                ' file.
                Dim F As String = Path.Combine(Path.GetTempPath(), "valredex-model-" & Process.GetCurrentProcess().Id & ".dat")
                Dim Items = Forms.AF.ModelMenuitem.DropDownItems.Cast(Of ToolStripItem)()
                Messages.Clear()
                Try
                    Items.First(Function(I) I.Text = "SH-D580A").PerformClick()
                    Forms.AF.NewToolStrip.PerformClick()
                    CHname(CHDI(0)) = "SAVED"
                    Assert.True(SaveTo(F))
                    Forms.AF.NewToolStrip.PerformClick()
                    ' New has just erased the edit, so reading "SAVED" back proves the value came
                    ' from the file.
                    Assert.True(OpenToolStripButtonClick0(F, True))
                    Assert.Equal("", String.Join("|", Messages))
                    Assert.Equal("SAVED", CHname(CHDI(0)))
                    ' Under the other model the file is refused.
                    Items.First(Function(I) I.Text = "DM-1905L").PerformClick()
                    OpenToolStripButtonClick0(F, True)
                    ' Joining with "|" and comparing to one text means exactly one message came
                    ' up, LangStr(549) ending in a carriage return.
                    Assert.Equal(LangStr(549) & vbCr, String.Join("|", Messages))
                Finally
                    Items.First(Function(I) I.Text = "DM-1905L").PerformClick()
                    ' Opening "" reloads the built-in defaults under the model selected on the
                    ' line above.
                    OpenToolStripButtonClick0("", False)
                    Messages.Clear()
                    IO.File.Delete(F)
                    Restore(Kept)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub BandMenuSwitchesLimitsAndDefaults()
        Run(Sub()
                Dim Kept As String = IO.File.ReadAllText(Ini)
                Dim B0 As Integer = BandIndex
                Dim M() As ToolStripMenuItem = {Forms.AF.TMBand0, Forms.AF.TMBand1, Forms.AF.TMBand2}
                Messages.Clear()
                Try
                    ' Bands other than B0 are kept, plus the fourth element whatever it is, so the
                    ' loop visits each other band and ends on the original. For example, B0 = 1
                    ' gives 0, 2, 1.
                    For Each J As Integer In {0, 1, 2, B0}.Where(Function(K, I) K <> B0 OrElse I = 3)
                        M(J).PerformClick()
                        Assert.Equal("", String.Join("|", Messages))
                        Assert.Equal(J, BandIndex)
                        ' Exactly one band item is checked, and it is the one at index J.
                        Assert.Equal(J, Array.FindIndex(M, Function(I) I.CheckState = CheckState.Checked))
                        Assert.Equal(1, M.Count(Function(I) I.Checked))
                        Assert.Equal(Bandss(J), Forms.AF.ToolBandFreq.Text)
                        Assert.Contains(Bandss(J), Forms.AF.Text)
                        Assert.Equal(J, Forms.AF1.CB频率范围.SelectedIndex)
                        Assert.Equal(CDec(BandStart(J)), Forms.AF6数字信道1.UP接收频率.Minimum)
                        Assert.Equal(CDec(BandStop(J)), Forms.AFCA.UP接收频率.Maximum)
                        Assert.Equal(Bandss(J), Forms.AF1.LLB频率范围.Text)
                        ' The band's defaults: byte 52 holds the band, channels lie in the band.
                        Assert.Equal(J, CInt(WW01(52)))
                        ' After the switch, the default data lies in the new band: the first
                        ' digital channel's frequency falls between that band's start and stop.
                        Assert.InRange(CHFreqMHz(CHDI(0), 0), BandStart(J), BandStop(J))
                        ' an out-of-band frequency is repaired to this band's default
                        Dim Z As Integer = CHDI(0)
                        FreqToCH(CH, Z, 36, 0)
                        ' The returned value is discarded. The assert reads bytes 36 to 39 of CH,
                        ' so it is the repair CHFreqMHz writes into CH that is checked.
                        CHFreqMHz(Z, 36)
                        Assert.Equal(DFFreq(J), D4double({CH(Z, 36), CH(Z, 37), CH(Z, 38), CH(Z, 39)}, 0))
                        ' The band is written with no spaces around the equals sign.
                        Assert.Contains("BandIndex=" & J, IO.File.ReadAllLines(Ini))
                    Next
                Finally
                    ' BandChange puts the band back before Restore rewrites the ini, so the form
                    ' limits follow B0 again.
                    Forms.AF.BandChange(B0)
                    Restore(Kept)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub NewRestoresDefaultsAfterAnEdit()
        Run(Sub()
                Dim Name0 As String = CHname(CHDI(0))
                ' WW02 is cloned before any edit so the whole array can be compared after New.
                Dim W0() As Byte = CType(WW02.Clone(), Byte())
                CHname(CHDI(0)) = "EDITED"
                ' Flipping bit 0 of byte 30 makes sure WW02 differs from the defaults before New
                ' runs.
                WW02(30) = CByte(WW02(30) Xor 1)
                Messages.Clear()
                Forms.AF.NewToolStrip.PerformClick()
                Assert.Equal(Name0, CHname(CHDI(0)))
                Assert.Equal(W0, WW02)
                CHname(CHDI(0)) = "EDITED"
                Forms.AF.ToolStripTextBox1.PerformClick()
                Assert.Equal("", String.Join("|", Messages))
                ' After the name is edited again, this item leaves the grid's first row showing
                ' the default name and raises no message. The test has no Finally because New has
                ' already left the defaults in place.
                Assert.Equal(Name0, Forms.AF6数字信道1.DGV1.Rows(0).Cells(1).Value.ToString())
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingPageMirrorsAndKeepsTitles()
        Run(Sub()
                Dim Kept As String = IO.File.ReadAllText(Ini)
                Dim T0 As String = E0Title
                Try
                    Forms.AF.TSM设置.PerformClick()
                    Assert.Equal(LangStr(5), Forms.AF.TC.SelectedTab.Text)
                    Dim S = Forms.AFsetting
                    Assert.Equal(T0, S.TTA区域.Text)
                    S.TTA区域.Text = "Zone X"
                    ' Editing the settings box updates E0Title at once, along with the zone page's
                    ' title box and the Alias_Zone line in the ini.
                    Assert.Equal("Zone X", E0Title)
                    Assert.Equal("Zone X", Forms.AFE0区域.TTBalias.Text)
                    Assert.Contains("Alias_Zone=Zone X", IO.File.ReadAllLines(Ini))
                    ' Back from the list page's title box.
                    Forms.AFE0区域.TTBalias.Text = "Zone Y"
                    ' Calls the leave handler directly with the edited box, the title global and
                    ' the settings box to mirror into.
                    ZZ.TTBaliasLeave(Forms.AFE0区域.TTBalias, E0Title, S.TTA区域)
                    Assert.Equal("Zone Y", S.TTA区域.Text)
                    Assert.Contains("Alias_Zone=Zone Y", IO.File.ReadAllLines(Ini))
                    ' Title with version/date and band.
                    S.CK标题增加版日期.Checked = True
                    S.CK标题增加频段.Checked = True
                    ' The title joins the model, a space, the version and date with nothing
                    ' between them, a space, then the band name.
                    Assert.Equal(ModelName & " " & ProgVerDF & ProgDateDF & " " & Bandss(BandIndex), Forms.AF.Text)
                    S.CK标题增加版日期.Checked = False
                    ' End prompts mirrored to the read/write pages; serial lock.
                    S.CK结束提示R.Checked = False
                    Assert.False(Forms.AF读频.CK结束提示.Checked)
                    S.CK结束提示R.Checked = True
                    Dim L0 As Boolean = S.CK序号不可写入.Checked
                    ' The serial-lock box drives BLSNwrite. It is flipped and then set back to L0.
                    S.CK序号不可写入.Checked = Not L0
                    Assert.Equal(Not L0, BLSNwrite)
                    S.CK序号不可写入.Checked = L0
                Finally
                    Forms.AFsetting.TTA区域.Text = T0
                    Restore(Kept)
                End Try
                Assert.Equal(T0, E0Title)
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndDate()
        Run(Sub()
                Dim Shown As String = Nothing
                Dim T As New Timer With {.Interval = 50}
                AddHandler T.Tick, Sub()
                                       ' The About form is polled until it shows. Its version
                                       ' label is read, the timer stopped and the form closed,
                                       ' which lets PerformClick return.
                                       If Not Forms.AFAbout.Visible Then Return
                                       T.Stop()
                                       Shown = Forms.AFAbout.LB版本.Text
                                       Forms.AFAbout.Close()
                                   End Sub
                T.Start()
                Try
                    Forms.AF.MenuItemAbout.PerformClick()
                Finally
                    T.Stop()
                End Try
                ' Shown stays Nothing if the form never appeared, so this assert also fails then.
                ' Version and date are separated by two spaces.
                Assert.Equal(ProgVerDF & "  " & ProgDateDF, Shown)
                Assert.Equal(LangStr(6), Forms.AFAbout.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingIniRoundTrip()
        Run(Sub()
                Dim Kept As String = IO.File.ReadAllText(Ini)
                Dim T0 As String = CHATitle
                Dim B0 As Integer = BandIndex
                Try
                    Langss = "Chinese"
                    BandIndex = 2
                    CHATitle = "Analog X"
                    SettingINI_save()
                    ' Every saved global is scrambled before the read, so each assert below can
                    ' only pass through the file.
                    Langss = "English" : LangCode = 1 : BandIndex = 1 : CHATitle = "?"
                    SettingINI()
                    Assert.Equal(0, LangCode)
                    Assert.Equal("Chinese", Langss)
                    Assert.Equal(2, BandIndex)
                    Assert.Equal("Analog X", CHATitle)
                    ' Band 2 read back gives a start frequency of 450.
                    Assert.Equal(450D, F起始频率)
                Finally
                    CHATitle = T0
                    Restore(Kept)
                End Try
                Assert.Equal(B0, BandIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub BandLimitsPerBand()
        Run(Sub()
                Dim W0() As Byte = CType(WW01.Clone(), Byte())
                Dim B0 As Integer = BandIndex
                Try
                    For J As Integer = 0 To 2
                        ' For band J this sets F起始频率 and F终止频率 and writes the integer start
                        ' frequency little-endian into WW01 bytes 48 and 49. For example, 450
                        ' gives 194 in byte 48 and 1 in byte 49 (1 × 256 + 194).
                        W1SubTypeN(J, 0)
                        Assert.Equal(BandStart(J), F起始频率)
                        Assert.Equal(BandStop(J), F终止频率)
                        Assert.Equal(CInt(BandStart(J)), WW01(48) + WW01(49) * 256)
                        BandIndex = J
                        ' FreqBandSelect applies BandIndex's limits to the frequency boxes of AFCA
                        ' and AF6数字信道1.
                        FreqBandSelect()
                        Assert.Equal(CDec(BandStart(J)), Forms.AFCA.UPDrxfreq.Minimum)
                        Assert.Equal(CDec(BandStop(J)), Forms.AF6数字信道1.UP发射频率.Maximum)
                    Next
                Finally
                    BandIndex = B0
                    W1SubTypeN(B0, 0)
                    FreqBandSelect()
                    ' The copy comes after W1SubTypeN, so the original bytes overwrite everything
                    ' that call wrote to WW01.
                    Array.Copy(W0, WW01, W0.Length)
                End Try
            End Sub)
    End Sub
End Class
