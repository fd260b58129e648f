Public Class AF读频

End Class
