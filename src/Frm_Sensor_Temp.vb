''' <summary>
''' Declares Frm_Sensor_Temp, defining no fields, methods or handlers in this file.
''' </summary>
Public Class Frm_Sensor_Temp

End Class
