' Stand-in for the radio device, for this program's tests and tries; not part of the program.
' It answers the program's serial frames as raw bytes on stdin/stdout
' (socat links it to a pseudo-terminal named COMn), logs to stderr and ends at EOF on stdin.
' Options: --model NAME, --version TEXT, --date YYYY-MM-DD, --band N, --dmo TEXT,
' --password DIGITS (block 2 holds a read/write password), --clock FILE (last clock set).
Module Radio
    Dim Model As String = "DM-1905L"
    Dim Version As String = "1.0.0.0"
    Dim DateText As String = "2024-01-01"
    Dim Band As Byte = 1
    Dim Dmo As String = Nothing
    Dim Password As String = ""
    Dim ClockFile As String = ""

    ' Block image: ID -> data bytes.
    Dim Blocks As New Dictionary(Of Integer, Byte())
    ' Payload of the last clock write; empty until the first set.
    Dim Clock() As Byte = New Byte() {}

    Dim Sout As Stream

    Function Main(args() As String) As Integer
        Dim i As Integer = 0
        While i < args.Length
            Dim v As String = If(i + 1 < args.Length, args(i + 1), "")
            Select Case args(i)
                Case "--model" : Model = v
                Case "--version" : Version = v
                Case "--date" : DateText = v
                Case "--band" : Band = CByte(v)
                Case "--dmo" : Dmo = v
                Case "--password" : Password = v
                Case "--clock" : ClockFile = v
                Case Else
                    Console.Error.WriteLine("radio: unknown option " & args(i))
                    Return 2
            End Select
            i += 2
        End While
        If Dmo Is Nothing Then Dmo = Version

        ' A blank radio: every byte FF, except the band byte of block 01.
        Dim sizes(,) As Integer = {{1, 256}, {2, 2168}, {3, 32}, {4, 10304}, {5, 772}, {6, 2880}, {7, 1088},
                                   {8, 18432}, {10, 34}, {50, 32}, {255, 600}, {256, 24}, {257, 16512}}
        For k = 0 To sizes.GetUpperBound(0)
            Dim d(sizes(k, 1) - 1) As Byte
            For j = 0 To d.Length - 1
                d(j) = &HFF
            Next
            Blocks(sizes(k, 0)) = d
        Next
        Blocks(1)(36) = Band
        ' Password on: flag 2 at data 8, ASCII digits from data 28 (RR02(23), RR02(43..50)).
        If Password <> "" Then
            Blocks(2)(8) = 2
            For j = 0 To 7
                Blocks(2)(28 + j) = If(j < Password.Length, CByte(AscW(Password(j))), CByte(0))
            Next
        End If
        Console.Error.WriteLine("radio: model " & Model & ", version " & Version & ", date " & DateText & ", band " & Band)

        Dim Sin As Stream = Console.OpenStandardInput()
        Sout = Console.OpenStandardOutput()
        Dim buf(65535) As Byte
        Dim n As Integer = 0
        Dim chunk(8191) As Byte
        Do
            Dim got As Integer = Sin.Read(chunk, 0, chunk.Length)
            If got <= 0 Then Exit Do
            If n + got > buf.Length Then ReDim Preserve buf(n + got - 1)
            Array.Copy(chunk, 0, buf, n, got)
            n += got
            n = Scan(buf, n)
        Loop
        Console.Error.WriteLine("radio: end of input")
        Return 0
    End Function

    ' Takes whole frames and AT lines from the front of buf; returns the bytes left over.
    Function Scan(buf() As Byte, n As Integer) As Integer
        Dim p As Integer = 0
        While p < n
            If buf(p) = &H5F Then
                If n - p < 4 Then Exit While
                If buf(p + 1) <> &H5F Then p += 1 : Continue While
                Dim L1 As Integer = buf(p + 2) + buf(p + 3) * 256
                If L1 < 12 Or L1 > 18446 Then p += 1 : Continue While
                If n - p < L1 + 6 Then Exit While
                Dim f(L1 + 5) As Byte
                Array.Copy(buf, p, f, 0, L1 + 6)
                p += L1 + 6
                Dim L2 As Integer = f(12) + f(13) * 256
                If f(L1 + 4) <> &H55 Or f(L1 + 5) <> &HAA Or L2 <> L1 - 12 Then
                    Console.Error.WriteLine("radio: bad frame dropped, " & (L1 + 6) & " bytes")
                Else
                    Frame(f, L2)
                End If
            ElseIf buf(p) = &H41 Then
                Dim e As Integer = -1
                For j = p To Math.Min(n, p + 64) - 1
                    If buf(j) = 10 Then e = j : Exit For
                Next
                If e < 0 Then
                    If n - p < 64 Then Exit While
                    p += 1 : Continue While
                End If
                Dim line As String = Encoding.ASCII.GetString(buf, p, e - p + 1).Replace(vbCr, "").Replace(vbLf, "")
                p = e + 1
                If line = "AT+DMOVERQ?" Then
                    Console.Error.WriteLine("radio: AT+DMOVERQ?")
                    Send(Encoding.ASCII.GetBytes("+DMOVERQ:" & Dmo & vbCrLf))
                Else
                    Console.Error.WriteLine("radio: AT line ignored: " & line)
                End If
            Else
                p += 1
            End If
        End While
        Array.Copy(buf, p, buf, 0, n - p)
        Return n - p
    End Function

    Sub Frame(f() As Byte, L2 As Integer)
        Dim dst As Byte = f(5)
        Dim c1 As Byte = f(10), c2 As Byte = f(11)
        Dim id As Integer = f(14) + f(15) * 256
        If dst = &H23 And c1 = &H55 And c2 = &H11 Then
            ' Block read: payload 00 + data, or 01 for an unknown ID.
            If L2 = 2 AndAlso Blocks.ContainsKey(id) Then
                Dim d() As Byte = Blocks(id)
                Dim pl(d.Length) As Byte
                Array.Copy(d, 0, pl, 1, d.Length)
                Console.Error.WriteLine("radio: read block " & id & ", " & d.Length & " bytes")
                Reply(dst, &H55, &H11, pl)
            Else
                Console.Error.WriteLine("radio: read refused, id " & id & ", L2 " & L2)
                Reply(dst, &H55, &H11, New Byte() {1})
            End If
        ElseIf dst = &H23 And c1 = &H44 And c2 = &H11 Then
            ' Block write: data from 16 is stored; payload 00, or 01 when refused.
            If Blocks.ContainsKey(id) AndAlso L2 = Blocks(id).Length + 2 Then
                Array.Copy(f, 16, Blocks(id), 0, Blocks(id).Length)
                Console.Error.WriteLine("radio: wrote block " & id & ", " & Blocks(id).Length & " bytes")
                Reply(dst, &H44, &H11, New Byte() {0})
            Else
                Console.Error.WriteLine("radio: write refused, id " & id & ", L2 " & L2)
                Reply(dst, &H44, &H11, New Byte() {1})
            End If
        ElseIf dst = &H32 And c1 = 0 And c2 = 7 Then
            ' MCU get: 00 00, model (12), version (16), BCD date (4).
            Dim pl(33) As Byte
            Dim m() As Byte = Encoding.ASCII.GetBytes(Model)
            Array.Copy(m, 0, pl, 2, Math.Min(m.Length, 12))
            Dim v() As Byte = Encoding.ASCII.GetBytes(Version)
            Array.Copy(v, 0, pl, 14, Math.Min(v.Length, 16))
            Dim ds As String = DateText.Replace("-", "")
            For j = 0 To 3
                pl(30 + j) = Convert.ToByte(ds.Substring(2 * j, 2), 16)
            Next
            Console.Error.WriteLine("radio: MCU get")
            Reply(dst, 7, 0, pl)
        ElseIf dst = &H32 And c1 = 0 And c2 = 9 Then
            ' Clock write: keep the payload and echo it back.
            ReDim Clock(L2 - 1)
            Array.Copy(f, 14, Clock, 0, L2)
            Dim t As String = ""
            If L2 >= 18 Then
                t = String.Format("{0:0000}-{1:00}-{2:00} {3:00}:{4:00}:{5:00}.{6:000} {7}",
                                  f(16) + f(17) * 256, f(18), f(22), f(24), f(26), f(28), f(30) + f(31) * 256, f(20))
            End If
            Console.Error.WriteLine("radio: clock set " & t)
            If ClockFile <> "" Then File.WriteAllText(ClockFile, t & vbLf)
            Reply(dst, 9, 0, Clock)
        Else
            Console.Error.WriteLine(String.Format("radio: no answer to module {0:X2} command {1:X2} {2:X2}", dst, c1, c2))
        End If
    End Sub

    ' 5F 5F L1 00 26 00 module 02 00 cmd L2 payload FF FF 55 AA, L1 = L2 + 12.
    Sub Reply(md As Byte, c1 As Byte, c2 As Byte, pl() As Byte)
        Dim L2 As Integer = pl.Length
        Dim r(L2 + 17) As Byte
        Dim h() As Byte = {&H5F, &H5F, (L2 + 12) And 255, (L2 + 12) >> 8, 0, &H26, 0, md, 2, 0, c1, c2, L2 And 255, L2 >> 8}
        Array.Copy(h, r, 14)
        Array.Copy(pl, 0, r, 14, L2)
        r(L2 + 14) = &HFF
        r(L2 + 15) = &HFF
        r(L2 + 16) = &H55
        r(L2 + 17) = &HAA
        Send(r)
    End Sub

    Sub Send(r() As Byte)
        Sout.Write(r, 0, r.Length)
        Sout.Flush()
    End Sub
End Module
