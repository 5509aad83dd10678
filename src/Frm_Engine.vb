''' <summary>
''' Declares Frm_Engine, defining no fields, methods or handlers in this file.
''' </summary>
Public Class Frm_Engine

End Class
