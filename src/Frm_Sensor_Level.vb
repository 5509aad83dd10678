''' <summary>
''' Declares Frm_Sensor_Level, a class with an empty body in this file.
''' </summary>
Public Class Frm_Sensor_Level

End Class
