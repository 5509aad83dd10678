''' <summary>
''' Declares Frm_Input, defining no fields, methods or handlers in its body.
''' </summary>
Public Class Frm_Input

End Class
