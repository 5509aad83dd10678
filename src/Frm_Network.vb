''' <summary>
''' Declares Frm_Network, a class with no members defined in its body.
''' </summary>
Public Class Frm_Network

End Class
