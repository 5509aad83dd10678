''' <summary>
''' Declares the class with an empty body, adding no fields, methods or event handlers.
''' </summary>
Public Class Frm_ExpansionInput

End Class
