''' <summary>
''' Pages AF1, AF2A, AF3, AF4 and AFA: a change made through a page's control is stored,
''' saved, opened again and shown on the page; plus the rules their setup routines apply.
''' </summary>
Public Class SettingPagesTests
    ''' <summary>
    ''' Runs a test's steps on the program's thread, starting from the built-in default data and
    ''' leaving them loaded again.
    ''' </summary>
    Private Shared Sub RunOnDefaults(A As Action)
        ' Run carries the whole body onto the program's thread, so the page controls below are
        ' touched there and an assertion failure inside still reaches the test.
        Run(Sub()
                ' Loading the defaults must succeed before the body runs, so every test starts
                ' from the same data and a failed load stops it early.
                Assert.True(OpenToolStripButtonClick0("", False))
                Try
                    A()
                Finally
                    ' This reload runs even after a failed assertion and its result is not
                    ' checked, so a problem here cannot hide the test's own failure.
                    OpenToolStripButtonClick0("", False)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Packs and saves as File > Save does (without its dialog), then opens the file again.
    ''' </summary>
    Private Shared Sub SaveAndOpen()
        ' One fixed temp file is overwritten by each call, so tests that run one after another
        ' reuse the same path.
        Dim PH As String = Path.Combine(Path.GetTempPath(), "SettingPagesTests.dat")
        ' The checks after this call read controls that the open refilled from the file, so
        ' passing proves a round trip through storage, not just a control still holding its value.
        Assert.True(SaveTo(PH))
        Assert.True(OpenToolStripButtonClick0(PH, False))
    End Sub

    ''' <summary>
    ''' A click on a one-touch cell, as the grid raises it.
    ''' </summary>
    Private Shared Sub ClickCell(R As Integer, C As Integer)
        ' DataGridViewCellEventArgs takes the column first and then the row, so C and R go in
        ' reversed from this method's parameter order.
        Raise(Forms.AF3.DGV, "OnCellClick", New DataGridViewCellEventArgs(C, R))
    End Sub

    ''' <summary>
    ''' Types S into a text box key by key, as the keyboard sends it.
    ''' </summary>
    Private Shared Sub TypeKeys(TB As TextBox, S As String)
        ' Each character goes in as its own message, so the box's own key filtering runs on it,
        ' which setting Text would bypass.
        For Each C As Char In S
            ' WndProc is protected, so it is reached through reflection; &H102 is the Windows
            ' WM_CHAR message, with the character code in wParam, and reading TB.Handle creates
            ' the box's window if it has none yet.
            TB.GetType().GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(TB, {Message.Create(TB.Handle, &H102, New IntPtr(AscW(C)), IntPtr.Zero)})
        Next
    End Sub

    <Fact>
    Public Sub AF1_SerialAndBand_AreKept()
        RunOnDefaults(Sub()
                          Dim Old As Integer = BandIndex
                          ' The band is flipped between 0 and 1, so the check after saving shows a
                          ' change whatever the default band is.
                          Dim Band As Integer = If(BandIndex = 0, 1, 0)
                          BLSNwrite = False
                          Try
                              Forms.AF1.CB频率范围.SelectedIndex = Band
                              ' Picking an item in the band box updates BandIndex at once, before
                              ' any save.
                              Assert.Equal(Band, BandIndex)
                              Forms.AF1.TT序列号.Text = "SN0042"
                              SaveAndOpen()
                              Assert.Equal("SN0042", Forms.AF1.TT序列号.Text)
                              Assert.Equal(If(Band = 0, "136 - 174MHz", "400 - 470MHz"), Forms.AF1.LLB频率范围.Text)
                              ' WW01(52) is data byte 36 of block 01 once the 16-byte frame head
                              ' is skipped, which is the radio's band byte.
                              Assert.Equal(Band, CInt(WW01(52)))
                          Finally
                              ' Puts the band box back even if an assertion failed, since
                              ' BandIndex is read elsewhere in the program.
                              Forms.AF1.CB频率范围.SelectedIndex = Old
                          End Try
                      End Sub)
    End Sub

    <Fact>
    Public Sub AF2A_Fields_AreKept()
        RunOnDefaults(Sub()
                          With Forms.AF2A
                              ' Each check box and the voice-code box is flipped from its current
                              ' state, so the values read back differ from whatever the defaults
                              ' hold.
                              Dim Rev As Boolean = Not .CK倒放.Checked
                              Dim Lone As Boolean = Not .CK单独工作.Checked
                              ' 1 - index swaps 0 and 1, which assumes the default index is one of
                              ' those two.
                              Dim Vc As Integer = 1 - .CBVcode.SelectedIndex
                              .CK倒放.Checked = Rev
                              .UP倒放预警时间.Value = 100
                              .CB倒放启动角度.SelectedIndex = 4
                              .CK单独工作.Checked = Lone
                              .UP单独工作响应时间.Value = 77
                              .CB内置麦克风增益.SelectedIndex = 2
                              .UP模拟麦克风增益.Value = -5
                              .CB静噪电平级别.SelectedIndex = 7
                              .CB语音播报.SelectedIndex = 1
                              .UP最大音量.Value = 100
                              .CB省电模式.SelectedIndex = 2
                              .CB延时时间.SelectedIndex = 3
                              .CB信道模式.SelectedIndex = 1
                              .CBVcode.SelectedIndex = Vc
                              ' The password is typed after ticking the box and set with Enter; only its
                              ' digits are kept.
                              .CK读写频密码.Checked = True
                              TypeKeys(.TT读写密码, "12ab34")
                              ' Enter is what sets the password; only typing into the box does not
                              ' store it.
                              Raise(.TT读写密码, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                              SaveAndOpen()
                              Assert.Equal(Rev, .CK倒放.Checked)
                              Assert.Equal(100D, .UP倒放预警时间.Value)
                              Assert.Equal(4, .CB倒放启动角度.SelectedIndex)
                              ' Start-angle index 4 is stored as 30, and the clamp test below ties
                              ' index 5 to 35, so the byte rises by 5 per index.
                              Assert.Equal(30, CInt(WW0A(21)))
                              Assert.Equal(Lone, .CK单独工作.Checked)
                              Assert.Equal(77D, .UP单独工作响应时间.Value)
                              Assert.Equal(2, .CB内置麦克风增益.SelectedIndex)
                              Assert.Equal(-5D, .UP模拟麦克风增益.Value)
                              Assert.Equal(7, .CB静噪电平级别.SelectedIndex)
                              Assert.Equal(1, .CB语音播报.SelectedIndex)
                              Assert.Equal(100D, .UP最大音量.Value)
                              Assert.Equal(2, .CB省电模式.SelectedIndex)
                              Assert.Equal(3, .CB延时时间.SelectedIndex)
                              Assert.Equal(1, .CB信道模式.SelectedIndex)
                              Assert.Equal(Vc, .CBVcode.SelectedIndex)
                              Assert.True(.CK读写频密码.Checked)
                              Assert.Equal("1234", .TT读写密码.Text)
                              ' Turning the password off clears it.
                              .CK读写频密码.Checked = False
                              SaveAndOpen()
                              Assert.False(.CK读写频密码.Checked)
                              ' WW02(24) is data byte 8 of block 02, the password flag; &HF8 marks
                              ' no password here, while a set password leaves 2 there.
                              Assert.Equal(&HF8, CInt(WW02(24)))
                          End With
                      End Sub)
    End Sub

    <Fact>
    Public Sub ReopenedPages_KeepTheirData()
        RunOnDefaults(Sub()
                          ' A page closed and made again shows and keeps what was set on it.
                          Try
                              ' The page numbers 12 and 45 are followed by work on AF2A and AFA,
                              ' which is how this code uses them.
                              OpenPage(12)
                              Forms.AF2A.UP倒放预警时间.Value = 100
                              Forms.AF2A.UP倒放延时.Value = 50
                              Forms.AF2A.UP单独工作响应时间.Value = 77
                              ' The tab to close is taken as the one just opened, which must still
                              ' be selected.
                              Forms.AF.TCclose(Forms.AF.TC.SelectedIndex)
                              OpenPage(45)
                              Forms.AFA.UP本机ID数字.Value = 1234567
                              Forms.AF.TCclose(Forms.AF.TC.SelectedIndex)
                              OpenPage(12)
                              Assert.Equal(100D, Forms.AF2A.UP倒放预警时间.Value)
                              Assert.Equal(50D, Forms.AF2A.UP倒放延时.Value)
                              Assert.Equal(77D, Forms.AF2A.UP单独工作响应时间.Value)
                              OpenPage(45)
                              Assert.Equal(1234567D, Forms.AFA.UP本机ID数字.Value)
                              ' 1234567 in BCD, low pair first, is 67 45 23 01, so &H67 in
                              ' WW03(16) shows the ID reached the data as well as the page.
                              Assert.Equal(&H67, CInt(WW03(16)))
                          Finally
                              ' This runs even after a failure, so the pages opened here do not
                              ' carry over into other tests.
                              Forms.AF.Close4ToolStripMenuItem.PerformClick()
                          End Try
                      End Sub)
    End Sub

    <Fact>
    Public Sub AF3_KeysAndOneTouch_AreKept()
        RunOnDefaults(Sub()
                          With Forms.AF3
                              .CB长按时间.SelectedIndex = 6
                              ' The boxes list key functions by code, so Array.IndexOf over the
                              ' code tables turns code 22 or 61 into the item index.
                              .CB短按SK2.SelectedIndex = Array.IndexOf(BSK2S, CByte(22))
                              .CB长按SK1.SelectedIndex = Array.IndexOf(BSK1L, CByte(61))
                              ' One-touch entry 3: on, message type, the last message.
                              Assert.True(EMLnum > 0 And E4num > 0)
                              ' Row 2 is the third one-touch entry; column 1 is its mode, column 3
                              ' its call type and column 4 its message.
                              ClickCell(2, 1)
                              .LT模式.SelectedIndex = 1
                              ClickCell(2, 3)
                              .LT呼叫类型1.SelectedIndex = 1
                              ClickCell(2, 4)
                              Dim Last As Integer = .LT短信.Items.Count - 1
                              Dim Msg As String = .LT短信.Items(Last)
                              .LT短信.SelectedIndex = Last
                              SaveAndOpen()
                              Assert.Equal(6, .CB长按时间.SelectedIndex)
                              Assert.Equal(22, CInt(WW02(110)))
                              Assert.Equal(Array.IndexOf(BSK2S, CByte(22)), .CB短按SK2.SelectedIndex)
                              Assert.Equal(Array.IndexOf(BSK1L, CByte(61)), .CB长按SK1.SelectedIndex)
                              Assert.Equal(LangStr(165), .DGV.Rows(2).Cells(1).Value)
                              Assert.Equal(LangStr(168), .DGV.Rows(2).Cells(3).Value)
                              Assert.Equal(Msg, .DGV.Rows(2).Cells(4).Value)
                              ' Message numbers are stored one-based: the last message at index
                              ' Last is kept as Last + 1.
                              Assert.Equal(Last + 1, CInt(WWKL(27)))
                              ' With no messages the entry still gets its row, with no message.
                              EMLnum = 0
                              ' AF3setup rebuilds the grid from the data, here with no messages
                              ' available.
                              Assert.True(AF3setup())
                              Assert.Equal(LangStr(168), .DGV.Rows(2).Cells(3).Value)
                              Assert.Equal("", .DGV.Rows(2).Cells(4).Value)
                              ' Mode None turns the entry off again.
                              ClickCell(2, 1)
                              .LT模式.SelectedIndex = 0
                              SaveAndOpen()
                              Assert.Equal(0, CInt(WWKL(24)))
                              Assert.Equal("", .DGV.Rows(2).Cells(3).Value)
                          End With
                      End Sub)
    End Sub

    <Fact>
    Public Sub AF3_Codes12And13_GoTogether()
        RunOnDefaults(Sub()
                          With Forms.AF3
                              ' Picking 13 for a short press puts 12 on the long press, and the reverse.
                              .CB短按SK1.SelectedIndex = Array.IndexOf(BSK1S, CByte(13))
                              ' WW02 bytes 108 to 111 hold short SK1, long SK1, short SK2 and long
                              ' SK2, so 13 on short SK1 puts 12 in 109.
                              Assert.Equal(12, CInt(WW02(109)))
                              Assert.Equal(Array.IndexOf(BSK1L, CByte(12)), .CB长按SK1.SelectedIndex)
                              .CB长按SK2.SelectedIndex = Array.IndexOf(BSK2L, CByte(13))
                              Assert.Equal(12, CInt(WW02(110)))
                              ' Leaving the pair puts the other press back to None, so the pick is kept.
                              .CB短按SK1.SelectedIndex = Array.IndexOf(BSK1S, CByte(7))
                              ' Moving short SK1 off 13 clears long SK1 to 0, which is why the 7
                              ' chosen in 108 survives the reload.
                              Assert.Equal(0, CInt(WW02(109)))
                              SaveAndOpen()
                              Assert.Equal(Array.IndexOf(BSK1S, CByte(7)), .CB短按SK1.SelectedIndex)
                              Assert.Equal(7, CInt(WW02(108)))
                              Assert.Equal(12, CInt(WW02(110)))
                              Assert.Equal(13, CInt(WW02(111)))
                              ' Data holding only one half of the pair is completed by AF3setup.
                              WW02(108) = 13
                              WW02(109) = 13
                              AF3setup()
                              Assert.Equal(13, CInt(WW02(108)))
                              Assert.Equal(12, CInt(WW02(109)))
                              ' Bytes 106 and 107 form another pair: 12 in 106 forces 13 into 107,
                              ' and the CBTKL box shows that 13.
                              WW02(106) = 12
                              WW02(107) = 5
                              AF3setup()
                              Assert.Equal(13, CInt(WW02(107)))
                              Assert.Equal(Array.IndexOf(BTKL, CByte(13)), .CBTKL.SelectedIndex)
                          End With
                      End Sub)
    End Sub

    <Fact>
    Public Sub AF4_Tones_AreKept()
        RunOnDefaults(Sub()
                          With Forms.AF4
                              ' The two tone boxes are flipped from their defaults so the reload
                              ' proves each was stored.
                              Dim Busy As Boolean = Not .CK遇忙禁发.Checked
                              Dim Fail As Boolean = Not .CK发送失败提示音.Checked
                              .CB通话允许提示音.SelectedIndex = 3
                              .CB固定提示音音量等级.SelectedIndex = 7
                              .CK遇忙禁发.Checked = Busy
                              .CK发送失败提示音.Checked = Fail
                              .CK关闭所有提示音.Checked = True
                              SaveAndOpen()
                              Assert.True(.CK关闭所有提示音.Checked)
                              ' With all tones off, the panel holding the separate tone settings
                              ' is disabled, but its values still come back unchanged.
                              Assert.False(.Panel2.Enabled)
                              Assert.Equal(3, .CB通话允许提示音.SelectedIndex)
                              Assert.Equal(7, .CB固定提示音音量等级.SelectedIndex)
                              Assert.Equal(Busy, .CK遇忙禁发.Checked)
                              Assert.Equal(Fail, .CK发送失败提示音.Checked)
                              ' Tones on again: the talk-permit tone comes back into byte 100.
                              .CK关闭所有提示音.Checked = False
                              SaveAndOpen()
                              Assert.False(.CK关闭所有提示音.Checked)
                              ' The talk-permit choice of 3 must survive a save made while all
                              ' tones were off.
                              Assert.Equal(3, .CB通话允许提示音.SelectedIndex)
                          End With
                      End Sub)
    End Sub

    <Fact>
    Public Sub AFA_Fields_AreKept()
        RunOnDefaults(Sub()
                          With Forms.AFA
                              Dim Stun As Boolean = Not .CK遥晕激活解码.Checked
                              Dim Kill As Boolean = Not .CK遥毙解码.Checked
                              .TT本机别名.Text = "Base 7"
                              .UP本机ID数字.Value = 1234567
                              .UP遥毙解码源ID.Value = 7654321
                              .CB头帧.SelectedIndex = 8
                              .CB组呼保持时间.SelectedIndex = 11
                              .CB个呼保持时间.SelectedIndex = 12
                              .CB优先信道保持时间.SelectedIndex = 13
                              .CB远程监听持续时间.SelectedIndex = 10
                              .CK遥晕激活解码.Checked = Stun
                              .CK遥毙解码.Checked = Kill
                              ' An ID set on AFA shows on the write page straight away, before any
                              ' save.
                              Assert.Equal(1234567D, Forms.AF写频.UP本机ID数字.Value)
                              SaveAndOpen()
                              Assert.Equal("Base 7", .TT本机别名.Text)
                              Assert.Equal(1234567D, .UP本机ID数字.Value)
                              Assert.Equal(&H67, CInt(WW03(16)))
                              Assert.Equal(7654321D, .UP遥毙解码源ID.Value)
                              Assert.Equal(8, .CB头帧.SelectedIndex)
                              Assert.Equal(11, .CB组呼保持时间.SelectedIndex)
                              Assert.Equal(12, .CB个呼保持时间.SelectedIndex)
                              Assert.Equal(13, .CB优先信道保持时间.SelectedIndex)
                              Assert.Equal(10, .CB远程监听持续时间.SelectedIndex)
                              Assert.Equal(Stun, .CK遥晕激活解码.Checked)
                              Assert.Equal(Kill, .CK遥毙解码.Checked)
                              ' An empty alias stays inside its field: the band start after it is kept.
                              Dim B48 As Byte = WW01(48)
                              .TT本机别名.Text = ""
                              Assert.Equal(B48, WW01(48))
                          End With
                      End Sub)
    End Sub

    <Fact>
    Public Sub AFA_RadioId_StaysInRange()
        RunOnDefaults(Sub()
                          With Forms.AFA
                              ' The highest ID is stored as the digit pairs 16 77 64 15.
                              .UP本机ID数字.Value = .UP本机ID数字.Maximum
                              Assert.Equal(New Byte() {&H15, &H64, &H77, &H16}, WW03.Skip(16).Take(4).ToArray())
                              ' Stored IDs outside 1..16776415 are shown at the nearest end.
                              For k As Integer = 16 To 19
                                  WW03(k) = &H99
                              Next
                              ' AFAsetup reads WW03 back: 99 99 99 99 is above the range and shows
                              ' as 16776415, which also lands in ID本机.
                              AFAsetup()
                              Assert.Equal(16776415D, .UP本机ID数字.Value)
                              Assert.Equal(16776415, ID本机)
                              For k As Integer = 16 To 19
                                  WW03(k) = 0
                              Next
                              ' All-zero BCD means ID 0, below the range, so the page shows 1.
                              AFAsetup()
                              Assert.Equal(1D, .UP本机ID数字.Value)
                          End With
                      End Sub)
    End Sub

    <Fact>
    Public Sub SetupRoutines_ClampStoredValues()
        RunOnDefaults(Sub()
                          ' Out-of-range bytes are shown and stored at the nearest allowed value.
                          WW0A(19) = 250
                          WW0A(21) = 37
                          WW02(84) = 12
                          ' 250 is clamped to 240, angle byte 37 drops to 35 (index 5), squelch
                          ' byte 12 falls to the last index, 9, and volume 200 falls to 127.
                          WW02(76) = 200
                          AF2setup()
                          Assert.Equal(240D, Forms.AF2A.UP倒放预警时间.Value)
                          Assert.Equal(240, CInt(WW0A(19)))
                          Assert.Equal(5, Forms.AF2A.CB倒放启动角度.SelectedIndex)
                          Assert.Equal(35, CInt(WW0A(21)))
                          Assert.Equal(9, Forms.AF2A.CB静噪电平级别.SelectedIndex)
                          Assert.Equal(127D, Forms.AF2A.UP最大音量.Value)
                          ' A tone volume level of 0 falls back to level 5.
                          WW0A(22) = 0
                          AF4setup()
                          Assert.Equal(4, Forms.AF4.CB固定提示音音量等级.SelectedIndex)
                          Assert.Equal(5, CInt(WW0A(22)))
                          ' The gain box takes -42..20 and stores 0..62.
                          Forms.AF2A.UP模拟麦克风增益.Value = 20
                          Assert.Equal(62, CInt(WW02(19)))
                      End Sub)
    End Sub
End Class
