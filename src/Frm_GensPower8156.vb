''' <summary>
''' Declares Frm_GensPower8156, a class with an empty body in this file.
''' </summary>
Public Class Frm_GensPower8156

End Class
