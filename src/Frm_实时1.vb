''' <summary>
''' Declares Frm_实时1, whose body holds no members in this file.
''' </summary>
Public Class Frm_实时1

End Class
