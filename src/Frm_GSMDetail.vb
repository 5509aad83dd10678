''' <summary>
''' Declares Frm_GSMDetail, whose body defines no fields, methods or handlers.
''' </summary>
Public Class Frm_GSMDetail

End Class
