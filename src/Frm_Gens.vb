' Edits one settings page of a device configuration. Load adapts the layout, combo-box language
' and frequency range to the identifier in InitValue(0) and the language index in InitValue(1). It
' then fills the controls through ReadValue. Values go back out through WriteValue when the form
' closes, or when an EnabledChanged event finds PageSyncFlag set and ReadWriteFlag false. The
' checkbox handlers keep each option panel enabled only while its checkbox is ticked.
Imports Microsoft.Win32
Imports System.Drawing.Printing

Partial Public Class Frm_Gens
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NumericUpDown17 is hidden in Load for some identifiers. GroupBox2 and GroupBox3, declared
    ''' below, are shown or hidden in Load depending on the identifier and the form title.
    ''' </summary>
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TrackBar18 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar19 As System.Windows.Forms.TrackBar
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TrackBar13 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar17 As System.Windows.Forms.TrackBar
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label

    ''' <summary>
    ''' This acts once for each toggle of the program (PageSyncFlag). ReadWriteFlag decides whether
    ''' the controls are reloaded from stored values or written out.
    ''' </summary>
    Private Sub Frm_Gens_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' The flag is cleared straight away, and EnabledChanged fires on both disabling and
        ' enabling. So only the first change after the flag is set does a read or write, and later
        ' changes do nothing until the flag is set again.
        If PageSyncFlag = False Then Exit Sub Else PageSyncFlag = False
        If ReadWriteFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Closing always writes the values back, whether or not a sync toggle happened.
    ''' </summary>
    Private Sub Frm_Gens_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    ''' <summary>
    ''' Layout and range changes run before ReadValue, so a stored value above the default maximum
    ''' still fits. Setting a NumericUpDown Value above its Maximum throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub Frm_Gens_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If InitValue(0) = "HGM9580" Then
            Panel8.Visible = False
            Label39.Visible = False
            NumericUpDown17.Visible = False
            TrackBar12.Visible = False
            Label68.Visible = False
            Label67.Visible = False
            ' Shrinks the group and moves GroupBox1 to 15 pixels below it. For example, with
            ' GroupBox6.Top at 10, GroupBox1.Top becomes 10 + 70 + 15 = 95.
            GroupBox6.Height = 70
            GroupBox1.Top = GroupBox6.Top + GroupBox6.Height + 15
            ' The language index selects the caption: 0 is Simplified Chinese, 2 is Traditional
            ' Chinese, 1 is English. Any other value keeps the designer text.
            If InitValue(1) = 0 Then
                GroupBox6.Text = "母排选项"
            ElseIf InitValue(1) = 2 Then
                GroupBox6.Text = "母排選項"
            ElseIf InitValue(1) = 1 Then
                GroupBox6.Text = "Bus Options"
            End If
        End If

        If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            Label39.Visible = False
            NumericUpDown17.Visible = False
            TrackBar12.Visible = False
            Label68.Visible = False
            Label67.Visible = False
            ' Panel8 stays visible here but is moved and resized, and the group is 130 pixels tall
            ' instead of 70.
            Panel8.Top = 52
            Panel8.Height = 75
            GroupBox6.Height = 130
            GroupBox1.Top = GroupBox6.Top + GroupBox6.Height + 15
            If InitValue(1) = 0 Then
                GroupBox6.Text = "母排选项"
                Label4.Text = "母排额定频率"
                Label2.Text = "母排额定电压"
            ElseIf InitValue(1) = 2 Then
                GroupBox6.Text = "母排選項"
                Label4.Text = "母排額定頻率"
                Label2.Text = "母排額定電壓"
            ElseIf InitValue(1) = 1 Then
                GroupBox6.Text = "Bus Options"
            End If

            CheckBox2.Visible = False
            CheckBox5.Visible = False
            ' The Label4/NumericUpDown3 row moves up into the row of the Label3 controls, which
            ' are hidden next. This closes the gap left by the removed rows.
            Label4.Top = Label3.Top
            NumericUpDown3.Top = NumericUpDown2.Top
            Label53.Top = Label52.Top
            TrackBar4.Top = TrackBar3.Top
            Label23.Top = Label22.Top
            Label29.Top = Label28.Top

            Label3.Visible = False
            NumericUpDown2.Visible = False
            Label52.Visible = False
            TrackBar3.Visible = False
            Label22.Visible = False
            Label28.Visible = False

            ' The Label5/NumericUpDown4 row is hidden as well, leaving only the rated voltage and
            ' rated frequency rows for these identifiers.
            Label5.Visible = False
            NumericUpDown4.Visible = False
            Label54.Visible = False
            TrackBar5.Visible = False
            Label24.Visible = False
            Label30.Visible = False

        End If

        ' The item list is cleared before refilling, and the text is set to the first entry. If
        ' InitValue(1) is not 0, 1 or 2, the combo box is left empty.
        ComboBox1.Items.Clear()
        If InitValue(1) = 0 Then
            ComboBox1.Text = MainsType_C(0)
            ComboBox1.Items.AddRange(MainsType_C)
        ElseIf InitValue(1) = 2 Then
            ComboBox1.Text = MainsType_TW(0)
            ComboBox1.Items.AddRange(MainsType_TW)
        ElseIf InitValue(1) = 1 Then
            ComboBox1.Text = MainsType_E(0)
            ComboBox1.Items.AddRange(MainsType_E)
        End If

        ' Raises the frequency ceiling and updates the range label to match. The track bar maximum
        ' stays ten times the NumericUpDown maximum, as with the one-decimal range shown.
        If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
            NumericUpDown3.Maximum = 600
            TrackBar4.Maximum = 6000
            Label29.Text = "(10.0-600.0)Hz"
        End If

        ReadValue()

        ' Panel states are set after ReadValue, because loading a checkbox value that equals its
        ' current value raises no CheckedChanged event.
        Panel7.Enabled = CheckBox1.Checked
        Panel3.Enabled = CheckBox3.Checked
        Panel4.Enabled = CheckBox4.Checked
        Panel5.Enabled = CheckBox7.Checked
        Panel6.Enabled = CheckBox8.Checked

        ' Me.Text identifies which page this form shows. Titles are matched in all three
        ' languages, and GroupBox2 and GroupBox3 appear only for the voltage and frequency pages
        ' listed.
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
            CheckBox2.Visible = False
            CheckBox5.Visible = False
            Select Case Me.Text
                Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage", "发电机频率", "發電機頻率", "Gen Frequency", "母排电压", "母排電壓", "Bus Voltage"
                    GroupBox2.Visible = True
                    GroupBox3.Visible = True
                Case Else
                    GroupBox2.Visible = False
                    GroupBox3.Visible = False
            End Select
        ElseIf InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
            CheckBox2.Visible = False
            CheckBox5.Visible = False
            Select Case Me.Text
                Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage", "母排电压", "母排電壓", "Bus Voltage"
                    GroupBox2.Visible = True
                    GroupBox3.Visible = True
                Case "发电机频率", "發電機頻率", "Gen Frequency"
                    GroupBox2.Visible = False
                    GroupBox3.Visible = False
                Case Else
                    GroupBox2.Visible = False
                    GroupBox3.Visible = False
            End Select
        ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
            CheckBox2.Visible = False
            CheckBox5.Visible = False
            Select Case Me.Text
                Case "发电机电压", "發電機電壓", "Gen Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage", "母排电压", "母排電壓", "Bus Voltage", "发电机频率", "發電機頻率", "Gen Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency", "母排频率", "母排頻率", "Bus Frequency"
                    GroupBox2.Visible = True
                    GroupBox3.Visible = True
                Case Else
                    GroupBox2.Visible = False
                    GroupBox3.Visible = False
            End Select
        Else
            ' For every other identifier, CheckBox2 and CheckBox5 are visible and both groups are
            ' hidden, whatever the title.
            CheckBox2.Visible = True
            CheckBox5.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each of these handlers ties one panel's Enabled state to its checkbox, so the options inside
    ''' can be edited only while the box is ticked.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Panel3.Enabled = CheckBox3.Checked
    End Sub
    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Panel4.Enabled = CheckBox4.Checked
    End Sub
    Private Sub CheckBox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        Panel5.Enabled = CheckBox7.Checked
    End Sub
    Private Sub CheckBox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        Panel6.Enabled = CheckBox8.Checked
    End Sub
End Class
