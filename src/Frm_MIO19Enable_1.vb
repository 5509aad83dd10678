''' <summary>
''' Declares Frm_MIO19Enable_1, whose body here contains no fields or methods.
''' </summary>
Public Class Frm_MIO19Enable_1

End Class
