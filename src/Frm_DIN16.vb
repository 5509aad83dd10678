''' <summary>
''' Declares Frm_DIN16, a class with an empty body in this file.
''' </summary>
Public Class Frm_DIN16

End Class
