''' <summary>
''' Declares Frm_Input_MIO19, whose body holds no members in this file.
''' </summary>
Public Class Frm_Input_MIO19

End Class
