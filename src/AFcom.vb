Public Class AFcom

End Class
