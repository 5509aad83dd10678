''' <summary>
''' Declares Frm_MSC, defining no fields, methods or handlers in this file.
''' </summary>
Public Class Frm_MSC

End Class
