''' <summary>
''' Declares Frm_Mains, whose body adds no members or event handlers.
''' </summary>
Public Class Frm_Mains

End Class
