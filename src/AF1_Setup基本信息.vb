' Fills the basic-information form AF1 from the shared buffer WW01 and keeps band, frequency and
' decimal-comma settings in step. AF1setup reads text at fixed WW01 offsets and writes it into the
' form's labels and boxes. It uses WorkComma as set by CommaCheck and the frequency limits as set
' by W1SubTypeN. W1SubTypeN writes the chosen band limits back into WW01, and DateCheck both reads
' and rewrites a date span there. The Dstring helpers turn byte ranges into text, each with its
' own stopping and filtering rule.
Option Strict Off
Option Explicit On

Module AF1_Setup基本信息

    ''' <summary>
    ''' Reads four bytes of row z from column P1 as one number, highest column first, by joining
    ''' their HEXss text and letting the late-bound assignment convert it to Integer. When the three
    ''' lower-column bytes are all 255, the result is forced to 16777215 whatever the fourth byte
    ''' is. Any failure, such as an index past the row or text that will not convert, is swallowed
    ''' and 1 is returned.
    ''' </summary>
    Public Function IDSSS1(ByVal D(,) As Byte, ByVal z As Integer, ByVal P1 As Integer) As Integer
        Dim A, B, c, e As Byte
        Dim STR As String
        Dim I As Integer = 1
        Try
            A = D(z, P1 + 3)
            B = D(z, P1 + 2)
            c = D(z, P1 + 1)
            e = D(z, P1 + 0)
            If B = 255 And c = 255 And e = 255 Then
                STR = "16777215"
            Else
                STR = HEXss(A) + HEXss(B) + HEXss(c) + HEXss(e)
            End If
            I = STR
        Catch ex As Exception

        End Try
        Return I
    End Function
    ''' <summary>
    ''' Same as IDSSS1 but on a one-dimensional array, so P1 + 3 must be in range or the default 1
    ''' comes back.
    ''' </summary>
    Public Function IDSSS(ByVal D() As Byte, ByVal P1 As Integer) As Integer
        Dim A, B, c, e As Byte
        Dim STR As String
        Dim I As Integer = 1
        Try
            A = D(P1 + 3)
            B = D(P1 + 2)
            c = D(P1 + 1)
            e = D(P1 + 0)
            If B = 255 And c = 255 And e = 255 Then
                STR = "16777215"
            Else
                STR = HEXss(A) + HEXss(B) + HEXss(c) + HEXss(e)
            End If
            I = STR
        Catch ex As Exception

        End Try
        Return I
    End Function

    Public Function AF1setup() As Boolean
        Dim HEXS As String
        Dim BandIDD As Byte
        Dim SNss As String

        Dim F As AF1 = AF1
        ' Model type 4 picks a fixed combo entry from the model name. An unknown name, or an index
        ' the box lacks, falls back to entry 0.
        If ModelTtype = 4 Then
            Select Case Modelname.ToUpper
                Case "LK85"
                    BandIDD = 0
                Case "LK85D"
                    BandIDD = 1
                Case "LK86"
                    BandIDD = 2
                Case "LK86D"
                    BandIDD = 3
                Case Else
                    BandIDD = 0
            End Select
            Try
                F.CB对讲机型号.SelectedIndex = BandIDD
            Catch ex As Exception
                F.CB对讲机型号.SelectedIndex = 0
            End Try

        Else
            F.TT机型名称.Text = Modelname

            F.LLB机型名称.Text = Modelname
            F.TT机型名称.Visible = True
        End If

        F.CB对讲机型号.Visible = True

        ' The serial box is hidden and locked whenever BLSNwrite is set, while the label still
        ' shows the serial.
        F.TT序列号.Visible = Not BLSNwrite
        F.TT序列号.Enabled = Not BLSNwrite
        SNss = DDtoUniName(WW01, 224, 16)

        F.LLB序列号.Text = SNss
        F.TT序列号.Text = SNss


        F.TT硬件.Text = DDtoUniName(WW01, 256, 32)

        F.LLB机型名称.Text = Modelname
        HEXS = DDtoUniName(WW01, 192, 7)


        ' Swaps dots for commas when CommaCheck found that the current culture writes decimals
        ' with a comma.
        If WorkComma Then HEXS = Replace(HEXS, ".", ",")
        F.LLB固件.Text = HEXS
        ' DateCheck also writes the normalized or default date back into WW01.
        MCUDate = DateCheck(208, 10, MCUDateDF)   'AllInit中入口
        F.LLB固件日期.Text = MCUDate
        HEXS = MLtoUniName(WW01, 96, 8)
        ProgDate = DateCheck(106, 10, ProgDateDF)  '赋值ProgDate
        F.LLB软件版本.Text = HEXS & " " & ProgDate

        HEXS = Data_Chr(WW01, 64, 78)
        ' Splits a 14-character run into date and time parts, so 12345678901234 becomes 1234-56-78
        ' 90:12:34; shorter text leaves empty parts.
        F.LLB最后编程日期.Text = Mid(HEXS, 1, 4) & "-" & Mid(HEXS, 5, 2) & "-" & Mid(HEXS, 7, 2) & " " & Mid(HEXS, 9, 2) & ":" & Mid(HEXS, 11, 2) & ":" & Mid(HEXS, 13, 2)

        HEXS = F起始频率.ToString & " - " & F终止频率.ToString & "MHz"
        F.LLB频率范围.Text = HEXS

        Forminit = False
        ' Returns Runcode as it stands, since nothing here changes it.
        Return Runcode
    End Function

    ''' <summary>
    ''' Raises Forminit so the check changes do not trigger handlers, ticks only J's band item and
    ''' shows its Bandss text. A J outside 0 to 2 leaves the ticks as they were.
    ''' </summary>
    Public Sub TMBandCheckState(ByVal J As Integer)
        Dim Title As String = ""
        Forminit = True
        With AF
            Select Case J
                Case 0
                    .TMBand0.CheckState = CheckState.Checked
                    .TMBand1.CheckState = CheckState.Unchecked
                    .TMBand2.CheckState = CheckState.Unchecked
                Case 1
                    .TMBand0.CheckState = CheckState.Unchecked
                    .TMBand1.CheckState = CheckState.Checked
                    .TMBand2.CheckState = CheckState.Unchecked
                Case 2
                    .TMBand0.CheckState = CheckState.Unchecked
                    .TMBand1.CheckState = CheckState.Unchecked
                    .TMBand2.CheckState = CheckState.Checked
            End Select
            .ToolBandFreq.Text = Bandss(J)
        End With

        AF.Text = Modelname & "  " & ProgVerDF & "  " & ProgDateDF
        Forminit = False
    End Sub

    ''' <summary>
    ''' Clears all three ticks first, so a BandIndex outside 0 to 2 leaves none ticked.
    ''' </summary>
    Public Sub TMBand_set()
        With AF
            .TMBand0.CheckState = CheckState.Unchecked
            .TMBand1.CheckState = CheckState.Unchecked
            .TMBand2.CheckState = CheckState.Unchecked

            Select Case BandIndex
                Case 0
                    .TMBand0.CheckState = CheckState.Checked
                Case 1
                    .TMBand1.CheckState = CheckState.Checked
                Case 2
                    .TMBand2.CheckState = CheckState.Checked
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Formats 1.1 with the current culture to learn whether its decimal separator is a comma.
    ''' </summary>
    Public Sub CommaCheck()
        Dim ISTR As String
        Dim LUP As Double = 1.1
        ISTR = LUP.ToString
        WorkComma = False
        If InStr(ISTR, ",") > 0 Then WorkComma = True
    End Sub
    ''' <summary>
    ''' Stores the start limit at WW01 offset 48, the end limit at 50 and the sub-type at 52. A J
    ''' outside 0 to 2 rewrites the previous values unchanged. No return value is set, so the
    ''' function yields 0.
    ''' </summary>
    Public Function W1SubTypeN(ByVal J As Integer, ByVal BL As Integer) As Integer
        Try
            Select Case J
                Case 0
                    F起始频率 = 136
                    F终止频率 = 174
                    W1SubType = 0
                    PathNewLoad = Application.StartupPath + "\NewLoad174.dat"
                Case 1
                    F起始频率 = 400
                    F终止频率 = 470
                    W1SubType = 1
                    PathNewLoad = Application.StartupPath + "\NewLoad.dat"
                Case 2
                    F起始频率 = 450
                    F终止频率 = 520
                    W1SubType = 4
                    PathNewLoad = Application.StartupPath + "\NewLoad520.dat"
            End Select


            IntToD(WW01, 48, CInt(F起始频率))
            IntToD(WW01, 50, CInt(F终止频率))
            WW01(52) = W1SubType
            FreqBand = W1SubType
            With AF1
                Forminit = True

                Forminit = False
            End With
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Empty text becomes DF, and text containing a slash is reparsed and rewritten as yyyy-MM-dd
    ''' before being handed to STRtoD for the same span with fill 255. If CDate throws, that write
    ''' is skipped and the raw text is returned.
    ''' </summary>
    Public Function DateCheck(ByVal P1 As Integer, ByVal N As Integer, ByVal DF As String) As String
        Dim ST As String = ""

        '//日期
        Try
            ST = Data_Chr(WW01, P1, P1 + N - 1)
            If ST = "" Then
                ST = DF
            Else
                If InStr(ST, "/") > 0 Then
                    ST = CDate(ST).ToString("yyyy-MM-dd")
                End If

            End If
            STRtoD(WW01, P1, ST, N, 255)
        Catch ex As Exception

        End Try
        Return ST
    End Function

    Public Sub AFE7bnset()
        With AFE7加密
            ' Delete needs more than one group, and add stops at 30 groups.
            If E7num > 1 Then     '>1   增加至30组  
                .BNDel.Enabled = True
            Else
                .BNDel.Enabled = False
            End If
            If E7num = 30 Then       '<30   增加至30组         
                .BNAdd.Enabled = False
            Else
                .BNAdd.Enabled = True
            End If
        End With
    End Sub
#Region "Dstring"

    ''' <summary>
    ''' Copies bytes up to and including the first zero byte, which stays on the end of the string.
    ''' </summary>
    Function Dstringmcu(ByVal d() As Byte, ByVal p1 As Integer, ByVal p2 As Integer)
        Dim Str As String = ""

        Dim K As Byte
        For I = p1 To p2
            K = d(I)

            Str = Str + Chr(K)
            If K = 0 Then Exit For
        Next
        Return Str
    End Function

    ''' <summary>
    ''' Turns every byte outside 32 to 122 into a space, so the result always has p2 - p1 + 1
    ''' characters.
    ''' </summary>
    Function Dstringall(ByVal d() As Byte, ByVal p1 As Integer, ByVal p2 As Integer)
        Dim Str As String = ""

        Dim K As Byte
        For I = p1 To p2
            K = d(I)
            Select Case K
                Case 32 To 122
                    Str = Str + Chr(K)
                Case Else
                    Str = Str + " "
            End Select

        Next
        Return Str

    End Function
    ''' <summary>
    ''' Returns only the leading run of ASCII digits.
    ''' </summary>
    Function Dstring(ByVal d() As Byte, ByVal p1 As Integer, ByVal p2 As Integer)
        Dim Str As String = ""

        Dim K As Byte
        For I = p1 To p2
            K = d(I)
            Select Case K
                Case 48 To 57
                    Str = Str + Chr(K)
                Case Else
                    Exit For
            End Select

        Next
        Return Str

    End Function
    ''' <summary>
    ''' Stops before the first zero byte, so no terminator is included.
    ''' </summary>
    Function DstringModel(ByVal d() As Byte, ByVal p1 As Integer, ByVal p2 As Integer)
        Dim Str As String = ""

        Dim K As Byte
        For I = p1 To p2
            K = d(I)
            If K = 0 Then Exit For
            Str = Str + Chr(K)

        Next
        Return Str

    End Function

#End Region
End Module
