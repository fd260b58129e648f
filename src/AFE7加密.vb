Public Class AFE7加密

End Class
