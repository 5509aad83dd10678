''' <summary>
''' WorkMain's step 10 reads the calibration block while ComCmd.ReadJZData is set and checks
''' RadioButton1 when its first word is 1, RadioButton2 when it is 0. The page keeps that read
''' running while it is open.
''' </summary>
Public Class Frm_Calibrate_VoltCurrent

    Private Sub Frm_Calibrate_VoltCurrent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If InitValue(1) = 2 Then
            GroupBox1.Text = "控制類型"
        ElseIf InitValue(1) = 1 Then
            GroupBox1.Text = "Control Type"
        End If
        ComCmd.ReadJZData = True
    End Sub

    Private Sub Frm_Calibrate_VoltCurrent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadJZData = False
    End Sub
End Class
