Public Class Form75
    Inherits Form
    Public da(14, 7) As Integer
    Public title(14) As String
    Public qnum As Integer
    Friend Label9 As New Label
    Friend Label70 As New Label
End Class
