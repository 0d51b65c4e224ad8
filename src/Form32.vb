Public Class Form32
    Inherits Form
End Class
