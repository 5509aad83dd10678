''' <summary>
''' The AIN8 sensor page of the 8100Z models: Frm_EXPSensorAIN8's page, opening the curve editor
''' that reads this page's TrackBar9, Frm_curve8.
''' </summary>
Public Class Frm_EXPSensorAIN8_8100Z
    Inherits Frm_EXPSensorAIN8

    Protected Overrides Function CurveEditor() As Form
        Return Frm_curve8
    End Function
End Class
