''' <summary>
''' An empty class body that adds no fields, handlers or methods.
''' </summary>
Public Class AFAbout

End Class
