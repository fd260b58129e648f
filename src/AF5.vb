Public Class AF5

End Class
