''' <summary>
''' Declares Frm_电量显示9560, a class with no members defined in its body.
''' </summary>
Public Class Frm_电量显示9560

End Class
