' Real-time monitor form that shows a controller's digital input and output names and lets the
' user switch outputs that are configured as remote control outputs. Load turns on the
' read-configuration mode, captions the buttons, runs the shared init and alarm-name setup, and
' then draws the inputs and outputs once. TmrDisplay repeats the alarm and input/output refresh on
' every tick. InputOutput reads everything from the shared ModConfig array and falls back to
' generic, language-specific port names whenever ComData_Err or Com_Err is set. Each of the twelve
' on/off buttons turns its own name into a remote control code that is sent through
' ComCmd.RemoteControl.
Imports System.Resources
Imports Microsoft.Win32
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Data.Common

Partial Public Class Frm_实时_8110ZDC
    Inherits System.Windows.Forms.Form

#Region "Windows 窗体设计器生成的代码 "

    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TmrDisplay As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
#End Region

    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label

    ''' <summary>
    ''' Holds ModConfig(0), and the next field holds ModConfig(88); InputOutput reloads both on
    ''' every call, so they follow the latest configuration read.
    ''' </summary>
    Dim MainsACSystem As UInt16
    Dim GensACSystem As UInt16

    Private Sub Frm_实时1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' This is set before the timer is enabled, so the mode is already on when the first tick
        ' fires.
        ComCmd.RModeConfig = True '进入读取数据配置状态
        TmrDisplay.Enabled = True
        GroupBox11.Enabled = False

        ' The button captions are set only here, at load, and InputOutput then decides which pairs
        ' are visible. Changing InitValue(1) while the form is open therefore recaptions the port
        ' labels in the error case but leaves the buttons as they were.
        Linguister()

        Call HGM_Action_Init()

        AlarmName(False)

        Call InputOutput()  '输入输出口

    End Sub

    ' Load starts this timer: like the module monitor's it keeps the real-time read going and
    ' refreshes the alarm lists and the input/output names.
    Private Sub TmrDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrDisplay.Tick
        ComCmd.RModeConfig = True       '设置开始读寄存器，不能删除
        AlarmsDisplay()                 '报警状态
        InputOutput()                   '输入输出
    End Sub


    '输入输出口
    Private Sub InputOutput()
        Call Check_MonitoringControl()

        MainsACSystem = ModConfig(0)
        GensACSystem = ModConfig(88)

        ' The remote-control group box and Label90 appear only when ModConfig(293) is exactly 1;
        ' any other value, including 0, hides both.
        GroupBox3.Visible = IIf(ModConfig(293) = 1, True, False)
        Label90.Visible = GroupBox3.Visible

        '显示设定名称
        If ComData_Err Or [Com_Err] Then

            ' When a communication error is flagged, the configured names are replaced by plain
            ' port numbers. InitValue(1) = 0 gives simplified Chinese, 2 gives traditional Chinese
            ' and 1 gives English; any other value leaves these labels unchanged.
            If InitValue(1) = 0 Then
                Label52.Text = "输入口 6"
                Label51.Text = "输入口 7"

                Label24.Text = "输出口 5"
                Label82.Text = "输出口 6"

            ElseIf InitValue(1) = 2 Then
                Label52.Text = "輸入口 6"
                Label51.Text = "輸入口 7"

                Label24.Text = "輸出口 5"
                Label82.Text = "輸出口 6"

            ElseIf InitValue(1) = 1 Then
                Label52.Text = "Input 6"
                Label51.Text = "Input 7"

                Label24.Text = "Output 5"
                Label82.Text = "Output 6"


            End If

        Else
            ' Each input's function code is 15 entries after the previous input's (533, 548 …
            ' 638), while output codes are 2 apart (714 … 724). DInItemStr and OutItemStr turn a
            ' code into its name. For example, input 6 reads ModConfig(533 + 5 × 15) =
            ' ModConfig(608). Label50 (input 8) is written only in this branch.
            Label52.Text = "6" & "  " & DInItemStr(ModConfig(608))
            Label51.Text = "7" & "  " & DInItemStr(ModConfig(623))
            Label50.Text = "8" & "  " & DInItemStr(ModConfig(638))
            Label24.Text = "5" & "  " & OutItemStr(ModConfig(722))
            Label82.Text = "6" & "  " & OutItemStr(ModConfig(724))

        End If


        ' These four labels are made visible on every refresh, whichever branch ran above.
        Label52.Visible = True
        Label51.Visible = True
        Label24.Visible = True
        Label82.Visible = True

        If ComData_Err Or [Com_Err] Then
            If InitValue(1) = 0 Then
                Label56.Text = "输入口 1"
                Label66.Text = "输入口 2"
                Label55.Text = "输入口 3"
                Label54.Text = "输入口 4"
                Label53.Text = "输入口 5"

                Label42.Text = "输出口 1"
                Label21.Text = "输出口 2"
                Label22.Text = "输出口 3"
                Label23.Text = "输出口 4"

            ElseIf InitValue(1) = 2 Then
                Label56.Text = "輸入口 1"
                Label66.Text = "輸入口 2"
                Label55.Text = "輸入口 3"
                Label54.Text = "輸入口 4"
                Label53.Text = "輸入口 5"

                Label42.Text = "輸出口 1"
                Label21.Text = "輸出口 2"
                Label22.Text = "輸出口 3"
                Label23.Text = "輸出口 4"

            ElseIf InitValue(1) = 1 Then
                Label56.Text = "Input 1"
                Label66.Text = "Input 2"
                Label55.Text = "Input 3"
                Label54.Text = "Input 4"
                Label53.Text = "Input 5"

                Label42.Text = "Output 1"
                Label21.Text = "Output 2"
                Label22.Text = "Output 3"
                Label23.Text = "Output 4"

            End If
            ' While the link is in error, all twelve on/off buttons are hidden whatever the output
            ' configuration says, so no remote command can be clicked.
            Button1.Visible = False
            Button2.Visible = False
            Button3.Visible = False
            Button4.Visible = False
            Button5.Visible = False
            Button6.Visible = False
            Button7.Visible = False
            Button8.Visible = False
            Button9.Visible = False
            Button10.Visible = False
            Button11.Visible = False
            Button12.Visible = False

        Else
            Label56.Text = "1" & "  " & DInItemStr(ModConfig(533))
            Label66.Text = "2" & "  " & DInItemStr(ModConfig(548))
            Label55.Text = "3" & "  " & DInItemStr(ModConfig(563))
            Label54.Text = "4" & "  " & DInItemStr(ModConfig(578))
            Label53.Text = "5" & "  " & DInItemStr(ModConfig(593))

            Label42.Text = "1" & "  " & OutItemStr(ModConfig(714))
            Label21.Text = "2" & "  " & OutItemStr(ModConfig(716))
            Label22.Text = "3" & "  " & OutItemStr(ModConfig(718))
            Label23.Text = "4" & "  " & OutItemStr(ModConfig(720))


            ' Function code 26 marks a remote control output, and only then is that output's own
            ' on/off pair shown. For example, ModConfig(718) = 26 shows Button5 and Button6 for
            ' output 3; the pairing must match the arithmetic in Multicontrols_Click.
            If ModConfig(714) = 26 Then
                Button1.Visible = True
                Button2.Visible = True
            Else
                Button1.Visible = False
                Button2.Visible = False
            End If


            If ModConfig(716) = 26 Then
                Button3.Visible = True
                Button4.Visible = True
            Else
                Button3.Visible = False
                Button4.Visible = False
            End If
            If ModConfig(718) = 26 Then
                Button5.Visible = True
                Button6.Visible = True
            Else
                Button5.Visible = False
                Button6.Visible = False
            End If
            If ModConfig(720) = 26 Then
                Button7.Visible = True
                Button8.Visible = True
            Else
                Button7.Visible = False
                Button8.Visible = False
            End If
            If ModConfig(722) = 26 Then
                Button9.Visible = True
                Button10.Visible = True
            Else
                Button9.Visible = False
                Button10.Visible = False
            End If
            If ModConfig(724) = 26 Then
                Button11.Visible = True
                Button12.Visible = True
            Else
                Button11.Visible = False
                Button12.Visible = False
            End If


            ' These pictures are set visible only after a successful read; the error branch leaves
            ' them in whatever state they already had.
            PictureBox6.Visible = True
            PictureBox7.Visible = True

            PictureBox18.Visible = True
            PictureBox19.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Captions of the output buttons in the language InitValue(1) selects (0, 2 or 1). Each output
    ''' owns a pair: the odd button switches the remote control output on, the even one off.
    ''' </summary>
    Private Sub Linguister()
        Dim OnText As String, OffText As String
        If InitValue(1) = 0 Then
            OnText = "开"
            OffText = "关"
        ElseIf InitValue(1) = 2 Then
            OnText = "開"
            OffText = "關"
        Else
            OnText = "On"
            OffText = "Off"
        End If
        Button1.Text = OnText
        Button2.Text = OffText
        Button3.Text = OnText
        Button4.Text = OffText
        Button5.Text = OnText
        Button6.Text = OffText
        Button7.Text = OnText
        Button8.Text = OffText
        Button9.Text = OnText
        Button10.Text = OffText
        Button11.Text = OnText
        Button12.Text = OffText
    End Sub

    ' Output n (function code 26) is remote control output n: its buttons 2n - 1 and 2n both send
    ' code 20 + n, and the even one clears RemoteContorlFlag first so the coil is written off.
    Private Sub Multicontrols_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click
        ' The button number is taken from the control's name, so the buttons must keep the names
        ' Button1 to Button12, or CInt throws. Example: Button8 gives n = 8, which is even, so the
        ' flag is cleared and the code is 20 + 9 \ 2 = 24. Button7 gives 20 + 8 \ 2 = 24 as well,
        ' with the flag left alone.
        Dim n As Integer = CInt(CType(sender, Button).Name.Substring("Button".Length))
        If n Mod 2 = 0 Then RemoteContorlFlag = 0
        ' Integer division maps both buttons of a pair to the same code. The odd button does not
        ' touch RemoteContorlFlag, so the "on" action relies on whatever value the flag already
        ' holds.
        ComCmd.RemoteControl = 20 + (n + 1) \ 2       '开始写指令
    End Sub
End Class
