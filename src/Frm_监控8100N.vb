''' <summary>
''' Declares Frm_监控8100N, a class with an empty body in this file.
''' </summary>
Public Class Frm_监控8100N

End Class
