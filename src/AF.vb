Public Class AF

End Class
