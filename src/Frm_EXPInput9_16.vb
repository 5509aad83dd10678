''' <summary>
''' Declares Frm_EXPInput9_16, a class with no members defined in its body.
''' </summary>
Public Class Frm_EXPInput9_16

End Class
