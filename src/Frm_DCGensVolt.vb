''' <summary>
''' Declares Frm_DCGensVolt, whose body here adds no members or event handlers.
''' </summary>
Public Class Frm_DCGensVolt

End Class
