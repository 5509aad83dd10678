''' <summary>
''' Declares Frm_EXPSensor_MIO19, a class with no members in its body.
''' </summary>
Public Class Frm_EXPSensor_MIO19

End Class
