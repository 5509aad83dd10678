''' <summary>
''' Declares Frm_Engine_Speed, whose body adds no members or event handlers.
''' </summary>
Public Class Frm_Engine_Speed

End Class
