''' <summary>
''' Declares Frm_LoadControl, a class with no members defined in its body.
''' </summary>
Public Class Frm_LoadControl

End Class
