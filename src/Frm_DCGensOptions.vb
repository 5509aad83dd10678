''' <summary>
''' Declares Frm_DCGensOptions, with no fields, methods or handlers in its body.
''' </summary>
Public Class Frm_DCGensOptions

End Class
