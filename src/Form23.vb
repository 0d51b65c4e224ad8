Public Class Form23
    Inherits Form
End Class
