Public Class Form80
    Inherits Form
    Public mon(10), keta(10) As Integer
End Class
