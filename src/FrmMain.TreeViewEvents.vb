' Turns a click or selection in the main window's navigation tree into the display of one
' configuration or monitoring page. TreeViewEvents matches the node's caption, in simplified
' Chinese, traditional Chinese or English, against one long Select Case. Each branch puts a form
' into the shared field fr, often after rearranging that form's panels, relabeling its check boxes
' for the language in InitValue(1), or picking a variant from the model string InitValue(0) or the
' code in RealTimeData(170). Some branches also set shared fields such as positionNum, FlexSensor,
' FlexSensor8, ConfigIndex, WorkNum and ComCmd.RModeConfig before the form is shown. A common tail
' then titles the form and shows it as a maximized MDI child of this window, while an unmatched
' caption returns with nothing changed.
Imports System.IO.Ports
Partial Public Class FrmMain
    Inherits Form

    '树形控件操作事件
    '参数说明：【Node】被点击或选中的节点结点，【e】是事件参数
    Sub TreeViewEvents(ByVal node As TreeNode, ByVal e As TreeViewEventArgs)

        ' The caption is the key for almost every branch, so renaming a node in any of the three
        ' languages also means updating the matching Case list. Some branches later prefix this
        ' text with the parent's caption before it becomes the page title.
        Dim frmText As String = node.Text '获取所选择的节点结点的文本信息

        ' Visual Basic runs only the first Case whose list holds the caption. Where a caption
        ' appears in more than one list, such as 可编程传感器1 here and again in the AIN8 sensor
        ' branches, the earlier branch takes it, so the order of the branches matters.
        Select Case frmText '根据选中的结点文本信息分情况进行操作处理
            '["模块配置" 对应的子窗体显示处理]
            Case "模块配置", "模塊配置", "Module"
                fr = Frm_Module
            ' The mains options page and the mains voltage and frequency pages share the one
            ' Frm_Mains instance. This branch shows Panel1 and hides Panel2, which undoes the
            ' layout left by the voltage or frequency branch.
            Case "市电设置", "市电选项", "市電設置", "市電選項", "Mains", "Mains Options"
                With Frm_Mains
                    .Panel1.Visible = True '市电设置
                    .Panel2.Visible = False '市电电压
                End With
                fr = Frm_Mains
            Case "市电电压", "市電電壓", "Mains Voltage"
                With Frm_Mains
                    ' The form is sized to Panel2, and the panel is moved to the top-left corner,
                    ' so only the voltage/frequency panel is in view once Panel1 is hidden.
                    .Size = .Panel2.Size
                    .Panel2.Location = New Point(2, 0)
                    .Panel2.Anchor = AnchorStyles.Top

                    ' InitValue(1) holds the language: 0 picks simplified Chinese captions, 2
                    ' picks traditional Chinese, and any other value picks English, matching the
                    ' comments in the generator branches below.
                    Select Case InitValue(1)
                        Case 0
                            .CheckBox3.Text = "市电过压"
                            .CheckBox4.Text = "市电欠压"
                            .GroupBox2.Text = "市电电压"
                        Case 2
                            .CheckBox3.Text = "市電過壓"
                            .CheckBox4.Text = "市電欠壓"
                            .GroupBox2.Text = "市電電壓"
                        Case Else
                            .CheckBox3.Text = "Over Voltage"
                            .CheckBox4.Text = "Under Voltage"
                            .GroupBox2.Text = "Mains Voltage"
                    End Select
                    ' The same two check boxes and group box serve both the voltage page and the
                    ' frequency page, so their captions are rewritten on every selection before
                    ' Panel2 is swapped in.
                    .Panel2.Visible = True
                    .Panel1.Visible = False

                    '市电复位
                    .Panel8.Visible = False
                    ' The group box gives up the hidden Panel8's height plus a 10-pixel gap, and
                    ' the flow panel is kept 35 pixels shorter than the box. For example, with
                    ' GroupBox2 at 200 and Panel8 at 40, the box becomes 150 and FlowLayoutPanel1
                    ' becomes 115.
                    .GroupBox2.Height = .GroupBox2.Height - .Panel8.Height - 10
                    .FlowLayoutPanel1.Height = .GroupBox2.Height - 35

                End With
                fr = Frm_Mains
            Case "市电频率", "市電頻率", "Mains Frequency"
                With Frm_Mains
                    .Size = .Panel2.Size
                    .Panel2.Location = New Point(2, 1)
                    .Panel2.Anchor = AnchorStyles.Top

                    Select Case InitValue(1)
                        Case 0
                            .CheckBox3.Text = "市电过频"
                            .CheckBox4.Text = "市电欠频"
                            .GroupBox2.Text = "市电频率"
                        Case 2
                            .CheckBox3.Text = "市電過頻"
                            .CheckBox4.Text = "市電欠頻"
                            .GroupBox2.Text = "市電頻率"
                        Case Else
                            .CheckBox3.Text = "Over Frequency"
                            .CheckBox4.Text = "Under Frequency"
                            .GroupBox2.Text = "Mains Frequency"
                    End Select
                    .Panel2.Visible = True
                    .Panel1.Visible = False

                    '市电复位
                    .Panel7.Visible = False
                    ' Same sizing rule as the voltage branch, but it subtracts Panel7, the panel
                    ' this page hides in place of Panel8.
                    .GroupBox2.Height = .GroupBox2.Height - .Panel7.Height - 10
                    .FlowLayoutPanel1.Height = .GroupBox2.Height - 35
                End With
                fr = Frm_Mains
                '定时器设置
            Case "定时器设置", "定時器設置", "Timers"
                fr = Frm_StateDelay
                '百叶窗设置
            Case "百叶窗设置", "百葉窗設置", "Louver"
                fr = Frm_Louver
                '预热设置
            Case "智能预热", "智能預熱", "Smart Preheat"
                fr = Frm_SmartPreheat
            Case "发动机设置", "发动机选项", "發動機設置", "發動機選項", "Engine", "Engine Options"
                fr = Frm_Engine '发动机选项
            Case "ECU参数显示设置", "ECU參數顯示設置", "ECU Parameter Display"
                fr = Frm_ECU
            Case "发动机电池电压", "發動機電池電壓", "Engine Battery Voltage", "供电电池电压", "供電電池電壓", "Battery Voltage"
                fr = Frm_Volt '发动机电池电压
            Case "转速设置", "轉速設置", "Speed Settings"
                fr = Frm_Engine_Speed '转速设置
            Case "发电机设置", "发电机选项", "發電機設置", "發電機選項", "Generator", "Gen Options", "母排设置", "母排选项", "母排設置", "母排選項", "Bus", "Bus Options", "交流发电机设置", "交流發電機設置", "AC Generator", "交流发电机选项", "交流發電機選項", "AC Gen Options"
                ' Generator, bus and AC generator options all share Frm_Gens. As in the mains
                ' branch, this shows Panel1 and hides Panel2, so the form returns to its options
                ' layout after a voltage or frequency visit.
                With Frm_Gens
                    .Panel1.Visible = True '发电机设置
                    .Panel2.Visible = False '发电机电压
                End With
                fr = Frm_Gens
            Case "发电机电压", "發電機電壓", "Gen Voltage", "母排电压", "母排電壓", "Bus Voltage", "交流发电机电压", "交流發電機電壓", "AC Gen Voltage"
                With Frm_Gens
                    ' Six check boxes are relabeled here, and CheckBox6 and CheckBox9 get a
                    ' caption for every language and model, unlike in the frequency branch below.
                    Select Case InitValue(1)
                        Case 0 '中文
                            .CheckBox3.Text = "过压警告"
                            .CheckBox4.Text = "欠压警告"
                            .CheckBox8.Text = "欠压停机"
                            .CheckBox7.Text = "过压停机"
                            .CheckBox6.Text = "过压跳闸"
                            .CheckBox9.Text = "欠压跳闸"
                        Case 2 '繁体
                            .CheckBox3.Text = "過壓警告"
                            .CheckBox4.Text = "欠壓警告"
                            .CheckBox8.Text = "欠壓停機"
                            .CheckBox7.Text = "過壓停機"
                            .CheckBox6.Text = "過壓跳閘"
                            .CheckBox9.Text = "欠壓跳閘"
                        Case Else '英文
                            .CheckBox3.Text = "Over Voltage Warn"
                            .CheckBox4.Text = "Under Voltage Warn"
                            .CheckBox8.Text = "Under Voltage Shutdown"
                            .CheckBox7.Text = "Over Voltage Shutdown"
                            .CheckBox6.Text = "Over Voltage Trip"
                            .CheckBox9.Text = "Under Voltage Trip"
                    End Select
                    ' Panel2 is moved to Panel1's position before the swap, so the voltage panel
                    ' appears exactly where the options panel was rather than at its own stored
                    ' location.
                    .Panel2.Location = .Panel1.Location
                    .Panel2.Anchor = AnchorStyles.Top
                    .Panel2.Visible = True
                    .Panel1.Visible = False
                End With
                fr = Frm_Gens
                '发电机频率
            Case "发电机频率", "發電機頻率", "Gen Frequency", "母排频率", "母排頻率", "Bus Frequency", "交流发电机频率", "交流發電機頻率", "AC Gen Frequency"
                With Frm_Gens
                    Select Case InitValue(1)
                        Case 0 '中文
                            .CheckBox3.Text = "过频警告"
                            .CheckBox4.Text = "欠频警告"
                            .CheckBox8.Text = "欠频停机"
                            .CheckBox7.Text = "过频停机"
                            ' Only HGM8110V/L/CAN, HGM8120V/L/CAN, HGM8151 and HGM8152 set the
                            ' trip captions, and both conditions give the same text. For any other
                            ' model, CheckBox6 and CheckBox9 keep whatever caption they last had.
                            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                                .CheckBox6.Text = "过频跳闸"
                                .CheckBox9.Text = "欠频跳闸"
                            ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                                .CheckBox6.Text = "过频跳闸"
                                .CheckBox9.Text = "欠频跳闸"
                            End If
                        Case 2 '繁体
                            .CheckBox3.Text = "過頻警告"
                            .CheckBox4.Text = "欠頻警告"
                            .CheckBox8.Text = "欠頻停機"
                            .CheckBox7.Text = "過頻停機"
                            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                                .CheckBox6.Text = "過頻跳閘"
                                .CheckBox9.Text = "欠頻跳閘"
                            ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                                .CheckBox6.Text = "過頻跳閘"
                                .CheckBox9.Text = "欠頻跳閘"
                            End If
                        Case Else '英文
                            .CheckBox3.Text = "Over Frequency Warn"
                            .CheckBox4.Text = "Under Frequency Warn"
                            .CheckBox8.Text = "Under Frequency Shutdown"
                            .CheckBox7.Text = "Over Frequency Shutdown"
                            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                                .CheckBox6.Text = "Over Frequency Trip"
                                .CheckBox9.Text = "Under Frequency Trip"
                            ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                                .CheckBox6.Text = "Over Frequency Trip"
                                .CheckBox9.Text = "Under Frequency Trip"
                            End If
                    End Select
                    ' Same panel swap as the voltage branch, so voltage and frequency share one
                    ' Panel2 and differ only in captions.
                    .Panel2.Location = .Panel1.Location
                    .Panel2.Anchor = AnchorStyles.Top
                    .Panel2.Visible = True
                    .Panel1.Visible = False
                End With
                fr = Frm_Gens
            Case "负载设置", "負載設置", "Load", "交流负载设置", "交流負載設置", "AC Load"
                ' Load and AC load open Frm_Loads_HGM9300MPU for every model; no model test is
                ' made here.
                fr = Frm_Loads_HGM9300MPU
                '开关设置
            Case "开关设置", "開關設置", "Switch", "Breaker"
                fr = Frm_ATS1
                '模块设置
            Case "模块设置", "模塊設置", "Module Settings"
                fr = Frm_Module
                'GSM设置
            Case "GSM设置", "GSM設置", "GSM"
                fr = Frm_GSM
                '定时开机设置
            Case "定时开机设置", "定時開機設置", "Scheduled Run"
                fr = Frm_Start
                '定时不开机设置
            Case "定时不开机设置", "维护设置", "定時不開機設置", "維護設置", "Scheduled Not Run", "Maintenance"
                fr = Frm_Stop
                '"输入口设置"
            Case "输入口设置", "开关量输入口设置", "輸入口設置", "開關量輸入口設置", "Digital Inputs"
                ' The parent node's Name picks the MIO19 unit: MIO19_1 starts positionNum at 0 and
                ' MIO19_2 starts it at 3. Any other parent opens the plain Frm_Input and leaves
                ' positionNum untouched. Parent is read without a check, so the node is expected
                ' to sit under a parent.
                If e.Node.Parent.Name = "MIO19_1" Then
                    fr = Frm_Input_MIO19
                    positionNum = 0
                ElseIf e.Node.Parent.Name = "MIO19_2" Then
                    fr = Frm_Input_MIO19
                    positionNum = 3
                Else
                    fr = Frm_Input
                End If
                '开关量输出口设置
            Case "开关量输出口设置", "開關量輸出口設置", "Digital Outputs"
                ' Only an MIO19_1 or MIO19_2 parent assigns fr in this branch, using the same 0
                ' and 3 offsets as the input branch.
                If e.Node.Parent.Name = "MIO19_1" Then
                    fr = Frm_Out_Relay_MIO19
                    positionNum = 0
                ElseIf e.Node.Parent.Name = "MIO19_2" Then
                    fr = Frm_Out_Relay_MIO19
                    positionNum = 3
                End If
            Case "模拟传感器设置", "温度传感器", "模擬傳感器設置", "溫度傳感器", "Sensor", "Temperature Sensor"
                fr = Frm_Sensor_Temp '温度传感器
            Case "油压传感器", "油壓傳感器", "Pressure Sensor", "Oil Pressure Sensor"
                fr = Frm_Sensor_Oil '油压传感器
            Case "液位传感器", "液位傳感器", "Fuel Level Sensor", "Level Sensor"
                fr = Frm_Sensor_Level
            Case "可编程传感器1", "可編程傳感器1", "Flexible Sensor 1"
                ' pName chooses between three uses of the same caption. "Sensor" gives Frm_Sensor1
                ' with the caption as its group title. "AIN8" selects AIN8 sensor 1. Anything else
                ' falls through to the MIO19 test on the parent's Name.
                If pName = "Sensor" Then
                    With Frm_Sensor1
                        .GroupBox1.Text = frmText
                    End With
                    fr = Frm_Sensor1
                ElseIf pName = "AIN8" Then
                    ' FlexSensor8 and positionNum together identify AIN8 sensor 1, at zero-based
                    ' position 0.
                    FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器1
                    positionNum = 0

                    ' The title is prefixed with the parent's caption and a space. For example, a
                    ' parent captioned "Expansion AIN8" and this node give the title "Expansion
                    ' AIN8 Flexible Sensor 1".
                    frmText = e.Node.Parent.Text & " " & frmText
                    ' HGM8110Z and HGM8120Z get their own AIN8 form, and every other model gets
                    ' Frm_EXPSensorAIN8. The same test is repeated in each AIN8 branch below.
                    If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                        fr = Frm_EXPSensorAIN8_8100Z
                    Else
                        fr = Frm_EXPSensorAIN8
                    End If
                Else
                    If e.Node.Parent.Name = "MIO19_1" Then
                        fr = Frm_EXPSensor_MIO19
                        positionNum = 0
                    ElseIf e.Node.Parent.Name = "MIO19_2" Then
                        fr = Frm_EXPSensor_MIO19
                        positionNum = 3
                    End If
                End If
            Case "可编程传感器2", "可編程傳感器2", "Flexible Sensor 2"
                If pName = "Sensor" Then
                    With Frm_Sensor1
                        .GroupBox1.Text = frmText
                    End With
                    fr = Frm_Sensor1
                ElseIf pName = "AIN8" Then
                    FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器2
                    ' positionNum is the zero-based sensor index, so sensor 2 gives 1 for AIN8.
                    ' Under MIO19 the second unit adds 3, so sensor 2 under MIO19_2 gives 1 + 3 =
                    ' 4.
                    positionNum = 1

                    frmText = e.Node.Parent.Text & " " & frmText
                    If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                        fr = Frm_EXPSensorAIN8_8100Z
                    Else
                        fr = Frm_EXPSensorAIN8
                    End If
                Else
                    If e.Node.Parent.Name = "MIO19_1" Then
                        fr = Frm_EXPSensor_MIO19
                        positionNum = 1
                    ElseIf e.Node.Parent.Name = "MIO19_2" Then
                        fr = Frm_EXPSensor_MIO19
                        positionNum = 4
                    End If
                End If
            Case "扩展AIN8模块", "Expansion AIN8", "擴展AIN8模塊"
                ' The node's own Name separates two uses of this caption. "AIN8" opens the page at
                ' sensor 1 with a prefixed title. An empty Name clears ComCmd.RModeConfig and sets
                ' WorkNum to 1 before opening the same form. Any other Name assigns nothing in
                ' this branch.
                If node.Name = "AIN8" Then
                    frmText = e.Node.Parent.Text & " " & frmText

                    FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器1
                    positionNum = 0

                    If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                        fr = Frm_EXPSensorAIN8_8100Z
                    Else
                        fr = Frm_EXPSensorAIN8
                    End If
                ElseIf node.Name = "" Then
                    ComCmd.RModeConfig = False
                    WorkNum = 1
                    If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                        fr = Frm_EXPSensorAIN8_8100Z
                    Else
                        fr = Frm_EXPSensorAIN8
                    End If
                End If
                '继电器输出口设置
            Case "继电器输出口设置", "繼電器輸出口設置", "Relay Outputs"
                fr = Frm_Out_Relay '继电器输出口
            Case "自定义时间段输出1", "自定義時間段輸出1", "User Defined Period 1"
                ' One Frm_Out_Delay_User instance serves all six periods, and Label16 carries the
                ' period number. Each branch must write it, or the label keeps the number from the
                ' previous selection.
                Frm_Out_Delay_User.Label16.Text = "1"
                fr = Frm_Out_Delay_User
            Case "自定义时间段输出2", "自定義時間段輸出2", "User Defined Period 2"
                Frm_Out_Delay_User.Label16.Text = "2"
                fr = Frm_Out_Delay_User
            Case "自定义时间段输出3", "自定義時間段輸出3", "User Defined Period 3"
                Frm_Out_Delay_User.Label16.Text = "3"
                fr = Frm_Out_Delay_User
            Case "自定义时间段输出4", "自定義時間段輸出4", "User Defined Period 4"
                Frm_Out_Delay_User.Label16.Text = "4"
                fr = Frm_Out_Delay_User
            Case "自定义时间段输出5", "自定義時間段輸出5", "User Defined Period 5"
                Frm_Out_Delay_User.Label16.Text = "5"
                fr = Frm_Out_Delay_User
            Case "自定义时间段输出6", "自定義時間段輸出6", "User Defined Period 6"
                Frm_Out_Delay_User.Label16.Text = "6"
                fr = Frm_Out_Delay_User
            Case "自定义组合输出1-2", "自定義組合輸出1-2", "User Defined Combined 1-2"
                ' Frm_Out_Relay_Com is likewise shared by the three combined pairs. Label70 takes
                ' the first number of the pair and Label69 the second, so the 3-4 node writes 3
                ' and 4.
                Frm_Out_Relay_Com.Label70.Text = "1"
                Frm_Out_Relay_Com.Label69.Text = "2"
                fr = Frm_Out_Relay_Com
            Case "自定义组合输出3-4", "自定義組合輸出3-4", "User Defined Combined 3-4"
                Frm_Out_Relay_Com.Label70.Text = "3"
                Frm_Out_Relay_Com.Label69.Text = "4"
                fr = Frm_Out_Relay_Com
            Case "自定义组合输出5-6", "自定義組合輸出5-6", "User Defined Combined 5-6"
                Frm_Out_Relay_Com.Label70.Text = "5"
                Frm_Out_Relay_Com.Label69.Text = "6"
                fr = Frm_Out_Relay_Com
                '模块监控
            Case "模块监控", "远程控制", "模塊監控", "遠程控制", "Module Monitoring", "Remote Control"
                ' RealTimeData(170) is compared with 8156, 8656 and 9580 to pick the monitor page.
                ' When it is 0, the choice falls back to the model string in InitValue(0). Any
                ' other code, or a 0 with an unlisted model, opens Frm_面板.
                If RealTimeData(170) = 8156 Or RealTimeData(170) = 8656 Then
                    fr = HGM9560_Monitor
                ElseIf RealTimeData(170) = 9580 Then
                    fr = Frm_面板9580
                ElseIf RealTimeData(170) = 0 And InitValue(0) = "HGM8156" Then
                    fr = HGM9560_Monitor
                ElseIf RealTimeData(170) = 0 And InitValue(0) = "HGM8156Z" Then
                    fr = HGM9560_Monitor
                ElseIf RealTimeData(170) = 0 And InitValue(0) = "HGM9580" Then
                    fr = Frm_面板9580
                Else
                    fr = Frm_面板
                End If
                '发电机组状态
            Case "发电机组状态", "發電機組狀態", "Generator Status"
                If InitValue(0) = "HGM8110ZDC" Then
                    fr = Frm_实时_8110ZDC '实时运行显示界面
                Else
                    fr = Frm_实时1 '实时运行显示界面
                End If
            Case "数据显示", "数据显示1", "數據顯示", "數據顯示1", "Data Display", "Data Display 1"
                fr = Frm_实时 '实时运行显示界面
            Case "电量显示", "電量顯示", "Electricity Display"
                ' Same code-then-model fallback as the monitoring branch: 9580, or 0 with model
                ' HGM9580, opens the 9580 page, and everything else opens the 9560 page.
                If RealTimeData(170) = 9580 Then
                    fr = Frm_电量显示9580 '电量显示
                ElseIf RealTimeData(170) = 0 And InitValue(0) = "HGM9580" Then
                    fr = Frm_电量显示9580 '电量显示
                Else
                    fr = Frm_电量显示9560 '电量显示
                End If
            Case "数据显示2", "數據顯示2", "Data Display 2"
                ' The four HGM8151/HGM8152 models, with or without the Z suffix, use Frm_监控2, and
                ' all other models use Frm_监控8100N.
                If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                    fr = Frm_监控2 '实时运行显示界面
                Else
                    fr = Frm_监控8100N
                End If
            Case "扩展模块监控", "擴展模塊監控", "Expansion Monitor"
                fr = Frm_EXPMonitor
                '历史记录及模块信息
            Case "历史记录及模块信息", "模块信息", "歷史記錄及模塊信息", "模塊信息", "Event Log and Module Info", "Module Info"
                If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                    fr = Frm_Event_More9560
                Else
                    fr = Frm_Event_More
                End If
                '模块校准
            Case "模块校准", "日期/时间及累计数据", "模塊校準", "日期/時間及累計數據", "Module Calibrate", "Date/Time and Accumulation", "日期/时间", "日期/時間", "Date/Time"
                fr = Frm_Calibrate_DateTime
                '数据校准
            Case "数据校准", "數據校準", "Data Calibrate"
                ' The model is compared as a whole string against the three DC names, so any other
                ' model string, including a variant spelling, gets the AC calibration page.
                If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then '直流
                    fr = Frm_Calibrate_VoltCurrent_DC
                Else
                    fr = Frm_Calibrate_VoltCurrent
                End If

            Case "AIN24校准", "AIN24校準", "AIN24 Calibrate"
                fr = Frm_Calibrate_AIN24
                '选择性配置
            Case "选择性配置", "選擇性配置", "Alternative Config"
                ' The parent node resets ConfigIndex to 0, while the numbered configuration nodes
                ' set it from the selected node's position.
                ConfigIndex = 0
                fr = Frm_Config
            Case "配置1", "配置2", "配置3", "配置1", "配置2", "配置3", "Configuration 1", "Configuration 2", "Configuration 3"
                ' Index is the node's position among its siblings, not the digit in its caption.
                ' It is read from TreeView1.SelectedNode rather than from the node passed in, so
                ' reordering the tree changes the value, and so does calling this for a node that
                ' is not the current selection.
                ConfigIndex = TreeView1.SelectedNode.Index
                fr = Frm_Config
            Case "市电解列", "市電解列", "Mains Decoupling"
                fr = FrmMainSync
                '负载同步
            Case "负载同步", "負載同步", "Load Sync"
                ' Load Sync opens the same Frm_GensCurrent instance as the Gen Current and Bus
                ' Current nodes.
                fr = Frm_GensCurrent
            Case "网络设置", "網絡設置", "Network"
                fr = Frm_Network
            Case "自动同步", "同步设置", "自動同步", "同步設置", "Auto Sync", "Sync"
                ' HGM8156, HGM8156Z and HGM9580 open the sync-check page for Auto Sync as well,
                ' and every other model gets Frm_AutoSync.
                If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Or InitValue(0) = "HGM9580" Then
                    fr = Frm_SyncCheck
                Else
                    fr = Frm_AutoSync
                End If
            Case "同步检测", "同步檢測", "Check Sync"
                fr = Frm_SyncCheck
            Case "负载分配", "負載分配", "Load-sharing"
                fr = Frm_GensPower
                '多机连机
            Case "多机同步", "多機同步", "Multi Sync"
                fr = Frm_MultiSet
            Case "多机通讯", "同步校准", "多機通訊", "同步校準", "MSC", "Sync Calibration"
                fr = Frm_MSC
                '同步控制
            Case "同步控制", "同步控制", "Sync Control"
                fr = Frm_SyncControl
                '负载控制
            Case "负载控制", "負載控制", "Load Control"
                fr = Frm_LoadControl
                '负载大小
            Case "负载大小", "負載大小", "Load Levels"
                fr = Frm_LoadLevels
            Case "GOV/AVR"
                fr = Frm_GOVAVR
            Case "电流/功率", "電流/功率", "Current/Power"
                fr = Frm_MainsCurrent
            Case "发电机电流", "發電機電流", "Gen Current", "母排电流", "母排電流", "Bus Current"
                fr = Frm_GensCurrent
            Case "发电机功率", "發電機功率", "Gen Power", "母排功率", "母排功率", "Bus Power"
                ' Only HGM8156 and HGM8156Z get the 8156 power page. Frm_GensPower is also the
                ' page opened by Load-sharing above.
                If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                    fr = Frm_GensPower8156
                Else
                    fr = Frm_GensPower
                End If
            Case "模块状态", "模塊狀態", "Module Status"
                ' Module Status opens HGM9560_Monitor for every model, without the code or model
                ' test used by the monitoring branch.
                fr = HGM9560_Monitor

            Case "非重要负载设置", "非重要負載設置", "Load Shedding Control"
                fr = 非重要负载设置

             '"PLC设置"
            Case "PLC"
                fr = Frm_PLC
            Case "油温传感器", "油溫傳感器", "Oil Temperature Sensor"
                fr = Frm_Sensor_OilTemp '油温传感器
            Case "箱温传感器", "箱溫傳感器", "Canopy Temperature Sensor"
                fr = Frm_Sensor_CanopyTemp '箱温传感器
            Case "扩展模块", "擴展模塊", "Expansion", "扩展输入口1-8", "擴展輸入口1-8", "Expansion Input 1-8"
                fr = Frm_EXPInput1_8
            Case "扩展输入口9-16", "擴展輸入口9-16", "Expansion Input 9-16"
                fr = Frm_EXPInput9_16
            Case "扩展输出口1-16", "擴展輸出口1-16", "Expansion Output 1-16"
                fr = Frm_EXPOutput
            Case "扩展AIN24模块1", "擴展AIN24模塊1", "Expansion AIN24 1"
                fr = Frm_AIN24_1_Basic
            Case "扩展AIN24模块2", "擴展AIN24模塊2", "Expansion AIN24 2"
                fr = Frm_AIN24_2_Basic
            Case "扩展MIO19Z模块1", "擴展MIO19Z模塊1", "Expansion MIO19Z 1"
                fr = Frm_MIO19Enable_1
            Case "扩展MIO19Z模块2", "擴展MIO19Z模塊2", "Expansion MIO19Z 2"
                fr = Frm_MIO19Enable_2
            Case "扩展MIO19Z模块", "擴展MIO19Z模塊", "Expansion MIO19Z"
                ' This MIO19Z monitor, the AIN24 monitor and the empty-Name AIN8 branch all clear
                ' ComCmd.RModeConfig and set WorkNum to 1 before their page opens.
                ComCmd.RModeConfig = False
                WorkNum = 1
                fr = Frm_EXPMonitorMIO19
            Case "基本设置", "基本設置", "Basic Settings"
                ' Basic Settings is shared by the MIO19 and AIN24 units. Any parent other than
                ' MIO19_1, MIO19_2 or AIN24_1 is treated as AIN24 unit 2.
                If e.Node.Parent.Name = "MIO19_1" Then
                    fr = Frm_MIO19Enable_1
                ElseIf e.Node.Parent.Name = "MIO19_2" Then
                    fr = Frm_MIO19Enable_2
                ElseIf e.Node.Parent.Name = "AIN24_1" Then
                    fr = Frm_AIN24_1_Basic
                Else
                    fr = Frm_AIN24_2_Basic
                End If
            Case "可编程传感器15", "可編程傳感器15", "Flexible Sensor 15"
                ' For AIN24 sensors 15 to 24, only an AIN24_1 parent selects module 1, and every
                ' other parent selects module 2. The chosen sensor goes through FlexSensor, all
                ' ten branches open the one Frm_EXPSensor, and the title becomes the parent
                ' caption, a space and this caption.
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器15
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器15
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器16", "可編程傳感器16", "Flexible Sensor 16"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器16
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器16
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器17", "可編程傳感器17", "Flexible Sensor 17"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器17
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器17
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器18", "可編程傳感器18", "Flexible Sensor 18"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器18
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器18
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器19", "可編程傳感器19", "Flexible Sensor 19"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器19
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器19
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器20", "可編程傳感器20", "Flexible Sensor 20"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器20
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器20
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器21", "可編程傳感器21", "Flexible Sensor 21"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器21
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器21
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器22", "可編程傳感器22", "Flexible Sensor 22"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器22
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器22
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器23", "可編程傳感器23", "Flexible Sensor 23"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器23
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器23
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "可编程传感器24", "可編程傳感器24", "Flexible Sensor 24"
                If e.Node.Parent.Name = "AIN24_1" Then
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块1可编程传感器24
                Else
                    FlexSensor = FlexibleSensor_Num.扩展AIN24模块2可编程传感器24
                End If
                frmText = e.Node.Parent.Text & " " & frmText
                fr = Frm_EXPSensor
            Case "扩展AIN24模块", "擴展AIN24模塊", "Expansion AIN24"
                ComCmd.RModeConfig = False
                WorkNum = 1
                fr = Frm_AIN24_Monitor
            Case "扩展I/O", "擴展I/O", "Expansion I/O"
                fr = Frm_DIN16
                '直流发电机配置
            Case "直流发电机设置", "直流發電機設置", "DC Generator", "直流发电机选项", "直流發電機選項", "DC Gen Options"
                fr = Frm_DCGensOptions
                '直流发电机电压
            Case "直流发电机电压", "直流發電機電壓", "DC Gen Voltage"
                fr = Frm_DCGensVolt '直流发电机
                '扩展模拟量采集
            Case "可编程传感器1", "可編程傳感器1", "AIN8 Sensor 1"
                ' This branch follows the same pattern as the pName "AIN8" branches: sensor n sets
                ' FlexSensor8 to sensor n and positionNum to n - 1, which is 0 here, then picks
                ' the AIN8 form by model.
                FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器1
                positionNum = 0

                frmText = e.Node.Parent.Text & " " & frmText
                If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                    fr = Frm_EXPSensorAIN8_8100Z
                Else
                    fr = Frm_EXPSensorAIN8
                End If
            Case "可编程传感器2", "可編程傳感器2", "AIN8 Sensor 2"
                FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器2
                positionNum = 1

                frmText = e.Node.Parent.Text & " " & frmText
                If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                    fr = Frm_EXPSensorAIN8_8100Z
                Else
                    fr = Frm_EXPSensorAIN8
                End If
            Case "Flexible Sensor 3"
                ' This caption is handled only under an MIO19 unit. MIO19_1 gives positionNum 2
                ' and MIO19_2 gives 5, the third sensor of each unit; any other parent assigns
                ' nothing.
                If e.Node.Parent.Name = "MIO19_1" Then
                    fr = Frm_EXPSensor_MIO19
                    positionNum = 2
                ElseIf e.Node.Parent.Name = "MIO19_2" Then
                    fr = Frm_EXPSensor_MIO19
                    positionNum = 5
                End If
            Case "可编程传感器3", "可編程傳感器3", "AIN8 Sensor 3"
                FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器3
                positionNum = 2

                frmText = e.Node.Parent.Text & " " & frmText
                If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                    fr = Frm_EXPSensorAIN8_8100Z
                Else
                    fr = Frm_EXPSensorAIN8
                End If
                ' After the AIN8 choice, an MIO19 parent replaces fr and positionNum. FlexSensor8
                ' and the prefixed title stay as set above.
                If e.Node.Parent.Name = "MIO19_1" Then
                    fr = Frm_EXPSensor_MIO19
                    positionNum = 2
                ElseIf e.Node.Parent.Name = "MIO19_2" Then
                    fr = Frm_EXPSensor_MIO19
                    positionNum = 5
                End If
            Case "可编程传感器4", "可編程傳感器4", "AIN8 Sensor 4"
                FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器4
                positionNum = 3

                frmText = e.Node.Parent.Text & " " & frmText
                If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                    fr = Frm_EXPSensorAIN8_8100Z
                Else
                    fr = Frm_EXPSensorAIN8
                End If
            Case "可编程传感器5", "可編程傳感器5", "AIN8 Sensor 5"
                FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器5
                positionNum = 4

                frmText = e.Node.Parent.Text & " " & frmText
                If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                    fr = Frm_EXPSensorAIN8_8100Z
                Else
                    fr = Frm_EXPSensorAIN8
                End If
            Case "可编程传感器6", "可編程傳感器6", "AIN8 Sensor 6"
                FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器6
                positionNum = 5

                frmText = e.Node.Parent.Text & " " & frmText
                If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                    fr = Frm_EXPSensorAIN8_8100Z
                Else
                    fr = Frm_EXPSensorAIN8
                End If
            Case "可编程传感器7", "可編程傳感器7", "AIN8 Sensor 7"
                FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器7
                positionNum = 6

                frmText = e.Node.Parent.Text & " " & frmText
                If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                    fr = Frm_EXPSensorAIN8_8100Z
                Else
                    fr = Frm_EXPSensorAIN8
                End If
            Case "可编程传感器8", "可編程傳感器8", "AIN8 Sensor 8"
                FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器8
                positionNum = 7

                frmText = e.Node.Parent.Text & " " & frmText
                If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                    fr = Frm_EXPSensorAIN8_8100Z
                Else
                    fr = Frm_EXPSensorAIN8
                End If
            ' A caption that matches no branch returns at once, leaving fr, Label1 and the page on
            ' screen unchanged.
            Case Else
                Exit Sub
        End Select

        ' The title uses frmText after any parent prefix, and Label1 in this window shows the same
        ' text.
        fr.Text = frmText '当前选中的子窗体的标题栏文本
        Label1.Text = frmText '显示标题栏文本

        ' AutoScroll lets a page larger than the client area be scrolled, since the page is
        ' maximized rather than sized to its content.
        fr.AutoScroll = True '自动滚动
        ' A maximized page fills the client area; under Mono an auto-sized maximized MDI child is laid
        ' out without end, so the page is not auto-sized.
        fr.AutoSize = False '自动适应大小
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink '大小调节模式
        ' MdiParent is set before Show so the page opens inside this window. Windows Forms throws
        ' if this form is not an MDI container.
        fr.MdiParent = Me '窗体显示的父容器
        ' With ControlBox off, the page has no close, minimize or maximize buttons in its own
        ' title bar.
        fr.ControlBox = False '关闭窗体的控制按钮

        ' WindowState is set before Show, so the page opens already filling the MDI client area.
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub
End Class
