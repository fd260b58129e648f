''' <summary>
''' Unpacks two tables of fixed-size records from the byte buffer D into module-wide arrays: 16
''' records of E0n bytes for the E0 set and 32 records of 90 bytes for the E1 set. Each record
''' carries its own zone number at offset LNP, a name in its first 16 bytes and a word count
''' followed by member words. Empty records are skipped, and a bad member value stops the call with
''' False after the arrays have been filled up to that record.
''' </summary>
Module RRRR

    Public Function ROLDtoE0(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer) As Boolean
        Dim n As Integer, i As Integer, j As Integer
        Dim VV As Integer
        Dim k As Integer
        Dim AA As Integer
        E0num = 0
        Z_SUB.EindexClear(E0P, E0z, 16)
        k = 0
        For n = 0 To 15
            P = JJ + n * E0n

            If wn = 1 Then
                j = D(P + LNP)
            End If
            If wn = 2 Then
                j = Dint(D, P + LNP)
            End If

            ' Only a two-byte index (wn = 2) can reach &HFFFF, since a single byte is at most 255;
            ' that value marks an unused record.
            If j = &HFFFF Then Continue For

            VV = Dint(D, P + 34)
            If VV = 0 Or VV = &HFFFF Then
                Continue For
            End If

            E0Namebuf(j) = ZZ_name.DDtoUniName(D, P, 16)
            E0z(j) = 1
            Try
                For i = 0 To VV - 1
                    AA = Dint(D, P + 36 + i * 2)
                    ' Members must lie in 1 to 256 here, whereas the E1 loader also accepts 0.
                    If AA = 0 Or AA > 256 Then
                        k = k + 1
                        Return False
                    End If
                    E0M(j, i) = AA
                Next
            Catch
                k = k + 1
            End Try
            If k > 0 Then Return False
            E0Mn(j) = VV
            ' Zone j goes in the next row, so a skipped record leaves no gap.
            E0P(E0num) = j
            E0num = E0num + 1
        Next
        If k > 0 Then Return False
        Return True
    End Function


    Public Function RoldtoE1(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer) As Boolean
        Dim n As Integer, i As Integer, j As Integer
        Dim VV As Integer
        Dim k As Integer
        Dim V As Integer
        E1num = 0
        Z_SUB.EindexClear(E1P, E1z, 32)
        k = 0
        For n = 0 To 31
            P = JJ + n * &H5A

            If wn = 1 Then
                j = D(P + LNP)
            End If
            If wn = 2 Then
                j = Dint(D, P + LNP)
            End If


            ' The count word is at offset 56 and the members start at 58 in pairs. For example,
            ' with JJ = &H100 and n = 3, P = &H20E, so the members start at &H248.
            VV = Dint(D, P + 56)

            If VV = 0 Or VV = &HFFFF Then
                Continue For
            End If


            For i = 0 To &H59
                Scan(j, i) = D(P + i)
            Next
            E1Namebuf(j) = ZZ_name.DDtoUniName(D, P, 16)

            E1z(j) = 1
            Try
                For i = 0 To VV - 1
                    V = Dint(D, P + 58 + i * 2)
                    If V > 256 Then
                        k = k + 1
                        Return False
                    End If
                    E1M(j, i) = V
                Next
            Catch Ex As Exception
                k = k + 1
            End Try
            If k > 0 Then Return False


            E1Mn(j) = VV

            ' E1P is indexed by zone number minus one, not by arrival order as E0P is.
            E1P(j - 1) = j
            E1num = E1num + 1
            For i = &H20 To &H35
                Scan(j, i) = D(P + i)
            Next
        Next
        If k > 0 Then Return False
        Return True
    End Function
End Module
