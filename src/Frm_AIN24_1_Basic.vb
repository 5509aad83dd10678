''' <summary>
''' Declares the form class, adding no fields, methods or event handlers here.
''' </summary>
Public Class Frm_AIN24_1_Basic

End Class
