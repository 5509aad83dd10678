''' <summary>
''' Declares Frm_Sensor_OilTemp, a class with no members defined in its body.
''' </summary>
Public Class Frm_Sensor_OilTemp

End Class
