''' <summary>
''' Declares the form class, adding no fields, methods or event handlers here.
''' </summary>
Public Class FrmMainSync

End Class
