''' <summary>
''' Declares the class with an empty body, adding no fields, methods or handlers.
''' </summary>
Public Class Form16

End Class
