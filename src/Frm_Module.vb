''' <summary>
''' Declares Frm_Module, whose body defines no fields, methods or handlers.
''' </summary>
Public Class Frm_Module

End Class
