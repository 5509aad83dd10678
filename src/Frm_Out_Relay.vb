''' <summary>
''' Declares Frm_Out_Relay, a class with an empty body in this file.
''' </summary>
Public Class Frm_Out_Relay

End Class
