Public Class Form37
    Inherits Form
End Class
