Imports System.IO.Ports
Imports System.Threading

''' <summary>
''' Stand-in radios for the radio tests (stubs/radio/start.sh), each in its own folder under a temp
''' folder and linked as COMn into the test's working folder, where the program opens its ports:
''' COM5 a blank DM-1905L radio (band 1), COM6 one with password 1234, COM7 another model, COM8 a
''' port that never answers. The test process needs start.sh's exports: LD_PRELOAD (the pty fix) and
''' MONO_REGISTRY_PATH (a registry listing COM5), e.g. eval "$(bash stubs/radio/start.sh | grep ^export)".
''' </summary>
Public Class Radios
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "valredex-radios-" & Process.GetCurrentProcess().Id)
    Private ReadOnly Pids As New List(Of String)
    Private ReadOnly Links As New List(Of String)

    Public Sub New()
        If Not (Environment.GetEnvironmentVariable("LD_PRELOAD") & "").Contains("ptyfix") OrElse
           (Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") & "") = "" Then
            Throw New InvalidOperationException("LD_PRELOAD and MONO_REGISTRY_PATH as stubs/radio/start.sh exports them are needed")
        End If
        Start("COM5", "--band", "1")
        Start("COM6", "--password", "1234")
        Start("COM7", "--model", "XR-77")
        Dim w As String = Path.Combine(Root, "COM8")
        Directory.CreateDirectory(w)
        Dim p As Process = Process.Start(New ProcessStartInfo("socat", "PTY,link=COM8,raw,echo=0 EXEC:""sleep 86400""") With {.WorkingDirectory = w, .UseShellExecute = False})
        Pids.Add(p.Id.ToString())
        LinkPort(w, "COM8")
    End Sub

    Private Sub Start(port As String, ParamArray opts() As String)
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        While Not IO.File.Exists(Path.Combine(d, "stubs", "radio", "start.sh"))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        End While
        Dim w As String = Path.Combine(Root, port)
        Dim psi As New ProcessStartInfo("bash", String.Join(" ", {Path.Combine(d, "stubs", "radio", "start.sh"), "-d", w, "-p", port, "--"}.Concat(opts))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Dim o As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
            Pids.Add(o.Split(ChrW(10)).First(Function(l) l.StartsWith("export RADIO_PID=")).Substring(17))
        End Using
        LinkPort(w, port)
    End Sub

    Private Sub LinkPort(w As String, port As String)
        Dim link As String = Path.Combine(Directory.GetCurrentDirectory(), port)
        For i = 1 To 100
            If IO.File.Exists(Path.Combine(w, port)) Then Exit For
            Thread.Sleep(50)
        Next
        Process.Start("ln", "-sfn " & Path.Combine(w, port) & " " & link).WaitForExit()
        Links.Add(link)
    End Sub

    ''' <summary>The last time the radio on port was set to (its clock file).</summary>
    Public Function ClockOf(port As String) As Date
        Dim t As String = IO.File.ReadAllText(Path.Combine(Root, port, "radio-clock.txt"))
        Return Date.ParseExact(t.Substring(0, 23), "yyyy-MM-dd HH:mm:ss.fff", Nothing)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In Pids
            Process.Start("kill", p).WaitForExit()
        Next
        For Each l In Links
            IO.File.Delete(l)
        Next
    End Sub
End Class

''' <summary>
''' Port list and choice, read, write, clock, ISP connect and password, each through the
''' program's own menus and buttons against the stand-in radios, plus the error paths the code checks.
''' </summary>
Public Class RadioTests
    Implements IClassFixture(Of Radios)

    Private ReadOnly R As Radios
    Private Shared ReadOnly Sizes As New Dictionary(Of Integer, Integer) From {
        {1, 256}, {2, 2168}, {3, 32}, {4, 10304}, {5, 772}, {6, 2880}, {7, 1088}, {8, 18432}, {10, 34}, {50, 32}, {255, 600}, {256, 24}, {257, 16512}}

    Public Sub New(radios As Radios)
        R = radios
        ' The program runs (texts loaded) before any expected text is taken.
        Run(Sub() Forms.AF.Activate())
    End Sub

    '--- The stand-in spoken to directly, to load and inspect its blocks.

    Private Shared Function Talk(port As String, frame() As Byte, n As Integer) As Byte()
        Using sp As New SerialPort(port)
            sp.Open()
            sp.DiscardInBuffer()
            sp.Write(frame, 0, frame.Length)
            Dim rx(n - 1) As Byte, got As Integer, t0 As Date = Now
            While got < n AndAlso (Now - t0).TotalSeconds < 5
                If sp.BytesToRead > 0 Then got += sp.Read(rx, got, Math.Min(sp.BytesToRead, n - got)) Else Thread.Sleep(5)
            End While
            Assert.Equal(n, got)
            Return rx
        End Using
    End Function

    Private Shared Function Frame(cmd As Byte, payload() As Byte) As Byte()
        Dim L2 As Integer = payload.Length
        Dim f As New List(Of Byte) From {&H5F, &H5F, CByte((L2 + 12) Mod 256), CByte((L2 + 12) \ 256), 0, &H23, 0, &H26, 2, 0, cmd, &H11, CByte(L2 Mod 256), CByte(L2 \ 256)}
        f.AddRange(payload)
        f.AddRange({&HFF, &HFF, &H55, &HAA})
        Return f.ToArray()
    End Function

    Private Shared Function BlockRead(port As String, id As Integer) As Byte()
        Dim rx = Talk(port, Frame(&H55, {CByte(id Mod 256), CByte(id \ 256)}), Sizes(id) + 19)
        Assert.Equal(0, rx(14))
        Return rx.Skip(15).Take(Sizes(id)).ToArray()
    End Function

    Private Shared Sub BlockWrite(port As String, id As Integer, data() As Byte)
        Dim rx = Talk(port, Frame(&H44, {CByte(id Mod 256), CByte(id \ 256)}.Concat(data).ToArray()), 19)
        Assert.Equal(0, rx(14))
    End Sub

    '--- The program's side

    ''' <summary>The program's write frame of block id (module SC / Adim arrays).</summary>
    Private Shared Function WW(id As Integer) As Byte()
        Select Case id
            Case 1 : Return SC.WW01
            Case 2 : Return SC.WW02
            Case 3 : Return SC.WW03
            Case 4 : Return SC.WW04
            Case 5 : Return SC.WW05
            Case 6 : Return SC.WW06
            Case 7 : Return Adim.WW07
            Case 8 : Return SC.WW08
            Case 10 : Return SC.WW0A
            Case 50 : Return SC.WW32
            Case 255 : Return SC.WWFF
            Case 256 : Return SC.WWKL
            Case Else : Return SC.WWML
        End Select
    End Function

    ''' <summary>The program's read buffer of block id.</summary>
    Private Shared Function RR(id As Integer) As Byte()
        Select Case id
            Case 1 : Return SC.RR01
            Case 2 : Return SC.RR02
            Case 3 : Return SC.RR03
            Case 4 : Return SC.RR04
            Case 5 : Return SC.RR05
            Case 6 : Return SC.RR06
            Case 7 : Return Adim.RR07
            Case 8 : Return SC.RR08
            Case 10 : Return SC.RR0A
            Case 50 : Return SC.RR32
            Case 255 : Return SC.RRFF
            Case 256 : Return SC.RRKL
            Case Else : Return SC.RRML
        End Select
    End Function

    Private Shared Function Data(id As Integer) As Byte()
        Return WW(id).Skip(16).Take(Sizes(id)).ToArray()
    End Function

    ''' <summary>
    ''' Runs A on the program's thread. Message boxes are answered by Program (their texts are
    ''' returned); the password box gets Entry and the port box picks Pick ("AFMA" / "AFcom" mark
    ''' where they came).
    ''' </summary>
    Private Shared Function Act(A As Action, Optional Entry As String = "", Optional Pick As String = "") As List(Of String)
        Dim m0 As Integer = Messages.Count
        Run(Sub()
                Dim T As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler T.Tick,
                    Sub()
                        If Forms.AFMA.Visible Then
                            Messages.Add("AFMA")
                            Forms.AFMA.TT密码.Text = Entry
                            Forms.AFMA.BNok.PerformClick()
                        ElseIf Forms.AFcom.Visible Then
                            Messages.Add("AFcom")
                            If Forms.AFcom.LTcom.Items.Contains(Pick) Then Forms.AFcom.LTcom.SelectedItem = Pick
                            Forms.AFcom.BNok.PerformClick()
                        End If
                    End Sub
                T.Start()
                Try
                    A()
                Finally
                    T.Dispose()
                End Try
            End Sub)
        Return Messages.Skip(m0).ToList()
    End Function

    ''' <summary>Reads the radio on port with the read page's OK (Program → Read).</summary>
    Private Shared Function ReadRadio(port As String, Optional Entry As String = "") As List(Of String)
        Return Act(Sub()
                       Forms.AF.R读频.PerformClick()
                       Com可用清单(0) = port
                       Forms.AF读频.BNok.PerformClick()
                   End Sub, Entry)
    End Function

    Private Shared Function WriteRadio(port As String, Optional Entry As String = "") As List(Of String)
        Return Act(Sub()
                       Forms.AF.W写频.PerformClick()
                       Com可用清单(0) = port
                       Forms.AF写频.BNok.PerformClick()
                   End Sub, Entry)
    End Function

    ''' <summary>Lists ports in the registry (start.sh lists COM5) and rescans, as Update in AFcom does.</summary>
    Private Shared Sub Listed(ParamArray ports() As String)
        Using K = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
            For Each n In K.GetValueNames()
                K.DeleteValue(n)
            Next
            For i = 0 To ports.Length - 1
                K.SetValue("\DEVICE\SERIAL" & i, ports(i))
            Next
        End Using
        Run(Sub() Get_PortName(ComLS, Forms.AFcom.LTcom))
    End Sub

    Private Shared Function Txt(n As Integer) As String
        Return LS(LangCode, n)
    End Function

    '--- port list and choice

    <Fact>
    Public Sub PortListedAndChoiceKept()
        Dim got = Act(Sub()
                          ComportINI = ""
                          Forms.AF.R读频.PerformClick()
                          Forms.AF.ToolStripCOM.PerformClick()
                      End Sub, Pick:="COM5")
        Assert.Equal({"AFcom"}, got)
        Run(Sub()
               Assert.Contains("COM5", Forms.AFcom.LTcom.Items.Cast(Of String)())
               Assert.Contains("COM5", Forms.AF读频.CBcomlist.Items.Cast(Of String)())
               Assert.Equal("COM5", Forms.AF读频.CBcomlist.SelectedItem)
           End Sub)
        Assert.Equal("COM5", ComportINI)
        Assert.Equal("COM5", Com可用清单(0))
        Assert.Contains("Comport = COM5", IO.File.ReadAllText(Path.Combine(Application.StartupPath, "Setting.ini")))
    End Sub

    <Fact>
    Public Sub PortChosenOnTheReadPageKept()
        Dim kept As String = ComportINI
        Listed("COM5", "COM8")
        Act(Sub()
                ' As after a restart with COM8 kept: the write and ISP pages' lists are still empty.
                ComportINI = "COM8"
                SettingINI_save()
                Forms.AF写频.CBcomlist.Items.Clear()
                Forms.AFISP.CBcomlist.Items.Clear()
                Forms.AF.R读频.PerformClick()
                Raise(Forms.AF读频.CBcomlist, "OnDropDown", EventArgs.Empty)
                Forms.AF读频.CBcomlist.SelectedItem = "COM5"
            End Sub)
        Dim ini As String = IO.File.ReadAllText(Path.Combine(Application.StartupPath, "Setting.ini"))
        Listed("COM5")
        Run(Sub()
                ComportINI = kept
                SettingINI_save()
            End Sub)
        Assert.Contains("Comport = COM5", ini)
    End Sub

    '--- read

    <Fact>
    Public Sub ReadShowsTheRadiosBlocks()
        ' The radio holds the program's data with radio ID 1234567 (block 03 data 0-3, BCD).
        For Each id In Sizes.Keys
            Dim d = Data(id)
            If id = 3 Then d(0) = &H67 : d(1) = &H45 : d(2) = &H23 : d(3) = &H1
            BlockWrite("COM5", id, d)
        Next
        AFA_Setup.本机IDset1(7654321)
        Dim got = ReadRadio("COM5")
        Assert.Equal({Txt(504)}, got)
        Assert.Equal(New Byte() {&H67, &H45, &H23, &H1}, Data(3).Take(4))
        For Each id In {1, 3, 4, 5, 6, 7, 8, 10, 50, 255, 256, 257}
            Assert.True(BlockRead("COM5", id).SequenceEqual(Data(id)), "block " & id)
        Next
        Run(Sub()
               Assert.Equal(1234567D, Forms.AFA.UP本机ID数字.Value)
               Assert.True(Forms.AF读频.RRList.Items.Count > 12)
           End Sub)
        ' A zone whose member is 0 stops the lists' conversion, and the read says it failed.
        Dim zones = Data(7)
        zones(34) = 1 : zones(35) = 0 : zones(36) = 0 : zones(37) = 0
        BlockWrite("COM5", 7, zones)
        Assert.Equal({Txt(505)}, ReadRadio("COM5"))
        Run(Sub() OpenToolStripButtonClick0("", False))
    End Sub

    '--- write

    <Fact>
    Public Sub WriteThenReadGivesTheDataBack()
        ' ID auto-add on: the write gives the radio the page's ID and moves it on; clock set as well.
        Act(Sub()
                Forms.AF.W写频.PerformClick()
                Forms.AF写频.CKID自动增1.Checked = True
                Forms.AF写频.CK时钟同步.Checked = True
                Forms.AF写频.UP本机ID数字.Value = 2345678
            End Sub)
        WWT1(16) = 0 : WWT1(17) = 0
        Dim t0 As Date = Now
        Assert.Equal({Txt(520), Txt(506)}, WriteRadio("COM5"))
        Assert.InRange(R.ClockOf("COM5"), t0.AddSeconds(-1), Now.AddSeconds(1))
        Assert.Equal(New Byte() {&H78, &H56, &H34, &H2}, BlockRead("COM5", 3).Take(4))
        Dim sent As New Dictionary(Of Integer, Byte())
        For Each id In Sizes.Keys
            sent(id) = Data(id)
            Assert.True(BlockRead("COM5", id).SequenceEqual(sent(id)), "block " & id)
        Next
        Run(Sub()
               Assert.Equal(2345679D, Forms.AF写频.UP本机ID数字.Value)
               Assert.Contains(Forms.AF写频.WWList.Items.Cast(Of String)(), Function(l) l.EndsWith("ID 257 OK"))
               Forms.AF写频.CKID自动增1.Checked = False
               Forms.AF写频.CK时钟同步.Checked = False
           End Sub)
        ' The read brings every block back as the radio holds it (RR arrays, reply layout), and
        ' the pages show the ID written.
        AFA_Setup.本机IDset1(1)
        Assert.Equal({Txt(504)}, ReadRadio("COM5"))
        ' (Mimacheck2 marks "no password" in RR02(23), data 8 of block 02.)
        sent(2)(8) = &H8F
        For Each id In Sizes.Keys
            Assert.True(RR(id).Skip(15).Take(Sizes(id)).SequenceEqual(sent(id)), "block " & id)
        Next
        Run(Sub() Assert.Equal(2345678D, Forms.AFA.UP本机ID数字.Value))
    End Sub

    '--- clock

    <Fact>
    Public Sub ClockSetToNow()
        WWT1(16) = 0 : WWT1(17) = 0
        Dim t0 As Date = Now
        ' As on a first start: no port kept, the start lists the ports (COM5).
        Dim got = Act(Sub()
                          ComportINI = "" : Com可用清单(0) = ""
                          Get_PortName(ComLS, Forms.AFcom.LTcom)
                          Forms.AF.ClockMenu.PerformClick()
                      End Sub)
        Assert.Equal({Txt(520)}, got)
        Dim t As Date = R.ClockOf("COM5")
        Assert.InRange(t, t0.AddSeconds(-1), Now.AddSeconds(1))
    End Sub

    '--- ISP connect

    <Fact>
    Public Sub IspFindsThePortTheRadioAnswersOn()
        ' The radio's port first in the list, a port that never answers chosen.
        Listed("COM5", "COM8")
        Dim got = Act(Sub()
                          Forms.AF.ISPMenu.PerformClick()
                          Raise(Forms.AFISP.CBcomlist, "OnDropDown", EventArgs.Empty)
                          Forms.AFISP.CBcomlist.SelectedItem = "COM8"
                          Forms.AFISP.BN升级.PerformClick()
                      End Sub)
        Listed("COM5")
        Assert.Empty(got)
        Assert.Equal("COM5", ComportINI)
        Assert.Equal("COM5", Com可用清单(0))
        Run(Sub()
               Assert.Equal("COM5", Forms.AFISP.CBcomlist.SelectedItem)
               Assert.Contains(Forms.AFISP.ISPList.Items.Cast(Of String)(), Function(l) l.EndsWith("COM5 DM-1905L 1.0.0.0"))
               Forms.AFISP.Close()
           End Sub)
        Assert.Contains("Comport = COM5", IO.File.ReadAllText(Path.Combine(Application.StartupPath, "Setting.ini")))
    End Sub

    '--- password

    <Fact>
    Public Sub PasswordAskedWrongOneRefusedClearedByWrite()
        ' COM6 holds the program's data with password 1234 (block 02: flag 2 at data 8, digits at 28).
        For Each id In Sizes.Keys
            Dim d = Data(id)
            If id = 2 Then
                d(8) = 2
                Array.Copy({&H31, &H32, &H33, &H34, 0, 0, 0, 0}.Select(Function(b) CByte(b)).ToArray(), 0, d, 28, 8)
            End If
            BlockWrite("COM6", id, d)
        Next
        AFA_Setup.本机IDset1(1111111)
        Dim before = Data(3)
        Assert.Equal({"AFMA", Txt(552)}, ReadRadio("COM6", "9999"))
        Assert.True(before.SequenceEqual(Data(3)))
        Dim held = BlockRead("COM6", 3)
        Assert.Equal({"AFMA", Txt(523)}, WriteRadio("COM6", "9999"))
        Assert.Equal(held, BlockRead("COM6", 3))
        Assert.Equal({"AFMA", Txt(504)}, ReadRadio("COM6", "1234"))
        Assert.Equal(2, WW02(24))
        Run(Sub() AF2_Setup.CodeClear())
        Assert.Equal({"AFMA", Txt(506)}, WriteRadio("COM6", "1234"))
        ' No password now: nothing is asked, although the last entry set MimaCheck.
        Assert.Equal({Txt(504)}, ReadRadio("COM6", "9999"))
        Assert.NotEqual(2, BlockRead("COM6", 2)(8))
    End Sub

    '--- Error paths: no port, wrong model, no answer, wrong band; nothing read changes the data.

    <Fact>
    Public Sub ReadRefusedWithoutARadio()
        AFA_Setup.本机IDset1(3333333)
        Dim before = Data(3)
        ' The search finds no radio on the ports listed.
        Listed("COM8")
        Assert.Equal({Txt(529)}, ReadRadio("COM9"))
        Assert.Equal({Txt(549)}, ReadRadio("COM7"))
        Assert.Equal({Txt(529)}, ReadRadio("COM8"))
        Assert.Equal({Txt(529)}, WriteRadio("COM8"))
        Listed("COM5")
        Assert.True(before.SequenceEqual(Data(3)))
        Dim got = Act(Sub()
                          Com可用清单(0) = "COM9"
                          Forms.AF.ClockMenu.PerformClick()
                      End Sub)
        Assert.Equal({Txt(508) & " " & ComportINI}, got)
    End Sub

    <Fact>
    Public Sub WrongBandRefused()
        Dim band As Integer = BandIndex
        ' A band other than the radio's (band byte: block 01 data 36).
        Dim other As Integer = If(BlockRead("COM5", 1)(36) = 0, 1, 0)
        Dim got = Act(Sub()
                          BandIndex = other
                          Forms.AF.R读频.PerformClick()
                          Com可用清单(0) = "COM5"
                          Forms.AF读频.CK频段检查.Checked = True
                          Forms.AF读频.BNok.PerformClick()
                          Forms.AF读频.CK频段检查.Checked = False
                          BandIndex = band
                      End Sub)
        Assert.Equal({Txt(543)}, got)
    End Sub

End Class
