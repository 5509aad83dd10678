''' <summary>
''' Declares Frm_Stop, which adds no members or event handlers here.
''' </summary>
Public Class Frm_Stop

End Class
