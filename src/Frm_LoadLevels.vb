''' <summary>
''' Declares Frm_LoadLevels, which adds no members or event handlers here.
''' </summary>
Public Class Frm_LoadLevels

End Class
