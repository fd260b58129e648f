Public Class AFISP

End Class
