''' <summary>
''' Digital (17) and analog (18) channel pages: add, edit and delete through the page's controls,
''' pack the data (DataToWrite) and read the channel block back (DataToCH1); and the channel rules.
''' Each test restores the built-in defaults at the end.
''' </summary>
Public Class ChannelPagesTests

    ''' <summary>
    ''' Fires the grid's protected OnCellClick through Raise, with column Col and row Row, so the
    ''' page's click code runs as for a real click. The tests rely on that code to set DGV1RI to Row
    ''' and to show the overlay editor that belongs to the column.
    ''' </summary>
    Private Shared Sub ClickCell(G As DataGridView, Col As Integer, Row As Integer)
        Raise(G, "OnCellClick", New DataGridViewCellEventArgs(Col, Row))
    End Sub

    ''' <summary>
    ''' Raises OnClick with empty event data. For buttons and list boxes this runs the same Click
    ''' handlers that a mouse click would.
    ''' </summary>
    Private Shared Sub Click(C As Control)
        Raise(C, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The overlay editors and text boxes on these pages commit their value on Leave. So each test
    ''' sets Text or Value first and then calls this to store the edit in CH and the grid.
    ''' </summary>
    Private Shared Sub Leave(C As Control)
        Raise(C, "OnLeave", EventArgs.Empty)
    End Sub

    ' Closes the next add-N dialog with OK once it shows, after Setup has set its inputs.
    Private Shared Sub Accept(D As Form, OK As Button, Optional Setup As Action = Nothing)
        ' The Windows Forms timer ticks on the UI thread's message loop, so it can act while the
        ' Click that opens D is still running. For that reason Accept is always set up before that
        ' Click.
        Dim T As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               ' Ticks that come before D is shown return at once, and the timer
                               ' keeps polling every 50 ms.
                               If Not D.Visible Then Exit Sub
                               ' The timer is disposed before Setup runs, so one Accept answers
                               ' only one showing of D. A test that adds twice, such as
                               ' DigitalAddNStepsFrequencies, calls Accept again before the second
                               ' Click.
                               T.Dispose()
                               ' Setup runs while D is open, so it can read the values the dialog
                               ' opened with before it changes them and clicks OK.
                               If Setup IsNot Nothing Then Setup()
                               OK.PerformClick()
                           End Sub
        T.Start()
    End Sub

    ' Packs every block as a write does and reads the channel block back into CH.
    Private Shared Sub PackReload()
        ' The test fails here if DataToWrite returns False while packing the blocks.
        Assert.True(DataToWrite())
        ' Parsing WW08 back into CH means the later asserts check what a write would send, not
        ' only the edits held in memory.
        DataToCH1(WW08, CH)
    End Sub

    ' DataToCH1 leaves the records it skips in CH as they were, and the packer copies all 256:
    ' channels added by a test would come back at the next pack unless marked empty here.
    Private Shared Sub Restore()
        ' The loop below then marks empty every slot that CHP gives 0.
        OpenToolStripButtonClick0("", False)
        For I As Integer = 1 To 256
            ' Byte 32 holds 0 for a digital channel and 1 for an analog one, as the add tests
            ' assert. Here 255 marks the record as unused.
            If CHP(I) = 0 Then CH(I, 32) = 255
        Next
        ' Every test also checks after its edits that Forminit is off.
        Assert.False(Forminit)
    End Sub

    ''' <summary>
    ''' Lists the digital names first and then the analog ones, reached through the index lists CHDI
    ''' and CHAI. The tests compare Count with Distinct().Count to find a name used twice.
    ''' </summary>
    Private Shared Function Names() As List(Of String)
        Dim L As New List(Of String)
        For I As Integer = 0 To CHDn - 1 : L.Add(CHname(CHDI(I))) : Next
        For I As Integer = 0 To CHAn - 1 : L.Add(CHname(CHAI(I))) : Next
        Return L
    End Function

    <Fact>
    Public Sub DigitalPageAddEditDelete()
        Run(Sub()
                Try
                    OpenPage(17)
                    ' N0 is the digital count before the add. Every later count check is made
                    ' against it.
                    Dim F = Forms.AF6数字信道1, N0 As Integer = CHDn
                    Click(F.BNAdd)
                    Assert.Equal(N0 + 1, CHDn)
                    Assert.Equal(CHDn, F.DGV1.Rows.Count)
                    ' R is the new last grid row, and Z is the CH record behind it.
                    Dim R As Integer = CHDn - 1, Z As Integer = CHDI(R)
                    Assert.Equal(0, CInt(CH(Z, 32)))
                    ' Each digital channel's name, the new one included, starts with DCH, and no
                    ' name appears twice across both kinds.
                    Assert.Equal(CHDn, Names().Where(Function(S) S.StartsWith("DCH")).Count())
                    Assert.Equal(Names().Count, Names().Distinct().Count)
                    ' name through the grid overlay
                    ClickCell(F.DGV1, 1, R)
                    Assert.Equal(R, DGV1RI)
                    Assert.True(F.TextBoxD.Visible)
                    F.TextBoxD.Text = "Test D"
                    ' Leave stores the text in CHname and in grid cell (1, R), then hides the
                    ' overlay.
                    Leave(F.TextBoxD)
                    Assert.Equal("Test D", CHname(Z))
                    Assert.Equal("Test D", F.DGV1(1, R).Value)
                    Assert.False(F.TextBoxD.Visible)
                    ' receive frequency through the grid overlay, transmit through the panel
                    ClickCell(F.DGV1, 2, R)
                    Assert.True(F.UPDrxfreq.Visible)
                    F.UPDrxfreq.Value = CDec(F起始频率 + 1.5)
                    ' The receive overlay commits on Leave. The transmit box on the panel sets CH
                    ' as soon as its Value changes, with no Leave.
                    Leave(F.UPDrxfreq)
                    Assert.False(F.UPDrxfreq.Visible)
                    F.UP发射频率.Value = CDec(F起始频率 + 2.5)
                    ' Byte 36 holds the receive frequency and byte 40 the transmit frequency.
                    ' CHFreqMHz reads either one in MHz.
                    Assert.Equal(F起始频率 + 1.5, CHFreqMHz(Z, 36))
                    Assert.Equal(F起始频率 + 2.5, CDbl(F.DGV1(3, R).Value))
                    ' slot through the grid list, colour code, power and flags through the panel
                    ClickCell(F.DGV1, 6, R)
                    Assert.True(F.LTSlot.Visible)
                    ' List index 1 sets bit &H20 of byte 52, which the grid shows as slot 2. The
                    ' colour code goes into the low nibble of the same byte.
                    F.LTSlot.SelectedIndex = 1
                    Click(F.LTSlot)
                    Assert.False(F.LTSlot.Visible)
                    Assert.Equal(&H20, CH(Z, 52) And &H20)
                    Assert.Equal("2", F.DGV1(6, R).Value.ToString())
                    F.CB色码.SelectedIndex = 7
                    Assert.Equal(7, CH(Z, 52) And &HF)
                    Assert.Equal("7", F.DGV1(5, R).Value.ToString())
                    ' Switches the power index between 0 and 1. After the pack, Pw * 2 is read
                    ' back from bits 0 and 1 of byte 33.
                    F.CB功率级别.SelectedIndex = 1 - F.CB功率级别.SelectedIndex
                    Dim Pw As Integer = F.CB功率级别.SelectedIndex
                    F.CK只接收.Checked = True
                    F.CB超时禁发时间.SelectedIndex = 5
                    F.CK单独工作.Checked = True
                    ' contact: the call type shown is that of the contact chosen
                    If E4num > 0 Then
                        ' Combo index 1 is the first contact in display order, E4P(0). The index
                        ' is stored as the two-byte value at 48.
                        F.CB发射联系人.SelectedIndex = 1
                        Assert.Equal(1, DDint(CH, Z, 48))
                        ' Reloads the panel for the selected row so that LBcall shows the text for
                        ' that contact's type.
                        AF6CHDsetup(DGV1RI)
                        Assert.Equal(LangStr(117 + E4TY(E4P(0))), F.LBcall.Text)
                    End If
                    ' page title
                    Dim T As String = CHDTitle
                    Assert.Equal(T, F.TTBalias.Text)
                    F.TTBalias.Text = "My channels"
                    ' Leaving the title box updates CHDTitle and the settings page's TTA数字信道. The
                    ' original title is put back below so later tests see it unchanged.
                    Raise(F.TTBalias, "OnLeave", EventArgs.Empty)
                    Assert.Equal("My channels", Forms.AFsetting.TTA数字信道.Text)
                    F.TTBalias.Text = T
                    Raise(F.TTBalias, "OnLeave", EventArgs.Empty)
                    Assert.Equal(T, CHDTitle)
                    Assert.False(Forminit)
                    ' pack and read back: the channel keeps its place and fields
                    PackReload()
                    Assert.Equal(N0 + 1, CHDn)
                    Z = CHDI(R)
                    Assert.Equal("Test D", CHname(Z))
                    Assert.Equal(F起始频率 + 1.5, CHFreqMHz(Z, 36))
                    Assert.Equal(F起始频率 + 2.5, CHFreqMHz(Z, 40))
                    ' &H27 combines the slot bit &H20 with colour code 7. The mask &H2F leaves out
                    ' bits &H10 and &HC0 of byte 52.
                    Assert.Equal(&H27, CH(Z, 52) And &H2F)
                    Assert.Equal(Pw * 2, CH(Z, 33) And 3)
                    Assert.Equal(&H40, CH(Z, 33) And &H40)
                    ' Timeout index 5 reads back as the value 7 in byte 44.
                    Assert.Equal(7, CInt(CH(Z, 44)))
                    Assert.Equal(8, CH(Z, 59) And 8)
                    ' Opening the page again rebuilds the grid from the reloaded CH, so the slot
                    ' cell is checked against packed data.
                    OpenPage(17)
                    Assert.Equal("2", F.DGV1(6, R).Value.ToString())
                    ' delete: the channel also leaves the zones
                    E0M(E0P(0), E0Mn(E0P(0))) = Z : E0Mn(E0P(0)) += 1
                    ' A click on column 0 selects the row without opening an overlay, so BNdel
                    ' deletes record Z.
                    ClickCell(F.DGV1, 0, R)
                    Click(F.BNdel)
                    Assert.Equal(N0, CHDn)
                    Assert.Equal(N0, F.DGV1.Rows.Count)
                    Assert.DoesNotContain("Test D", Names())
                    For I As Integer = 0 To E0Mn(E0P(0)) - 1
                        Assert.NotEqual(Z, E0M(E0P(0), I))
                    Next
                    ' After the pack the deleted record must not come back. Restore relies on the
                    ' same rule when it marks unused slots.
                    PackReload()
                    Assert.Equal(N0, CHDn)
                    Assert.DoesNotContain("Test D", Names())
                    Assert.False(Forminit)
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AnalogPageAddEditDelete()
        Run(Sub()
                Try
                    OpenPage(18)
                    Dim F = Forms.AFCA, N0 As Integer = CHAn
                    ' With 2 in UPADDn and a spacing of 0, the dialog adds two channels on one
                    ' frequency. Their names must still differ.
                    F.UPADDn.Value = 2
                    Accept(Forms.AFCAN, Forms.AFCAN.BNok, Sub() Forms.AFCAN.UP频率间隔.Value = 0)
                    Click(F.BNadd)
                    Assert.Equal(N0 + 2, CHAn)
                    Assert.Equal(CHAn, F.DGV.Rows.Count)
                    Assert.Equal(Names().Count, Names().Distinct().Count)
                    Dim R As Integer = CHAn - 1, Z As Integer = CHAI(R)
                    ' Analog records carry 1 in byte 32.
                    Assert.Equal(1, CInt(CH(Z, 32)))
                    ClickCell(F.DGV, 1, R)
                    F.TextBoxD.Text = "Test A"
                    Leave(F.TextBoxD)
                    Assert.Equal("Test A", CHname(Z))
                    ' tones: a DCS-N decode through the grid list, a CTCSS encode through the panel
                    ClickCell(F.DGV, 6, R)
                    Assert.True(F.LTRxtone.Visible)
                    ' Item 60 of the receive list is stored as a decode code at byte 58, and
                    ' Toneindex turns it back into 60. The encode tone is kept at byte 60.
                    F.LTRxtone.SelectedIndex = 60
                    Click(F.LTRxtone)
                    Assert.False(F.LTRxtone.Visible)
                    Assert.Equal(Tone(60), F.DGV(6, R).Value.ToString())
                    F.CB亚音编码.SelectedIndex = 5
                    Assert.Equal(Tone(5), F.DGV(7, R).Value.ToString())
                    ' receive only through the grid list
                    ClickCell(F.DGV, 5, R)
                    ' Item 1 of the receive-only list ticks CK只接收 and puts LangStr(513) in the
                    ' grid cell.
                    F.LTrxonly.SelectedIndex = 1
                    Click(F.LTrxonly)
                    Assert.True(F.CK只接收.Checked)
                    Assert.Equal(LangStr(513), F.DGV(5, R).Value)
                    F.UP接收频率.Value = CDec(F终止频率 - 0.5)
                    F.CB信道间隔.SelectedIndex = 1
                    F.CK尾音消除.Checked = Not F.CK尾音消除.Checked
                    Dim Tail As Boolean = F.CK尾音消除.Checked
                    F.UP复位时间.Value = 9
                    Assert.False(Forminit)
                    PackReload()
                    Assert.Equal(N0 + 2, CHAn)
                    Z = CHAI(R)
                    Assert.Equal("Test A", CHname(Z))
                    Assert.Equal(60, Toneindex(Z, 58))
                    Assert.Equal(5, Toneindex(Z, 60))
                    ' Bit &H40 is the receive-only bit that the digital page sets as well. Within
                    ' the mask &H4C, bit &H08 must also be set and bit &H04 clear.
                    Assert.Equal(&H48, CH(Z, 33) And &H4C)
                    Assert.Equal(Tail, (CH(Z, 56) And &H10) <> 0)
                    Assert.Equal(9, CInt(CH(Z, 47)))
                    Assert.Equal(F终止频率 - 0.5, CHFreqMHz(Z, 36))
                    OpenPage(18)
                    Assert.Equal("Test A", F.DGV(1, R).Value)
                    ' delete the renamed channel: it leaves the scan lists
                    If E1num > 0 Then E1M(E1P(0), E1Mn(E1P(0))) = Z : E1Mn(E1P(0)) += 1
                    ClickCell(F.DGV, 0, R)
                    Click(F.BNdel)
                    ' Two channels were added and one was deleted, so one added channel is left.
                    Assert.Equal(N0 + 1, CHAn)
                    Assert.DoesNotContain("Test A", Names())
                    If E1num > 0 Then
                        For I As Integer = 0 To E1Mn(E1P(0)) - 1
                            Assert.NotEqual(Z, E1M(E1P(0), I))
                        Next
                    End If
                    PackReload()
                    Assert.Equal(N0 + 1, CHAn)
                    Assert.DoesNotContain("Test A", Names())
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub DigitalAddNStepsFrequencies()
        Run(Sub()
                Try
                    OpenPage(17)
                    Dim F = Forms.AF6数字信道1, D = Forms.AFCDN, N0 As Integer = CHDn, Rx As Decimal, Rx0 As Decimal = F.UP接收频率.Value
                    ' S is the record shown in CB信道编号, the channel the dialog copies. S33 saves
                    ' its byte 33 so the test can show the add leaves it unchanged.
                    Dim S As Integer = CHDI(F.CB信道编号.SelectedIndex), S33 As Byte = CH(S, 33), P0 As Integer = -1
                    F.UPADDn.Value = 4
                    Accept(D, D.BNok, Sub()
                                          Rx = D.UP接收频率.Value
                                          P0 = D.CB功率级别.SelectedIndex
                                          ' UPADDn is 4, and one less gives the 3 channels checked
                                          ' below.
                                          D.UP数量.Value -= 1
                                          D.UP接收频率.Value = CDec(F起始频率 + 1)
                                          D.UP发射频率.Value = CDec(F起始频率 + 2)
                                          ' A spacing of 25 kHz is a step of 0.025 MHz, so channel
                                          ' K lies K * 0.025 MHz above the start.
                                          D.UP频率间隔.Value = 25
                                          D.CB功率级别.SelectedIndex = 1 - P0
                                          D.CK只接收.Checked = True
                                      End Sub)
                    Click(F.BNaddn)
                    Assert.Equal(Rx0, Rx)
                    ' The dialog opened on the copied channel's settings; the new channels take its own.
                    Assert.Equal(If((S33 And 2) > 0, 1, 0), P0)
                    Assert.Equal(S33, CH(S, 33))
                    Assert.Equal(N0 + 3, CHDn)
                    Assert.Equal(CHDn, F.DGV1.Rows.Count)
                    For K As Integer = 0 To 2
                        Assert.Equal(F起始频率 + 1 + K * 0.025, CHFreqMHz(CHDI(N0 + K), 36), 5)
                        Assert.Equal(F起始频率 + 2 + K * 0.025, CHFreqMHz(CHDI(N0 + K), 40), 5)
                        ' For each new channel, byte 33 holds the dialog's power, flipped to 1 -
                        ' P0, in bits 0 and 1, plus the receive-only bit &H40.
                        Assert.Equal((1 - P0) * 2 + &H40, CH(CHDI(N0 + K), 33) And &H43)
                    Next
                    ' Talkaround follows the frequencies.
                    Assert.True(F.CK脱网.Enabled)
                    F.UP发射频率.Value = F.UP接收频率.Value
                    ' CK脱网 is disabled once the transmit frequency equals the receive frequency.
                    Assert.False(F.CK脱网.Enabled)
                    ' the band's stop frequency ends the add: 3 of 5 fit
                    Accept(D, D.BNok, Sub()
                                          ' The spacing is not set again here, so it stays at 25
                                          ' kHz from the first add. Starting 0.05 MHz below the
                                          ' stop frequency, the channels sit at stop - 0.05, stop
                                          ' - 0.025 and stop. A fourth would fall outside the
                                          ' band, so 3 are added: 3 + 3 gives N0 + 6.
                                          D.UP数量.Value = 5
                                          D.UP接收频率.Value = CDec(F终止频率 - 0.05)
                                          D.UP发射频率.Value = CDec(F终止频率 - 0.05)
                                      End Sub)
                    Click(F.BNaddn)
                    Assert.Equal(N0 + 6, CHDn)
                    Assert.Equal(F终止频率, CHFreqMHz(CHDI(CHDn - 1), 40), 5)
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AnalogAddNStepsFrequencies()
        Run(Sub()
                Try
                    OpenPage(18)
                    Dim F = Forms.AFCA, D = Forms.AFCAN, N0 As Integer = CHAn
                    ' P is the power index that is not currently selected, so the new channels
                    ' cannot pass by keeping the panel's value.
                    Dim P As Integer = 1 - F.CB功率级别A.SelectedIndex
                    Accept(D, D.BNok, Sub()
                                          D.UP数量.Value = 4
                                          D.UP接收频率.Value = CDec(F终止频率 - 1)
                                          D.UP发射频率.Value = CDec(F终止频率 - 2)
                                          ' A spacing of 12.5 kHz is a step of 0.0125 MHz. The
                                          ' fourth channel transmits at stop - 2 + 0.0375, which
                                          ' is inside the band.
                                          D.UP频率间隔.Value = 12.5
                                          D.CB功率级别A.SelectedIndex = P
                                          D.CK只接收.Checked = True
                                      End Sub)
                    Click(F.BNadd)
                    Assert.Equal(N0 + 4, CHAn)
                    Assert.Equal(CHAn, F.DGV.Rows.Count)
                    For K As Integer = 0 To 3
                        Assert.Equal(1, CInt(CH(CHAI(N0 + K), 32)))
                        Assert.Equal(P * 2 + &H40, CH(CHAI(N0 + K), 33) And &H43)
                        Assert.Equal(F终止频率 - 1 + K * 0.0125, CHFreqMHz(CHAI(N0 + K), 36), 5)
                        Assert.Equal(F终止频率 - 2 + K * 0.0125, CHFreqMHz(CHAI(N0 + K), 40), 5)
                    Next
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AnalogPageOffersTheScanListsAndAlarms()
        Run(Sub()
                Try
                    OpenPage(18)
                    ' Page 16 adds a scan list and page 466 adds an emergency system. Page 18 is
                    ' then opened again so that its combos are rebuilt.
                    OpenPage(16)
                    Click(Forms.AFE1扫描.BNAdd)
                    OpenPage(466)
                    Click(Forms.AF5.BNAdd)
                    OpenPage(18)
                    Dim F = Forms.AFCA
                    ' Item 0 of each combo sits before the lists, so list k in display order is
                    ' item k + 1, and the newest is item E1num.
                    Assert.Equal(E1num + 1, F.CB扫描列表A.Items.Count)
                    Assert.Equal(E1Namebuf(E1P(E1num - 1)), F.CB扫描列表A.Items(E1num))
                    Assert.Equal(EMnum + 1, F.CB紧急报警系统.Items.Count)
                    Assert.Equal(EMNamebuf(EMP(EMnum - 1)), F.CB紧急报警系统.Items(EMnum))
                    F.CB紧急报警系统.SelectedIndex = EMnum
                    ' On an analog channel, byte 52 holds the index of the emergency combo
                    ' directly. A digital channel uses the same byte for slot and colour code.
                    Assert.Equal(EMnum, CInt(CH(CHAI(F.CB信道编号.SelectedIndex), 52)))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub FrequenciesStayInTheBand()
        Run(Sub()
                Try
                    OpenPage(17)
                    Dim F = Forms.AF6数字信道1
                    ' The numeric controls on both pages take their limits from the band, F起始频率 to
                    ' F终止频率.
                    Assert.Equal(CDec(F起始频率), F.UP接收频率.Minimum)
                    Assert.Equal(CDec(F终止频率), F.UPDtxfreq.Maximum)
                    Assert.Equal(CDec(F终止频率), Forms.AFCA.UP发射频率.Maximum)
                    Dim Z As Integer = CHDI(0)
                    ' the offset copy is clamped to the band
                    F.UP偏移.Value = F.UP偏移.Maximum
                    F.UP接收频率.Value = CDec(F终止频率 - 1)
                    ' Receive frequency plus the largest offset would pass the stop frequency, so
                    ' the copied transmit frequency is clamped to F终止频率.
                    Click(F.BNcopyT)
                    Assert.Equal(F终止频率, CHFreqMHz(Z, 40))
                    ' between the VHF and UHF bands a frequency snaps to the nearer edge
                    Assert.Equal(174.0, FreqCheck(200))
                    Assert.Equal(400.0, FreqCheck(300))
                    Assert.Equal(150.0, FreqCheck(150))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ToneCodesRoundTrip()
        Run(Sub()
                Try
                    OpenPage(18)
                    Dim F = Forms.AFCA, Z As Integer = CHAI(0)
                    ClickCell(F.DGV, 0, 0)
                    ' Each index is stored through the decode combo and read back from byte 58.
                    ' The values include both ends of the list, 0 and 260.
                    For Each K As Integer In {0, 1, 50, 51, 155, 156, 260}
                        F.CB亚音解码.SelectedIndex = K
                        Assert.Equal(K, Toneindex(Z, 58))
                    Next
                    ' a code that is in no table becomes "no tone"
                    CH(Z, 60) = &H99 : CH(Z, 61) = &H4
                    ' The first Toneindex call finds no match and writes the no-tone code back,
                    ' leaving 255 in byte 61. The second call then reads 0 from the stored bytes.
                    Assert.Equal(0, Toneindex(Z, 60))
                    Assert.Equal(0, Toneindex(Z, 60))
                    Assert.Equal(255, CInt(CH(Z, 61)))
                    ' tone sync copies decode to encode
                    F.Ck亚音同步.Checked = True
                    F.CB亚音解码.SelectedIndex = 70
                    Assert.Equal(70, Toneindex(Z, 60))
                    F.Ck亚音同步.Checked = False
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub NamesStayUnique()
        Run(Sub()
                Try
                    OpenPage(17)
                    Dim F = Forms.AF6数字信道1, Z As Integer = CHDI(0), Old As String = CHname(Z)
                    ClickCell(F.DGV1, 0, 0)
                    ' Gives a digital channel the name of an analog one. The name is refused, and
                    ' both CHname and the box go back to the old name.
                    F.TT信道别名.Text = CHname(CHAI(0))
                    Leave(F.TT信道别名)
                    Assert.Equal(Old, CHname(Z))
                    Assert.Equal(Old, F.TT信道别名.Text)
                    ' A 17-character name is refused as well.
                    F.TT信道别名.Text = "12345678901234567"
                    Leave(F.TT信道别名)
                    Assert.Equal(Old, CHname(Z))
                    ' slot 256 counts as used
                    Dim NB(256) As String, U(256) As Integer
                    NB(256) = "T1" : U(256) = 1
                    Assert.Equal("T2", NewName_CheckCH(256, NB, "T", U))
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ChannelLimitIs256()
        Run(Sub()
                Try
                    OpenPage(17)
                    Dim F = Forms.AF6数字信道1
                    ' The add count is limited to the free slots shared by both kinds, 256 - CHDn
                    ' - CHAn.
                    Assert.Equal(CDec(256 - CHDn - CHAn), F.UPADDn.Maximum)
                    F.UPADDn.Value = F.UPADDn.Maximum
                    Accept(Forms.AFCDN, Forms.AFCDN.BNok, Sub() Forms.AFCDN.UP频率间隔.Value = 0)
                    Click(F.BNaddn)
                    Assert.Equal(256, CHDn + CHAn)
                    Assert.False(F.BNAdd.Enabled)
                    Assert.False(F.BNaddn.Enabled)
                    Assert.False(F.UPADDn.Enabled)
                    Assert.Equal(256, Names().Distinct().Count)
                    ' OnClick runs even on a disabled button, so this checks that the handler
                    ' itself stops at 256.
                    Click(F.BNAdd)
                    Assert.Equal(256, CHDn + CHAn)
                    OpenPage(18)
                    Assert.False(Forms.AFCA.BNadd.Enabled)
                    ' one deleted, one may be added again
                    OpenPage(17)
                    ' Deleting row 3 frees one slot. That enables BNAdd again, and one more add
                    ' brings the total back to 256 with unique names.
                    ClickCell(F.DGV1, 0, 3)
                    Click(F.BNdel)
                    Assert.True(F.BNAdd.Enabled)
                    Click(F.BNAdd)
                    Assert.Equal(256, CHDn + CHAn)
                    Assert.Equal(256, Names().Distinct().Count)
                Finally
                    Restore()
                End Try
            End Sub)
    End Sub
End Class
