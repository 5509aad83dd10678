''' <summary>
''' Declares Frm_SyncControl, whose body here contains no fields or methods.
''' </summary>
Public Class Frm_SyncControl

End Class
