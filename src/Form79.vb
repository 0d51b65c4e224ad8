Public Class Form79
    Inherits Form
End Class
