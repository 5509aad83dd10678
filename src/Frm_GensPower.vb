''' <summary>
''' Declares Frm_GensPower, whose body here contains no fields or methods.
''' </summary>
Public Class Frm_GensPower

End Class
