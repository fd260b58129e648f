Public Class AFMA

End Class
