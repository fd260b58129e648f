Public Class AF3

End Class
