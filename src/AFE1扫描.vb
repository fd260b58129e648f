Public Class AFE1扫描

End Class
