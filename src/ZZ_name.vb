''' <summary>
''' Converts device names between .NET strings and fixed-size byte fields, and checks names for
''' length and duplicates. Writers encode names as UTF-16 little-endian, two bytes per character,
''' into 1-D or 2-D byte buffers at a given offset. Some writers add a 00 00 terminator and FF
''' padding, and the readers scan that layout back, stopping at 00 00 or FF FF. The readers share
''' the array DName, which each call rebuilds with ReDim. The remaining helpers rename matching grid
''' cells and produce an unused numbered name.
''' </summary>
Module ZZ_name
    '用于检查名称长度是否可以写入设备，因为不同设备名称长度不同
    Function Alias长度检查失败(ByVal NS As String, ByRef L As Integer, ByRef MaxL As Integer, Mess As String) As Boolean

        Try
            L = 0
            ' Length is counted in UTF-16 bytes, so "AB" gives 4 and passes when MaxL is 32; if
            ' encoding throws, L stays 0 and the failure path below runs.
            Dim NB() As Byte = System.Text.Encoding.Unicode.GetBytes(NS)
            L = NB.Length
            If L <= MaxL Then Return False
        Catch ex As Exception
        End Try
        DSTFF(TVDebug, Runcode, Mess & "长度检查失败!" & L & "," & NS, Tnow9)
        Return True
    End Function

    Sub DGVnamechange(DGV As DataGridView, CI As Integer, OLDNS As String, NS As String)
        Dim RC As Integer
        With DGV
            .ReadOnly = False
            RC = .Rows.Count
            For I = 0 To RC - 1
                ' Forminit stays True while cells change and is cleared after the loop; each
                ' matching row is refreshed and messages are pumped.
                Forminit = True
                If Trim(.Rows(I).Cells(CI).Value) = OLDNS Then
                    .Rows(I).Cells(CI).Value = NS
                    .RefreshEdit()
                    .Refresh()
                    Application.DoEvents()
                End If
            Next
            .ReadOnly = True
        End With
        Forminit = False
    End Sub
    Sub UpdataNameDD(ByRef DD(,) As Byte, Z As Integer, J As Integer, NS As String)   '该函数写字母必须偶数,将字符串写入到字节矩阵
        ' No terminator, padding or limit is applied, so row Z must hold twice the character count
        ' from column J.
        Dim NB() As Byte = System.Text.Encoding.Unicode.GetBytes(NS)
        For I = 0 To UBound(NB)
            DD(Z, J + I) = NB(I)
        Next
    End Sub
    Function DDtoUniNameDF(D() As Byte, J As Integer, L As Integer, DF As String) As String
        Dim K As Integer
        Dim I As Integer
        For I = 0 To L - 1
            K = J + I * 2
            If D(K) = 0 And D(K + 1) = 0 Then Exit For
            If D(K) = 255 And D(K + 1) = 255 Then Exit For
        Next
        ' K is the byte count: bytes 41 00 42 00 00 00 give I=2, K=4 and "AB"; a terminator in the
        ' first unit returns DF.
        K = I * 2
        If K = 0 Then Return DF
        ReDim DName(K - 1)
        For I = 0 To K - 1
            DName(I) = D(J + I)
        Next
        Return System.Text.Encoding.Unicode.GetString(DName, 0, DName.Length)
    End Function
    Sub UpdataNameD(ByRef D() As Byte, J As Integer, NS As String)   '该函数写字母必须偶数
        Dim NB() As Byte = System.Text.Encoding.Unicode.GetBytes(NS)
        Dim I As Integer
        For I = 0 To UBound(NB)
            D(J + I) = NB(I)
        Next
    End Sub
    Sub UpdataName1(ByRef D() As Byte, P As Integer, NS As String)    '该函数写字母必须偶数
        Dim NB() As Byte = System.Text.Encoding.Unicode.GetBytes(NS)
        Dim L As Integer = UBound(NB)
        ' L is the last byte index, capped at 31, so at most 32 bytes (16 characters) are written.
        If L > 31 Then L = 31
        For I = 0 To L
            D(P + I) = NB(I)
        Next
        ' Names of up to 14 characters get a 00 00 terminator, then FF fills to P+31. For example,
        ' "AB" uses P..P+3, zeros go at P+4..P+5 and FF starts at P+6. An empty string gives L=-1,
        ' so zeros go at P..P+1 with FF after them. Names of 15 or 16 characters get no
        ' terminator.
        If L < 28 Then
            D(P + L + 1) = 0
            D(P + L + 2) = 0
            L = L + 2
        End If
        If L < 31 Then
            For I = L + 1 To 31
                D(P + I) = 255
            Next
        End If
    End Sub
    Sub UpdataNameCH(ByRef DD(,) As Byte, Z As Integer, P As Integer, NS As String)    '该函数写字母必须偶数
        Dim NB() As Byte = System.Text.Encoding.Unicode.GetBytes(NS)
        Dim L As Integer = UBound(NB)
        If L > 31 Then L = 31
        For I = 0 To L
            DD(Z, P + I) = NB(I)
        Next
        ' This is the same 32-byte layout as UpdataName1, applied to row Z.
        If L < 28 Then
            DD(Z, P + L + 1) = 0
            DD(Z, P + L + 2) = 0
            L = L + 2
        End If
        If L < 31 Then
            For I = L + 1 To 31
                DD(Z, P + I) = 255
            Next
        End If
    End Sub
    Sub UpdataName_English1(ByRef D() As Byte, P As Integer, NS As String, L As Integer)   '该函数写字母必须偶数
        Dim NB() As Byte = System.Text.Encoding.Unicode.GetBytes(NS)
        Dim L1 As Integer = UBound(NB)
        For I = 0 To L1
            D(P + I) = NB(I)
        Next
        ' FF pads the field up to L bytes without a terminator; nothing is padded when the name
        ' already fills L or more bytes.
        If L > UBound(NB) + 1 Then
            For I = L1 + 1 To L - 1
                D(P + I) = 255
            Next
        End If
    End Sub

    Sub STRtoWW(WW() As Byte, P As Integer, NS As String, L As Integer)
        Try
            ' An empty or Nothing string zero-fills L bytes. Otherwise one Asc code per character
            ' is written with no padding. A code that does not fit a Byte raises an exception that
            ' is swallowed, leaving later characters unwritten.
            If NS = Nothing Then
                For I = 0 To L - 1
                    WW(I + P) = 0
                Next
            Else
                For I = 0 To NS.Length - 1
                    WW(P + I) = Asc(Mid(NS, I + 1, 1))
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Sub 别名回存WWML(WW() As Byte, P As Integer, NS As String)
        Dim NB() As Byte = System.Text.Encoding.Unicode.GetBytes(NS)
        Dim L1 As Integer = UBound(NB)
        Dim L As Integer = Len(NS)
        ' The character count goes through IntToD at P+2 and the text starts at P+4, in a 512-byte
        ' area that FF fills when the name is under 256 characters.
        IntToD(WW, P + 2, L)
        For I = 0 To L1
            WW(P + 4 + I) = NB(I)
        Next
        Try
            If L < 256 Then
                For I = L1 + 1 To 511
                    WW(P + 4 + I) = 255
                Next
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Sub 别名回存WW(WW() As Byte, P As Integer, NS As String)
        Dim NB() As Byte
        Dim L As Integer
        ' An empty name is stored as 32 FF bytes.
        If NS = "" Then
            ReDim NB(31)
            For I = 0 To 31
                NB(I) = 255
            Next
        Else

            ' Truncation counts characters, so the stored name takes up to 2*WorkAliasLength
            ' bytes.
            If Len(NS) > WorkAliasLength Then NS = Mid(NS, 1, WorkAliasLength)
            NB = System.Text.Encoding.Unicode.GetBytes(NS)
        End If

        L = UBound(NB)

        For I = 0 To L
            WW(P + I) = NB(I)
        Next
        Dim NSL As Integer = Len(NS)

        ' Non-empty names under 16 characters get a 00 00 terminator, then FF up to P+31. For
        ' example, 5 characters use P..P+9, the terminator is P+10..P+11 and the fill is P+12..P+31.
        If NSL < 16 And NS <> "" Then
            WW(P + L + 1) = 0
            WW(P + L + 2) = 0
            For I = L + 3 To 31
                WW(P + I) = 255
            Next
        End If
    End Sub
    Function MLtoUniName(D() As Byte, J As Integer, L As Integer) As String
        ' Exactly L bytes are copied with no terminator scan, so padding or zero bytes in the
        ' range are decoded too; if copying throws, "" is returned.
        ReDim DName(L - 1)
        Dim TS As String = ""
        Try
            For I = 0 To L - 1
                DName(I) = D(J + I)
            Next
            TS = System.Text.Encoding.Unicode.GetString(DName, 0, DName.Length)
        Catch ex As Exception
        End Try
        Return TS
    End Function

    Function DDtoUniName(D() As Byte, J As Integer, L As Integer) As String
        Dim K As Integer
        Dim I As Integer
        For I = 0 To L - 1
            K = J + I * 2
            ' This is the same scan as DDtoUniNameDF, but an empty field yields "".
            If D(K) = 0 And D(K + 1) = 0 Then Exit For
            If D(K) = 255 And D(K + 1) = 255 Then Exit For
        Next
        K = I * 2
        If K = 0 Then Return ""
        ReDim DName(K - 1)
        For I = 0 To K - 1
            DName(I) = D(J + I)
        Next
        Return System.Text.Encoding.Unicode.GetString(DName, 0, DName.Length)
    End Function
    Public Function NSname_Check(D() As String, NS As String, NN As Integer) As Boolean
        ' Returns True when NS matches none of the first NN entries, meaning the name is free.
        For I = 0 To NN - 1
            If NS = D(I) Then Return False
        Next
        Return True
    End Function

    '用于PC内重复名称检查，用于实际设备内名称检查，后者已废弃，W010G、WQ110B采用此函数
    Public Function NewName_CheckCH(NameMax As Integer, Namebuf() As String, TS As String, ZZZ() As Integer) As String
        Dim I As Integer
        Dim YongQiC As String = TS & Trim(Str(NameMax + 1))
        Dim SFCZ As Boolean
        ' Tries TS1, TS2 and so on, returning the first candidate not in use; with Zone1 and Zone2
        ' taken, TS="Zone" gives Zone3. If every candidate is taken, the last one, TS &
        ' (NameMax+1), is returned anyway.
        For I = 1 To NameMax + 1
            ' Str puts a leading space before positive numbers, which Trim removes.
            YongQiC = TS & Trim(Str(I))
            SFCZ = False
            For J = 1 To 256
                ' Only slots 1 to 256 flagged 1 in ZZZ count as used. Slot 0 is never checked.
                If ZZZ(J) = 1 Then
                    If Namebuf(J) = YongQiC Then
                        SFCZ = True
                        Exit For
                    End If
                End If
            Next
            If Not SFCZ Then
                Exit For
            End If
        Next
        Return YongQiC
    End Function
End Module
