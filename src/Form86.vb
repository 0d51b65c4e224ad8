''' <summary>
''' Holds no code of its own; Form80's Button5 closes and reopens it.
''' </summary>
Public Class Form86
End Class
