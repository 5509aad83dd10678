''' <summary>
''' Declares Frm_MIO19Enable_2, a class with no members defined in its body.
''' </summary>
Public Class Frm_MIO19Enable_2

End Class
