Public Class Form34
    Inherits Form
End Class
