''' <summary>
''' Declares Frm_ECU, defining no fields, methods or event handlers here.
''' </summary>
Public Class Frm_ECU

End Class
