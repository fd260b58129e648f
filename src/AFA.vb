Public Class AFA

End Class
