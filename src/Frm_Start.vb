''' <summary>
''' Declares Frm_Start, a class with an empty body in this file.
''' </summary>
Public Class Frm_Start

End Class
