''' <summary>
''' Holds no handlers or members of its own for the Rotorstyrning window.
''' </summary>
Public Class Rotorstyrning

End Class
