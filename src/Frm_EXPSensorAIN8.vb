''' <summary>
''' One of the eight AIN8 flexible sensors (FlexSensor8, set by the tree). Button1 opens the curve
''' editor on it. Frm_curve8_8100Z reads this page's TrackBar9 (the value at 20 mA), so it is the
''' editor this page opens. Curve entry 3 (index 2) is the curve stored for the sensor; the other
''' entries are the editor's preset tables.
''' </summary>
Public Class Frm_EXPSensorAIN8

    Private Sub Frm_EXPSensorAIN8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If InitValue(1) = 0 Then
            ComboBox1.Items.AddRange(CurveType_C)
        ElseIf InitValue(1) = 2 Then
            ComboBox1.Items.AddRange(CurveType_TW)
            Label1.Text = "傳感器類型"
            Label2.Text = "曲線"
            Button1.Text = "曲線編輯"
        Else
            ComboBox1.Items.AddRange(CurveType_E)
            Label1.Text = "Sensor Type"
            Label2.Text = "Curve"
            Label3.Text = "Range"
            Button1.Text = "Edit Curve"
        End If
        ComboBox1.SelectedIndex = CurveType.温度
        ComboBox2.SelectedIndex = 2
    End Sub

    Private Sub TrackBar9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar9.ValueChanged
        Label4.Text = TrackBar9.Value
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The editor's Curve_Type: 2 temperature, 1 pressure, 3 level, in CurveType's order.
        Curve_Type = New Byte() {2, 1, 3}(ComboBox1.SelectedIndex)
        Curve_Caption = Text
        Curve_CommBox = ComboBox2
        ' The editor gives FrmMain back when it closes.
        FrmMain.Enabled = False
        CurveEditor().Show()
    End Sub

    Protected Overridable Function CurveEditor() As Form
        Return Frm_curve8_8100Z
    End Function
End Class
