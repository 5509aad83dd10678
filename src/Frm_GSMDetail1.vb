''' <summary>
''' Declares Frm_GSMDetail1, a class with no members defined in its body.
''' </summary>
Public Class Frm_GSMDetail1

End Class
