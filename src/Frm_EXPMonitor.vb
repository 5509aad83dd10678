''' <summary>
''' Declares Frm_EXPMonitor, whose body defines no fields, methods or handlers.
''' </summary>
Public Class Frm_EXPMonitor

End Class
