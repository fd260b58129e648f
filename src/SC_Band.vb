''' <summary>
''' Reads ID block 1 from the device and checks that the band it reports fits the band selected in
''' BandIndex. BandGET1 only retries that read. BandCheck may decide from ModelnameR alone, and on
''' failure or mismatch it shows a message and closes the port. BandSwitch records a new band choice
''' and mirrors it in the range combo box.
''' </summary>
Module SC_Band

    Public Function BandGET1(ByVal OP As Boolean, ByVal NN As Integer, ByVal cl As Boolean) As Boolean
        ' With OP False the caller must already have opened the port.
        If OP Then If ComOpenD(Com可用清单(0), TVDebug) = False Then Return False

        For i = 1 To NN
            Try
                SCID_READ(14) = 1
                Runcode = Send22B(SCID_READ, Twait, Tout, RRmaxList(1), IDRS(1), "ID " & 1 & ">", TVDebug, RR01)
                If Runcode Then Exit For
            Catch ex As Exception
                Runcode = False
            End Try
        Next
        ' If NN is zero or less the loop never runs, so Runcode keeps whatever value a previous
        ' call left.
        If Runcode = False Then DSTFF(TVDebug, True, "ID01读取失败", 0)
        If cl Then ComCloseD(False)
        Return Runcode
    End Function

    Public Function BandCheck(ByVal Messbl As Boolean, ByVal RW As Integer) As Boolean
        ' With band 0 a model-name match returns True at once, with no port access. With band 1
        ' the same match is treated as a mismatch without reading.
        Select Case BandIndex
            Case 0
                If ModelnameR = MCUname1 Then Return True
            Case 1 '350-390
                If ModelnameR = MCUname1 Then
                    Modelmatch = False
                    GoTo Checkmatch
                End If
        End Select
        If ComOpenD(Com可用清单(0), TVDebug) = False Then Return False
        Try
            SCID_READ(14) = 1
            ' Byte 14 of SCID_READ is set to 1 before the send, and the reply lands in RR01.
            If RW = 0 Then Runcode = Send22B(SCID_READ, Twait, Tout, RRmaxList(1), IDRS(1), "ID " & 1 & ">", TVDebug, RR01)
        Catch ex As Exception
            Runcode = False
        End Try
        If Runcode = False Then
            DSTFF(TVDebug, True, "ID01读取失败", 0)
            If Messbl Then
                FORMMSGBOX(LangStr(500), 213, LangStr(505))
                Runng = ""
            End If
            GoTo END1
        Else
            Modelmatch = True
            ' Byte 51 of the reply holds the band code. For example, code 1 with BandIndex 1
            ' matches, while code 4 needs BandIndex 2, so code 4 with BandIndex 0 fails.
            Select Case RR01(51) '0--240-270M,1--350-390M,4-全波段
                Case 0, 1
                    If RR01(51) <> BandIndex Then Modelmatch = False
                Case 4
                    If BandIndex <> 2 Then Modelmatch = False
                Case Else
                    Modelmatch = False
            End Select
        End If
Checkmatch:
        If Modelmatch = False Then
            DSTFF(TVDebug, True, "频段不符", 0)
            FORMMSGBOX(LangStr(500), 213, LangStr(543))
            Runng = ""
            GoTo END1
        Else
            ' The success path returns without closing the port; only END1 closes it.
            Forminit = False
            Return True
        End If
END1:
        ComCloseD(False)
        Return False
    End Function


    Public Sub BandSwitch(ByVal j As Integer)
        BandIndex = j
        Forminit = False
        Try
            AF1.CB频率范围.SelectedIndex = j
        Catch ex As Exception
        End Try

    End Sub

End Module
