''' <summary>
''' Declares Frm_Config, a class whose body defines no members here.
''' </summary>
Public Class Frm_Config

End Class
