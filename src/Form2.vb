Public Class Form2
    Inherits Form
End Class
