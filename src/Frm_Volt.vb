''' <summary>
''' Declares Frm_Volt, a class with an empty body in this file.
''' </summary>
Public Class Frm_Volt

End Class
