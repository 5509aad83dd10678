''' <summary>
''' Declares Frm_StateDelay, whose body defines no fields, methods or handlers.
''' </summary>
Public Class Frm_StateDelay

End Class
