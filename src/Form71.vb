Public Class Form71
    Inherits Form
End Class
