' Builds the program's startup tables and reusable byte buffers. FormLoad fills the localized
' label table LS, the IDRS hex strings, the tone lists and the bit masks, then fills the read,
' write and clock buffers by calling this module's other routines in a fixed sequence. Each buffer
' routine stamps one frame layout into an existing array in place: two 5F bytes, a length at
' offset 2, fixed bytes 4 to 11, a second length at offset 12, an ID at offset 14, and a tail
' ending in 55 AA. KEYinit later turns a byte list into ComboBox entries through LS.
Option Explicit On
Module Form初始化
    Public 按键表(3, 100)
    ''' <summary>
    ''' Index 0 is "None", 1 to 50 hold numeric tones, 51 to 155 the "N" codes and 156 to 260 the
    ''' same codes with an "I" suffix in the same order; 261 to 265 are not set here.
    ''' </summary>
    Public Tone(265) As String
    ''' <summary>
    ''' One two-byte row per Tone index, filled by 亚音初始化; row 0 is 255,255 for "None".
    ''' </summary>
    Public Tonelist(265, 1) As Byte

    ''' <summary>
    ''' Reverse lookup from a numeric tone value to its Tone index, e.g. CtcssIndex(670) = 1; the
    ''' bound of 5000 covers the largest value, 2541.
    ''' </summary>
    Public CtcssIndex(5000) As Integer
    ''' <summary>
    ''' Reverse lookup from the OtoDEC value of an "N" code to its Tone index; CcdssIndex below does
    ''' the same for the "I" codes.
    ''' </summary>
    Public CdcssIndex(3000) As Integer
    Public CcdssIndex(3000) As Integer
    ''' <summary>
    ''' Template for IDRS_INIT, which writes its two lengths straight into this array, so its
    ''' contents change after FormLoad.
    ''' </summary>
    Public IDRS00() As Byte = {95, 95, &H0, &H0, &H0, 38, &H0, 35, &H2, &H0, 85, 17, &H0, &H0}

    ''' <summary>
    ''' Order matters: LS defaults are written before the specific labels so those labels are not
    ''' overwritten, and the tone tables are complete before the buffers are built.
    ''' </summary>
    Public Sub FormLoad()
        Dim I As Integer
        Dim m As Integer
        For I = 0 To UBound(TCJJ)
            TCSS(I) = LangStr(TCJJ(I))
        Next
        ' Every slot 1900 to 1999 of row 0 gets the "none" text first, so any key function without
        ' its own label still shows something; rows 1 and 2 repeat this pattern.
        For m = 1900 To 1999
            LS(0, m) = "无"
        Next
        LS(0, 1901) = "区域切换"
        LS(0, 1907) = "提示音开关"
        LS(0, 1910) = "电池电量指示"
        LS(0, 1911) = "中转/ 脱网"
        LS(0, 1912) = "紧急告警退出"
        LS(0, 1913) = "紧急告警"
        LS(0, 1914) = "功率调整"
        LS(0, 1922) = "静噪开关"
        LS(0, 1924) = "模拟监听"
        LS(0, 1925) = "扫描开关"
        LS(0, 1926) = "扫描杂散信道删除"
        LS(0, 1961) = "广播语音呼叫"
        LS(0, 1915) = "静噪级别"
        LS(0, 1962) = "录音播放"
        LS(0, 1963) = "RTC时间播报"

        For m = 1900 To 1999
            LS(1, m) = "None"
        Next

        LS(1, 1901) = "Zone Selection"
        LS(1, 1907) = "All Alert Tones On/Off"
        LS(1, 1910) = "Battery Indicator"
        LS(1, 1911) = "Repeater/Talkaround"
        LS(1, 1912) = "Emergrncy Off"
        LS(1, 1913) = "Emergrncy On"
        LS(1, 1914) = "High/Low Power"
        LS(1, 1922) = "Squelch On/Off"
        LS(1, 1924) = "Monitor"
        LS(1, 1925) = "Scan"
        LS(1, 1926) = "Nuisance Channel Delete"
        LS(1, 1961) = "broadcast Call"
        LS(1, 1915) = "Squelch Level"
        LS(1, 1962) = "录音播放"
        LS(1, 1963) = "RTC时间播报"

        For m = 1900 To 1999
            LS(2, m) = "없음"
        Next

        LS(2, 1901) = "Zone Selection"
        LS(2, 1907) = "All Alert Tones On/Off"
        LS(2, 1910) = "Battery Indicator"
        LS(2, 1911) = "Repeater/Talkaround"
        LS(2, 1912) = "Emergrncy Off"
        LS(2, 1913) = "Emergrncy On"
        LS(2, 1914) = "High/Low Power"
        LS(2, 1922) = "Squelch On/Off"
        LS(2, 1924) = "Monitor"
        LS(2, 1925) = "스캔"
        LS(2, 1926) = "Nuisance Channel Delete"
        LS(2, 1961) = "broadcast Call"
        LS(2, 1915) = "Squelch Level"
        LS(2, 1962) = "录音播放"
        LS(2, 1963) = "RTC时间播报"

        IDRS(1) = "5F 5F 0D 01 00 26 00 23 02 00 55 11 01 01"
        IDRS(2) = "5F 5F 85 08 00 26 00 23 02 00 55 11 79 08"
        IDRS(3) = "5F 5F 2D 00 00 26 00 23 02 00 55 11 21 00 00"
        IDRS(4) = "5F 5F 4D 28 00 26 00 23 02 00 55 11 41 28"
        IDRS(5) = "5F 5F 11 03 00 26 00 23 02 00 55 11 05 03 00"
        IDRS(6) = "5F 5F 4D 0B 00 26 00 23 02 00 55 11 41 0B 00"
        Dim n As Integer
        ' Length derived from E0n: with E0n = 2, n = 33 and the first length written is n + 12 =
        ' 45.
        n = 1 + 16 * E0n
        ' The array is passed by reference even though the parameter is ByVal, so this call also
        ' changes IDRS00.
        IDRS(7) = IDRS_INIT(IDRS00, n + 16 - 4, n)
        IDRS(7) = "5F 5F 4D 04 00 26 00 23 02 00 55 11 41 04 00 "
        IDRS(8) = "5F 5F 0D 48 00 26 00 23 02 00 55 11 01 48 00"
        IDRS(9) = "5F"
        IDRS(10) = "5F 5F 2F 00 00 26 00 23 02 00 55 11 23 00 00"
        亚音初始化()
        RR数组初始化()
        WW数组初始化0()
        Dim K As Integer
        ' Builds single-bit masks, e.g. K = 3 gives Bitor = 8 for setting the bit and Bitand = 247
        ' for clearing it.
        For K = 0 To 7
            Bitor(K) = 2 ^ K
            Bitand(K) = 255 - Bitor(K)
        Next

        时钟数据初始()
    End Sub

    ''' <summary>
    ''' Puts L1 at offset 2 and L2 at offset 12 of D through IntToD, then renders bytes 0 to 13 with
    ''' Array_string.
    ''' </summary>
    Function IDRS_INIT(ByVal D() As Byte, ByVal L1 As Integer, L2 As Integer) As String
        IntToD(D, 2, L1)
        IntToD(D, 12, L2)
        Return Array_string(D, 0, 13)
    End Function

    ''' <summary>
    ''' Builds the clock frame in WWT1 from the current local time; WWT1 needs at least 340 bytes
    ''' because the tail sits at 336 to 339.
    ''' </summary>
    Sub 时钟数据初始()
        Dim d As Date = Now
        Dim Y As Integer = d.Year
        Dim i As Integer
        For i = 0 To 307
            WWT1(i) = 0
        Next
        WWT1(0) = 95
        WWT1(1) = 95
        WWT1(2) = 78
        WWT1(3) = 1
        WWT1(4) = 0
        WWT1(5) = 50
        WWT1(6) = 0
        WWT1(7) = 38
        WWT1(8) = 2
        WWT1(9) = 0
        WWT1(10) = 0
        WWT1(11) = 9
        WWT1(12) = 66
        WWT1(13) = 1
        WWT1(14) = 0
        WWT1(15) = 16
        ' The year goes in through IntToD; month, weekday, day, hour, minute and second follow at
        ' even offsets 18 to 28, each value byte followed by a zero byte.
        IntToD(WWT1, 16, Y)
        WWT1(18) = CByte(d.Month)
        WWT1(19) = 0
        ' DayOfWeek converts to 0 for Sunday up to 6 for Saturday.
        WWT1(20) = CByte(d.DayOfWeek)
        WWT1(21) = 0
        WWT1(22) = CByte(d.Day)
        WWT1(23) = 0
        WWT1(24) = CByte(d.Hour)
        WWT1(25) = 0
        WWT1(26) = CByte(d.Minute)
        WWT1(27) = 0
        WWT1(28) = CByte(d.Second)
        WWT1(29) = 0
        IntToD(WWT1, 30, d.Millisecond)
        ' Frame tail: FF FF then 55 AA, as in the other buffers.
        WWT1(336) = 255
        WWT1(337) = 255
        WWT1(338) = 85
        WWT1(339) = 170
        ' Also zeroes 308 to 335, which the first loop skipped; bytes 30 to 32 are left alone, so
        ' the millisecond value stays.
        For i = 33 To 335
            WWT1(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Each read buffer gets L1 = L2 + 12, e.g. RR03 gets 45 and 33.
    ''' </summary>
    Sub RR数组初始化()
        RR_init(SC.RR01, 1, 257 + 3 * 4, 257)
        RR_init(SC.RR02, 2, 2169 + 3 * 4, 2169)
        RR_init(SC.RR03, 3, 33 + 3 * 4, 33)
        RR_init(SC.RR04, 4, 10305 + 3 * 4, 10305)
        RR_init(SC.RR05, 5, 773 + 3 * 4, 773)
        RR_init(SC.RR06, 6, 2881 + 3 * 4, 2881)
        RR_init(Adim.RR07, 7, 1089 + 3 * 4, 1089)
        RR_init(SC.RR08, 8, 18433 + 3 * 4, 18433)
        RR_init(SC.RRFF, 255, 601 + 3 * 4, 601)

        ' IDs 256 and 257 fit because RR_init writes the ID through IntToD from an Integer.
        RR_init(SC.RR32, 50, 33 + 3 * 4, 33)
        RR_init(SC.RR0A, 10, 35 + 3 * 4, 35)
        RR_init(SC.RRKL, 256, 26 + 3 * 4, 26)
        RR_init(SC.RRML, 257, 16514 + 3 * 4, 16514)
    End Sub

    ''' <summary>
    ''' Same header as RR_init, but only the last four bytes are rewritten, so body bytes 16 to m-4
    ''' keep whatever the caller had there.
    ''' </summary>
    Sub RW_initT(ByVal D() As Byte, ByVal ID As Integer, ByVal L1 As Integer, ByVal L2 As Integer)
        Dim m As Integer = UBound(D)
        D(0) = &H5F
        D(1) = &H5F
        IntToD(D, 2, L1)
        D(4) = 0
        D(5) = 35
        D(6) = 0
        D(7) = 38
        D(8) = 2
        D(9) = 0
        D(10) = 68
        D(11) = 17
        IntToD(D, 12, L2)
        IntToD(D, 14, ID)
        D(m - 3) = &HFF
        D(m - 2) = &HFF
        D(m - 1) = &H55
        D(m) = &HAA
    End Sub

    ''' <summary>
    ''' Fills D in place: the caller's array gets the header, FF from offset 16 through m-2, then 55
    ''' AA, so the tail always reads FF 55 AA; D needs an upper bound of at least 15 for the header
    ''' writes.
    ''' </summary>
    Sub RR_init(ByVal D() As Byte, ByVal ID As Integer, ByVal L1 As Integer, ByVal L2 As Integer)
        Dim m As Integer = UBound(D)
        D(0) = &H5F
        D(1) = &H5F
        IntToD(D, 2, L1)
        D(4) = 0
        D(5) = 35
        D(6) = 0
        D(7) = 38
        D(8) = 2
        D(9) = 0
        D(10) = 68
        D(11) = 17
        IntToD(D, 12, L2)
        IntToD(D, 14, ID)
        Dim i As Integer
        For i = 16 To m - 2
            D(i) = &HFF
        Next
        D(m - 1) = &H55
        D(m) = &HAA
    End Sub

    ''' <summary>
    ''' For IDs 1 to 6, 8, 50, 10 and 255, each write length is one more than its read counterpart
    ''' (258 against 257); KL and ML use the same lengths as their read buffers.
    ''' </summary>
    Sub WW数组初始化0()
        WW_init(SC.WW01, 1, 258 + 3 * 4, 258)
        WW_init(SC.WW02, 2, 2170 + 3 * 4, 2170)
        WW_init(SC.WW03, 3, 34 + 3 * 4, 34)
        WW_init(SC.WW04, 4, 10306 + 3 * 4, 10306)
        WW_init(SC.WW05, 5, 774 + 3 * 4, 774)
        WW_init(SC.WW06, 6, 2882 + 3 * 4, 2882)

        Dim N As Integer

        ' One more than n in FormLoad: with E0n = 2, N = 34 and L1 = 46.
        N = 2 + 16 * E0n
        WW_init(Adim.WW07, 7, N + 16 - 4, N)
        WW_init(SC.WW08, 8, 18434 + 3 * 4, 18434)


        SC.WWFF(15) = &HFF
        SC.WWFF(16) = 1
        SC.WWFF(17) = 0
        SC.WWFF(18) = 2
        SC.WWFF(19) = 0
        SC.WWFF(20) = 3
        SC.WWFF(21) = 0

        WW_init(SC.WW32, 50, 34 + 3 * 4, 34)
        WW_init(SC.WW0A, 10, 36 + 3 * 4, 36)
        WW_init(SC.WWFF, 255, 602 + 3 * 4, 602)
        ' IDs 256 and 257 do not fit WW_init's Byte parameter, so these go through WW_init1; here
        ' L1 = 26 + 8 + 4 = 38.
        WW_init1(SC.WWKL, 256, 26 + 8 + 4, 26)
        WW_init1(SC.WWML, 257, 16514 + 8 + 4, 16514)
    End Sub

    ''' <summary>
    ''' Re-stamps only buffers 04, 06, 07 and 08, and gives WW07 the fixed length 1090 rather than
    ''' the E0n-based one.
    ''' </summary>
    Sub WW数组初始化()
        WW_init(SC.WW04, 4, 10306 + 3 * 4, 10306)
        WW_init(SC.WW06, 6, 2882 + 3 * 4, 2882)
        WW_init(Adim.WW07, 7, 1090 + 3 * 4, 1090)
        WW_init(SC.WW08, 8, 18434 + 3 * 4, 18434)

    End Sub

    ''' <summary>
    ''' Same byte layout as RR_init, with the ID written through IntToD so values above 255 work.
    ''' </summary>
    Sub WW_init1(ByVal D() As Byte, ByVal ID As Integer, ByVal L1 As Integer, ByVal L2 As Integer)
        Dim m As Integer = UBound(D)
        D(0) = &H5F
        D(1) = &H5F
        IntToD(D, 2, L1)
        D(4) = 0
        D(5) = 35
        D(6) = 0
        D(7) = 38
        D(8) = 2
        D(9) = 0
        D(10) = 68
        D(11) = 17
        IntToD(D, 12, L2)
        IntToD(D, 14, ID)
        Dim i As Integer
        For i = 16 To m - 2
            D(i) = &HFF
        Next
        D(m - 1) = &H55
        D(m) = &HAA
    End Sub

    ''' <summary>
    ''' The ID is a Byte, so only 0 to 255 fit; it goes to offset 14 with a zero at offset 15.
    ''' </summary>
    Sub WW_init(ByVal D() As Byte, ByVal ID As Byte, ByVal L1 As Integer, ByVal L2 As Integer)
        Dim m As Integer = UBound(D)
        D(0) = &H5F
        D(1) = &H5F
        IntToD(D, 2, L1)
        D(4) = 0
        D(5) = 35
        D(6) = 0
        D(7) = 38
        D(8) = 2
        D(9) = 0
        D(10) = 68
        D(11) = 17
        IntToD(D, 12, L2)
        D(14) = ID
        D(15) = 0
        Dim i As Integer
        For i = 16 To m - 2
            D(i) = &HFF
        Next
        D(m - 1) = &H55
        D(m) = &HAA
    End Sub

    ''' <summary>
    ''' With Clear False only the header and the final 55 AA are rewritten, so a filled body keeps
    ''' its data; byte m-2 is then left unchanged too.
    ''' </summary>
    Sub WW_initC(ByVal D() As Byte, ByVal ID As Byte, ByVal L1 As Integer, ByVal L2 As Integer, ByVal Clear As Boolean)
        Dim m As Integer = UBound(D)
        D(0) = &H5F
        D(1) = &H5F
        IntToD(D, 2, L1)
        D(4) = 0
        D(5) = 35
        D(6) = 0
        D(7) = 38
        D(8) = 2
        D(9) = 0
        D(10) = 68
        D(11) = 17
        IntToD(D, 12, L2)
        D(14) = ID
        D(15) = 0
        If Clear Then
            Dim i As Integer

            For i = 16 To m - 2
                D(i) = &HFF
            Next
        End If
        D(m - 1) = &H55
        D(m) = &HAA
    End Sub

    ''' <summary>
    ''' Rebuilds the list so item n matches D(n): a byte value of 5 shows LS(LangCode, 605), so the
    ''' labels come from slots 600 to 855.
    ''' </summary>
    Sub KEYinit(ByVal D() As Byte, ByVal BN As System.Windows.Forms.ComboBox)
        BN.Items.Clear()
        Dim L1 As String
        Dim K As Byte
        For n = 0 To D.Length - 1
            K = D(n)
            L1 = LS(LangCode, K + 600)
            BN.Items.Add(L1)
        Next
    End Sub

    ''' <summary>
    ''' Fills Tone, then derives Tonelist and the three reverse indexes from it.
    ''' </summary>
    Sub 亚音初始化()

        Tone(0) = "None"

        Tone(1) = "670"
        Tone(2) = "693"
        Tone(3) = "719"
        Tone(4) = "744"
        Tone(5) = "770"
        Tone(6) = "797"
        Tone(7) = "825"
        Tone(8) = "854"
        Tone(9) = "885"
        Tone(10) = "915"
        Tone(11) = "948"
        Tone(12) = "974"
        Tone(13) = "1000"
        Tone(14) = "1035"
        Tone(15) = "1072"
        Tone(16) = "1109"
        Tone(17) = "1148"
        Tone(18) = "1188"
        Tone(19) = "1230"
        Tone(20) = "1273"
        Tone(21) = "1318"
        Tone(22) = "1365"
        Tone(23) = "1413"
        Tone(24) = "1462"
        Tone(25) = "1514"
        Tone(26) = "1567"
        Tone(27) = "1598"
        Tone(28) = "1622"
        Tone(29) = "1655"
        Tone(30) = "1679"
        Tone(31) = "1713"
        Tone(32) = "1738"
        Tone(33) = "1773"
        Tone(34) = "1799"
        Tone(35) = "1835"
        Tone(36) = "1862"
        Tone(37) = "1899"
        Tone(38) = "1928"
        Tone(39) = "1966"
        Tone(40) = "1995"
        Tone(41) = "2035"
        Tone(42) = "2065"
        Tone(43) = "2107"
        Tone(44) = "2181"
        Tone(45) = "2257"
        Tone(46) = "2291"
        Tone(47) = "2336"
        Tone(48) = "2418"
        Tone(49) = "2503"
        Tone(50) = "2541"

        Tone(51) = "D023N"
        Tone(52) = "D025N"
        Tone(53) = "D026N"
        Tone(54) = "D031N"
        Tone(55) = "D032N"
        Tone(56) = "D036N"
        Tone(57) = "D043N"
        Tone(58) = "D047N"
        Tone(59) = "D051N"
        Tone(60) = "D053N"
        Tone(61) = "D054N"
        Tone(62) = "D065N"
        Tone(63) = "D071N"
        Tone(64) = "D072N"
        Tone(65) = "D073N"
        Tone(66) = "D074N"
        Tone(67) = "D114N"
        Tone(68) = "D115N"
        Tone(69) = "D116N"
        Tone(70) = "D122N"
        Tone(71) = "D125N"
        Tone(72) = "D131N"
        Tone(73) = "D132N"
        Tone(74) = "D134N"
        Tone(75) = "D143N"
        Tone(76) = "D145N"
        Tone(77) = "D152N"
        Tone(78) = "D155N"
        Tone(79) = "D156N"
        Tone(80) = "D162N"
        Tone(81) = "D165N"
        Tone(82) = "D172N"
        Tone(83) = "D174N"
        Tone(84) = "D205N"
        Tone(85) = "D212N"
        Tone(86) = "D223N"
        Tone(87) = "D225N"
        Tone(88) = "D226N"
        Tone(89) = "D243N"
        Tone(90) = "D244N"
        Tone(91) = "D245N"
        Tone(92) = "D246N"
        Tone(93) = "D251N"
        Tone(94) = "D252N"
        Tone(95) = "D255N"
        Tone(96) = "D261N"
        Tone(97) = "D263N"
        Tone(98) = "D265N"
        Tone(99) = "D266N"
        Tone(100) = "D271N"
        Tone(101) = "D274N"
        Tone(102) = "D306N"
        Tone(103) = "D311N"
        Tone(104) = "D315N"
        Tone(105) = "D325N"
        Tone(106) = "D331N"
        Tone(107) = "D332N"
        Tone(108) = "D343N"
        Tone(109) = "D346N"
        Tone(110) = "D351N"
        Tone(111) = "D356N"
        Tone(112) = "D364N"
        Tone(113) = "D365N"
        Tone(114) = "D371N"
        Tone(115) = "D411N"
        Tone(116) = "D412N"
        Tone(117) = "D413N"
        Tone(118) = "D423N"
        Tone(119) = "D431N"
        Tone(120) = "D432N"
        Tone(121) = "D445N"
        Tone(122) = "D446N"
        Tone(123) = "D452N"
        Tone(124) = "D454N"
        Tone(125) = "D455N"
        Tone(126) = "D462N"
        Tone(127) = "D464N"
        Tone(128) = "D465N"
        Tone(129) = "D466N"
        Tone(130) = "D503N"
        Tone(131) = "D506N"
        Tone(132) = "D516N"
        Tone(133) = "D523N"
        Tone(134) = "D526N"
        Tone(135) = "D532N"
        Tone(136) = "D546N"
        Tone(137) = "D565N"
        Tone(138) = "D606N"
        Tone(139) = "D612N"
        Tone(140) = "D624N"
        Tone(141) = "D627N"
        Tone(142) = "D631N"
        Tone(143) = "D632N"
        Tone(144) = "D645N"
        Tone(145) = "D654N"
        Tone(146) = "D662N"
        Tone(147) = "D664N"
        Tone(148) = "D703N"
        Tone(149) = "D712N"
        Tone(150) = "D723N"
        Tone(151) = "D731N"
        Tone(152) = "D732N"
        Tone(153) = "D734N"
        Tone(154) = "D743N"
        Tone(155) = "D754N"



        Tone(156) = "D023I"
        Tone(157) = "D025I"
        Tone(158) = "D026I"
        Tone(159) = "D031I"
        Tone(160) = "D032I"
        Tone(161) = "D036I"
        Tone(162) = "D043I"
        Tone(163) = "D047I"
        Tone(164) = "D051I"
        Tone(165) = "D053I"
        Tone(166) = "D054I"
        Tone(167) = "D065I"
        Tone(168) = "D071I"
        Tone(169) = "D072I"
        Tone(170) = "D073I"
        Tone(171) = "D074I"
        Tone(172) = "D114I"
        Tone(173) = "D115I"
        Tone(174) = "D116I"
        Tone(175) = "D122I"
        Tone(176) = "D125I"
        Tone(177) = "D131I"
        Tone(178) = "D132I"
        Tone(179) = "D134I"
        Tone(180) = "D143I"
        Tone(181) = "D145I"
        Tone(182) = "D152I"
        Tone(183) = "D155I"
        Tone(184) = "D156I"
        Tone(185) = "D162I"
        Tone(186) = "D165I"
        Tone(187) = "D172I"
        Tone(188) = "D174I"
        Tone(189) = "D205I"
        Tone(190) = "D212I"
        Tone(191) = "D223I"
        Tone(192) = "D225I"
        Tone(193) = "D226I"
        Tone(194) = "D243I"
        Tone(195) = "D244I"
        Tone(196) = "D245I"
        Tone(197) = "D246I"
        Tone(198) = "D251I"
        Tone(199) = "D252I"
        Tone(200) = "D255I"
        Tone(201) = "D261I"
        Tone(202) = "D263I"
        Tone(203) = "D265I"
        Tone(204) = "D266I"
        Tone(205) = "D271I"
        Tone(206) = "D274I"
        Tone(207) = "D306I"
        Tone(208) = "D311I"
        Tone(209) = "D315I"
        Tone(210) = "D325I"
        Tone(211) = "D331I"
        Tone(212) = "D332I"
        Tone(213) = "D343I"
        Tone(214) = "D346I"
        Tone(215) = "D351I"
        Tone(216) = "D356I"
        Tone(217) = "D364I"
        Tone(218) = "D365I"
        Tone(219) = "D371I"
        Tone(220) = "D411I"
        Tone(221) = "D412I"
        Tone(222) = "D413I"
        Tone(223) = "D423I"
        Tone(224) = "D431I"
        Tone(225) = "D432I"
        Tone(226) = "D445I"
        Tone(227) = "D446I"
        Tone(228) = "D452I"
        Tone(229) = "D454I"
        Tone(230) = "D455I"
        Tone(231) = "D462I"
        Tone(232) = "D464I"
        Tone(233) = "D465I"
        Tone(234) = "D466I"
        Tone(235) = "D503I"
        Tone(236) = "D506I"
        Tone(237) = "D516I"
        Tone(238) = "D523I"
        Tone(239) = "D526I"
        Tone(240) = "D532I"
        Tone(241) = "D546I"
        Tone(242) = "D565I"
        Tone(243) = "D606I"
        Tone(244) = "D612I"
        Tone(245) = "D624I"
        Tone(246) = "D627I"
        Tone(247) = "D631I"
        Tone(248) = "D632I"
        Tone(249) = "D645I"
        Tone(250) = "D654I"
        Tone(251) = "D662I"
        Tone(252) = "D664I"
        Tone(253) = "D703I"
        Tone(254) = "D712I"
        Tone(255) = "D723I"
        Tone(256) = "D731I"
        Tone(257) = "D732I"
        Tone(258) = "D734I"
        Tone(259) = "D743I"
        Tone(260) = "D754I"

        Dim K As Integer
        For K = 1 To 2000
            CtcssIndex(K) = 0
            CdcssIndex(K) = 0
            CcdssIndex(K) = 0
        Next
        Tonelist(0, 0) = 255
        Tonelist(0, 1) = 255
        For K = 1 To 50
            ' The numeric text becomes the index directly, e.g. "670" gives CtcssIndex(670) = 1.
            Dim T2 = CDbl(Tone(K))
            CtcssIndex(CInt(T2)) = K
            Z_SUB.IntToDD(Tonelist, K, 0, CInt(T2))

        Next
        For K = 51 To 155
            ' The OtoDEC result is used as an array index, so it must stay within 0 to 3000.
            Dim T2 = OtoDEC(Tone(K))
            CdcssIndex(T2) = K
            Z_SUB.IntToDD(Tonelist, K, 0, T2)
            ' Adds 128 to the row's second byte for the "N" block; the "I" block below adds 192,
            ' so the two blocks get different second-byte values for the same code.
            Tonelist(K, 1) += 128
        Next
        For K = 156 To 260
            Dim T2 = OtoDEC(Tone(K))
            CcdssIndex(T2) = K
            Z_SUB.IntToDD(Tonelist, K, 0, T2)
            Tonelist(K, 1) += 192
        Next

    End Sub

End Module
