''' <summary>
''' Declares Frm_监控2, whose body defines no fields, methods or handlers.
''' </summary>
Public Class Frm_监控2

End Class
