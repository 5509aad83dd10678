' Refreshes a monitoring form for mains and generator switching from register arrays on each
' display timer tick, and turns clicks on its buttons and pictures into remote-control command
' codes. TmrDisplay_Tick first requests the next register read and runs the alarm, I/O and type
' helpers. It then either blanks every field while a communication error flag is set, or formats
' RealTimeData values, a ModConfig flag and Common bit tests into labels and images. State texts
' and tooltips come from the simplified Chinese, traditional Chinese or English tables chosen by
' InitValue(1). Click handlers only store a code in ComCmd.RemoteControl, and the mouse handlers
' tint the control pictures and set tooltips through SetTip.
Partial Public Class HGM9560_Monitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every TmrDisplay tick and redraws the whole page from the latest registers. The
    ''' redraw is all-or-nothing: on a communication error it shows placeholders and leaves early,
    ''' otherwise it overwrites every value field.
    ''' </summary>
    Private Sub TmrDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrDisplay.Tick
        ' Set before the error check, so a new read is requested even while the link is faulted;
        ' that is how the page can recover on a later tick.
        ComCmd.RModeConfig = True       '设置开始读寄存器，不能删除
        AlarmsDisplay()                 '报警状态
        InputOutput()                   '输入输出
        Type_Display()

        Dim i As Byte = 0
        ' Not Byte: a state table may be empty (ParaSet has no remote start texts), and a Byte cannot
        ' run to UBound -1.
        Dim j As Integer
        ' Because = binds tighter than Or, this reads as ComData_Err Or (Com_Err = True), so
        ' either flag alone takes the error branch.
        If ComData_Err Or Com_Err = True Then       '通讯故障，只要有一个寄存器通讯超时就是故障
            Me.Label90.Text = "- - -"      'L1
            Me.Label135.Text = "- - -"      'BaudaryRise
            Me.Label137.Text = "- - -"      'BaudaryFall
            Me.Label139.Text = "- - -"      '轮换投入时间
            Me.Label134.Text = "- - -"      'BaudaryRise
            Me.Label136.Text = "- - -"      'BaudaryFall
            Me.Label138.Text = "- - -"      '轮换切换时间
            Me.Label10.Text = "- - -"      'L2
            Me.Label2.Text = "- - -"      'L3
            Me.Label4.Text = "- - -"      'L4
            Me.Label6.Text = "- - -"      'L5
            Me.Label9.Text = "- - -"      'Lo
            Me.Label11.Text = "- - -"      'L3
            Me.Label62.Text = "- - -"      'BCD_Current
            Me.Label61.Text = "- - -"      'Reserved1
            Me.Label60.Text = "- - -"      'BCD_TotalKWH
            Me.Label25.Text = "- - -"      'BCD_Current
            Me.Label16.Text = "- - -"      'Reserved2
            Me.Label15.Text = "- - -"      'BCD_TotalKWH

            ' The placeholders keep the same shape as the live date and time text, so the layout
            ' does not jump when the link drops.
            Me.Label118.Text = "XX-XX-XX"
            Me.Label120.Text = "XX:XX:XX"

            Me.PictureBox26.Image = My.Resources.ULight
            Me.PictureBox27.Image = My.Resources.ULight
            Me.PictureBox29.Image = My.Resources.ULight

            Me.PictureBox30.Image = My.Resources.ULight
            Me.PictureBox31.Image = My.Resources.ULight
            Me.PictureBox34.Image = My.Resources.ULight
            Me.PictureBox35.Image = My.Resources.ULight

            ' Every child of Panel2 and Panel3 is cast to PictureBox, so these panels may hold
            ' only pictures; the same loops drive the live images further down.
            For i = 0 To Me.Panel2.Controls.Count - 1
                CType(Me.Panel2.Controls(i), PictureBox).Image = My.Resources.开关_断         '输入

            Next
            For i = 0 To Me.Panel3.Controls.Count - 1
                CType(Me.Panel3.Controls(i), PictureBox).Image = My.Resources.ULight          '输出

            Next
            Me.PictureBox13.Image = My.Resources.急停_合    '急停

            ' Disabling Panel4 stops its controls from being used while no valid data arrives; it
            ' is enabled again on the next tick without an error.
            Me.Panel4.Enabled = False
            Me.pic_load.Image = My.Resources.load_gray
            Me.pic_mains_oc.Image = My.Resources.mains_CO_gray
            Me.pic_bus_oc.Image = My.Resources.gem_CO_gray
            Me.pic_mains_zt.Image = My.Resources.main_gray
            Me.pic_bus_zt.Image = My.Resources.gen_gray
            Me.pic_auto_led.Image = My.Resources.Led_Q_gray
            Me.pic_hand_led.Image = My.Resources.Led_Q_gray
            Me.pic_stop_led.Image = My.Resources.Led_Q_gray
            Me.pic_xiaoyin_led.Image = My.Resources.Led_Q_gray
            Me.Label30.Text = "- - -"
            Me.Label29.Text = "- - -"
            ' Returning here skips all formatting below, so no register value from before the
            ' fault is drawn over the placeholders.
            Return
        End If

        ' 32767 and 32766 are treated as markers and shown as ++++ or ####. Any other value is in
        ' tenths of a volt: 2305 becomes "230.5 V", and the format always keeps one decimal, so 0
        ' gives "0.0 V".
        If RealTimeData(95) = 32767 Then                                '输入电压 分辨率0.1 
            Me.Label10.Text = "++++ V"                 '输入电压
        ElseIf RealTimeData(95) = 32766 Then
            Me.Label10.Text = "#### V"                 '输入电压
        Else
            Me.Label10.Text = Format(RealTimeData(95) / 10, "###0.0") & " V"                   '输入电压
        End If
        ' The three phase registers are shown raw, with no scaling and no unit.
        Me.Label2.Text = RealTimeData(185)      'A相电流
        Me.Label4.Text = RealTimeData(186)      'B相电流
        Me.Label6.Text = RealTimeData(187)      'C相电流




        ' The L1 group and its label are shown only when ModConfig(293) is 1, but the label text
        ' is still refreshed below either way.
        GroupBox3.Visible = IIf(ModConfig(293) = 1, True, False)    'L1
        Me.Label90.Visible = GroupBox3.Visible
        ' Three registers are joined as h:mm:ss. For example, 12, 5 and 9 give "12:05:09", and the
        ' hours are not limited to two digits.
        Me.Label90.Text = Format(RealTimeData(164), "######0:") & Format(RealTimeData(165), "00:") & Format(RealTimeData(166), "00")    'L1
        ' Year and month are padded to two digits and cut to their last two, so a year register of
        ' 2024 or 24 both show as "2024". The day is only padded, and the date always starts with
        ' "20".
        Me.Label118.Text = "20" & Microsoft.VisualBasic.Right(Format(RealTimeData(178), "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(RealTimeData(179), "00"), 2) & "-" & Format(RealTimeData(180), "00")    '测试记录时间
        Me.Label120.Text = Format(RealTimeData(182), "00") & ":" & Format(RealTimeData(183), "00") & ":" & Format(RealTimeData(184), "00")    '时间



        ' The three language branches have the same structure. An InitValue(1) other than 0, 1 or
        ' 2 leaves these state labels unchanged this tick.
        If InitValue(1) = 0 Then       '中文
            ' Scans the table for the index equal to register 144; a value past the table's end
            ' matches nothing, and the labels keep their previous text. Index 0 hides the
            ' countdown. Otherwise register 145 is divided by 20 and rounded by CLng, so 100 gives
            ' "5s" and 50 (2.5) gives "2s" because of round-half-to-even.
            For j = 0 To UBound(ParaSet.RemoteStartState_C)          '遥控启动
                If j = RealTimeData(144) Then
                    Me.Label134.Text = ParaSet.RemoteStartState_C(j)
                    If j = 0 Then
                        Me.Label142.Visible = False
                        Me.Label135.Visible = False
                    Else
                        Me.Label135.Text = CLng(RealTimeData(145) / 20) & "s"    'BaudaryRise
                        Me.Label142.Visible = True
                        Me.Label135.Visible = True
                    End If
                    Exit For
                End If
            Next

            ' Register 146 selects the text and register 147 is shown as whole seconds without
            ' scaling. In this table, indices 0, 2, 3, 4, 6 and 7 hide the countdown.
            For j = 0 To UBound(MonitoringControl.ATSState_C)        '自动转换状态
                If j = RealTimeData(146) Then
                    Me.Label136.Text = MonitoringControl.ATSState_C(j)
                    If j = 0 Or j = 2 Or j = 3 Or j = 4 Or j = 6 Or j = 7 Then    '正常、市电断开延时、发电断开延时、发电延时启动、发电升速中、发电暖机
                        Me.Label103.Visible = False
                        Me.Label137.Visible = False
                    Else
                        Me.Label137.Text = RealTimeData(147) & "s"    'BaudaryFall
                        Me.Label103.Visible = True
                        Me.Label137.Visible = True
                    End If
                    Exit For
                End If
            Next

            ' Register 148 selects the text and register 149 is scaled by 20 as above. Indices 0
            ' and 2 hide the countdown.
            For j = 0 To UBound(ParaSet.MainState_C)        '轮换切换状态
                If j = RealTimeData(148) Then
                    Me.Label138.Text = ParaSet.MainState_C(j)
                    If j = 0 Or j = 2 Then        '正常、停机
                        Me.Label131.Visible = False
                        Me.Label139.Visible = False
                    Else
                        Me.Label139.Text = CLng(RealTimeData(149) / 20) & "s"   '轮换切换时间
                        Me.Label131.Visible = True
                        Me.Label139.Visible = True
                    End If
                    Exit For
                End If
            Next
        ElseIf InitValue(1) = 2 Then  '繁体
            ' Mirrors the simplified Chinese branch, reading the traditional Chinese tables.
            For j = 0 To UBound(ParaSet.RemoteStartState_TW)          '遥控启动信号
                If j = RealTimeData(144) Then
                    Me.Label134.Text = ParaSet.RemoteStartState_TW(j)
                    If j = 0 Then
                        Me.Label142.Visible = False
                        Me.Label135.Visible = False
                    Else
                        Me.Label135.Text = CLng(RealTimeData(145) / 20) & "s"    ' BaudaryRise
                        Me.Label142.Visible = True
                        Me.Label135.Visible = True
                    End If
                    Exit For
                End If
            Next

            For j = 0 To UBound(MonitoringControl.ATSState_TW)        '自动转换状态                                              
                If j = RealTimeData(146) Then
                    Me.Label136.Text = MonitoringControl.ATSState_TW(j)
                    ' Here the indices that hide the countdown are 0, 1, 2 and 7 to 10, a
                    ' different set from the simplified Chinese branch, so each table's list has
                    ' to be kept in step with that table.
                    If j = 0 Or j = 1 Or j = 2 Or j = 7 Or j = 8 Or j = 9 Or j = 10 Then    '正常
                        Me.Label103.Visible = False
                        Me.Label137.Visible = False
                    Else
                        Me.Label137.Text = RealTimeData(147) & "s"    'BaudaryFall
                        Me.Label103.Visible = True
                        Me.Label137.Visible = True
                    End If
                    Exit For
                End If
            Next
            For j = 0 To UBound(ParaSet.MainState_TW)        '轮换切换状态
                If j = RealTimeData(148) Then
                    Me.Label138.Text = ParaSet.MainState_TW(j)
                    If j = 0 Or j = 2 Then        '正常、停机
                        Me.Label131.Visible = False
                        Me.Label139.Visible = False
                    Else
                        Me.Label139.Text = CLng(RealTimeData(149) / 20) & "s"   '轮换切换时间
                        Me.Label131.Visible = True
                        Me.Label139.Visible = True
                    End If
                    Exit For
                End If
            Next

        ElseIf InitValue(1) = 1 Then '英语

            ' Mirrors the other branches with the English tables; the hide list for the transfer
            ' state matches the traditional Chinese one.
            For j = 0 To UBound(ParaSet.RemoteStartState_E)        '遥控启动
                If j = RealTimeData(144) Then
                    Me.Label134.Text = ParaSet.RemoteStartState_E(j)
                    If j = 0 Then
                        Me.Label142.Visible = False
                        Me.Label135.Visible = False
                    Else
                        Me.Label135.Text = CLng(RealTimeData(145) / 20) & "s"    ' BaudaryRise
                        Me.Label142.Visible = True
                        Me.Label135.Visible = True
                    End If
                    Exit For
                End If
            Next


            For j = 0 To UBound(MonitoringControl.ATSState_E)        '自动转换状态
                If j = RealTimeData(146) Then
                    Me.Label136.Text = MonitoringControl.ATSState_E(j)
                    If j = 0 Or j = 1 Or j = 2 Or j = 7 Or j = 8 Or j = 9 Or j = 10 Then    '正常
                        Me.Label103.Visible = False
                        Me.Label137.Visible = False
                    Else
                        Me.Label137.Text = RealTimeData(147) & "s"    'BaudaryFall
                        Me.Label103.Visible = True
                        Me.Label137.Visible = True
                    End If
                    Exit For
                End If
            Next
            For j = 0 To UBound(ParaSet.MainState_E)        '轮换切换状态
                If j = RealTimeData(148) Then
                    Me.Label138.Text = ParaSet.MainState_E(j)
                    If j = 0 Or j = 2 Then        '正常、停机
                        Me.Label131.Visible = False
                        Me.Label139.Visible = False
                    Else
                        Me.Label139.Text = CLng(RealTimeData(149) / 20) & "s"   '轮换切换时间
                        Me.Label131.Visible = True
                        Me.Label139.Visible = True
                    End If
                    Exit For
                End If
            Next

        End If

        ' Unlike the loops above, register 150 indexes the ATS table directly. Here any
        ' InitValue(1) other than 0 or 2 falls through to English.
        If InitValue(1) = 0 Then       '中文
            Me.Label9.Text = MonitoringControl.ATSState_C(RealTimeData(150))      'Lo 自动转换状态
        ElseIf InitValue(1) = 2 Then  '繁体
            Me.Label9.Text = MonitoringControl.ATSState_TW(RealTimeData(150))     'Lo 自动转换状态
        Else    '英语
            Me.Label9.Text = MonitoringControl.ATSState_E(RealTimeData(150))  'Lo 自动转换状态
        End If

        ' A zero in register 151 hides both labels. Any other value is shown as raw seconds.
        If RealTimeData(151) = 0 Then      'L3
            Me.Label8.Visible = False
            Me.Label11.Visible = False
        Else
            Me.Label8.Visible = True
            Me.Label11.Visible = True
            Me.Label11.Text = RealTimeData(151) & "s"       'L3
        End If

        ' These pictures were set to ULight in the error branch. Here Common.LedDisplayN1 picks
        ' each image from the two numbers passed with it.
        Common.LedDisplayN1(Me.PictureBox26, 0, 11)
        Common.LedDisplayN1(Me.PictureBox27, 0, 10)
        Common.LedDisplayN1(Me.PictureBox29, 0, 9)
        Common.LedDisplayN1(Me.PictureBox30, 43, 0)
        Common.LedDisplayN1(Me.PictureBox31, 43, 1)
        Common.LedDisplayN1(Me.PictureBox34, 0, 0)
        Common.LedDisplayN1(Me.PictureBox35, 43, 4)

        ' Enum.Parse builds the member name from the 1-based position, so child 0 looks up
        ' "输入口1状态" in JianKong36. Enum.Parse throws if no such member exists, so Panel2 must not
        ' hold more pictures than the enum names inputs. The order of the Controls collection
        ' decides which picture shows which input.
        For i = 0 To Me.Panel2.Controls.Count - 1
            Common.DigitalDisplayN(CType(Me.Panel2.Controls(i), PictureBox), 35, CInt(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong36), "输入口" & i + 1 & "状态")))
        Next
        ' Same mapping for outputs: child n uses "可编程输出口" & (n+1) & "状态" from JianKong38, together
        ' with the number 37.
        For i = 0 To Me.Panel3.Controls.Count - 1
            Common.LedDisplayN1(CType(Me.Panel3.Controls(i), PictureBox), 37, CInt(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong38), "可编程输出口" & i + 1 & "状态")))
        Next


        ' A set bit shows the 急停_合 image, which is also what the error branch shows. A clear bit
        ' shows 急停_断.
        If Common.BitDataN(35, 0) Then
            Me.PictureBox13.Image = My.Resources.急停_合        '急停 35_0-合闸(正常)
        Else
            Me.PictureBox13.Image = My.Resources.急停_断        '急停 ..._0-分闸_故障
        End If


        ' Three raw registers are joined with colons and no padding, so 1, 5 and 9 show as
        ' "1:5:9".
        Me.Label62.Text = RealTimeData(223) & ":" & RealTimeData(224) & ":" & RealTimeData(225)     'BCD_Current
        Me.Label61.Text = RealTimeData(226)      'Reserved1
        ' Registers 228 and 227 are combined by Common.CU16toInt32 and divided by 10 for one
        ' decimal; a combined 12345 shows "1234.5kWh".
        Me.Label60.Text = Format(Common.CU16toInt32(RealTimeData(228), RealTimeData(227)) / 10, "0.0") & "kWh"      'BCD_TotalKWH

        Me.Label25.Text = RealTimeData(229) & ":" & RealTimeData(230) & ":" & RealTimeData(231)     'BCD_Current
        Me.Label16.Text = RealTimeData(232)      'Reserved2
        Me.Label15.Text = Format(Common.CU16toInt32(RealTimeData(234), RealTimeData(233)) / 10, "0.0") & "kWh"      'BCD_TotalKWH


        ' Re-enables the panel that the error branch may have disabled on an earlier tick.
        Me.Panel4.Enabled = True
        ' Order matters: either closed bit (43.1 or 43.3) turns the load image green, and their
        ' else branches never touch it. Only the check after both resets it to gray, when neither
        ' bit is set.
        If Common.BitDataN(43, 1) Then
            Me.pic_mains_oc.Image = My.Resources.mains_CO_green
            Me.pic_load.Image = My.Resources.load_green
        Else
            Me.pic_mains_oc.Image = My.Resources.mains_CO_gray
        End If
        If Common.BitDataN(43, 3) Then
            Me.pic_bus_oc.Image = My.Resources.gen_CO_green
            Me.pic_load.Image = My.Resources.load_green
        Else
            Me.pic_bus_oc.Image = My.Resources.gem_CO_gray
        End If
        If (Not Common.BitDataN(43, 1)) And (Not Common.BitDataN(43, 3)) Then
            Me.pic_load.Image = My.Resources.load_gray
        End If
        ' Bits 43.0 and 43.2 drive the mains and generator state images independently of the
        ' closed bits above.
        If Common.BitDataN(43, 0) Then
            Me.pic_mains_zt.Image = My.Resources.mains_green
        Else
            Me.pic_mains_zt.Image = My.Resources.main_gray
        End If
        If Common.BitDataN(43, 2) Then
            Me.pic_bus_zt.Image = My.Resources.gen_green
        Else
            Me.pic_bus_zt.Image = My.Resources.gen_gray
        End If
        ' Bits 9, 10 and 11 of word 0 are tested separately, so more than one of the auto, manual
        ' and stop LEDs can be red at once.
        If Common.BitDataN(0, 9) Then         '自动指示灯
            Me.pic_auto_led.Image = My.Resources.Led_Q_red
        Else
            Me.pic_auto_led.Image = My.Resources.Led_Q_gray
        End If
        If Common.BitDataN(0, 10) Then      '手动指示灯
            Me.pic_hand_led.Image = My.Resources.Led_Q_red
        Else
            Me.pic_hand_led.Image = My.Resources.Led_Q_gray
        End If
        If Common.BitDataN(0, 11) Then      '停止指示灯
            Me.pic_stop_led.Image = My.Resources.Led_Q_red
        Else
            Me.pic_stop_led.Image = My.Resources.Led_Q_gray
        End If
        'Dout43_5-h Status_Warning
        If Common.BitDataN(43, 5) Then
            ' Bit 43.5 turns this LED red. The Dout43_5 comment above names the bit a warning.
            Me.pic_xiaoyin_led.Image = My.Resources.Led_Q_red
        Else
            Me.pic_xiaoyin_led.Image = My.Resources.Led_Q_gray
        End If

        '温度，湿度,根据标准字确定处理不同的实时温度，湿度
        If RealTimeData(170) = &H21D0 Then      '8656
            ' Temperature and humidity are written only when register 170 equals &H21D0. Otherwise
            ' these labels keep whatever they last showed, including "- - -" from the error
            ' branch.
            Me.Label30.Text = Common.Cint16(RealTimeData(176)).ToString & "℃"                '温度
            Me.Label29.Text = RealTimeData(177).ToString & "%"                                               'Rh 湿度
        End If

    End Sub
  
    ''' <summary>
    ''' Buttons come in pairs that send codes 21 to 28: Button1/2 send 21, up to Button15/16 sending
    ''' 28. The even-numbered button of each pair also clears RemoteContorlFlag before storing the
    ''' code. Unlike the picture clicks, WorkNum is not changed here.
    ''' </summary>
    Private Sub Multicontrols_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click
        Dim bt As Button = CType(sender, Button)
        bt.Cursor = Cursors.Hand
        Select Case bt.Name
            Case "Button1"
                ComCmd.RemoteControl = 21       '开始写指令
            Case "Button2"
                RemoteContorlFlag = 0
                ComCmd.RemoteControl = 21       '开始写指令
            Case "Button3"
                ComCmd.RemoteControl = 22       '开始写指令
            Case "Button4"
                RemoteContorlFlag = 0
                ComCmd.RemoteControl = 22       '开始写指令

            Case "Button5"
                ComCmd.RemoteControl = 23       '开始写指令
            Case "Button6"
                RemoteContorlFlag = 0
                ComCmd.RemoteControl = 23       '开始写指令

            Case "Button7"
                ComCmd.RemoteControl = 24       '开始写指令
            Case "Button8"
                RemoteContorlFlag = 0
                ComCmd.RemoteControl = 24       '开始写指令

            Case "Button9"
                ComCmd.RemoteControl = 25       '开始写指令
            Case "Button10"
                RemoteContorlFlag = 0
                ComCmd.RemoteControl = 25       '开始写指令

            Case "Button11"
                ComCmd.RemoteControl = 26       '开始写指令
            Case "Button12"
                RemoteContorlFlag = 0
                ComCmd.RemoteControl = 26       '开始写指令

            Case "Button13"
                ComCmd.RemoteControl = 27       '开始写指令
            Case "Button14"
                RemoteContorlFlag = 0
                ComCmd.RemoteControl = 27       '开始写指令
            Case "Button15"
                ComCmd.RemoteControl = 28       '开始写指令
            Case "Button16"
                RemoteContorlFlag = 0
                ComCmd.RemoteControl = 28       '开始写指令

        End Select

    End Sub
    ''' <summary>
    ''' Centres Panel1 when the form is wider. For example, a width of 1200 with an 800 panel gives
    ''' Left 200. The division result is rounded when stored in Left, so an odd gap of 401 gives
    ''' 200. A form no wider than the panel pins it at 10.
    ''' </summary>
    Private Sub HGM9560_Monitor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If Me.Width > Me.Panel1.Width Then
            Me.Panel1.Left = ((Me.Width - Me.Panel1.Width) / 2)
        Else
            Me.Panel1.Left = 10
        End If
    End Sub
    ''' <summary>
    ''' Called on every tick before the error check, so it runs whether or not the link is faulted.
    ''' </summary>
    Private Sub Type_Display()
        Common.Check_MonitoringControl()
    End Sub

    ''' <summary>
    ''' Chooses the tooltip by comparing the sender's name with the three state pictures; a sender
    ''' matching none of them gets no tooltip change.
    ''' </summary>
    Private Sub pic_bus_zt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pic_bus_zt.MouseEnter, pic_mains_zt.MouseEnter, pic_load.MouseEnter
        Dim pic As PictureBox = CType(sender, PictureBox)
        Select Case pic.Name

            Case pic_mains_zt.Name
                SetTip(pic, "市电", "市電", "Mains")

            Case pic_bus_zt.Name
                SetTip(pic, "发电", "發電", "Gen")

            Case pic_load.Name
                SetTip(pic, "负载", "負載", "Load")


        End Select
    End Sub
    ''' <summary>
    ''' Releasing the mouse returns the tint to the hover alpha of 50. Pressing raises it to 100,
    ''' and leaving clears it, so the same purple shows three visual states.
    ''' </summary>
    Private Sub pic_stop_1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_xiaoyin_1.MouseUp, pic_bus_oc_1.MouseUp, pic_mains_oc_1.MouseUp, pic_auto_1.MouseUp, pic_stop_1.MouseUp, pic_start_1.MouseUp, pic_hand_1.MouseUp
        Dim pic As PictureBox = CType(sender, PictureBox)
        pic.BackColor = Color.FromArgb(50, 172, 0, 247)
    End Sub
    Private Sub pic_stop_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_xiaoyin_1.MouseDown, pic_bus_oc_1.MouseDown, pic_mains_oc_1.MouseDown, pic_auto_1.MouseDown, pic_stop_1.MouseDown, pic_start_1.MouseDown, pic_hand_1.MouseDown
        Dim pic As PictureBox = CType(sender, PictureBox)
        pic.BackColor = Color.FromArgb(100, 172, 0, 247)
    End Sub
    Private Sub pic_stop_1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pic_xiaoyin_1.MouseLeave, pic_bus_oc_1.MouseLeave, pic_mains_oc_1.MouseLeave, pic_auto_1.MouseLeave, pic_stop_1.MouseLeave, pic_start_1.MouseLeave, pic_hand_1.MouseLeave
        Dim pic As PictureBox = CType(sender, PictureBox)
        pic.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Value 0 picks simplified Chinese and 2 picks traditional Chinese. Every other value falls to
    ''' English, matching the text choice made in the tick.
    ''' </summary>
    Private Sub SetTip(ByRef pic As PictureBox, ByVal str_C As String, ByVal str_TW As String, ByVal str_E As String)
        If InitValue(1) = 0 Then       '中文
            ToolTip1.SetToolTip(pic, str_C)
        ElseIf InitValue(1) = 2 Then  '繁体
            ToolTip1.SetToolTip(pic, str_TW)
        Else    '英语
            ToolTip1.SetToolTip(pic, str_E)
        End If
    End Sub
    ''' <summary>
    ''' Hovering tints the picture, shows the hand cursor and sets a tooltip in the current
    ''' language. Both the mains and the generator switch pictures share the Open/Close text.
    ''' </summary>
    Private Sub pic_hand_1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pic_xiaoyin_1.MouseEnter, pic_bus_oc_1.MouseEnter, pic_mains_oc_1.MouseEnter, pic_auto_1.MouseEnter, pic_stop_1.MouseEnter, pic_start_1.MouseEnter, pic_hand_1.MouseEnter
        Dim pic As PictureBox = CType(sender, PictureBox)
        pic.BackColor = Color.FromArgb(50, 172, 0, 247)


        pic.Cursor = Cursors.Hand
        Select Case pic.Name
            Case pic_start_1.Name
                SetTip(pic, "启动", "啓動", "Start")

            Case pic_stop_1.Name
                SetTip(pic, "停车/复位", "停車/複位", "Stop")

            Case pic_auto_1.Name
                SetTip(pic, "自动模式", "自動模式", "Auto")

            Case pic_hand_1.Name
                SetTip(pic, "手动模式", "手動模式", "Manual")

            Case pic_mains_oc_1.Name
                SetTip(pic, "合/分闸", "合/分閘", "Open/Close")

            Case pic_bus_oc_1.Name
                SetTip(pic, "合/分闸", "合/分閘", "Open/Close")

            Case pic_xiaoyin_1.Name
                SetTip(pic, "报警消音", "報警消音", "Alarm Mute")

        End Select
    End Sub
    ''' <summary>
    ''' Each picture click stores one command code and sets WorkNum to 3. The codes are mains switch
    ''' 6, generator switch 7, auto 4, manual 5, mute 13, start 1 and stop 2.
    ''' </summary>
    Private Sub pic_mains_oc_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_mains_oc_1.Click
        ComCmd.RemoteControl = 6       '开始写指令
        WorkNum = 3
    End Sub
    Private Sub pic_bus_oc_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_bus_oc_1.Click
        ComCmd.RemoteControl = 7       '开始写指令 
        WorkNum = 3
    End Sub

    Private Sub pic_auto_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_auto_1.Click
        ComCmd.RemoteControl = 4       '开始写指令
        WorkNum = 3
    End Sub

    Private Sub pic_hand_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_hand_1.Click
        ComCmd.RemoteControl = 5       '开始写指令 
        WorkNum = 3
    End Sub


    ''' <summary>
    ''' Storing code 13 is the whole action; nothing here waits for or checks a reply.
    ''' </summary>
    Private Sub pic_xiaoyin_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_xiaoyin_1.Click
        ComCmd.RemoteControl = 13       '开始写指令 
        WorkNum = 3
    End Sub

    Private Sub pic_start_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_start_1.Click
        ComCmd.RemoteControl = 1       '开始写指令
        WorkNum = 3
    End Sub

    Private Sub pic_stop_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_stop_1.Click
        ComCmd.RemoteControl = 2       '开始写指令
        WorkNum = 3
    End Sub

End Class
