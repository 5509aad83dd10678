''' <summary>
''' Declares Frm_Out_Relay_Com, defining no fields, methods or handlers here.
''' </summary>
Public Class Frm_Out_Relay_Com

End Class
