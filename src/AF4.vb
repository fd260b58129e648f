Public Class AF4

End Class
