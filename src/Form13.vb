''' <summary>
''' Declares Form13 with no code of its own in this class body.
''' </summary>
Public Class Form13

End Class
