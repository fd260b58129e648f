Public Class AFE0区域

End Class
