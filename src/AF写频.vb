Public Class AF写频

End Class
