''' <summary>
''' An empty class body that adds no fields, handlers or methods.
''' </summary>
Public Class AF6混合模拟

End Class
