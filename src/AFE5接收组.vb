Public Class AFE5接收组

End Class
