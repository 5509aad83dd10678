' Partial form code that fills a settings dialog from the shared Define.IndataConfig array,
' picking which entries to show from the form's caption, which may be in simplified Chinese,
' traditional Chinese or English. The same controls are reused across three pages: general
' settings, voltage limits and frequency limits. For the limit pages, Define.InitValue(0) decides
' where the extra group of controls is read from. ReadValue fills the controls and writes derived
' readouts to the labels. If any step throws, it reports the error and stops early; otherwise it
' always finishes by formatting the time labels through Common.DisTime.
Partial Public Class Frm_Gens
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls carry no fixed meaning of their own. Which IndataConfig entry each one shows
    ''' depends on the caption branch taken in ReadValue.
    ''' </summary>
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TrackBar16 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar15 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar14 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar5 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TrackBar7 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar6 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TrackBar20 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar23 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TrackBar11 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar10 As System.Windows.Forms.TrackBar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar8 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar9 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar12 As System.Windows.Forms.TrackBar
    Friend WithEvents Label68 As System.Windows.Forms.Label

    ''' <summary>
    ''' Copies configuration values into the controls and then builds each label from them. Any
    ''' exception from an out-of-range TrackBar or ComboBox assignment jumps to the Catch, leaving
    ''' the controls partly filled.
    ''' </summary>
    Private Sub ReadValue()
        Try
            ' Each caption has several language variants that lead to the same page. A caption
            ' matching no Case loads nothing, but the time labels after the Try still refresh from
            ' whatever the track bars already hold.
            Select Case Me.Text
                Case "发电机设置", "发电机选项", "發電機設置", "發電機選項", "Generator", "Gen Options", "交流发电机设置", "交流发电机选项", "交流發電機設置", "交流發電機選項", "AC Generator", "AC Gen Options", "母排设置", "母排选项", "母排設置", "母排選項", "Bus", "Bus Options"
                    ' An index at or past the length of ParaSet.MainsType_C is reset to 0 and
                    ' written back into the shared array. This keeps the SelectedIndex assignment
                    ' from throwing on an out-of-range stored value.
                    If Define.IndataConfig(88) >= ParaSet.MainsType_C.Length Then Define.IndataConfig(88) = 0
                    ComboBox1.SelectedIndex = Define.IndataConfig(88)
                    ' Assigning TrackBar.Value outside the bar's Minimum..Maximum throws. That
                    ' sends control to the Catch, so every later control in this branch keeps its
                    ' old value.
                    TrackBar12.Value = Define.IndataConfig(89)
                    TrackBar2.Value = Define.IndataConfig(90)
                    TrackBar3.Value = Define.IndataConfig(91)
                    TrackBar4.Value = Define.IndataConfig(92)
                    TrackBar5.Value = Define.IndataConfig(93)
                    ' Visual Basic's implicit conversion to Boolean applies here: a zero entry
                    ' unchecks the box and any other number checks it.
                    CheckBox2.Checked = Define.IndataConfig(125)
                    CheckBox5.Checked = Define.IndataConfig(126)
                    CheckBox1.Checked = Define.IndataConfig(94)
                    TrackBar6.Value = Define.IndataConfig(95)
                    TrackBar7.Value = Define.IndataConfig(96)

                    Label21.Text = TrackBar2.Value & "V"
                    ' Entry 90 is the base that percentages are converted against, and CLng uses
                    ' banker's rounding. For example, with 230 and 15%, 230*15/100 = 34.5 gives
                    ' "15%(34V)", while 10% gives "10%(23V)".
                    Label22.Text = TrackBar3.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar3.Value / 100) & "V)"
                    ' The frequency bar is kept in tenths, so a value of 500 shows as "50.0Hz".
                    Label23.Text = Format(TrackBar4.Value / 10, "0.0") & "Hz"
                    ' Dividing by 1000 applies both the percent and the tenths scale to entry 92.
                    ' For example, 500 at 5% gives 500*5/1000 = 2.5, shown as "5%(2.5Hz)".
                    Label24.Text = TrackBar5.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar5.Value / 1000, "0.0") & "Hz)"
                    Label25.Text = TrackBar6.Value & "V"
                    Label26.Text = TrackBar7.Value & "V"
                    ' Shows the raw bar value with no unit or scaling.
                    Label68.Text = TrackBar12.Value

                ' On the voltage page, entry 90 is not reloaded, but every percentage label below
                ' still converts against it as the base.
                Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage", "母排电压", "母排電壓", "Bus Voltage"
                    CheckBox3.Checked = Define.IndataConfig(109)
                    CheckBox4.Checked = Define.IndataConfig(113)
                    CheckBox7.Checked = Define.IndataConfig(97)
                    CheckBox8.Checked = Define.IndataConfig(100)
                    TrackBar14.Value = Define.IndataConfig(110)
                    TrackBar15.Value = Define.IndataConfig(111)
                    TrackBar16.Value = Define.IndataConfig(112)
                    TrackBar9.Value = Define.IndataConfig(114)
                    TrackBar8.Value = Define.IndataConfig(115)
                    TrackBar1.Value = Define.IndataConfig(116)
                    TrackBar23.Value = Define.IndataConfig(98)
                    TrackBar20.Value = Define.IndataConfig(99)
                    TrackBar10.Value = Define.IndataConfig(101)
                    TrackBar11.Value = Define.IndataConfig(102)
                    ' TrackBar16, TrackBar1, TrackBar20 and TrackBar11 get no label here; they are
                    ' delays whose text is built after the Try.
                    Label33.Text = TrackBar14.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar14.Value / 100) & "V)"
                    Label34.Text = TrackBar15.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar15.Value / 100) & "V)"
                    Label9.Text = TrackBar9.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar9.Value / 100) & "V)"
                    Label8.Text = TrackBar8.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar8.Value / 100) & "V)"
                    Label43.Text = TrackBar23.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar23.Value / 100) & "V)"
                    Label17.Text = TrackBar10.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar10.Value / 100) & "V)"
                    ' The extra checkbox and track-bar group is read from different indices
                    ' depending on the model string. In this branch CheckBox6 starts at 130 and
                    ' CheckBox9 at 127; the next branch uses 127 and 133.
                    If Define.InitValue(0) = "HGM8151" Or Define.InitValue(0) = "HGM8152" Or Define.InitValue(0) = "HGM8151Z" Or Define.InitValue(0) = "HGM8152Z" Then
                        CheckBox6.Checked = Define.IndataConfig(130)
                        TrackBar17.Value = Define.IndataConfig(131)
                        Label70.Text = TrackBar17.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar17.Value / 100) & "V)"
                        TrackBar13.Value = Define.IndataConfig(132)
                        CheckBox9.Checked = Define.IndataConfig(127)
                        TrackBar19.Value = Define.IndataConfig(128)
                        Label78.Text = TrackBar19.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar19.Value / 100) & "V)"
                        TrackBar18.Value = Define.IndataConfig(129)
                    ElseIf Define.InitValue(0) = "HGM8110V/L/CAN" Or Define.InitValue(0) = "HGM8120V/L/CAN" Then
                        CheckBox6.Checked = Define.IndataConfig(127)
                        TrackBar17.Value = Define.IndataConfig(128)
                        Label70.Text = TrackBar17.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar17.Value / 100) & "V)"
                        TrackBar13.Value = Define.IndataConfig(129)
                        CheckBox9.Checked = Define.IndataConfig(133)
                        TrackBar19.Value = Define.IndataConfig(134)
                        Label78.Text = TrackBar19.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar19.Value / 100) & "V)"
                        TrackBar18.Value = Define.IndataConfig(135)
                    Else
                        ' For any other model string, fixed values are shown instead of stored
                        ' ones. With a base of 230, 115% gives 264.5, which CLng rounds to the
                        ' even 264, and 83% gives 190.9, shown as 191.
                        CheckBox6.Checked = False
                        TrackBar17.Value = 115
                        Label70.Text = TrackBar17.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar17.Value / 100) & "V)"
                        TrackBar13.Value = 3
                        CheckBox9.Checked = False
                        TrackBar19.Value = 83
                        Label78.Text = TrackBar19.Value & "%(" & CLng(Define.IndataConfig(90) * TrackBar19.Value / 100) & "V)"
                        TrackBar18.Value = 3
                    End If
                ' The frequency page uses entries 103-108 and 117-124. Its percentage labels scale
                ' entry 92 by /1000 in the same way as Label24 on the general page.
                Case "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency", "母排频率", "母排頻率", "Bus Frequency"
                    CheckBox3.Checked = Define.IndataConfig(117)
                    CheckBox4.Checked = Define.IndataConfig(121)
                    CheckBox7.Checked = Define.IndataConfig(103)
                    CheckBox8.Checked = Define.IndataConfig(106)
                    TrackBar14.Value = Define.IndataConfig(118)
                    TrackBar15.Value = Define.IndataConfig(119)
                    TrackBar16.Value = Define.IndataConfig(120)
                    TrackBar9.Value = Define.IndataConfig(122)
                    TrackBar8.Value = Define.IndataConfig(123)
                    TrackBar1.Value = Define.IndataConfig(124)
                    TrackBar23.Value = Define.IndataConfig(104)
                    TrackBar20.Value = Define.IndataConfig(105)
                    TrackBar10.Value = Define.IndataConfig(107)
                    TrackBar11.Value = Define.IndataConfig(108)
                    Label33.Text = TrackBar14.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar14.Value / 1000, "0.0") & "Hz)"
                    Label34.Text = TrackBar15.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar15.Value / 1000, "0.0") & "Hz)"
                    Label9.Text = TrackBar9.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar9.Value / 1000, "0.0") & "Hz)"
                    Label8.Text = TrackBar8.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar8.Value / 1000, "0.0") & "Hz)"
                    Label43.Text = TrackBar23.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar23.Value / 1000, "0.0") & "Hz)"
                    Label17.Text = TrackBar10.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar10.Value / 1000, "0.0") & "Hz)"
                    ' There is no Else here. A model string matching neither branch, including the
                    ' extra ones accepted on the voltage page, leaves CheckBox6, CheckBox9 and
                    ' their track bars holding whatever they had before.
                    If Define.InitValue(0) = "HGM8110V/L/CAN" Or Define.InitValue(0) = "HGM8120V/L/CAN" Then
                        CheckBox6.Checked = Define.IndataConfig(130)
                        TrackBar17.Value = Define.IndataConfig(131)
                        Label70.Text = TrackBar17.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar17.Value / 1000, "0.0") & "Hz)"
                        TrackBar13.Value = Define.IndataConfig(132)
                        CheckBox9.Checked = Define.IndataConfig(136)
                        TrackBar19.Value = Define.IndataConfig(137)
                        Label78.Text = TrackBar19.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar19.Value / 1000, "0.0") & "Hz)"
                        TrackBar18.Value = Define.IndataConfig(138)
                    ElseIf Define.InitValue(0) = "HGM8151" Or Define.InitValue(0) = "HGM8152" Then
                        ' Both model branches read CheckBox9, TrackBar19 and TrackBar18 from
                        ' 136-138. They differ only in the CheckBox6 group: 130-132 in the
                        ' previous branch, 133-135 here.
                        CheckBox6.Checked = Define.IndataConfig(133)
                        TrackBar17.Value = Define.IndataConfig(134)
                        Label70.Text = TrackBar17.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar17.Value / 1000, "0.0") & "Hz)"
                        TrackBar13.Value = Define.IndataConfig(135)
                        CheckBox9.Checked = Define.IndataConfig(136)
                        TrackBar19.Value = Define.IndataConfig(137)
                        Label78.Text = TrackBar19.Value & "%(" & Format(Define.IndataConfig(92) * TrackBar19.Value / 1000, "0.0") & "Hz)"
                        TrackBar18.Value = Define.IndataConfig(138)
                    End If
            End Select
        Catch ex As Exception
            ' The message joins the caption with a localized text from Common.Info. Exit Sub then
            ' skips the time labels below, so they are not refreshed after a failed load.
            MsgBox(Me.Text & "   " & Common.Info(ParaSet.info_Text.读取配置数据错误))
            Exit Sub
        End Try

        ' These labels are built from the current bar values with a second argument of 1 for every
        ' page. On the general page none of these bars was set in this call, so the labels show
        ' the bars' existing values.
        Label35.Text = Common.DisTime(TrackBar16.Value, 1)
        Label10.Text = Common.DisTime(TrackBar1.Value, 1)
        Label40.Text = Common.DisTime(TrackBar20.Value, 1)
        Label18.Text = Common.DisTime(TrackBar11.Value, 1)
        ' TrackBar13 and TrackBar18 belong to the model-dependent group above. On the frequency
        ' page, for unlisted models, they still hold earlier values when formatted here.
        Label69.Text = Common.DisTime(TrackBar13.Value, 1)
        Label77.Text = Common.DisTime(TrackBar18.Value, 1)


    End Sub

End Class
