''' <summary>
''' Declares Frm_EXPSensor, whose body here contains no fields or methods.
''' </summary>
Public Class Frm_EXPSensor

End Class
