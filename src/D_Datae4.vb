''' <summary>
''' Rebuilds E4GP from the first E4num E4P entries, keeping only global positions whose E4TY value
''' is &amp;H1.
''' </summary>
Module D_Datae4
    Public E4GP As New List(Of Integer)
    ' E4配列位置 → グローバル配列位置
    Sub E4GPinit()
        Dim GN As Integer
        Dim i As Integer

        E4GP.Clear()
        For i = 0 To E4num - 1
            GN = E4P(i)
            If E4TY(GN) = &H1 Then
                E4GP.Add(GN)
            End If
        Next
    End Sub

End Module
