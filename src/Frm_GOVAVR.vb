''' <summary>
''' Declares Frm_GOVAVR, a class with an empty body in this file.
''' </summary>
Public Class Frm_GOVAVR

End Class
