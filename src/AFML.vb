Public Class AFML

End Class
