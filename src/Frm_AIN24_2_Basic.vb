''' <summary>
''' Edits a block of sensor alarm settings held in the shared IndataConfig array: enable flags,
''' alarm actions chosen from combo boxes, value/return/delay settings and a 14-bit checkbox mask.
''' Load sets the captions according to InitValue(1), builds the checkbox array and calls ReadValue
''' to fill the controls. The form copies the controls back with WriteValue when it closes. It also
''' syncs in either direction when its Enabled state changes while PageSyncFlag is set. The
''' CheckedChanged handlers enable each group's panel from its checkbox, so loading values also
''' decides which panels are editable.
''' </summary>
Public Class Frm_AIN24_2_Basic
    Dim chks() As CheckBox
    Private Sub Frm_AIN24_2_Basic_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Clearing PageSyncFlag here means each raising of the flag causes at most one sync.
        ' ReadWriteFlag then picks the direction: True pulls from IndataConfig into the controls,
        ' False pushes the controls into IndataConfig.
        If PageSyncFlag = False Then Exit Sub Else PageSyncFlag = False
        If ReadWriteFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub
    '关闭窗体时向共享变量写入数据
    Private Sub Frm_AIN24_2_Basic_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing always stores the current control values, so edits persist in IndataConfig
        ' without a separate save step.
        WriteValue()
    End Sub
    Private Sub Frm_AIN24_2_Basic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InitValue(1) picks the caption set: 0 gives simplified Chinese, 2 traditional Chinese,
        ' and any other value English. In the 0 branch the MyControl names keep their designer
        ' values. The action lists must be filled before ReadValue sets SelectedIndex, because an
        ' index beyond an empty list throws.
        If CDbl(InitValue(1)) = 0 Then
            ComboBox1.Items.AddRange(ParaSet.Sensor_Action_C)
            ComboBox2.Items.AddRange(ParaSet.Sensor_Action_C)
            ComboBox4.Items.AddRange(ParaSet.Sensor_Action_C)
            ComboBox5.Items.AddRange(ParaSet.Sensor_Action_C)
            Label4.Text = "报警动作"
            Label5.Text = "报警动作"
            CheckBox17.Text = "排温报警设置使能"
            CheckBox18.Text = "缸温差大报警设置使能"
        ElseIf CDbl(InitValue(1)) = 2 Then
            ComboBox1.Items.AddRange(ParaSet.Sensor_Action_TW)
            ComboBox2.Items.AddRange(ParaSet.Sensor_Action_TW)
            ComboBox4.Items.AddRange(ParaSet.Sensor_Action_TW)
            ComboBox5.Items.AddRange(ParaSet.Sensor_Action_TW)
            Label4.Text = "報警動作"
            Label5.Text = "報警動作"
            CheckBox17.Text = "排溫報警設置使能"
            CheckBox18.Text = "缸溫差大報警設置使能"
            MyControl1.CName = "閾值"
            MyControl2.CName = "返回值"
            MyControl3.CName = "延時值"
            MyControl9.CName = "閾值"
            MyControl8.CName = "返回值"
            MyControl7.CName = "延時值"
            MyControl12.CName = "閾值"
            MyControl11.CName = "返回值"
            MyControl10.CName = "延時值"
        Else
            ComboBox1.Items.AddRange(ParaSet.Sensor_Action_E)
            ComboBox2.Items.AddRange(ParaSet.Sensor_Action_E)
            ComboBox4.Items.AddRange(ParaSet.Sensor_Action_E)
            ComboBox5.Items.AddRange(ParaSet.Sensor_Action_E)
            Label4.Text = "Alarm Action"
            Label5.Text = "Alarm Action"
            CheckBox17.Text = "Exhaust Alarm"
            CheckBox18.Text = "Cyl Temp Diff"
            MyControl1.CName = "Set Value"
            MyControl2.CName = "Return"
            MyControl3.CName = "Delay"
            MyControl9.CName = "Set Value"
            MyControl8.CName = "Return"
            MyControl7.CName = "Delay"
            MyControl12.CName = "Set Value"
            MyControl11.CName = "Return"
            MyControl10.CName = "Delay"
        End If


        ' The order of this array fixes the bit mapping: chks(i) is bit i of IndataConfig(2054),
        ' so CheckBox3 is bit 0 and CheckBox16 is bit 13. It must be built before ReadValue, which
        ' indexes it.
        chks = New CheckBox() {CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, _
                                    CheckBox9, CheckBox10, CheckBox11, CheckBox12, CheckBox13, _
                                    CheckBox14, CheckBox15, CheckBox16}
        ReadValue()
    End Sub

    
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Panel2.Enabled = CheckBox2.Checked
    End Sub

    '从共享变量读出数据
    Private Sub ReadValue()
        '04
        CheckBox1.Checked = IIf(IndataConfig(2052) = 1, True, False)     'D81
        ComboBox1.SelectedIndex = IndataConfig(2053)                        'D82
        '上下限
        CheckBox2.Checked = IIf(IndataConfig(2055) = 1, True, False)     'D86
        MyControl1.CTrackValue = IndataConfig(2056)      'D87
        MyControl2.CTrackValue = IndataConfig(2057)      'D88
        MyControl3.CTrackValue = IndataConfig(2058)      'D89
        ' This assignment runs ComboBox2_SelectedIndexChanged, so the enabled state of MyControl2
        ' follows the loaded action.
        ComboBox2.SelectedIndex = IndataConfig(2059)                        'D90
        '00
        CheckBox17.Checked = IIf(IndataConfig(2860) = 1, True, False)     'D2861
        CheckBox18.Checked = IIf(IndataConfig(2865) = 1, True, False)     'D2866
        MyControl9.CTrackValue = IndataConfig(2861)      'D2862
        MyControl8.CTrackValue = IndataConfig(2862)      'D2863
        MyControl7.CTrackValue = IndataConfig(2863)      'D2864
        MyControl12.CTrackValue = IndataConfig(2866)      'D2867
        MyControl11.CTrackValue = IndataConfig(2867)      'D2868
        MyControl10.CTrackValue = IndataConfig(2868)      'D2869

        ComboBox4.SelectedIndex = IndataConfig(2864)      'D2865
        ComboBox5.SelectedIndex = IndataConfig(2869)      'D2870
        For i As Byte = 0 To 13         'D83
            ' Shifts the mask right by i and keeps the low bit. For example, a stored 5 (binary
            ' 101) checks chks(0) and chks(2) and clears the other twelve. (i And 15) keeps the
            ' shift within 0 to 15.
            If (((IndataConfig(2054) >> (i And 15)) And &H1) = 1) Then
                chks(i).Checked = True
            Else
                chks(i).Checked = False
            End If
        Next
    End Sub

    '向共享变量写入数据
    Private Sub WriteValue()

        ' Writes the same slots that ReadValue reads, one for one. A combo box with no selection
        ' writes -1.
        IndataConfig(2052) = IIf(CheckBox1.Checked, 1, 0)      'D81
        IndataConfig(2053) = ComboBox1.SelectedIndex           'D82

        IndataConfig(2055) = IIf(CheckBox2.Checked, 1, 0)      'D86
        IndataConfig(2056) = MyControl1.CTrackValue      'D87
        IndataConfig(2057) = MyControl2.CTrackValue      'D88
        IndataConfig(2058) = MyControl3.CTrackValue      'D89
        IndataConfig(2059) = ComboBox2.SelectedIndex           'D90

        IndataConfig(2860) = IIf(CheckBox17.Checked, 1, 0)      'D2861
        IndataConfig(2865) = IIf(CheckBox18.Checked, 1, 0)      'D2866
        IndataConfig(2861) = MyControl9.CTrackValue      'D2862
        IndataConfig(2862) = MyControl8.CTrackValue      'D2863
        IndataConfig(2863) = MyControl7.CTrackValue      'D2864
        IndataConfig(2866) = MyControl12.CTrackValue      'D2867
        IndataConfig(2867) = MyControl11.CTrackValue      'D2868
        IndataConfig(2868) = MyControl10.CTrackValue      'D2869

        IndataConfig(2864) = ComboBox4.SelectedIndex           'D2865
        IndataConfig(2869) = ComboBox5.SelectedIndex           'D2870
        For i As Byte = 0 To 13         'D83
            ' BitSet is given the box state, the current mask and the bit index, and its result is
            ' stored back on every pass, so each call works on the previous call's result.
            IndataConfig(2054) = BitSet(chks(i).Checked, IndataConfig(2054), i)
        Next
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel3.Enabled = CheckBox1.Checked
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Action index 1 greys out MyControl2, the return value; any other index, including -1,
        ' re-enables it.
        If ComboBox2.SelectedIndex = 1 Then
            MyControl2.Enabled = False
        Else
            MyControl2.Enabled = True
        End If
    End Sub

    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        ' Panel5 is editable only while CheckBox17 is checked; ReadValue's assignment to
        ' CheckBox17 triggers this as well.
        Panel5.Enabled = CheckBox17.Checked
    End Sub

    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        ' Panel6 follows CheckBox18 in the same way, including when values are loaded.
        Panel6.Enabled = CheckBox18.Checked
    End Sub
End Class
