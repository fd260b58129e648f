''' <summary>
''' Sends one fixed command frame through the port named by the first entry of Com可用清单, trying at
''' most twice. The result is True once Send1 accepts a reply matching the pattern in y.
''' </summary>
Module SC_AT
    Public SCAT_DMOVERQ_get() As Byte = {65, 84, 43, 68, 77, 79, 86, 69, 82, 81, 63, 13, 10}

    Public Function ATDmoverq_get(ByVal CL As Boolean) As Boolean ' DMO , CMD +DMOVERQ DMO Protocol version
        Dim y As String = ("2B 44 4D 4F 56 45 52 51 3A")
        Dim GETON As Boolean
        Dim SS As String = Com可用清单(0)

        If ComOpenD(SS, TVDebug) = False Then Return False
        For i = 1 To 2
            Try
                GETON = Send1(SCAT_DMOVERQ_get, 30, 80, (10 + 29), y, "DMOVERQ ", True)
                If GETON Then
                    Exit For
                End If
            Catch ex As Exception
            End Try
        Next
        ' When CL is False the port stays open, so further commands can reuse it.
        If CL Then ComCloseD(False)
        Return GETON
    End Function


End Module
