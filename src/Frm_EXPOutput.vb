''' <summary>
''' Declares Frm_EXPOutput, which adds no members or event handlers here.
''' </summary>
Public Class Frm_EXPOutput

End Class
