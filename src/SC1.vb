''' <summary>
''' Serial transactions on AF.SerialPort1: send a request, then poll for the reply into REC
''' (Mono raises no DataReceived). The caller opens the port. RRn and RRss hold the reply.
''' </summary>
Module SC1

    ''' <summary>
    ''' One round: DiscardInBuffer, write all of Tx, wait Twait ms, then read into REC until RxLen
    ''' bytes, Tout ms without a new byte, or T2 ms after the write (T2 = 0: no such limit). Polls
    ''' every TP ms. Returns False only when the port is not open.
    ''' </summary>
    Private Function SendRecv(ByVal Tx() As Byte, ByVal Twait As Integer, ByVal Tout As Integer, ByVal TP As Integer,
                              ByVal RxLen As Integer, ByVal Label As String, ByVal Disp As Boolean, ByVal T2 As Integer) As Boolean
        Dim T0 As Long = My.Computer.Clock.TickCount
        Dim Tlast, Tw As Long
        Dim n As Integer
        RRn = 0
        RRss = ""
        With AF.SerialPort1
            If .IsOpen = False Then
                DSTFF(Disp, True, Label & " port not open", 0)
                Return False
            End If
            .DiscardInBuffer()
            .Write(Tx, 0, UBound(Tx) + 1)
            WWn = UBound(Tx) + 1
            Tw = My.Computer.Clock.TickCount
            Sleep(Twait)
            Tlast = My.Computer.Clock.TickCount
            Do While RRn < RxLen
                n = .BytesToRead
                If n > 0 Then
                    ' Never past RxLen: the rest stays for DiscardInBuffer.
                    If n > RxLen - RRn Then n = RxLen - RRn
                    RRn += .Read(REC, RRn, n)
                    Tlast = My.Computer.Clock.TickCount
                Else
                    If My.Computer.Clock.TickCount - Tlast > Tout Then Exit Do
                    Sleep(TP)
                End If
                If T2 > 0 AndAlso My.Computer.Clock.TickCount - Tw > T2 Then Exit Do
            Loop
        End With
        RRss = Array_string(REC, 0, RRn - 1)
        DSTFF(Disp, True, Label & " W" & WWn & " R" & RRn & "/" & RxLen & " " & Array_string(REC, 0, Math.Min(RRn, 16) - 1), T0)
        Return True
    End Function

    ''' <summary>True when RRn = RxLen and the reply starts with the bytes of Mark (hex text).</summary>
    Private Function MarkOK(ByVal RxLen As Integer, ByVal Mark As String) As Boolean
        Dim M As String = Trim(Mark)
        Dim k As Integer = (Len(M) + 1) \ 3
        If RRn <> RxLen Then Return False
        Return Array_string(REC, 0, k - 1) = M
    End Function

    ''' <summary>Copies REC(0..RRn-1) into Rx from 0, within UBound(Rx).</summary>
    Private Sub CopyRx(ByVal Rx() As Byte)
        Array.Copy(REC, Rx, Math.Min(RRn, UBound(Rx) + 1))
    End Sub

    Public Function Send22A(ByVal Tx() As Byte, ByVal Twait As Integer, ByVal Tout As Integer, ByVal RxLen As Integer,
                            ByVal Mark As String, ByVal Label As String, ByVal Disp As Boolean, ByVal Rx() As Byte) As Boolean
        Return Send20(Tx, Twait, Tout, R读取间隔, RxLen, Mark, Label, Disp, Rx)
    End Function

    Public Function Send22B(ByVal Tx() As Byte, ByVal Twait As Integer, ByVal Tout As Integer, ByVal RxLen As Integer,
                            ByVal Mark As String, ByVal Label As String, ByVal Disp As Boolean, ByVal Rx() As Byte) As Boolean
        Return Send22A(Tx, Twait, Tout, RxLen, Mark, Label, Disp, Rx)
    End Function

    ''' <summary>As Send22A, polling every X ms.</summary>
    Public Function Send20(ByVal Tx() As Byte, ByVal Twait As Integer, ByVal Tout As Integer, ByVal X As Integer, ByVal RxLen As Integer,
                           ByVal Mark As String, ByVal Label As String, ByVal Disp As Boolean, ByVal Rx() As Byte) As Boolean
        If SendRecv(Tx, Twait, Tout, X, RxLen, Label, Disp, 0) = False Then Return False
        CopyRx(Rx)
        Return MarkOK(RxLen, Mark)
    End Function

    ''' <summary>Reply stays in REC/RRn/RRss. The marker (AT reply text) may sit anywhere in it.</summary>
    Public Function Send1(ByVal Tx() As Byte, ByVal Twait As Integer, ByVal Tout As Integer, ByVal RxLen As Integer,
                          ByVal Mark As String, ByVal Label As String, ByVal Disp As Boolean) As Boolean
        If SendRecv(Tx, Twait, Tout, R读取间隔, RxLen, Label, Disp, 0) = False Then Return False
        Return RRn > 0 AndAlso InStr(RRss, Trim(Mark)) > 0
    End Function

    ''' <summary>Writes a frame (block or clock); the reply stays in REC. T2 is the overall limit in ms.</summary>
    Public Function SendW(ByVal Tx() As Byte, ByVal Twait As Integer, ByVal Tout As Integer, ByVal RxLen As Integer,
                          ByVal Mark As String, ByVal Label As String, ByVal Disp As Boolean, ByVal T2 As Integer) As Boolean
        If SendRecv(Tx, Twait, Tout, R读取间隔, RxLen, Label, Disp, T2) = False Then Return False
        Return MarkOK(RxLen, Mark)
    End Function

End Module
