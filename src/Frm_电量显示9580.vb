''' <summary>
''' Declares Frm_电量显示9580, which adds no members or event handlers here.
''' </summary>
Public Class Frm_电量显示9580

End Class
