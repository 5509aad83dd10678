''' <summary>
''' Declares Frm_Out_Delay_User, whose body here contains no fields or methods.
''' </summary>
Public Class Frm_Out_Delay_User

End Class
