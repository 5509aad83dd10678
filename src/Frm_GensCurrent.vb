''' <summary>
''' Declares Frm_GensCurrent, which adds no members or event handlers here.
''' </summary>
Public Class Frm_GensCurrent

End Class
