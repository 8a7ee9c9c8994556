''' <summary>
''' Declares the class with nothing inside, adding no state, methods or handlers.
''' </summary>
Public Class Form22

End Class
