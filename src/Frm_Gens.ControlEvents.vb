' Keeps each track bar and its number box on this form showing the same value, and shows the bar's
' value in a label. Moving a bar writes its value into its box and redraws its label. Changing a
' box writes the value back into its bar. WinForms raises ValueChanged only when a value actually
' differs, so this round trip ends after one pass. Voltage and frequency labels take their scale
' from Define.IndataConfig and choose their format from the form's caption, in any of three
' languages; time labels are formatted by Common.DisTime.
Partial Public Class Frm_Gens
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below can attach to their ValueChanged
    ''' events.
    ''' </summary>
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Enabled only while CheckBox1 is checked, so every control inside it is greyed out together.
    ''' </summary>
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' A voltage caption shows the percent of Define.IndataConfig(90), rounded to whole volts: a
    ''' config value of 400 with the bar at 110 gives "110%(440V)". A frequency caption divides by
    ''' 1000 and shows one decimal: 500 at 100 gives "100%(50.0Hz)". Any other caption leaves the
    ''' label as it was, but the box is still updated.
    ''' </summary>
    Private Sub TrackBar23_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar23.Scroll, TrackBar23.ValueChanged

        Select Case Me.Text
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage", "母排电压", "母排電壓", "Bus Voltage"
                Label43.Text = TrackBar23.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar23.Value / 100) & "V)"
            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency", "母排频率", "母排頻率", "Bus Frequency"
                Label43.Text = TrackBar23.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar23.Value / 1000, "0.0") & "Hz)"
        End Select

        ' Setting the box re-enters MultiNumericUpDown_ValueChanged, which writes the same value
        ' back to this bar and so raises no further event.
        NumericUpDown13.Value = TrackBar23.Value
    End Sub
    Private Sub TrackBar20_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar20.Scroll, TrackBar20.ValueChanged

        ' The bar value goes to Common.DisTime as an unsigned number, and the label shows the text
        ' it returns.
        Label40.Text = Common.DisTime(CUInt(TrackBar20.Value), 1D)
        NumericUpDown14.Value = TrackBar20.Value
    End Sub

    ''' <summary>
    ''' Works the same way as TrackBar23_Scroll, but for Label17 and NumericUpDown15.
    ''' </summary>
    Private Sub TrackBar10_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar10.Scroll, TrackBar10.ValueChanged

        Select Case Me.Text
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage", "母排电压", "母排電壓", "Bus Voltage"
                Label17.Text = TrackBar10.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar10.Value / 100) & "V)"
            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency", "母排频率", "母排頻率", "Bus Frequency"
                Label17.Text = TrackBar10.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar10.Value / 1000, "0.0") & "Hz)"
        End Select

        NumericUpDown15.Value = TrackBar10.Value
    End Sub

    ''' <summary>
    ''' Works the same way as TrackBar20_Scroll, but for Label18 and NumericUpDown16.
    ''' </summary>
    Private Sub TrackBar11_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar11.Scroll, TrackBar11.ValueChanged

        Label18.Text = Common.DisTime(CUInt(TrackBar11.Value), 1D)
        NumericUpDown16.Value = TrackBar11.Value
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        Panel7.Enabled = CheckBox1.Checked
    End Sub

    Private Sub MultiNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles NumericUpDown21.ValueChanged, NumericUpDown10.ValueChanged, NumericUpDown9.ValueChanged, _
                NumericUpDown8.ValueChanged, NumericUpDown7.ValueChanged, NumericUpDown6.ValueChanged, NumericUpDown5.ValueChanged, _
                NumericUpDown4.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown20.ValueChanged, NumericUpDown2.ValueChanged, _
                NumericUpDown19.ValueChanged, NumericUpDown18.ValueChanged, NumericUpDown17.ValueChanged, NumericUpDown16.ValueChanged, _
                NumericUpDown15.ValueChanged, NumericUpDown14.ValueChanged, NumericUpDown13.ValueChanged, NumericUpDown12.ValueChanged, _
                NumericUpDown11.ValueChanged, NumericUpDown1.ValueChanged
        ' Mono's TrackBar checks its range even between the designer's BeginInit and EndInit, where
        ' some number boxes get their values before their bars get their ranges: the bars follow
        ' the boxes from the page's creation on (Load fills both).
        If Not IsHandleCreated Then Exit Sub
        ' The sender's Name chooses the bar to update, so a box whose Name matches no case here
        ' changes no bar.
        Dim tmp As System.Windows.Forms.NumericUpDown = DirectCast(sender, System.Windows.Forms.NumericUpDown)
        Select Case tmp.Name
            Case "NumericUpDown1"
                TrackBar2.Value = NumericUpDown1.Value
            Case "NumericUpDown2"
                TrackBar3.Value = NumericUpDown2.Value
            Case "NumericUpDown3"
                ' TrackBar4 counts in tenths of this box's unit: a box value of 2.5 sets the bar
                ' to 25.
                TrackBar4.Value = NumericUpDown3.Value * 10

            Case "NumericUpDown4"
                TrackBar5.Value = NumericUpDown4.Value
            Case "NumericUpDown5"
                TrackBar6.Value = NumericUpDown5.Value
            Case "NumericUpDown6"
                TrackBar7.Value = NumericUpDown6.Value
            Case "NumericUpDown7"
                TrackBar14.Value = NumericUpDown7.Value
            Case "NumericUpDown8"
                TrackBar15.Value = NumericUpDown8.Value
            Case "NumericUpDown9"
                TrackBar16.Value = NumericUpDown9.Value
            Case "NumericUpDown10"
                TrackBar9.Value = NumericUpDown10.Value
            Case "NumericUpDown11"
                TrackBar8.Value = NumericUpDown11.Value
            Case "NumericUpDown12"
                TrackBar1.Value = NumericUpDown12.Value
            Case "NumericUpDown13"
                TrackBar23.Value = NumericUpDown13.Value
            Case "NumericUpDown14"
                TrackBar20.Value = NumericUpDown14.Value
            Case "NumericUpDown15"
                TrackBar10.Value = NumericUpDown15.Value
            Case "NumericUpDown16"
                TrackBar11.Value = NumericUpDown16.Value
            ' This case matches on the control's own Name instead of a literal string, which picks
            ' the same box.
            Case NumericUpDown17.Name
                ' An odd box value is raised to the next even one, so 7 becomes 8. That assignment
                ' fires this handler again with 8, which sets TrackBar12; the outer call then sets
                ' it again to the same value.
                If NumericUpDown17.Value Mod 2 <> 0 Then
                    NumericUpDown17.Value += 1
                End If
                TrackBar12.Value = NumericUpDown17.Value
            Case "NumericUpDown19"
                TrackBar17.Value = NumericUpDown19.Value
            Case "NumericUpDown18"
                TrackBar13.Value = NumericUpDown18.Value

            Case "NumericUpDown21"
                TrackBar19.Value = NumericUpDown21.Value
            Case "NumericUpDown20"
                TrackBar18.Value = NumericUpDown20.Value
        End Select
    End Sub

    Private Sub TrackBar12_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar12.ValueChanged, TrackBar12.Scroll
        ' Keeps TrackBar12 even. An odd value is raised by one, which fires ValueChanged and runs
        ' this handler again with the even value first; the outer call then repeats the box and
        ' label updates with that same value.
        If TrackBar12.Value Mod 2 = 0 Then

        Else
            TrackBar12.Value += 1
        End If
        NumericUpDown17.Value = TrackBar12.Value
        ' Label68 shows the bare bar value, with no percent or unit.
        Label68.Text = TrackBar12.Value
    End Sub

    ''' <summary>
    ''' Works the same way as TrackBar23_Scroll, but for Label70 and NumericUpDown19.
    ''' </summary>
    Private Sub TrackBar17_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar17.ValueChanged, TrackBar17.Scroll
        Select Case Me.Text
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage", "母排电压", "母排電壓", "Bus Voltage"
                Label70.Text = TrackBar17.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar17.Value / 100) & "V)"
            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency", "母排频率", "母排頻率", "Bus Frequency"
                Label70.Text = TrackBar17.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar17.Value / 1000, "0.0") & "Hz)"
        End Select
        NumericUpDown19.Value = TrackBar17.Value
    End Sub

    ''' <summary>
    ''' Works the same way as TrackBar20_Scroll, but for Label69 and NumericUpDown18.
    ''' </summary>
    Private Sub TrackBar13_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar13.ValueChanged, TrackBar13.Scroll

        Label69.Text = Common.DisTime(CUInt(TrackBar13.Value), 1D)
        NumericUpDown18.Value = TrackBar13.Value
    End Sub

    ''' <summary>
    ''' Works the same way as TrackBar23_Scroll, but for Label78 and NumericUpDown21.
    ''' </summary>
    Private Sub TrackBar19_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar19.ValueChanged, TrackBar19.Scroll
        Select Case Me.Text
            Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage", "母排电压", "母排電壓", "Bus Voltage"
                Label78.Text = TrackBar19.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar19.Value / 100) & "V)"
            Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency", "母排频率", "母排頻率", "Bus Frequency"
                Label78.Text = TrackBar19.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar19.Value / 1000, "0.0") & "Hz)"
        End Select
        NumericUpDown21.Value = TrackBar19.Value
    End Sub

    ''' <summary>
    ''' Works the same way as TrackBar20_Scroll, but for Label77 and NumericUpDown20.
    ''' </summary>
    Private Sub TrackBar18_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar18.Scroll, TrackBar18.ValueChanged

        Label77.Text = Common.DisTime(CUInt(TrackBar18.Value), 1D)
        NumericUpDown20.Value = TrackBar18.Value
    End Sub

    ''' <summary>
    ''' CheckBox6 enables or disables Panel9, in the same way CheckBox1 does for Panel7.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged

        Panel9.Enabled = CheckBox6.Checked
    End Sub

    ''' <summary>
    ''' CheckBox9 enables or disables Panel10, and that is all it does.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged

        Panel10.Enabled = CheckBox9.Checked
    End Sub

End Class
