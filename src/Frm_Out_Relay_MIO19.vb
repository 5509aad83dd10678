''' <summary>
''' Declares Frm_Out_Relay_MIO19, whose body holds no members in this file.
''' </summary>
Public Class Frm_Out_Relay_MIO19

End Class
