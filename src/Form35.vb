Public Class Form35
    Inherits Form
End Class
