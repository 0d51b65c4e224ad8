Public Class Form61
    Inherits Form
End Class
