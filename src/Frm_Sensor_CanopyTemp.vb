''' <summary>
''' Declares Frm_Sensor_CanopyTemp, whose body defines no fields, methods or handlers.
''' </summary>
Public Class Frm_Sensor_CanopyTemp

End Class
