''' <summary>
''' Declares Frm_SmartPreheat, whose body adds no members or event handlers.
''' </summary>
Public Class Frm_SmartPreheat

End Class
