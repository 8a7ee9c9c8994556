' Tillfälligt: ersätts av Form4, Form6, Form7 och Sms.
Public Class Form4
    Inherits System.Windows.Forms.Form
End Class
Public Class Form6
    Inherits System.Windows.Forms.Form
End Class
Public Class Form7
    Inherits System.Windows.Forms.Form
End Class
Public Class Sms
    Inherits System.Windows.Forms.Form
End Class
