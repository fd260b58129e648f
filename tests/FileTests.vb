''' <summary>
''' File → Open and File → Save, through the routines the menu handlers run after their
''' dialogs: OpenToolStripButtonClick0(path, True) and DataToWrite, WWxxToFILE, FileSave11. Every
''' test ends back on the built-in defaults.
''' </summary>
Public Class FileTests
    ' A DM-1905L file of band 1 (400-470 MHz), written by hand: two zones, a scan list, a contact,
    ' an RX group, a key, a message, one digital and one analog channel, radio ID 1234567.
    Private Shared ReadOnly Hand As String() = {
        "Model=DM-1905L",
        "010001 00016=FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF",
        "010002 00048=90 01 D6 01 01 FF",
        "010006 00064=32 30 32 34 30 31 30 31 31 32 30 30 30 30 FF FF",
        "010007 00096=56 00 31 00 2E 00 30 00 FF FF 32 30 32 34 2D 30 31 2D 30 31 FF FF FF FF FF FF FF FF FF FF FF FF",
        "010009 00160=44 00 4D 00 2D 00 31 00 39 00 30 00 35 00 4C 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF",
        "",
        "020000 00016=00 00 00 2A 00 00 00 00",
        "020100 00024=F8 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00",
        "02CODE 00044=00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00",
        "020200 00076=64 05 00 00 00 00 00 00",
        "020300 00084=03 00 00 00 00 00 00 00 00 00",
        "020301 00094=00 01 00 00 00 00",
        "020400 00100=00 00 00 00",
        "02 KEY 00104=00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00",
        "020700 00140=42 00 FF FF",
        "02E701 00144=01 08 01 01 4B 00 65 00 79 00 31 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 78 56 34 12 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF",
        "030000 00016=67 45 23 01 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 03 00 00 00 00 00 01 00 00 01 00 00 00",
        "04E401 00016=47 00 72 00 6F 00 75 00 70 00 31 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 01 00 00 00 01 01 01 00",
        "04E501 08016=52 00 78 00 47 00 72 00 70 00 31 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 01 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 01 01 FF FF FF FF FF 01",
        "050000 00784=00 01 01 00",
        "08CH01 00016=44 00 43 00 48 00 31 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 00 00 00 00 48 6C D9 17 48 6C D9 17 00 00 00 00 01 00 01 00 01 01 00 00 00 00 01 00 00 00 00 00 00 00 01 00 00 00 01 00",
        "08CH02 00088=41 00 43 00 48 00 31 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 01 00 00 00 40 C6 E6 17 40 C6 E6 17 00 00 00 00 00 00 00 00 00 01 00 00 00 00 01 00 00 00 00 00 00 00 01 00 00 00 02 00",
        "07E001 00016=5A 00 6F 00 6E 00 65 00 31 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 01 00 01 00 02 00 01 00 02 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF",
        "07E002 00084=5A 00 6F 00 6E 00 65 00 32 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 02 00 02 00 01 00 02 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF",
        "06E101 00016=53 00 63 00 61 00 6E 00 31 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 01 01 00 02 00 01 00 02 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF",
        "0A0000 00016=00 00 00 0A 0A 0A 05 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00",
        "KL0001 00016=01 01 01 01",
        "KL0002 00020=00 00 00 00",
        "ML0001 00016=01 00 05 00 48 00 65 00 6C 00 6C 00 6F 00"}

    ''' <summary>
    ''' The folder name carries the process ID, so two test runs at once don't share files;
    ''' Directory.CreateDirectory returns the existing folder if it is already there.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(),
        "valredex-files-" & Process.GetCurrentProcess().Id)).FullName

    ''' <summary>
    ''' Only builds the path and creates nothing: the same Name gives the same file, and a later
    ''' write replaces it.
    ''' </summary>
    Private Shared Function TempFile(Name As String) As String
        Return Path.Combine(Folder, Name & ".dat")
    End Function

    ''' <summary>The hand file with line prefixes replaced (or dropped when the new text is "").</summary>
    Private Shared Function WriteHand(Name As String, ParamArray Changes As String()) As String
        ' Changes come in pairs (prefix, new line), walked with Step 2, and only the first line
        ' starting with each prefix is touched. A prefix that matches no line gives an index of
        ' -1, and RemoveAt or the indexer then throws, so every prefix must match a hand line.
        Dim L As New List(Of String)(Hand)
        For k As Integer = 0 To Changes.Length - 1 Step 2
            Dim i As Integer = L.FindIndex(Function(s) s.StartsWith(Changes(k)))
            If Changes(k + 1) = "" Then L.RemoveAt(i) Else L(i) = Changes(k + 1)
        Next
        Dim F As String = TempFile(Name)
        IO.File.WriteAllLines(F, L)
        Return F
    End Function

    ''' <summary>A saved file without its write-time line, for comparing two saves.</summary>
    Private Shared Function Body(F As String) As String
        ' The 010006 line is left out because it is the only line expected to differ between two
        ' saves of the same data.
        Return String.Join(vbLf, IO.File.ReadAllLines(F).Where(Function(s) Not s.StartsWith("010006")))
    End Function

    ''' <summary>
    ''' The data the pages show and the save writes: the blocks as the save packs them (without
    ''' the write time) and the lists.
    ''' </summary>
    Private Shared Function Snap() As String
        ' DataToWrite packs the lists and settings into the WW arrays, so the snapshot reflects
        ' what a save would write right now, not stale bytes.
        Assert.True(DataToWrite())
        ' WW01 is taken in two ranges that skip the bytes between 63 and 80. In the hand file the
        ' 010006 line starts at offset 64 with 16 bytes, the same write-time block that Body
        ' drops.
        Dim S As String = Array_string(WW01, 16, 63) & Array_string(WW01, 80, 271) & "|"
        For Each B As Byte() In {WW02, WW03, WW04, WW05, WW06, WW07, WW08, WW0A, WWKL, WWML}
            S &= Array_string(B, 16, UBound(B) - 2) & "|"
        Next
        ' Each list is read through its position array (E0P, E4P, CHDI), so the snapshot follows
        ' display order: a reorder, rename or lost entry changes the string.
        S &= Counts() & "," & E7num & "," & CHDn & "," & CHAn
        For i As Integer = 0 To E0num - 1 : S &= "|" & E0Namebuf(E0P(i)) : Next
        For i As Integer = 0 To E4num - 1 : S &= "|" & E4Namebuf(E4P(i)) & E4ID(E4P(i)) : Next
        For i As Integer = 0 To CHDn - 1 : S &= "|" & CHname(CHDI(i)) : Next
        Return S
    End Function

    Private Shared Function Counts() As String
        Return E0num & "," & E1num & "," & E4num & "," & E5num & "," & EMnum & "," & EMLnum
    End Function

    ''' <summary>
    ''' -1 means Begin has not run, so Restore leaves the band alone.
    ''' </summary>
    Private Shared Band As Integer = -1

    ''' <summary>
    ''' The hand file is of band 1: each test starts there (Setting.ini may hold another band), and
    ''' Restore goes back to the band it found and its built-in defaults, with no page open.
    ''' </summary>
    Private Shared Sub Begin()
        ' Clearing before and after the band change means the tests' checks on Messages see only
        ' what the open or save under test adds.
        Messages.Clear()
        Band = BandIndex
        If Band <> 1 Then Forms.AF.BandChange(1)
        Messages.Clear()
    End Sub

    Private Shared Sub Restore()
        ' If Begin switched from another band, this puts it back before the defaults are reloaded,
        ' so later tests and Setting.ini find the band they had.
        If Band >= 0 And BandIndex <> Band Then Forms.AF.BandChange(Band)
        ' In this class an empty path with False is the call that reloads the built-in defaults.
        ' Close4 then closes the pages, so no grid still shows the test file.
        OpenToolStripButtonClick0("", False)
        Forms.AF.Close4ToolStripMenuItem.PerformClick()
        Messages.Clear()
    End Sub

    ''' <summary>
    ''' CStr gives Nothing for an empty cell, and a comparison with "" then fails, which shows a
    ''' missing value.
    ''' </summary>
    Private Shared Function Cell(G As DataGridView, R As Integer, C As Integer) As String
        Return CStr(G.Rows(R).Cells(C).Value)
    End Function

    <Fact>
    Public Sub OpenShowsFileOnEveryPage()
        Run(Sub()
                Try
                    Begin()
                    ' The open must succeed without posting any message. After that, each OpenPage
                    ' number is checked only against the form it brings up.
                    Assert.True(OpenToolStripButtonClick0(WriteHand("open"), True))
                    Assert.Equal("", String.Join("|", Messages))
                    OpenPage(17)
                    Assert.Equal(1, Forms.AF6数字信道1.DGV1.Rows.Count)
                    Assert.Equal("DCH1", Cell(Forms.AF6数字信道1.DGV1, 0, 1))
                    OpenPage(18)
                    Assert.Equal(1, Forms.AFCA.DGV.Rows.Count)
                    Assert.Equal("ACH1", Cell(Forms.AFCA.DGV, 0, 1))
                    OpenPage(13)
                    Assert.Equal(2, Forms.AFE0区域.DGV.Rows.Count)
                    Assert.Equal("Zone2", Cell(Forms.AFE0区域.DGV, 1, 1))
                    OpenPage(23)
                    Assert.Equal("Group1", Cell(Forms.AFE4联系人.DGV, 0, 1))
                    Assert.Equal("1", Cell(Forms.AFE4联系人.DGV, 0, 2))
                    OpenPage(190)
                    Assert.Equal("Hello", Cell(Forms.AFML.DGV, 0, 1))
                    OpenPage(22)
                    Assert.Equal(1, Forms.AFE7加密.DGV.Rows.Count)
                    OpenPage(45)
                    ' NumericUpDown.Value is Decimal, hence the D suffix on the expected value.
                    Assert.Equal(1234567D, Forms.AFA.UP本机ID数字.Value)
                    OpenPage(12)
                    Assert.Equal(100D, Forms.AF2A.UP最大音量.Value)
                    Assert.Equal("", String.Join("|", Messages))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveOpensBackToSameData()
        Run(Sub()
                Try
                    Begin()
                    Assert.True(OpenToolStripButtonClick0(WriteHand("hand"), True))
                    Dim A As String = TempFile("saveA"), B As String = TempFile("saveB")
                    ' The snapshot is taken after the save because Snap runs DataToWrite again,
                    ' and both must see the same packed data.
                    Assert.True(SaveTo(A))
                    Dim S As String = Snap()
                    ' Every block the reader needs is there; 03 holds 32 bytes, 0A 34.
                    Dim Lines As String() = IO.File.ReadAllLines(A)
                    For Each T As String In {"01", "02", "03", "04", "05", "06", "07", "08", "ML", "0A", "KL"}
                        Assert.Contains(Lines, Function(l) l.StartsWith(T))
                    Next
                    ' Bytes are counted by taking the text after "=", trimming it and splitting on
                    ' single spaces, so one extra or missing byte changes the count.
                    Assert.Equal(32, Lines.First(Function(l) l.StartsWith("030000")).Split("="c)(1).Trim().Split(" "c).Length)
                    Assert.Equal(34, Lines.First(Function(l) l.StartsWith("0A0000")).Split("="c)(1).Trim().Split(" "c).Length)
                    ' Going back to the defaults before reopening means every value the second
                    ' snapshot finds must have come from file A, not from leftovers in memory.
                    Restore()
                    Assert.True(OpenToolStripButtonClick0(A, True))
                    Assert.Equal(S, Snap())
                    Assert.True(SaveTo(B))
                    ' Saving the reopened data must give the same file as the first save, line for
                    ' line, apart from the write time.
                    Assert.Equal(Body(A), Body(B))
                    OpenPage(13)
                    Assert.Equal("Zone2", Cell(Forms.AFE0区域.DGV, 1, 1))
                    Assert.Equal("", String.Join("|", Messages))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAfterEditsOpensToTheEdits()
        Run(Sub()
                Try
                    Begin()
                    Assert.True(OpenToolStripButtonClick0(WriteHand("edit"), True))
                    ' Radio ID 7654321, maximum volume 90, last 0A byte, zone 1 renamed, zone 2
                    ' deleted, message text changed.
                    WW03(16) = &H21 : WW03(17) = &H43 : WW03(18) = &H65 : WW03(19) = &H7
                    ' Offset 76 is where the hand file's 020200 line starts.
                    WW02(76) = 90
                    ' The 0A line starts at offset 16 and holds 34 bytes, so its last byte is at
                    ' 16 + 34 - 1 = 49.
                    WW0A(49) = 1
                    E0Namebuf(E0P(0)) = "North"
                    ' Deleting zone 2 only lowers the count. Its slot data stays, but every reader
                    ' here goes through E0P only up to E0num, so the zone must vanish from the
                    ' file.
                    E0num = 1
                    EMLNamebuf(EMLP(0)) = "Goodbye"
                    Dim A As String = TempFile("editA"), B As String = TempFile("editB")
                    Assert.True(SaveTo(A))
                    Dim S As String = Snap()
                    Assert.True(OpenToolStripButtonClick0(A, True))
                    Assert.Equal(S, Snap())
                    Assert.Equal(1, WW0A(49))
                    Assert.Equal(1, E0num)
                    OpenPage(13)
                    Assert.Equal(1, Forms.AFE0区域.DGV.Rows.Count)
                    Assert.Equal("North", Cell(Forms.AFE0区域.DGV, 0, 1))
                    OpenPage(190)
                    Assert.Equal("Goodbye", Cell(Forms.AFML.DGV, 0, 1))
                    OpenPage(45)
                    Assert.Equal(7654321D, Forms.AFA.UP本机ID数字.Value)
                    OpenPage(12)
                    Assert.Equal(90D, Forms.AF2A.UP最大音量.Value)
                    Assert.True(SaveTo(B))
                    Assert.Equal(Body(A), Body(B))
                    Assert.Equal("", String.Join("|", Messages))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWithEmptyListsOpensAgain()
        Run(Sub()
                Try
                    Begin()
                    Assert.True(OpenToolStripButtonClick0(WriteHand("empty"), True))
                    ' All six counts that Counts reports are set to zero, and after the round trip
                    ' it must read "0,0,0,0,0,0".
                    E0num = 0 : E1num = 0 : E4num = 0 : E5num = 0 : EMnum = 0 : EMLnum = 0
                    Dim A As String = TempFile("emptyA")
                    Assert.True(SaveTo(A))
                    Assert.True(OpenToolStripButtonClick0(A, True))
                    Assert.Equal("", String.Join("|", Messages))
                    Assert.Equal("0,0,0,0,0,0", Counts())
                    OpenPage(13)
                    Assert.Equal(0, Forms.AFE0区域.DGV.Rows.Count)
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    ''' <summary>A file the open refuses: its message, and the data shown before stays.</summary>
    Private Shared Sub Refused(F As String, Msg As Integer)
        ' The refused file is opened on top of a valid open. This shows the refusal leaves the
        ' data in place rather than falling back to the defaults.
        Begin()
        Assert.True(OpenToolStripButtonClick0(WriteHand("before"), True))
        Dim S As String = Snap()
        Assert.False(OpenToolStripButtonClick0(F, True))
        ' Single requires exactly one message. Only its text before the first carriage return is
        ' compared with the language string, because vbCr(0) is that Char.
        Assert.Equal(LangStr(Msg), Messages.Single().Split(vbCr(0))(0))
        Assert.Equal(S, Snap())
    End Sub

    <Fact>
    Public Sub OpenRefusesOtherModel()
        Run(Sub()
                Try
                    ' Both the Model line and the 010009 line are replaced, so the file names the
                    ' other model in both places.
                    Refused(WriteHand("model", "Model=", "Model=SH-D580A", "010009 ",
                        "010009 00160=53 00 48 00 2D 00 44 00 35 00 38 00 30 00 41 00 00 00 FF FF FF FF FF FF FF FF FF FF FF FF FF FF"), 549)
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenRefusesOtherBand()
        Run(Sub()
                Try
                    ' Only the 010002 line changes. The rest of the file stays valid, so the band
                    ' data alone must cause the refusal.
                    Refused(WriteHand("band", "010002 ", "010002 00048=88 00 AE 00 00 FF"), 543)
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenRefusesMissingBlock()
        Run(Sub()
                Try
                    ' An empty replacement drops the line, so both KL lines are gone and the KL
                    ' block is missing entirely.
                    Refused(WriteHand("nokl", "KL0001", "", "KL0002", ""), 532)
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub EmptyNameStaysInItsField()
        ' B(60) has 61 bytes. Bytes 48 and 49 are set beside the 32-byte field at 16 to show that
        ' writing an empty name there stops at byte 47.
        Dim B(60) As Byte
        B(48) = &H90 : B(49) = &H1
        别名回存WW(B, 16, "")
        Assert.True(B.Skip(16).Take(32).All(Function(x) x = &HFF))
        Assert.Equal(&H90, CInt(B(48)))
        Assert.Equal(&H1, CInt(B(49)))
    End Sub

    <Fact>
    Public Sub FailedWriteIsReported()
        Runcode = True
        ' no_such_dir is never created, so the write fails. FileSave11 must then return False
        ' rather than throw.
        Assert.False(FileSave11(Path.Combine(Path.GetTempPath(), "no_such_dir", "x.dat"), WDAT, 1, False))
    End Sub

    <Fact>
    Public Sub Band2FileOpensAgain()
        Run(Sub()
                Try
                    Begin()
                    ' The band is changed before W1SubTypeN runs, so it writes the band-2 value
                    ' into WW01.
                    Forms.AF.BandChange(2)
                    ' Band 2 as W1SubTypeN (and a band-2 radio) store it: 4.
                    W1SubTypeN(2, 0)
                    ' The 010002 line starts at offset 48, so byte 52 is its fifth byte: the 04
                    ' expected in the saved line below.
                    Assert.Equal(4, CInt(WW01(52)))
                    Dim A As String = TempFile("band2")
                    Assert.True(SaveTo(A))
                    Assert.Contains(IO.File.ReadAllLines(A), Function(l) l.StartsWith("010002 00048=C2 01 08 02 04"))
                    Assert.True(OpenToolStripButtonClick0(A, True))
                    Assert.Equal("", String.Join("|", Messages))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Channel256IsSaved()
        Run(Sub()
                Try
                    Begin()
                    Assert.True(OpenToolStripButtonClick0(WriteHand("ch256"), True))
                    ' Channel 256 copies all 72 fields of channel 1. In the hand file the 08CH01
                    ' and 08CH02 lines are 72 bytes apart (16 and 88).
                    For i As Integer = 0 To 71
                        CH(256, i) = CH(1, i)
                    Next
                    CH(256, 66) = 2
                    CHname(256) = "DCH256"
                    ' Adding the slot to CHDI and raising CHDn is how a digital channel joins the
                    ' list. The save only writes channels reached through CHDI.
                    CHDI(CHDn) = 256 : CHDn += 1
                    Dim A As String = TempFile("ch256")
                    Assert.True(SaveTo(A))
                    ' Records of 72 bytes from offset 16 put channel 256 at 16 + 255 × 72 = 18376,
                    ' the offset expected on its line.
                    Assert.Contains(IO.File.ReadAllLines(A), Function(l) l.StartsWith("08C100 18376=44 00 43 00 48 00 32 00 35 00 36 00"))
                    Assert.True(OpenToolStripButtonClick0(A, True))
                    ' Channel 1 plus channel 256 gives two digital channels after reopening. The
                    ' second must still be named DCH256.
                    Assert.Equal(2, CHDn)
                    Assert.Equal("DCH256", CHname(CHDI(1)))
                    Assert.Equal("", String.Join("|", Messages))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    Private Shared DialogFile As String = ""

    ''' <summary>Answers the open file dialog with DialogFile, as a user typing it.</summary>
    Private Shared Sub AnswerDialog(sender As Object, e As EventArgs)
        ' An empty DialogFile means no answer is pending. It is cleared before the click below, so
        ' later ticks leave the next dialog alone until a new path is set.
        If DialogFile = "" Then Return
        ' ToList takes a copy first, because clicking the button closes the dialog and changes
        ' Application.OpenForms during the loop.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not F.Visible OrElse (F.Text <> "Open" And F.Text <> "Save As") Then Continue For
            ' A breadth-first walk: each control's children are added to the end of All, so nested
            ' controls at any depth are reached.
            Dim All As New List(Of Control), k As Integer = 0
            All.Add(F)
            While k < All.Count
                All.AddRange(All(k).Controls.Cast(Of Control)) : k += 1
            End While
            ' The last drop-down-style ComboBox is treated as the file name box. Setting its Text
            ' is the same as the user typing the path.
            All.OfType(Of ComboBox).Last(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = DialogFile
            DialogFile = ""
            ' The first button captioned Open or Save confirms the dialog, which then returns to
            ' the menu handler under test.
            All.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub MenuOpenAndSaveThroughTheDialogs()
        Run(Sub()
                ' A Windows Forms Timer ticks on the UI thread, and a modal dialog keeps pumping
                ' messages, so AnswerDialog runs while the dialog is open.
                Dim T As New System.Windows.Forms.Timer With {.Interval = 100}
                ' Filepath is changed by the dialogs, so it is put back and saved to Setting.ini
                ' in Finally.
                Dim Keep As String = Filepath
                AddHandler T.Tick, AddressOf AnswerDialog
                T.Start()
                Try
                    Begin()
                    DialogFile = WriteHand("menu")
                    Forms.AF.OpenToolStripMenuItem.PerformClick()
                    Assert.Equal("Zone2", E0Namebuf(E0P(1)))
                    Dim A As String = TempFile("menuA"), B As String = TempFile("menuB")
                    IO.File.Delete(A) : IO.File.Delete(B) ' no overwrite question
                    DialogFile = A
                    Forms.AF.SaveToolStripButton.PerformClick()
                    ' A save through the toolbar button must post exactly one message, language
                    ' string 531.
                    Assert.Equal(LangStr(531), String.Join("|", Messages))
                    ' No end prompt when AFsetting's save prompt is off.
                    Forms.AFsetting.CK结束提示Save.Checked = False
                    DialogFile = B
                    ' The menu item must behave the same as the toolbar button: the same single
                    ' message and the same file body.
                    Forms.AF.SaveToolStripMenuItem.PerformClick()
                    Assert.Equal(LangStr(531), String.Join("|", Messages))
                    Assert.Equal(Body(A), Body(B))
                    ' Restore goes back to the defaults, so the check below shows the toolbar open
                    ' really reloaded file A.
                    Restore()
                    DialogFile = A
                    Forms.AF.OpenToolStripButton.PerformClick()
                    Assert.Equal("Zone2", E0Namebuf(E0P(1)))
                    Assert.Equal("", String.Join("|", Messages))
                Finally
                    ' The timer is stopped first, so no tick answers a dialog while settings are
                    ' being reset. The save-prompt box is then checked again before Filepath is
                    ' put back and Setting.ini is written.
                    T.Stop()
                    Forms.AFsetting.CK结束提示Save.Checked = True
                    Filepath = Keep
                    SettingINI_save()
                    Restore()
                End Try
            End Sub)
    End Sub
End Class
