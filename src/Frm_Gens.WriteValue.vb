' Copies this form's control states into the shared IndataConfig array and keeps the form's labels
' and number boxes in step with its trackbars. WriteValue picks which IndataConfig slots to fill
' by matching the form caption (Me.Text) against equivalent titles in several languages, so one
' form serves the options, voltage and frequency pages. The scroll handlers mirror each trackbar
' into a NumericUpDown and a label. On the voltage and frequency pages, the percentage labels take
' their base value from IndataConfig(90) or IndataConfig(92) rather than from a trackbar on this
' form.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Partial Public Class Frm_Gens
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes only. Nothing here reads IndataConfig back into the controls. Values are stored raw,
    ''' as trackbar positions or 0/1 flags, with no scaling.
    ''' </summary>
    Private Sub WriteValue()
        ' The caption must match one of the listed strings exactly. A caption that matches none of
        ' them writes nothing.
        Select Case Me.Text
            Case "发电机设置", "发电机选项", "發電機設置", "發電機選項", "Generator", "Gen Options", "交流发电机设置",
                "交流发电机选项", "交流發電機設置", "交流發電機選項", "AC Generator", "AC Gen Options", "母排设置",
                "母排选项", "母排設置", "母排選項", "Bus", "Bus Options"
                ' SelectedIndex is -1 when nothing is selected, and CUShort(-1) throws
                ' OverflowException, so a selection must exist before saving.
                IndataConfig(88) = CUShort(ComboBox1.SelectedIndex) '额定频率
                IndataConfig(89) = CUShort(TrackBar12.Value) '额定电压
                IndataConfig(90) = CUShort(TrackBar2.Value)
                IndataConfig(91) = CUShort(TrackBar3.Value)
                IndataConfig(92) = CUShort(TrackBar4.Value) '额定频率
                IndataConfig(93) = CUShort(TrackBar5.Value)
                ' IIf returns Object, and CUShort turns the boxed 1 or 0 into the stored flag.
                IndataConfig(125) = CUShort(IIf(CheckBox2.Checked, 1, 0)) '停机故障闭锁
                IndataConfig(126) = CUShort(IIf(CheckBox5.Checked, 1, 0)) '记录8个历史数值
                IndataConfig(94) = CUShort(IIf(CheckBox1.Checked, 1, 0))
                IndataConfig(95) = CUShort(TrackBar6.Value)
                IndataConfig(96) = CUShort(TrackBar7.Value)
                Exit Select

            ' The voltage and frequency pages reuse the same control names, so the same checkbox
            ' or trackbar lands in different slots depending on the caption.
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压",
                "交流發電機電壓", "AC Gen Voltage", "母排电压", "母排電壓", "Bus Voltage"
                IndataConfig(109) = CUShort(IIf(CheckBox3.Checked, 1, 0))
                IndataConfig(113) = CUShort(IIf(CheckBox4.Checked, 1, 0))
                IndataConfig(97) = CUShort(IIf(CheckBox7.Checked, 1, 0))
                IndataConfig(100) = CUShort(IIf(CheckBox8.Checked, 1, 0))

                IndataConfig(110) = CUShort(TrackBar14.Value)
                IndataConfig(111) = CUShort(TrackBar15.Value)
                IndataConfig(112) = CUShort(TrackBar16.Value)

                IndataConfig(114) = CUShort(TrackBar9.Value)
                IndataConfig(115) = CUShort(TrackBar8.Value)
                IndataConfig(116) = CUShort(TrackBar1.Value)
                IndataConfig(98) = CUShort(TrackBar23.Value)
                IndataConfig(99) = CUShort(TrackBar20.Value)
                IndataConfig(101) = CUShort(TrackBar10.Value)
                IndataConfig(102) = CUShort(TrackBar11.Value)
                ' Which slots CheckBox6/TrackBar17/TrackBar13 and CheckBox9/TrackBar19/TrackBar18
                ' fill depends on the model string in InitValue(0). For the first model set they
                ' go to 130–132 and 127–129. If no model matches, these slots keep their previous
                ' contents.
                If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or _
                    InitValue(0) = "HGM8152Z" Then
                    IndataConfig(130) = CUShort(IIf(CheckBox6.Checked, 1, 0))
                    IndataConfig(131) = CUShort(TrackBar17.Value)
                    IndataConfig(132) = CUShort(TrackBar13.Value)

                    IndataConfig(127) = CUShort(IIf(CheckBox9.Checked, 1, 0))
                    IndataConfig(128) = CUShort(TrackBar19.Value)
                    IndataConfig(129) = CUShort(TrackBar18.Value)
                ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                    'CheckBox6, CheckBox9
                    '3.2
                    IndataConfig(127) = CUShort(IIf(CheckBox6.Checked, 1, 0))
                    IndataConfig(128) = CUShort(TrackBar17.Value)
                    IndataConfig(129) = CUShort(TrackBar13.Value)

                    IndataConfig(133) = CUShort(IIf(CheckBox9.Checked, 1, 0))
                    IndataConfig(134) = CUShort(TrackBar19.Value)
                    IndataConfig(135) = CUShort(TrackBar18.Value)
                End If
                Exit Select

            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency",
                "母排频率", "母排頻率", "Bus Frequency"
                IndataConfig(117) = CUShort(IIf(CheckBox3.Checked, 1, 0))
                IndataConfig(121) = CUShort(IIf(CheckBox4.Checked, 1, 0))
                IndataConfig(103) = CUShort(IIf(CheckBox7.Checked, 1, 0))
                IndataConfig(106) = CUShort(IIf(CheckBox8.Checked, 1, 0))

                IndataConfig(118) = CUShort(TrackBar14.Value)
                IndataConfig(119) = CUShort(TrackBar15.Value)
                IndataConfig(120) = CUShort(TrackBar16.Value)

                IndataConfig(122) = CUShort(TrackBar9.Value)
                IndataConfig(123) = CUShort(TrackBar8.Value)
                IndataConfig(124) = CUShort(TrackBar1.Value)
                IndataConfig(104) = CUShort(TrackBar23.Value)
                IndataConfig(105) = CUShort(TrackBar20.Value)
                IndataConfig(107) = CUShort(TrackBar10.Value)
                IndataConfig(108) = CUShort(TrackBar11.Value)
                ' In this branch the first control group goes to 130–132 and the second to
                ' 136–138. In the next branch they go to 133–135 and 136–138. Only the model
                ' strings listed here write any slot above 129 on the frequency page.
                If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                    'CheckBox6, CheckBox9
                    '3.2
                    IndataConfig(130) = CUShort(IIf(CheckBox6.Checked, 1, 0))
                    IndataConfig(131) = CUShort(TrackBar17.Value)
                    IndataConfig(132) = CUShort(TrackBar13.Value)

                    IndataConfig(136) = CUShort(IIf(CheckBox9.Checked, 1, 0))
                    IndataConfig(137) = CUShort(TrackBar19.Value)
                    IndataConfig(138) = CUShort(TrackBar18.Value)
                ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                    'CheckBox6, CheckBox9
                    '3.2
                    IndataConfig(133) = CUShort(IIf(CheckBox6.Checked, 1, 0))
                    IndataConfig(134) = CUShort(TrackBar17.Value)
                    IndataConfig(135) = CUShort(TrackBar13.Value)

                    IndataConfig(136) = CUShort(IIf(CheckBox9.Checked, 1, 0))
                    IndataConfig(137) = CUShort(TrackBar19.Value)
                    IndataConfig(138) = CUShort(TrackBar18.Value)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The handler runs on both Scroll and ValueChanged. Assigning NumericUpDown1.Value throws
    ''' ArgumentOutOfRangeException if the trackbar range exceeds the box's Minimum–Maximum.
    ''' </summary>
    Private Sub TrackBar2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.ValueChanged, TrackBar2.Scroll
        NumericUpDown1.Value = TrackBar2.Value
        Label21.Text = TrackBar2.Value & "V"
        ' Label22 depends on both TrackBar2 and TrackBar3, so both handlers rebuild it. For
        ' example, 230 and 90 give 230*90/100 = 207, shown as "90%(207V)". CLng rounds a
        ' fractional product to the nearest whole volt, with halves going to the even number.
        Label22.Text = TrackBar3.Value & "%" & "(" & CLng((TrackBar2.Value * TrackBar3.Value / 100)) & "V" & ")"
    End Sub

    Private Sub TrackBar3_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar3.ValueChanged, TrackBar3.Scroll
        NumericUpDown2.Value = TrackBar3.Value
        Label22.Text = TrackBar3.Value & "%" & "(" & CLng((TrackBar2.Value * TrackBar3.Value / 100)) & "V" & ")"
    End Sub

    Private Sub TrackBar4_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar4.ValueChanged, TrackBar4.Scroll
        ' TrackBar4 holds tenths of a hertz, so a position of 500 shows as 50.0 Hz. Formatting to
        ' "0.0" before CDec keeps the box at one decimal.
        NumericUpDown3.Value = CDec(Format(TrackBar4.Value / 10, "0.0"))
        Label23.Text = Format(TrackBar4.Value / 10, "0.0") & "Hz"
        ' The divisor is 1000 because it combines the percent (/100) with the tenths scale (/10).
        ' For example, 500 and 95 give 47500/1000 = 47.5, shown as "95%(47.5Hz)".
        Label24.Text = TrackBar5.Value & "%" & "(" & Format(((TrackBar4.Value * TrackBar5.Value) / 1000), "0.0") & "Hz" & ")"
    End Sub

    Private Sub TrackBar5_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar5.ValueChanged, TrackBar5.Scroll
        NumericUpDown4.Value = TrackBar5.Value
        Label24.Text = TrackBar5.Value & "%" & "(" & Format(((TrackBar4.Value * TrackBar5.Value) / 1000), "0.0") & "Hz" & ")"
    End Sub

    Private Sub TrackBar6_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar6.ValueChanged, TrackBar6.Scroll
        NumericUpDown5.Value = TrackBar6.Value
        Label25.Text = TrackBar6.Value & "V"
    End Sub

    Private Sub TrackBar7_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar7.ValueChanged, TrackBar7.Scroll
        NumericUpDown6.Value = TrackBar7.Value
        Label26.Text = TrackBar7.Value & "V"
    End Sub

    Private Sub TrackBar14_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar14.ValueChanged, TrackBar14.Scroll
        Select Case Me.Text
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage",
                "母排电压", "母排電壓", "Bus Voltage"
                ' For example, IndataConfig(90) = 230 and a trackbar value of 110 show
                ' "110%(253V)".
                Label33.Text = TrackBar14.Value & "%" & "(" & CLng((IndataConfig(90) * TrackBar14.Value / 100)) & "V" & ")"
            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency",
                "母排频率", "母排頻率", "Bus Frequency"
                ' IndataConfig(92) is in tenths of a hertz. With 500 and 110, the label shows
                ' 500*110/1000 = "110%(55.0Hz)".
                Label33.Text = TrackBar14.Value & "%" & "(" & Format(((IndataConfig(92) * TrackBar14.Value) / 1000), "0.0") & "Hz" & ")"
        End Select
        ' The box is updated whatever the caption is, even when neither caption group matched and
        ' the label was left unchanged.
        NumericUpDown7.Value = TrackBar14.Value
    End Sub

    Private Sub TrackBar15_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar15.ValueChanged, TrackBar15.Scroll
        Select Case Me.Text
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage",
                "母排电压", "母排電壓", "Bus Voltage"
                Label34.Text = TrackBar15.Value & "%" & "(" & CLng((IndataConfig(90) * TrackBar15.Value / 100)) & "V" & ")"
            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency",
                "母排频率", "母排頻率", "Bus Frequency"
                Label34.Text = TrackBar15.Value & "%" & "(" & Format(((IndataConfig(92) * TrackBar15.Value) / 1000), "0.0") & "Hz" & ")"
        End Select
        NumericUpDown8.Value = TrackBar15.Value
    End Sub

    Private Sub TrackBar16_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar16.ValueChanged, TrackBar16.Scroll
        ' The label text comes from DisTime with the raw trackbar value. CUInt rejects negative
        ' values, so the trackbar minimum must be zero or more.
        Label35.Text = DisTime(CUInt(TrackBar16.Value), 1)
        NumericUpDown9.Value = TrackBar16.Value
    End Sub
    ''' <summary>
    ''' Follows the same pattern as TrackBar14, writing to Label9 and NumericUpDown10.
    ''' </summary>
    Private Sub TrackBar9_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar9.ValueChanged, TrackBar9.Scroll
        Select Case Me.Text
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage",
                "母排电压", "母排電壓", "Bus Voltage"
                Label9.Text = TrackBar9.Value & "%" & "(" & CLng((IndataConfig(90) * TrackBar9.Value / 100)) & "V" & ")"
            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency",
                "母排频率", "母排頻率", "Bus Frequency"
                Label9.Text = TrackBar9.Value & "%" & "(" & Format(((IndataConfig(92) * TrackBar9.Value) / 1000), "0.0") & "Hz" & ")"
        End Select
        NumericUpDown10.Value = TrackBar9.Value
    End Sub

    ''' <summary>
    ''' Follows the same pattern as TrackBar14, writing to Label8 and NumericUpDown11.
    ''' </summary>
    Private Sub TrackBar8_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar8.ValueChanged, TrackBar8.Scroll
        Select Case Me.Text
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage",
                "母排电压", "母排電壓", "Bus Voltage"
                Label8.Text = TrackBar8.Value & "%" & "(" & CLng((IndataConfig(90) * TrackBar8.Value / 100)) & "V" & ")"
            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency",
                "母排频率", "母排頻率", "Bus Frequency"
                Label8.Text = TrackBar8.Value & "%" & "(" & Format(((IndataConfig(92) * TrackBar8.Value) / 1000), "0.0") & "Hz" & ")"
        End Select
        NumericUpDown11.Value = TrackBar8.Value
    End Sub

    ''' <summary>
    ''' Follows the same pattern as TrackBar16, writing to Label10 and NumericUpDown12. CUInt
    ''' requires a non-negative trackbar minimum.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged, TrackBar1.Scroll
        Label10.Text = DisTime(CUInt(TrackBar1.Value), 1)
        NumericUpDown12.Value = TrackBar1.Value
    End Sub

End Class
