''' <summary>
''' Declares Frm_Sensor_Oil, whose body here contains no fields or methods.
''' </summary>
Public Class Frm_Sensor_Oil

End Class
