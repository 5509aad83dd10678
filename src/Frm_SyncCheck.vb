''' <summary>
''' Declares Frm_SyncCheck, a class with no members defined in its body.
''' </summary>
Public Class Frm_SyncCheck

End Class
