Public Class AF1

End Class
