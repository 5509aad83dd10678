''' <summary>
''' Declares Frm_PLC, a class with no members defined in its body.
''' </summary>
Public Class Frm_PLC

End Class
