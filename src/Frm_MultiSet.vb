''' <summary>
''' Declares Frm_MultiSet, which adds no members or event handlers here.
''' </summary>
Public Class Frm_MultiSet

End Class
