''' <summary>
''' Shared helpers for timestamps, delays, reading and writing numbers packed into byte arrays,
''' clamping those numbers to ranges, and handing out free slots and unused names in indexed lists.
''' Multi-byte numbers are stored little-endian: two-byte values as low + high * 256, and four-byte
''' values with weights 1, 256, 65536 and 16777216, so readers and writers must use the same offset
''' P. Frequencies are stored as the value times 1,000,000 in four bytes: CHFreqMHz reads one from
''' CH, and when it falls outside F起始频率..F终止频率 it replaces it with the band default and writes that
''' back through FreqToCH. The CKset routines write nothing while the shared Forminit flag is True.
''' The EP/EZ routines treat EZ as per-slot occupancy marks and EP as an item-to-slot map, so the
''' arrays must be prepared by EindexInit, EindexInit1 or EindexClear before FindAddr or FindAddrCH
''' is called.
''' </summary>
Module Z_SUB
    ''' <summary>
    ''' Builds a 14-character yyyyMMddHHmmss stamp from the current local time, padding month, day,
    ''' hour, minute and second to two digits. For example, month 3, day 7 at 2:05:09 gives
    ''' "0307020509" after the year, with the hour on the 24-hour clock.
    ''' </summary>
    Public Function WriteDate_Get() As String
        Dim dNow As New Date
        dNow = Now()
        Dim yy, MM, DD, HH, MI, SS As String
        MM = dNow.Month
        DD = dNow.Day
        ' Assigning the Integer month to a String variable converts it to text, so Len counts
        ' digits and single-digit values get a leading zero.
        If Len(MM) < 2 Then MM = "0" & MM
        If Len(DD) < 2 Then DD = "0" & DD
        yy = dNow.Year & MM & DD
        HH = dNow.Hour
        If Len(HH) < 2 Then HH = "0" & HH
        MI = dNow.Minute
        If Len(MI) < 2 Then MI = "0" & MI
        SS = dNow.Second
        If Len(SS) < 2 Then SS = "0" & SS
        yy = yy & HH & MI & SS
        Return yy
    End Function

    ''' <summary>
    ''' Same padding as WriteDate_Get, but only the date is returned, in the form yyyy.MM.dd.
    ''' </summary>
    Public Function LastProgDate_init() As String
        Dim dNow As New Date
        dNow = Now()
        Dim yy, MM, DD As String
        MM = dNow.Month
        DD = dNow.Day
        If Len(MM) < 2 Then MM = "0" & MM
        If Len(DD) < 2 Then DD = "0" & DD
        yy = dNow.Year & "." & MM & "." & DD
        yy = Replace(yy, " ", "")
        Return yy
    End Function

    ''' <summary>
    ''' Blocks the calling thread for TTT milliseconds and then passes the tick count taken before
    ''' the sleep to DSTFF. With TTT = 0 it returns at once and nothing is logged.
    ''' </summary>
    Public Sub SleepD(TTT As Integer, DISP As Boolean)
        Dim Tms As Long = My.Computer.Clock.TickCount
        If TTT = 0 Then Exit Sub
        Threading.Thread.Sleep(TTT)
        DSTFF(Csetting.TVDebug, DISP, "延迟" & TTT.ToString & "ms", Tms)

    End Sub

    ''' <summary>
    ''' Busy-waits for Interval milliseconds without blocking the message loop. DateTime ticks are
    ''' 100 ns, so Interval * 10000 is the wait in ticks. Calling DoEvents on each pass lets the
    ''' form keep repainting and handling input, so event handlers can run while this is waiting.
    ''' </summary>
    Public Sub Sleep(ByVal Interval)
        Dim startTime As Date
        startTime = DateTime.Now
        Dim curPeriod As Long
        curPeriod = Interval * 10000
        While (System.DateTime.Now.Ticks - startTime.Ticks) < curPeriod
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Like Sleep, but it also returns early as soon as MimaCheck or SC_密码.MimaExit becomes True.
    ''' </summary>
    Public Sub SleepMA(ByVal Interval)
        Dim startTime As Date
        startTime = DateTime.Now
        Dim curPeriod As Long
        curPeriod = Interval * 10000
        While (System.DateTime.Now.Ticks - startTime.Ticks) < curPeriod
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()

            ' The flags are tested after DoEvents, so handlers that run during the pumped messages
            ' can set them and end the wait within the same pass.
            If (MimaCheck Or SC_密码.MimaExit) Then Exit Sub

        End While
    End Sub


    ''' <summary>
    ''' Nothing is written while Forminit is True. Otherwise BL True ORs Bitor(BT) into the byte and
    ''' BL False ANDs it with Bitand(BT).
    ''' </summary>
    Public Sub CKsetDD(D(,) As Byte, Z As Integer, J As Integer, BT As Integer, ByVal BL As Boolean)
        If Forminit Then Exit Sub
        Dim JJ As Byte
        JJ = D(Z, J)
        If BL Then
            JJ = JJ Or Bitor(BT)
        Else
            JJ = JJ And Bitand(BT)
        End If
        D(Z, J) = JJ
    End Sub

    ''' <summary>
    ''' One-dimensional form of CKsetDD: ORs Bitor(BT) into D(J) when BL is True and ANDs it with
    ''' Bitand(BT) otherwise, doing nothing while Forminit is True.
    ''' </summary>
    Public Sub CKsetD(D() As Byte, J As Integer, BT As Integer, ByVal BL As Boolean)
        If Forminit Then Exit Sub
        Dim JJ As Byte
        JJ = D(J)
        If BL Then
            JJ = JJ Or Bitor(BT)
        Else
            JJ = JJ And Bitand(BT)
        End If
        D(J) = JJ
    End Sub

    ''' <summary>
    ''' Stores the flag as a whole byte: 1 for True and 0 for False.
    ''' </summary>
    Public Sub CKsetV(D() As Byte, P As Integer, ByVal BL As Boolean)
        If Forminit Then Exit Sub
        Dim JJ As Byte
        If BL Then
            JJ = 1
        Else
            JJ = 0
        End If
        D(P) = JJ
    End Sub


    ''' <summary>
    ''' Clamps D(P) to SV..BV, writes the result back and returns it. A value below SV becomes
    ''' Val(DV) when DV is non-empty and SV otherwise. A value above BV becomes BV, or Val(DV) when
    ''' DV is given. For example, with SV = 1, BV = 10 and D(P) = 0, the stored result is 1 with DV
    ''' = "" and 5 with DV = "5". Values already in range are written back unchanged.
    ''' </summary>
    Public Function DCheck(D() As Byte, P As Integer, SV As Byte, BV As Byte, DV As String) As Integer
        Dim LL As Byte
        LL = D(P)
        Select Case LL
            Case Is < SV
                If DV = "" Then LL = SV Else LL = Val(DV)
            Case Is > BV
                LL = BV
                If DV <> "" Then LL = Val(DV)
            Case Else

        End Select
        D(P) = LL
        Return LL


    End Function

    ''' <summary>
    ''' Same clamp as DCheck, but it reports the corrected byte as a Boolean that is True for any
    ''' nonzero value.
    ''' </summary>
    Public Function DcheckBL(D() As Byte, P As Integer, SV As Byte, BV As Byte, DV As String) As Boolean
        Dim LL As Byte
        LL = D(P)
        Select Case LL
            Case Is < SV
                If DV = "" Then LL = SV Else LL = Val(DV)
            Case Is > BV
                LL = BV
                If DV <> "" Then LL = Val(DV)
            Case Else

        End Select
        D(P) = LL
        Return VBL(LL)
    End Function
    ''' <summary>
    ''' Same clamp rule as DCheck, applied to CH(Z, P).
    ''' </summary>
    Public Function CHcheckByte(Z As Integer, P As Integer, SV As Byte, BV As Byte, DV As String) As Byte
        Dim LL As Byte
        LL = CH(Z, P)
        Select Case LL
            Case Is < SV
                LL = SV
                If DV <> "" Then LL = Val(DV)

            Case Is > BV
                LL = BV
                If DV <> "" Then LL = Val(DV)
            Case Else

        End Select
        CH(Z, P) = LL
        Return LL


    End Function
    ''' <summary>
    ''' True when any bit of mask J is set in D(P). For example, D(P) = 6 with J = 4 gives True, and
    ''' with J = 1 gives False.
    ''' </summary>
    Public Function Dchecked(D As Byte(), P As Integer, J As Byte) As Boolean
        Dim L As Byte
        L = D(P) And J
        If L > 0 Then Return True
        Return False
    End Function
    Public Function CHchecked(Z As Integer, P As Integer, J As Byte) As Boolean
        Dim L As Byte
        L = CH(Z, P) And J
        If L > 0 Then Return True
        Return False
    End Function


    ''' <summary>
    ''' Reads a two-byte value from D(L, P) and D(L, P + 1), clamps it to SV..BV using the DCheck
    ''' rule, and writes it back split into low and high bytes. For example, bytes 52 and 18 read as
    ''' 52 + 18 * 256 = 4660.
    ''' </summary>
    Public Function CHCheckInt(D As Byte(,), L As Integer, P As Integer, SV As Integer, BV As Integer, DV As String) As Integer
        Dim LL As Integer
        LL = D(L, P) + D(L, P + 1) * 256
        Select Case LL
            Case Is < SV
                LL = SV
                If DV <> "" Then LL = Val(DV)
            Case Is > BV
                LL = BV
                If DV <> "" Then LL = Val(DV)
            Case Else

        End Select
        D(L, P) = LL Mod 256
        D(L, P + 1) = (LL \ 256)
        Return LL


    End Function
    ''' <summary>
    ''' One-dimensional form of CHCheckInt, operating on D(P) and D(P + 1).
    ''' </summary>
    Public Function DCheckInt(D As Byte(), P As Integer, SV As Integer, BV As Integer, DV As String) As Integer
        Dim LL As Integer
        LL = D(P) + D(P + 1) * 256
        Select Case LL
            Case Is < SV
                If DV = "" Then LL = SV Else LL = Val(DV)
            Case Is > BV
                LL = BV
                If DV <> "" Then LL = Val(DV)
            Case Else

        End Select
        D(P) = LL Mod 256
        D(P + 1) = (LL \ 256)
        Return LL


    End Function

    Public Function VBL(V As Byte) As Boolean
        If V > 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Writes V as the low byte at P and the high byte at P + 1. If V is negative or above 65535,
    ''' one of the byte stores throws and the method returns False; when the high byte is the one
    ''' that fails, the low byte has already been written.
    ''' </summary>
    Public Function IntToDD(DD(,) As Byte, Z As Integer, P As Integer, V As Integer) As Boolean
        Try
            DD(Z, P) = V Mod 256
            DD(Z, P + 1) = (V \ 256)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function


    Public Function IntToD(D() As Byte, P As Integer, V As Integer) As Boolean
        Try
            D(P) = V Mod 256
            D(P + 1) = (V \ 256)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Little-endian reads of two bytes at p and p + 1, for three-, two- and one-dimensional
    ''' arrays.
    ''' </summary>
    Public Function DDDint(d(,,) As Byte, ty As Integer, z As Integer, p As Integer) As Integer
        Dim aa, bb As Integer
        aa = d(ty, z, p)
        bb = d(ty, z, p + 1)
        Return bb * 256 + aa
    End Function

    Public Function DDint(DD(,) As Byte, Z As Integer, P As Integer) As Integer
        Return DD(Z, P) + DD(Z, P + 1) * 256
    End Function

    Public Function Dint(D() As Byte, P As Integer) As Integer
        Return D(P) + D(P + 1) * 256
    End Function

    ''' <summary>
    ''' Reassembles a four-byte little-endian integer from CH(Z, p..p + 3) and divides it by
    ''' 1,000,000. An exception during the read yields 0 before the range check runs. Because an
    ''' out-of-range result is rewritten into CH, the next read returns the default.
    ''' </summary>
    Public Function CHFreqMHz(Z As Integer, p As Integer) As Double
        Dim jj As Integer
        Try
            jj = CH(Z, p)
            jj = jj + CH(Z, p + 1) * 256
            jj = jj + CH(Z, p + 2) * 65536
            jj = jj + CH(Z, p + 3) * 16777216
            CHFreqMHz = jj / 1000000
        Catch ex As Exception
            CHFreqMHz = 0
        End Try
        If CHFreqMHz < F起始频率 Or CHFreqMHz > F终止频率 Then
            CHFreqMHz = DFFreq(BandIndex)
            FreqToCH(CH, Z, p, CHFreqMHz)
        End If
    End Function
    ''' <summary>
    ''' Divides the four-byte value from D4int by 1,000,000. It is the reader that pairs with
    ''' FreqToD.
    ''' </summary>
    Public Function D4double(D() As Byte, P As Integer) As Double
        Dim JJ As Integer
        JJ = D4int(D, P)
        Return JJ / 1000000
    End Function
    Public Function SD4int(D() As Byte, P As Integer) As Integer
        Dim JJ As Integer
        JJ = D(P)
        Try
            JJ = JJ + D(P + 1) * 256
            JJ = JJ + D(P + 2) * 65536
            JJ = JJ + D(P + 3) * 16777216
        Catch ex As Exception

        End Try
        Return JJ
    End Function
    ''' <summary>
    ''' Passes a fixed pair of bounds to SC_FREQ.Freqrange based on BandIndex, with the larger value
    ''' first. Index 4 uses the same pair as 2, and any BandIndex other than 0, 1, 2 or 4 leaves the
    ''' range untouched.
    ''' </summary>
    Public Sub FreqBandSelect()
        Select Case BandIndex
            Case 0
                SC_FREQ.Freqrange(174, 136)
            Case 1
                SC_FREQ.Freqrange(470, 400)
            Case 2
                SC_FREQ.Freqrange(520, 450)
            Case 4
                SC_FREQ.Freqrange(520, 450)
        End Select

    End Sub
    ''' <summary>
    ''' Sums four little-endian bytes starting at P. If a later index is past the array end, or
    ''' adding the top byte overflows Integer, the exception is swallowed and the sum of the bytes
    ''' already added is returned.
    ''' </summary>
    Public Function D4int(D() As Byte, P As Integer) As Integer
        Dim JJ As Integer
        JJ = D(P)
        Try
            JJ = JJ + D(P + 1) * 256
            JJ = JJ + D(P + 2) * 65536
            JJ = JJ + D(P + 3) * 16777216
        Catch ex As Exception

        End Try
        Return JJ
    End Function

    ''' <summary>
    ''' Scales FF by 1,000,000, rounded to an Integer, and stores it as four little-endian bytes,
    ''' highest byte first. For example, 145.0 becomes 145000000, and the bytes stored at P..P + 3
    ''' are 64, 134, 164 and 8. Any store failure is swallowed.
    ''' </summary>
    Public Sub FreqToCH(DD(,) As Byte, Z As Integer, P As Integer, FF As Double)
        Dim JJ As Integer
        JJ = FF * 1000000
        Try
            DD(Z, P + 3) = JJ \ 16777216
            JJ = JJ Mod 16777216
            DD(Z, P + 2) = JJ \ 65536
            JJ = JJ Mod 65536
            DD(Z, P + 1) = JJ \ 256
            DD(Z, P) = JJ Mod 256
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Values strictly between 174 and 400 snap to the nearer edge: 300 becomes 400 and 200
    ''' becomes 174. The midpoint 287 goes to 400.
    ''' </summary>
    Public Function FreqCheck(F As Double) As Double
        Dim AA, BB As Double
        If F > 174 And F < 400 Then
            AA = F - 174
            BB = 400 - F
            If AA < BB Then F = 174 Else F = 400
        End If
        Return F

    End Function

    ''' <summary>
    ''' Four-byte writer for one-dimensional arrays, delegating to IntToD4. Its success result is
    ''' discarded.
    ''' </summary>
    Public Sub FreqToD(D() As Byte, P As Integer, FF As Double)
        Dim JJ As Integer
        JJ = FF * 1000000
        IntToD4(D, P, JJ)
    End Sub

    ''' <summary>
    ''' Stores the highest byte first, so when a later store fails and the method returns False, P +
    ''' 3 (and possibly P + 2 and P + 1) may already be overwritten.
    ''' </summary>
    Public Function IntToD4(D() As Byte, P As Integer, V As Integer) As Boolean
        Try
            D(P + 3) = V \ 16777216
            V = V Mod 16777216
            D(P + 2) = V \ 65536
            V = V Mod 65536
            D(P + 1) = V \ 256
            D(P) = V Mod 256
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns TS plus the smallest number from 1 to NameMax + 1 that is not among
    ''' Namebuf(ExP(0..Namenn-1)). With TS "CH" and 1 and 2 taken, the result is "CH3". Str adds a
    ''' leading space, and Trim removes it.
    ''' </summary>
    Public Function NewName_Checkp(NameMax As Integer, Namebuf() As String, Namenn As Integer, TS As String, ExP() As Integer) As String
        Dim I, J As Integer
        Dim BL As Boolean

        Dim Nameb As String
        ' This value survives only when the loop body never runs, that is when NameMax + 1 is
        ' below 1. If every candidate is taken, the loop ends on I = NameMax + 1 and returns that
        ' name, even though it is already in use.
        Nameb = TS & Trim(Str(NameMax + 1))
        For I = 1 To NameMax + 1
            Nameb = TS & Trim(Str(I))
            BL = False
            For J = 0 To Namenn - 1
                If Namebuf(ExP(J)) = Nameb Then
                    BL = True
                    Exit For
                End If
            Next
            If BL = False Then
                Exit For
            End If
        Next
        Return Nameb

    End Function
    ''' <summary>
    ''' Same search as NewName_Checkp, but it compares against Namebuf(1..Namenn) directly, using
    ''' 1-based positions and no index list.
    ''' </summary>
    Public Function NewName_Check(NameMax As Integer, Namebuf() As String, Namenn As Integer, TS As String) As String
        Dim I, J As Integer
        Dim BL As Boolean

        Dim Nameb As String
        Nameb = TS & Trim(Str(NameMax + 1))
        For I = 1 To NameMax + 1
            Nameb = "" & TS & Trim(Str(I))
            BL = False
            For J = 1 To Namenn
                If Namebuf(J) = Nameb Then
                    BL = True
                    Exit For
                End If
            Next
            If BL = False Then
                Exit For
            End If
        Next
        Return Nameb

    End Function

    ''' <summary>
    ''' Uppercase hex with a leading zero below 16, so 10 gives "0A" and 255 gives "FF".
    ''' </summary>
    Public Function HEXss(n As Byte) As String
        Dim RS As String
        RS = Hex(n)
        If n < 16 Then RS = "0" & RS
        Return RS
    End Function
    ''' <summary>
    ''' Joins the bytes D(p1..p2) as space-separated two-digit hex, so {1, 255} gives "01 FF". If p1
    ''' &gt; p2 the result is "". An index past the array end stops the loop and returns what was
    ''' built up to that point.
    ''' </summary>
    Public Function Array_string(D() As Byte, p1 As Integer, p2 As Integer) As String
        Dim rs As String = ""
        Try
            For I = p1 To p2
                rs = rs & " " & HEXss(D(I))
            Next
        Catch
        End Try
        Return Trim(rs)
    End Function

    Public Sub ArraySet(ByRef D() As Byte, K As Byte)

        For I = 0 To UBound(D)
            D(I) = K
        Next
    End Sub

    ''' <summary>
    ''' Sets CH(Z, J1) through CH(Z, J2), both ends included.
    ''' </summary>
    Public Sub CHsetV(Z As Integer, J1 As Integer, J2 As Integer, V As Byte)
        For I = J1 To J2
            CH(Z, I) = V
        Next
    End Sub

    ''' <summary>
    ''' Returns the first index from 1 to Emax whose mark is not 1. When none is found it returns 1,
    ''' even if slot 1 is occupied.
    ''' </summary>
    Public Function FindAddr1(ByRef EZ() As Integer, Emax As Integer) As Integer
        Dim AA As Integer = 1
        For I = 1 To Emax
            If EZ(I) <> 1 Then
                AA = I
                Exit For
            End If
        Next
        Return AA
    End Function


    ''' <summary>
    ''' Claims the first slot in 1..Emax marked -1: it records the slot in EP(N) and marks it with
    ''' CHTY. With no free slot it falls back to slot 1 and overwrites that slot's mark.
    ''' </summary>
    Public Function FindAddrCH(ByRef EP() As Integer, ByRef EZ() As Integer, Emax As Integer, N As Integer, CHTY As Integer) As Integer
        Dim AA As Integer = 1
        For I = 1 To Emax
            If EZ(I) = -1 Then
                AA = I
                Exit For
            End If
        Next
        EP(N) = AA
        EZ(AA) = CHTY
        Return AA
    End Function

    ''' <summary>
    ''' Like FindAddr1, but it also records the slot in EP(N) and marks it as 1, so repeated calls
    ''' hand out different slots until all of 1..Emax are taken.
    ''' </summary>
    Public Function FindAddr(ByRef EP() As Integer, ByRef EZ() As Integer, Emax As Integer, N As Integer) As Integer
        Dim AA As Integer = 1
        For I = 1 To Emax
            If EZ(I) <> 1 Then
                AA = I
                Exit For
            End If
        Next
        EP(N) = AA
        EZ(AA) = 1
        Return AA
    End Function
    ''' <summary>
    ''' Renumbers column 0 of the first N rows as 1..N, for example after rows are inserted or
    ''' deleted.
    ''' </summary>
    Public Sub DGV序号刷新(DGV As DataGridView, N As Integer)
        For I = 0 To N - 1
            DGV.Rows(I).Cells(0).Value = I + 1
        Next
    End Sub

    ''' <summary>
    ''' Clears indices 0 through N inclusive, so both arrays need an upper bound of at least N.
    ''' </summary>
    Public Sub EindexClear(EP() As Integer, EZ() As Integer, N As Integer)
        For I = 0 To N
            EP(I) = 0
            EZ(I) = 0
        Next
    End Sub
    ''' <summary>
    ''' Maps each item to the slot with the same index and marks every slot 0..N as 1. Afterwards
    ''' FindAddr finds no free slot in that range.
    ''' </summary>
    Public Sub EindexInit(EP() As Integer, Ez() As Integer, N As Integer)
        For I = 0 To N

            EP(I) = I
            Ez(I) = 1
        Next
    End Sub

    ''' <summary>
    ''' Starts at index 1 and sets MP(I) to -1 where En(I) is 0, and to 0 everywhere else.
    ''' </summary>
    Public Sub EindexInit1(EP() As Integer, EZ() As Integer, Num As Integer, En() As Integer, MP() As Integer)
        For I = 1 To Num
            EP(I) = I
            EZ(I) = 1
            MP(I) = 0
            If En(I) = 0 Then MP(I) = -1
        Next

    End Sub
    Public Sub UUclear(uu() As Integer)
        For I = 0 To UBound(uu)
            uu(I) = 0
        Next
    End Sub
End Module
