Public Class Form45
    Inherits Form
End Class
