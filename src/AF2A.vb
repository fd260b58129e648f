Public Class AF2A

End Class
