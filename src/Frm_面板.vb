''' <summary>
''' Declares Frm_面板, whose body here contains no fields or methods.
''' </summary>
Public Class Frm_面板

End Class
