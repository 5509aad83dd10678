''' <summary>
''' Declares Frm_实时, defining no fields, methods or handlers in its body.
''' </summary>
Public Class Frm_实时

End Class
