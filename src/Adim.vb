Module Adim
    '--- Status and scratch
    ' Result of the last step. MCUGET1 has a local of the same name.
    Public Runcode As Boolean
    ' Last error or message text, shown through FormMsgBox.
    Public Runng As String = ""
    ' Shared scratch offset; many routines declare their own P instead.
    Public P As Integer
    ' True while code fills controls; guarded event handlers exit while it is set.
    Public Forminit As Boolean = False
    ' Busy guard.
    Public Working As Boolean = False
    ' TickCount at the last port close.
    Public Tnow9 As Integer
    ' Log switch for the load checks.
    Public LogonLoad As Boolean = False
    ' Password accepted (set by the AFMA dialog).
    Public MimaCheck As Boolean
    ' Result of the band check.
    Public Modelmatch As Boolean

    '--- Model, versions, dates
    ' The program starts as DM-1905L, a three-band model (ModelType 10). ResLoad matches this name
    ' exactly, and CPSname must equal it or saved files fail to reopen.
    Public ModelName As String = "DM-1905L"
    Public ModelType As Integer = 10
    ' 4 = LK85/LK86 family, 7 = channel-mode combo; this model is neither.
    Public ModelTtype As Integer = 0
    ' Model name expected at RR01 160 in loaded data; the Model menu sets it with ModelName.
    Public CPSname As String = "DM-1905L"
    ' Value of the Model= line of the last loaded data.
    Public DATname As String = ""
    ' Model names of the Model menu.
    Public MList As New List(Of String)
    ' Model read from the radio.
    Public ModelnameR As String = ""
    ' Expected MCU model name.
    Public MCUname As String = "DM-1905L"
    ' Model whose band check skips the read; no radio reports this name.
    Public MCUname1 As String = "-"
    ' "-.-.-.-" and "----/--/--" mean not read; the save then stores the defaults.
    Public MCUversionR As String = "-.-.-.-"
    ' Default MCU version, at most 7 characters.
    Public MCUversionDF As String = "1.0.0.0"
    Public MCUversion As String
    Public MCUDate As String
    ' Default MCU date, yyyy-MM-dd.
    Public MCUDateDF As String = "2024-01-01"
    Public MCUdateR As String = "----/--/--"
    Public MCUupdata As String
    ' Program version, at most 4 characters. Its first letter is the data-mode byte WW01(96):
    ' V = basic, T = enhanced.
    Public ProgVerDF As String = "V1.0"
    ' Program date, yyyy-MM-dd.
    Public ProgDateDF As String = "2024-01-01"
    Public ProgDate As String
    Public ProgVer As String

    '--- Band and frequency
    ' Bands 0, 1 and 2 are 136-174, 400-470 and 450-520 MHz.
    Public BandIndex As Integer = 1
    Public BandIndexDF As Integer = 1
    Public BandStart() As Double = {136, 400, 450}
    Public BandStop() As Double = {174, 470, 520}
    Public Bandss() As String = {"136 - 174MHz", "400 - 470MHz", "450 - 520MHz"}
    ' Current band limits, MHz.
    Public F起始频率, F终止频率 As Double
    Public CHFreqStart, CHFreqStop As Double
    ' In-band frequency per band that replaces an out-of-band channel frequency, MHz.
    Public DFFreq() As Double = {136, 400, 450}
    ' DFFreq(BandIndexDF) in Hz as 4 bytes, LE.
    Public DFFreqByte(3) As Byte
    ' Band code of WW01(52): 0, 1, 4 for bands 0, 1, 2.
    Public W1SubType As Integer
    Public FreqBand As Integer
    Public PathNewLoad As String
    ' Default data file per band, appended to StartupPath.
    Public NewLoadList() As String = {"\NewLoad174.dat", "\NewLoad.dat", "\NewLoad520.dat"}

    '--- Feature flags of the model
    ' Check the model name at RR01 160 on load.
    Public WorkFilenameCheck As Boolean = True
    ' Accept a band mismatch on load.
    Public WorkAutoSWBand As Boolean = False
    ' Renumber the sort bytes on save.
    Public WorkSort As Boolean = True
    ' Write the Alias_* lines into Setting.ini.
    Public WorkSetSet As Boolean = True
    ' The culture uses a decimal comma.
    Public WorkComma As Boolean
    Public WorkENC As Boolean = False
    ' The model has the TK key.
    Public WorkTK As Boolean = True
    ' One-touch modes 2 to 6 allowed.
    Public WorkOneKeyD As Boolean = True
    ' Name length in characters. Both alias lengths cover the same field, WW01 16..47.
    Public WorkAliasLength As Integer = 16
    Public RadioAliasLength As Integer = 16
    ' Serial number is write-locked.
    Public BLSNwrite As Boolean = False

    '--- Serial protocol
    ' MCU-get request frame, L2 = 0.
    Public SCMCUget() As Byte = {&H5F, &H5F, &HC, &H0, &H0, &H32, &H0, &H26, &H2, &H0, &H0, &H7, &H0, &H0, &HFF, &HFF, &H55, &HAA}
    ' Block-read request frame, L2 = 2; the block ID goes at 14-15 before each send.
    Public SCID_READ() As Byte = {&H5F, &H5F, &HE, &H0, &H0, &H23, &H0, &H26, &H2, &H0, &H55, &H11, &H2, &H0, &H0, &H0, &HFF, &HFF, &H55, &HAA}
    ' MCU reply, 52 bytes.
    Public RRMU(51) As Byte
    ' Reply length per block counter k (1-8, 9 ML, 10 0A, 11 KL, 12 FF, 13 tag 20).
    Public RRmaxList() As Integer = {0, 275, 2187, 51, 10323, 791, 2899, 1107, 18451, 16531, 53, 43, 619, 51}
    ' Reply-header marker per block counter k, as hex text. FormLoad sets 1 to 10.
    Public IDRS() As String = {"", "", "", "", "", "", "", "", "", "", "",
        "5F 5F 25 00 00 26 00 23 02 00 55 11 19 00 00",
        "5F 5F 65 02 00 26 00 23 02 00 55 11 59 02 00",
        "5F 5F 2D 00 00 26 00 23 02 00 55 11 21 00 00"}
    ' Wait after sending and the receive timeout of block reads, ms.
    Public Twait As Integer = 50
    Public Tout As Integer = 500
    ' Set-clock frame, 340 bytes.
    Public WWT1(339) As Byte

    '--- Block 07 (zones)
    ' Zone record size; block 07 holds 1 + 16 * E0n data bytes.
    Public Const E0n As Integer = 68
    ' Element count of RR07.
    Public RRmax07 As Integer = 1107
    Public RR07(1106) As Byte
    Public WW07(1107) As Byte

    '--- List tables: xP(row) = slot, xz(slot) = 1 when used
    ' Zones
    Public E0num As Integer
    Public E0P(16), E0z(16) As Integer
    Public E0Namebuf(16) As String
    Public E0M(16, 15) As Integer
    Public E0Mn(16) As Integer
    Public E0Mp(16) As Integer
    Public E0UU(256), E0UP(256) As Integer
    Public E0DGV, E0DGVUnn As Integer
    ' Scan lists
    Public E1num As Integer
    Public E1P(32), E1z(32) As Integer
    Public E1Namebuf(32) As String
    Public E1M(32, 15) As Integer
    Public E1Mn(32) As Integer
    Public E1Mp(32) As Integer
    Public E1UU(256), E1UP(256) As Integer
    Public E1DGV, E1DGVUnn, E1DGM As Integer
    Public Scan(32, 90) As Byte
    Public KP指定信道(255) As Integer
    Public KP指定信道n As Integer
    ' Contacts
    Public E4num As Integer
    Public E4P(200), E4z(200) As Integer
    Public E4Namebuf(200) As String
    Public E4ID(200), E4TY(200), E4KP(200) As Integer
    Public DataE4(200, 39) As Byte
    Public E4UU(200), E4UP(200) As Integer
    Public E4DGV As Integer
    Public OKClist(200) As Integer
    Public 呼叫类型(2) As String
    ' RX groups
    Public E5num As Integer
    Public E5P(32), E5z(32) As Integer
    Public E5Namebuf(32) As String
    Public E5M(32, 15) As Integer
    Public E5Mn(32) As Integer
    Public E5Mp(32) As Integer
    Public E5UU(200), E5UP(200) As Integer
    Public E5DGV, E5DGM, E5DGU As Integer
    ' Encryption keys
    Public E7num As Integer
    Public E7P(30), E7Z(30) As Integer
    Public E7Namebuf(30) As String
    Public E7ID(30) As Integer
    Public E7KTY(30) As Byte
    Public E7nn(30) As Integer
    Public E7密钥List(30) As String
    Public DataE7(30, 67) As Byte
    Public E7coden As Byte = 0
    Public E7DGV As Integer
    ' Emergency (alarm) systems
    Public EMnum As Integer
    Public EMP(16), EMz(16) As Integer
    Public EMNamebuf(16) As String
    Public DataEM(16, 47) As Byte
    Public EMDGV As Integer
    ' Messages
    Public EMLnum As Integer
    Public EMLP(32), EMLz(32) As Integer
    Public EMLNamebuf(32) As String
    Public DataML(32, 515) As Byte
    Public EMLDGV As Integer

    '--- Channels 1..256, 72 bytes each
    Public CH(256, 71) As Byte
    Public CHname(256) As String
    ' Display row -> channel number, digital / analog.
    Public CHDI(256), CHAI(256) As Integer
    Public CHDn, CHAn As Integer
    Public CHP(256) As Integer
    ' Channel type: -1 empty, 0 digital, 1 analog.
    Public Chz(256) As Integer
    ' Current digital / analog grid row; -1 = none.
    Public DGV1RI, DGV2RI As Integer
    Public FreqPP, FreqPPA As Integer
    Public LBcallTY As Integer
    Public 功率表(1) As String
    Public 时隙表(1) As String
    Public 报警跳转信道List(256) As Integer

    '--- Texts, titles, keys, bits, tabs
    Public LangNone, Lang当前信道 As String
    ' User aliases of the lists; Setting.ini may override them.
    Public E0Title As String = "Zone"
    Public E1Title As String = "Scan"
    Public E4Title As String = "Digital Contacts"
    Public E5Title As String = "Rx Group List"
    Public E7title As String = "Voice Encryption"
    Public EMtitle As String = "Digital Emergency"
    Public CHDTitle As String = "Digital Channel"
    Public CHATitle As String = "Analog Channel"
    Public EMLTitle As String = "Message"
    ' Default combo index per key table (code 0 = None sits at index 0).
    Public DFK1S, DFK1L, DFK2S, DFK2L, DFTKS, DFTKL As Integer
    Public KeyNoneIndex As Integer
    ' 2^k and 255 - 2^k by bit number k, filled by FormLoad.
    Public Bitor(7), Bitand(7) As Byte
    ' LangStr number of each tab caption.
    Public TCJJ() As Integer = {5, 11, 12, 13, 16, 17, 18, 19, 20, 22, 23, 24, 28, 32, 45, 141, 142, 190, 466}
    Public TCSS(18) As String
    ' Message grid row height.
    Public DGVHeight As Integer = 22
    ' UTF-16 decode scratch.
    Public DName() As Byte
    Public AFXX, AFYY As Integer
    Public ID本机 As Integer
    ' Channel copies by type (1 digital, 2 analog) and list number.
    Public CopyCH(2, 256, 72) As Byte
    Public Copy信道数(2) As Integer
    Public Copy信道总数 As Integer
End Module
