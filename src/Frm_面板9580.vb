''' <summary>
''' Declares Frm_面板9580, a class with no members defined in its body.
''' </summary>
Public Class Frm_面板9580

End Class
