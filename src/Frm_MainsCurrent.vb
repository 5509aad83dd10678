''' <summary>
''' Declares Frm_MainsCurrent, a class with an empty body in this file.
''' </summary>
Public Class Frm_MainsCurrent

End Class
