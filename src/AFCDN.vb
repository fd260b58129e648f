Public Class AFCDN

End Class
