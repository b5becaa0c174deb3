''' <summary>
''' This declaration adds no members or behaviour of its own.
''' </summary>
Public Class DoubleBufferedPanel

End Class
