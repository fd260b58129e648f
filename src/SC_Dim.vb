Module SC
    ''' <summary>
    ''' Frame buffers per block. A frame is 5F 5F, L1 at 2, 8 header bytes, L2 at 12, the payload,
    ''' then FF FF 55 AA, so UBound = L2 + 17. RR sizes are those of RRclear; WW sizes are those of
    ''' WW数组初始化0. All must exist before FormLoad, which writes up to UBound. Block 07 is in Adim.
    ''' </summary>
    Public RR01(274) As Byte
    Public RR02(2186) As Byte
    Public RR03(50) As Byte
    Public RR04(10322) As Byte
    Public RR05(790) As Byte
    Public RR06(2898) As Byte
    ' RRclear never re-allocates RR08, so it is declared at the full reply size here.
    Public RR08(18450) As Byte
    Public RRFF(618) As Byte
    Public RR32(50) As Byte
    Public RR0A(52) As Byte
    Public RRKL(42) As Byte
    Public RRML(16530) As Byte

    Public WW01(275) As Byte
    Public WW02(2187) As Byte
    Public WW03(51) As Byte
    Public WW04(10323) As Byte
    Public WW05(791) As Byte
    Public WW06(2899) As Byte
    Public WW08(18451) As Byte
    Public WWFF(619) As Byte
    Public WW32(51) As Byte
    Public WW0A(53) As Byte
    Public WWKL(43) As Byte
    Public WWML(16531) As Byte

    ''' <summary>
    ''' Key-function codes offered for SK1, SK2 and TK, short (S) and long (L) press. Combo item i
    ''' shows LS(LangCode, 600 + code i); code 0 = None. They start as every code that has a text
    ''' in the language table (600 to 675), and ButtonArraySet may replace them per model.
    ''' </summary>
    Public BSK1S() As Byte = {0, 1, 7, 10, 11, 12, 13, 14, 15, 22, 24, 25, 26, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75}
    Public BSK1L() As Byte = {0, 1, 7, 10, 11, 12, 13, 14, 15, 22, 24, 25, 26, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75}
    Public BSK2S() As Byte = {0, 1, 7, 10, 11, 12, 13, 14, 15, 22, 24, 25, 26, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75}
    Public BSK2L() As Byte = {0, 1, 7, 10, 11, 12, 13, 14, 15, 22, 24, 25, 26, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75}
    Public BTKS() As Byte = {0, 1, 7, 10, 11, 12, 13, 14, 15, 22, 24, 25, 26, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75}
    Public BTKL() As Byte = {0, 1, 7, 10, 11, 12, 13, 14, 15, 22, 24, 25, 26, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75}
End Module
