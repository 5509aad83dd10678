''' <summary>
''' Declares Frm_EXPMonitorMIO19, a class with an empty body in this file.
''' </summary>
Public Class Frm_EXPMonitorMIO19

End Class
