''' <summary>
''' Declares Frm_EXPInput1_8, whose body holds no members in this file.
''' </summary>
Public Class Frm_EXPInput1_8

End Class
