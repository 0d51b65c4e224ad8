''' <summary>
''' The class body declares no fields, methods or event handlers.
''' </summary>
Public Class Form37
End Class
