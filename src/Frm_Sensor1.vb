''' <summary>
''' Declares Frm_Sensor1, which adds no members or event handlers here.
''' </summary>
Public Class Frm_Sensor1

End Class
