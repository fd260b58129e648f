''' <summary>
''' Adds no members or event handlers of its own to this class.
''' </summary>
Public Class AFZsave

End Class
