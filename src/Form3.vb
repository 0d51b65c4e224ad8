Public Class Form3
    Inherits Form
End Class
