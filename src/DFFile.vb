Module DFFile
    ''' <summary>
    ''' Writes S one byte per character at D(P), cut to N characters, and fills the rest of the N
    ''' bytes with Fill. Example: "2024-01-01" with N = 16 and Fill 255 gives ten characters and six
    ''' FF bytes.
    ''' </summary>
    Public Sub STRtoD(D() As Byte, P As Integer, S As String, N As Integer, Fill As Byte)
        Dim SS As String = Mid(S, 1, N)
        For I As Integer = 0 To N - 1
            D(P + I) = Fill
        Next
        STRtoWW(D, P, SS, Len(SS))
    End Sub

    ''' <summary>
    ''' Puts the built-in default data of band J into DAT/DATlong through ResLoad (the resource is
    ''' chosen by ModelName and J). A failed load leaves DATlong at 0, so nothing is written.
    ''' </summary>
    Private Sub DFFile_Load(ByVal J As Integer)
        If ResLoad(J, DAT, DATlong) = False Then DATlong = 0
    End Sub

    Public Sub DFFile_TS605D()
        DFFile_Load(BandIndex)
    End Sub
    Public Sub DFFile_MD440()
        DFFile_Load(BandIndex)
    End Sub
    Public Sub DFFile_DM910()
        DFFile_Load(BandIndex)
    End Sub
    Public Sub DFFile_RB68D()
        DFFile_Load(BandIndex)
    End Sub
    Public Sub DFFile_P4()
        DFFile_Load(BandIndex)
    End Sub
    Public Sub DFFile_136174()
        DFFile_Load(0)
    End Sub
    Public Sub DFFile_UHF()
        DFFile_Load(1)
    End Sub
    Public Sub DFFile_450520()
        DFFile_Load(2)
    End Sub
    Public Sub DFFile_D8800()
        DFFile_Load(BandIndex)
    End Sub
    Public Sub DFFile_HKT3107D()
        DFFile_Load(BandIndex)
    End Sub
    Public Sub DFFile_MD441()
        DFFile_Load(BandIndex)
    End Sub
End Module
