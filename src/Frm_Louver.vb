''' <summary>
''' Declares Frm_Louver, a class with an empty body in this file.
''' </summary>
Public Class Frm_Louver

End Class
