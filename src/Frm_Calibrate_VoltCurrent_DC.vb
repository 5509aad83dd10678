' A timer-driven calibration screen that polls shared real-time measurement arrays and stored
' coefficient arrays, shows the readings, and lets the user write new calibration coefficients.
' Each tick copies voltage, current and sensor readings into RValue and the matching stored
' coefficients into RXishu, formats them into labels, and enables or disables the write buttons
' from the communication error flags. Each write button computes a new coefficient from a target
' typed in a NumericUpDown, the stored coefficient and the live reading, checks that it lies
' between 700 and 1300, fills JZDataBuf and then sets ComCmd.WriteJZData to a request code offset
' by CompanyJZAddr. The handlers depend on the timer having filled RValue and RXishu first, and a
' positive WriteJZData blocks any new request.
Partial Public Class Frm_Calibrate_VoltCurrent_DC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The click handlers read RValue and RXishu, so their calculations are only as fresh as the
    ''' last tick of this method.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' GensACSystem caches ModConfig(88), so the six voltage targets are rescaled only on the
        ' tick where the setting changes, not on every tick. Example: a change to 0 turns a target
        ' of 400 into about 230.9 (400 / 1.732), and a change back to 1 multiplies it by 1.732
        ' again. Any other value updates the cache but leaves the targets alone.
        If GensACSystem <> ModConfig(88) Then
            GensACSystem = ModConfig(88)
            If GensACSystem = 0 Then
                NumericUpDown6.Value = NumericUpDown6.Value / 1.732
                NumericUpDown5.Value = NumericUpDown5.Value / 1.732
                NumericUpDown4.Value = NumericUpDown4.Value / 1.732
                NumericUpDown21.Value = NumericUpDown21.Value / 1.732
                NumericUpDown22.Value = NumericUpDown22.Value / 1.732
                NumericUpDown23.Value = NumericUpDown23.Value / 1.732
            ElseIf GensACSystem = 1 Then
                NumericUpDown6.Value = NumericUpDown6.Value * 1.732
                NumericUpDown5.Value = NumericUpDown5.Value * 1.732
                NumericUpDown4.Value = NumericUpDown4.Value * 1.732
                NumericUpDown21.Value = NumericUpDown21.Value * 1.732
                NumericUpDown22.Value = NumericUpDown22.Value * 1.732
                NumericUpDown23.Value = NumericUpDown23.Value * 1.732
            End If

        End If
        ' RValue holds the raw readings that the handlers divide by. GenVolt 0–2 pair with the
        ' NumericUpDown6/5/4 targets and GenVolt 3–5 with NumericUpDown21/22/23.
        RValue.GenVolt(0) = RealTimeData(31)
        RValue.GenVolt(1) = RealTimeData(32)
        RValue.GenVolt(2) = RealTimeData(33)
        RValue.GenVolt(3) = RealTimeData(28)
        RValue.GenVolt(4) = RealTimeData(29)
        RValue.GenVolt(5) = RealTimeData(30)

        RValue.PFM(0) = RealTimeData(80)
        RValue.PFM(1) = RealTimeData(81)
        RValue.PFM(2) = RealTimeData(82)

        RValue.Current(0) = RealTimeData(48)
        RValue.Current(1) = RealTimeData(49)
        RValue.Current(2) = RealTimeData(50)
        ' Current(3) comes from RealTimeData(87) only when RealTimeData(170) equals 8120,
        ' otherwise from RealTimeData(51). Button43 and Button22 divide by whichever source was
        ' picked.
        If RealTimeData(170) = 8120 Then
            RValue.Current(3) = RealTimeData(87)
        Else
            RValue.Current(3) = RealTimeData(51)
        End If

        RValue.SensorD(0) = RealTimeData(101)
        RValue.SensorD(1) = RealTimeData(103)
        RValue.SensorD(2) = RealTimeData(105)
        RValue.SensorD(3) = RealTimeData(107)
        RValue.SensorD(4) = RealTimeData(109)
        RValue.SensorD(5) = RealTimeData(95)
        RValue.SensorD(6) = RealTimeData(96)

        ' Each stored coefficient goes back out under a request code equal to the JZSJData index
        ' it was read from. For example, GenVolt(0) is read from JZSJData(10) and is written with
        ' WriteJZData = 10 + CompanyJZAddr, and the currents come from 13–16 and are written under
        ' codes 13–16.
        RXishu.GenVolt(0) = JZSJData(10)
        RXishu.GenVolt(1) = JZSJData(11)
        RXishu.GenVolt(2) = JZSJData(12)
        RXishu.GenVolt(3) = JZSJData(4)
        RXishu.GenVolt(4) = JZSJData(5)
        RXishu.GenVolt(5) = JZSJData(6)

        RXishu.Current(0) = JZSJData(13)
        RXishu.Current(1) = JZSJData(14)
        RXishu.Current(2) = JZSJData(15)
        RXishu.Current(3) = JZSJData(16)

        ' SensorD(3) and SensorD(4) set here are replaced later in this tick by the flexType
        ' selection, so only the other five keep these sources.
        RXishu.SensorD(0) = JZSJData(35)
        RXishu.SensorD(1) = JZSJData(36)
        RXishu.SensorD(2) = JZSJData(37)
        RXishu.SensorD(3) = JZSJData(38)
        RXishu.SensorD(4) = JZSJData(39)
        RXishu.SensorD(5) = JZSJData(17)
        RXishu.SensorD(6) = JZSJData(18)

        Label11.Text = RValue.GenVolt(0)
        Label9.Text = RValue.GenVolt(1)
        Label7.Text = RValue.GenVolt(2)
        Label41.Text = RValue.GenVolt(3)
        Label43.Text = RValue.GenVolt(4)
        Label50.Text = RValue.GenVolt(5)

        ' Currents and SensorD(5)/(6) are held in tenths, so a raw 53 shows as 5.3. To match, the
        ' current and Button15 handlers multiply their targets by 10 before dividing by the raw
        ' reading.
        Label17.Text = RValue.Current(0) / 10
        Label15.Text = RValue.Current(1) / 10
        Label13.Text = RValue.Current(2) / 10
        Label63.Text = RValue.Current(3) / 10

        Label29.Text = RValue.SensorD(5) / 10
        Label37.Text = RValue.SensorD(6) / 10

        ' 32767 and 65535 are treated as special raw values and shown as the "+ + +" and "x x x"
        ' markers instead of a number. Any other value is shown in tenths with one decimal.
        If RValue.SensorD(0) = 32767 Then
            Label47.Text = "+ + +"
        ElseIf RValue.SensorD(0) = 65535 Then
            Label47.Text = "x x x"
        Else
            Label47.Text = Format(RValue.SensorD(0) / 10, "#0.0")
        End If
        If RValue.SensorD(1) = 32767 Then
            Label21.Text = "+ + +"
        ElseIf RValue.SensorD(1) = 65535 Then
            Label21.Text = "x x x"
        Else
            Label21.Text = Format(RValue.SensorD(1) / 10, "#0.0")
        End If
        If RValue.SensorD(2) = 32767 Then
            Label19.Text = "+ + +"
        ElseIf RValue.SensorD(2) = 65535 Then
            Label19.Text = "x x x"
        Else
            Label19.Text = Format(RValue.SensorD(2) / 10, "#0.0")
        End If


        ' For the two flexType channels, the decimal scale follows the type: 2 shows hundredths, 3
        ' shows thousandths and anything else shows tenths. Example: a raw 1234 shows as 12.34
        ' with type 2, 1.234 with type 3 and 123.4 otherwise. The marker checks come first, so
        ' 32767 and 65535 are never scaled.
        If RValue.SensorD(3) = 32767 Then
            Label65.Text = "+ + +"
        ElseIf RValue.SensorD(3) = 65535 Then
            Label65.Text = "x x x"
        ElseIf (flexType_1 = 2) Then
            Label65.Text = Format(RValue.SensorD(3) / 100, "#0.00")
        ElseIf (flexType_1 = 3) Then
            Label65.Text = Format(RValue.SensorD(3) / 1000, "#0.000")
        Else
            Label65.Text = Format(RValue.SensorD(3) / 10, "#0.0")
        End If


        If RValue.SensorD(4) = 32767 Then
            Label68.Text = "+ + +"
        ElseIf RValue.SensorD(4) = 65535 Then
            Label68.Text = "x x x"
        ElseIf (flexType_2 = 2) Then
            Label68.Text = Format(RValue.SensorD(4) / 100, "#0.00")
        ElseIf (flexType_2 = 3) Then
            Label68.Text = Format(RValue.SensorD(4) / 1000, "#0.000")
        Else
            Label68.Text = Format(RValue.SensorD(4) / 10, "#0.0")
        End If

        ' Either error flag disables every write button. The else branch re-enables them and also
        ' makes the two flexType sensor rows visible, and this method never hides those rows
        ' again.
        If ComData_Err Or Com_Err Then
            Button4.Enabled = False
            Button5.Enabled = False
            Button6.Enabled = False
            Button7.Enabled = False
            Button8.Enabled = False
            Button9.Enabled = False
            Button10.Enabled = False
            Button11.Enabled = False
            Button15.Enabled = False
            Button19.Enabled = False
            Button21.Enabled = False
            Button22.Enabled = False
            Button24.Enabled = False
            Button26.Enabled = False
            Button27.Enabled = False
            Button29.Enabled = False
            Button30.Enabled = False
            Button32.Enabled = False
            Button33.Enabled = False
            Button43.Enabled = False
            Button44.Enabled = False
            Button45.Enabled = False
            Button46.Enabled = False
            Button47.Enabled = False
            Button48.Enabled = False
            Button49.Enabled = False
            Button51.Enabled = False
            Button1.Enabled = False
            Button13.Enabled = False
            Button12.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False

        Else
            Button4.Enabled = True
            Button5.Enabled = True
            Button6.Enabled = True
            Button7.Enabled = True
            Button8.Enabled = True
            Button9.Enabled = True
            Button10.Enabled = True
            Button11.Enabled = True
            Button15.Enabled = True
            Button19.Enabled = True
            Button21.Enabled = True
            Button22.Enabled = True
            Button24.Enabled = True
            Button26.Enabled = True
            Button27.Enabled = True
            Button29.Enabled = True
            Button30.Enabled = True
            Button32.Enabled = True
            Button33.Enabled = True
            Button43.Enabled = True
            Button44.Enabled = True
            Button45.Enabled = True
            Button44.Visible = True
            Button45.Visible = True
            Label64.Visible = True
            Label65.Visible = True
            NumericUpDown13.Visible = True
            Label67.Visible = True
            Label68.Visible = True
            NumericUpDown14.Visible = True
            Button46.Enabled = True
            Button47.Enabled = True
            Button48.Enabled = True
            Button49.Enabled = True
            Button51.Enabled = True
            Button1.Enabled = True
            Button13.Enabled = True
            Button12.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True

        End If
        ' This block overrides the SensorD(3) and SensorD(4) coefficients set earlier. Types 2 and
        ' 3 take them from JZSJData_DC(4)/(2) and JZSJData_DC(5)/(3), and any other type keeps
        ' JZSJData(38)/(39). The radio button for the active type is painted red, and with 65535
        ' none of the three is red.
        If flexType_1 = 2 Then
            RXishu.SensorD(3) = JZSJData_DC(4)
            RadioButton1.ForeColor = Color.Black
            RadioButton2.ForeColor = Color.Red
            RadioButton3.ForeColor = Color.Black
        ElseIf flexType_1 = 3 Then
            RXishu.SensorD(3) = JZSJData_DC(2)
            RadioButton1.ForeColor = Color.Black
            RadioButton2.ForeColor = Color.Black
            RadioButton3.ForeColor = Color.Red
        Else
            RXishu.SensorD(3) = JZSJData(38)
            If flexType_1 = 65535 Then
                RadioButton1.ForeColor = Color.Black
            Else
                RadioButton1.ForeColor = Color.Red
            End If
            RadioButton2.ForeColor = Color.Black
            RadioButton3.ForeColor = Color.Black
        End If
        If flexType_2 = 2 Then
            RXishu.SensorD(4) = JZSJData_DC(5)
            RadioButton4.ForeColor = Color.Black
            RadioButton5.ForeColor = Color.Red
            RadioButton6.ForeColor = Color.Black
        ElseIf flexType_2 = 3 Then
            RXishu.SensorD(4) = JZSJData_DC(3)
            RadioButton4.ForeColor = Color.Black
            RadioButton5.ForeColor = Color.Black
            RadioButton6.ForeColor = Color.Red
        Else
            RXishu.SensorD(4) = JZSJData(39)
            If flexType_2 = 65535 Then
                RadioButton4.ForeColor = Color.Black
            Else
                RadioButton4.ForeColor = Color.Red
            End If
            RadioButton5.ForeColor = Color.Black
            RadioButton6.ForeColor = Color.Black
        End If
        ' The two DC readings are shown raw, without the tenths scaling used above.
        Label3.Text = RealTimeDataDC(0)
        Label1.Text = RealTimeDataDC(1)

    End Sub

    ''' <summary>
    ''' Calibrates the first voltage channel. The new coefficient is target × stored coefficient /
    ''' (|reading − 1| + 1). For any reading of 1 or more the divisor equals the reading, and a
    ''' reading of 0 gives a divisor of 2 instead of dividing by zero. Example: target 230,
    ''' coefficient 1000 and reading 250 give 920, which lies inside 700–1300 and is queued.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' A positive WriteJZData means an earlier request is still pending, so the click is
        ' ignored and JZDataBuf is left untouched.
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ' The buffer is resized to exactly the number of values the request code carries: one
        ' here, nine for code 4 and four for code 13.
        ReDim JZDataBuf(0)
        Try

            JZDataBuf(0) = NumericUpDown6.Value * RXishu.GenVolt(0) / (Math.Abs(RValue.GenVolt(0) - 1) + 1)
            ' A result below 700 or above 1300 is refused with a message, and WriteJZData is not
            ' set, so nothing is requested.
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Exit Sub
            End If
        Catch ex As Exception
            ' Any conversion or arithmetic failure, such as a coefficient past 65535, gets the
            ' same message, with nothing queued.
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ' WriteJZData is set last, so the request is raised only after JZDataBuf holds a checked
        ' value.
        ComCmd.WriteJZData = 10 + CompanyJZAddr


    End Sub

    ''' <summary>
    ''' Same calculation and bounds as Button6 for the second voltage channel, using index 1 and
    ''' code 11.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        Try

            JZDataBuf(0) = NumericUpDown5.Value * RXishu.GenVolt(1) / (Math.Abs(RValue.GenVolt(1) - 1) + 1)
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ComCmd.WriteJZData = 11 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Same calculation and bounds for the third voltage channel, using index 2 and code 12.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        Try

            JZDataBuf(0) = NumericUpDown4.Value * RXishu.GenVolt(2) / (Math.Abs(RValue.GenVolt(2) - 1) + 1)
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ComCmd.WriteJZData = 12 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Writes six voltage coefficients in one request under code 4. Buffer slots 0–2 and 6–8 line
    ''' up with JZSJData(4..6) and JZSJData(10..12), where RXishu read them, and slots 3–5 are
    ''' filled with 65535. All six must pass 700–1300, or nothing is queued.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(8)
        Try
            JZDataBuf(0) = NumericUpDown21.Value * RXishu.GenVolt(3) / (Math.Abs(RValue.GenVolt(3) - 1) + 1)
            JZDataBuf(1) = NumericUpDown22.Value * RXishu.GenVolt(4) / (Math.Abs(RValue.GenVolt(4) - 1) + 1)
            JZDataBuf(2) = NumericUpDown23.Value * RXishu.GenVolt(5) / (Math.Abs(RValue.GenVolt(5) - 1) + 1)
            JZDataBuf(3) = 65535
            JZDataBuf(4) = 65535
            JZDataBuf(5) = 65535
            JZDataBuf(6) = NumericUpDown6.Value * RXishu.GenVolt(0) / (Math.Abs(RValue.GenVolt(0) - 1) + 1)
            JZDataBuf(7) = NumericUpDown5.Value * RXishu.GenVolt(1) / (Math.Abs(RValue.GenVolt(1) - 1) + 1)
            JZDataBuf(8) = NumericUpDown4.Value * RXishu.GenVolt(2) / (Math.Abs(RValue.GenVolt(2) - 1) + 1)
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Or (JZDataBuf(1) < 700) Or (JZDataBuf(1) > 1300) Or (JZDataBuf(2) < 700) Or (JZDataBuf(2) > 1300) Or (JZDataBuf(6) < 700) Or (JZDataBuf(6) > 1300) Or (JZDataBuf(7) < 700) Or (JZDataBuf(7) > 1300) Or (JZDataBuf(8) < 700) Or (JZDataBuf(8) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))


                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ComCmd.WriteJZData = 4 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Resets the same nine slots as Button21 to fixed values without a range check. The value is
    ''' 1047 when RealTimeData(170) is 8131 or 8331 and 1000 otherwise, with 65535 in slots 3–5 as
    ''' before.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(8)
        If (RealTimeData(170) = 8131) Or (RealTimeData(170) = 8331) Then
            JZDataBuf(0) = 1047
            JZDataBuf(1) = 1047
            JZDataBuf(2) = 1047
            JZDataBuf(3) = 65535
            JZDataBuf(4) = 65535
            JZDataBuf(5) = 65535
            JZDataBuf(6) = 1047
            JZDataBuf(7) = 1047
            JZDataBuf(8) = 1047
        Else
            JZDataBuf(0) = 1000
            JZDataBuf(1) = 1000
            JZDataBuf(2) = 1000
            JZDataBuf(3) = 65535
            JZDataBuf(4) = 65535
            JZDataBuf(5) = 65535
            JZDataBuf(6) = 1000
            JZDataBuf(7) = 1000
            JZDataBuf(8) = 1000

        End If
        ComCmd.WriteJZData = 4 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' For current calibration, the target is multiplied by 10 because RValue.Current is in tenths.
    ''' Example: target 5.0, coefficient 1000 and raw reading 52 give 5.0 × 10 × 1000 / 52 ≈ 961.5,
    ''' which is accepted.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        Try

            JZDataBuf(0) = NumericUpDown9.Value * 10 * RXishu.Current(0) / (Math.Abs(RValue.Current(0) - 1) + 1)
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ComCmd.WriteJZData = 13 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Same current formula for the second phase, using NumericUpDown8, index 1 and code 14.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        Try

            JZDataBuf(0) = NumericUpDown8.Value * 10 * RXishu.Current(1) / (Math.Abs(RValue.Current(1) - 1) + 1)
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ComCmd.WriteJZData = 14 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Same current formula for the third phase, using NumericUpDown7, index 2 and code 15.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        Try

            JZDataBuf(0) = NumericUpDown7.Value * 10 * RXishu.Current(2) / (Math.Abs(RValue.Current(2) - 1) + 1)
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ComCmd.WriteJZData = 15 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, the range check sits outside the Try. A calculation failure shows
    ''' the exception text, and then the check still runs on whatever the buffer holds before code
    ''' 16 can be queued.
    ''' </summary>
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(0)
        Try
            JZDataBuf(0) = NumericUpDown12.Value * 10 * RXishu.Current(3) / (Math.Abs(RValue.Current(3) - 1) + 1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Then

            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

            Exit Sub
        End If
        ComCmd.WriteJZData = 16 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Writes all four current coefficients at once under code 13, whose slots match
    ''' JZSJData(13..16). One out-of-range value blocks the whole request.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(3)
        Try
            JZDataBuf(0) = NumericUpDown9.Value * 10 * RXishu.Current(0) / (Math.Abs(RValue.Current(0) - 1) + 1)
            JZDataBuf(1) = NumericUpDown8.Value * 10 * RXishu.Current(1) / (Math.Abs(RValue.Current(1) - 1) + 1)
            JZDataBuf(2) = NumericUpDown7.Value * 10 * RXishu.Current(2) / (Math.Abs(RValue.Current(2) - 1) + 1)
            JZDataBuf(3) = NumericUpDown12.Value * 10 * RXishu.Current(3) / (Math.Abs(RValue.Current(3) - 1) + 1)
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Or (JZDataBuf(1) < 700) Or (JZDataBuf(1) > 1300) Or (JZDataBuf(2) < 700) Or (JZDataBuf(2) > 1300) Or (JZDataBuf(3) < 700) Or (JZDataBuf(3) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ComCmd.WriteJZData = 13 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Resets the four current coefficients without a range check. The first three become 1002 when
    ''' RealTimeData(170) is 8131 or 8331 and 1000 otherwise, and the fourth is always 1000.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If
        ReDim JZDataBuf(3)
        If (RealTimeData(170) = 8131) Or (RealTimeData(170) = 8331) Then
            JZDataBuf(0) = 1002
            JZDataBuf(1) = 1002
            JZDataBuf(2) = 1002
        Else
            JZDataBuf(0) = 1000
            JZDataBuf(1) = 1000
            JZDataBuf(2) = 1000
        End If
        JZDataBuf(3) = 1000
        ComCmd.WriteJZData = 13 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Calibrates SensorD(5), which is held in tenths like the currents, so its target is also
    ''' multiplied by 10. Code 17 matches its source, JZSJData(17).
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If ComCmd.WriteJZData > 0 Then
            Exit Sub
        End If

        ReDim JZDataBuf(0)
        Try
            JZDataBuf(0) = NumericUpDown15.Value * 10 * RXishu.SensorD(5) / (Math.Abs(RValue.SensorD(5) - 1) + 1)
            If (JZDataBuf(0) < 700) Or (JZDataBuf(0) > 1300) Then

                MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Exit Sub
        End Try
        ComCmd.WriteJZData = 17 + CompanyJZAddr
    End Sub
End Class
