''' <summary>
''' Declares Frm_Loads_HGM9300MPU, whose body defines no fields, methods or handlers.
''' </summary>
Public Class Frm_Loads_HGM9300MPU

End Class
