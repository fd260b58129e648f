Public Class AF6数字信道1

    ''' <summary>
    ''' Enables or disables the frequency-offset controls: the offset box, its label and the two
    ''' offset copy buttons.
    ''' </summary>
    Public Sub FREQOFFSETenable(ByVal bl As Boolean)
        UP偏移.Enabled = bl
        LB偏移.Enabled = bl
        BNcopyR.Enabled = bl
        BNcopyT.Enabled = bl
    End Sub

End Class
