Public Class AFCAN

End Class
