Public Class Form86
    Inherits Form
End Class
