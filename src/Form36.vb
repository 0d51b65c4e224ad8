Public Class Form36
    Inherits Form
End Class
