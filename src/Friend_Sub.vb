Module Friend_Sub
    ''' <summary>
    ''' Caption number n of each tab page of AF.TC, by page index; LangTC relabels page i with
    ''' LangStr(TCTabPages语言index(i)). The code that adds a tab page adds its n here, and the code
    ''' that removes page p removes entry p.
    ''' </summary>
    Public TCTabPages语言index As New List(Of Integer)

    ''' <summary>
    ''' Index of the first entry of T that holds Code, or -1 when there is none.
    ''' </summary>
    Private Function KeyIndex(ByVal T() As Byte, ByVal Code As Byte) As Integer
        For i As Integer = 0 To UBound(T)
            If T(i) = Code Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns the index in T of the key code at WW02(P), for the combo box. A code not in T is
    ''' replaced by T(DFindex), which is written back to WW02(P). SK gets the code shown.
    ''' </summary>
    Public Function KeyCodeIndex_Find(ByVal T() As Byte, ByVal P As Integer, ByVal DFindex As Integer, ByRef SK As Byte) As Integer
        Dim X As Integer = KeyIndex(T, WW02(P))
        If X < 0 Then
            X = DFindex
            WW02(P) = T(X)
        End If
        SK = T(X)
        Return X
    End Function

    ''' <summary>
    ''' Sets the default index of each key table: the entry of code 0 (None), or entry 0 when the
    ''' table has no such code. KeyNoneCheck sets KeyNoneIndex the same way for BSK1S.
    ''' </summary>
    Public Sub KeyCodeindexfind()
        KeyNoneCheck()
        Try
            DFK1S = Math.Max(KeyIndex(BSK1S, 0), 0)
            DFK1L = Math.Max(KeyIndex(BSK1L, 0), 0)
            DFK2S = Math.Max(KeyIndex(BSK2S, 0), 0)
            DFK2L = Math.Max(KeyIndex(BSK2L, 0), 0)
            DFTKS = Math.Max(KeyIndex(BTKS, 0), 0)
            DFTKL = Math.Max(KeyIndex(BTKL, 0), 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Start-up values of the firmware version and dates, used when the built-in defaults are
    ''' loaded instead of reading them from WW01.
    ''' </summary>
    Public Sub AF1DF()
        MCUversion = MCUversionDF
        MCUDate = MCUDateDF
        MCUdateR = MCUDateDF
        ProgDate = ProgDateDF
    End Sub
End Module
