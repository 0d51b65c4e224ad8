Public Class Form51
    Inherits Form
End Class
