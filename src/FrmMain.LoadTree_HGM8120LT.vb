' Builds the three-level navigation tree in TreeView1: a configuration root with 21 keyed pages
' and their sub-pages, a monitoring root and a calibration root. InitValue(1) picks the label
' language: 0 gives simplified Chinese, 2 traditional Chinese and 1 English, and each branch
' builds the same shape in the same order. Configuration pages get string keys so that later With
' blocks can fetch them with Nodes.Item(key) and attach sub-pages. Root nodes are reached by
' position instead, which depends on the tree being cleared first. After any branch,
' Mains_display_on1 runs and then EndUpdate is called.
Imports System.Threading
Imports System.Drawing.Color
Imports System.IO.Ports.SerialPort

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole tree on each call. It reads PNodeIndex and ChildIndex but does not change
    ''' them.
    ''' </summary>
    Public Sub LoadTree_HGM8120LT()
        ''改变language=0 1
        If InitValue(1) = 0 Then
            ' Clearing first is what makes the positional lookups Nodes(0), Nodes(1) and Nodes(2)
            ' below hit the roots added here, in the order configuration, monitoring, calibration.
            Me.TreeView1.Nodes.Clear()
            ' Painting stays suspended while the many nodes below are added; the matching
            ' EndUpdate sits at the end of the method, outside the language branches.
            Me.TreeView1.BeginUpdate()
            ' This root is added without a key, so it is reached afterwards only as Nodes(0) or
            ' Nodes.Item(0).
            Me.TreeView1.Nodes.Add("模块配置")


            ' Each page gets a key and a label, and the later With blocks pass the key, not the
            ' label, to Nodes.Item. The label can be translated freely, but the key must stay the
            ' same. With this order, "Mains" sits at child index 1 and "PLC" at index 20.
            With Me.TreeView1.Nodes.Item(0).Nodes

                .Add("Module", "模块设置")
                .Add("Mains", "市电设置")
                .Add("Timer", "定时器设置")
                .Add("Engine", "发动机设置")
                .Add("Gen", "发电机设置")
                .Add("Load", "负载设置")
                .Add("Switch", "开关设置")
                .Add("Sensor", "模拟传感器设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Network", "网络设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("GSM", "GSM")
                .Add("Alternative", "选择性配置")
                .Add("Expansion", "扩展模块")
                .Add("AIN24_1", "扩展AIN24模块1")
                .Add("AIN24_2", "扩展AIN24模块2")
                .Add("AIN8", "扩展AIN8模块")
                .Add("PLC", "PLC")

            End With

            ' Nodes.Item(key) returns Nothing for a key that was not added above, so a mistyped
            ' key here throws a NullReferenceException on .Nodes rather than skipping the block.
            With Me.TreeView1.Nodes(0).Nodes.Item("Mains").Nodes

                .Add("市电选项")
                .Add("市电电压")
                .Add("市电频率")
            End With

            ' The engine sub-pages get fixed child indexes: options 0, ECU display 1, battery
            ' voltage 2, speed 3.
            With Me.TreeView1.Nodes(0).Nodes.Item("Engine").Nodes
                .Add("发动机选项")
                .Add("ECU参数显示设置")
                .Add("发动机电池电压")
                .Add("转速设置")

            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Sensor").Nodes
                .Add("温度传感器")
                .Add("油压传感器")
                .Add("液位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With

            ' The first child repeats the parent's label but is a separate node from the parent
            ' itself.
            With Me.TreeView1.Nodes(0).Nodes.Item("Output").Nodes
                .Add("继电器输出口设置")
                .Add("自定义时间段输出1")
                .Add("自定义时间段输出2")
                .Add("自定义时间段输出3")
                .Add("自定义时间段输出4")
                .Add("自定义时间段输出5")
                .Add("自定义时间段输出6")
                .Add("自定义组合输出1-2")
                .Add("自定义组合输出3-4")
                .Add("自定义组合输出5-6")
            End With

            ' These three numbered configuration nodes hang under the key "Alternative", which
            ' only the two Chinese branches use.
            With Me.TreeView1.Nodes(0).Nodes.Item("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            ' Inputs are split into two groups of eight, 1-8 and 9-16, while all sixteen outputs
            ' share one node.
            With Me.TreeView1.Nodes(0).Nodes.Item("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With
            ' AIN24_1 and AIN24_2 receive identical child labels, a basic-settings node followed
            ' by sensors 15 to 24. The two sets can only be told apart by their parent.
            With Me.TreeView1.Nodes(0).Nodes.Item("AIN24_1").Nodes
                .Add("基本设置")
                .Add("可编程传感器15")
                .Add("可编程传感器16")
                .Add("可编程传感器17")
                .Add("可编程传感器18")
                .Add("可编程传感器19")
                .Add("可编程传感器20")
                .Add("可编程传感器21")
                .Add("可编程传感器22")
                .Add("可编程传感器23")
                .Add("可编程传感器24")

            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("AIN24_2").Nodes
                .Add("基本设置")
                .Add("可编程传感器15")
                .Add("可编程传感器16")
                .Add("可编程传感器17")
                .Add("可编程传感器18")
                .Add("可编程传感器19")
                .Add("可编程传感器20")
                .Add("可编程传感器21")
                .Add("可编程传感器22")
                .Add("可编程传感器23")
                .Add("可编程传感器24")

            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("AIN8").Nodes
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("可编程传感器4")
                .Add("可编程传感器5")
                .Add("可编程传感器6")
                .Add("可编程传感器7")
                .Add("可编程传感器8")
            End With

            ' This root is added after all configuration nodes, so it lands at index 1, which the
            ' next With block relies on.
            Me.TreeView1.Nodes.Add("模块监控")

            ' There are seven monitoring pages, and their order fixes their child indexes 0 to 6;
            ' for example, the history and module-information node sits at 6.
            With Me.TreeView1.Nodes(1).Nodes

                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示1")
                .Add("数据显示2")
                .Add("扩展AIN24模块")
                .Add("扩展AIN8模块")
                .Add("历史记录及模块信息")

            End With

            ' The calibration root is always third, at index 2, and always gets the date/time node
            ' as child 0.
            Me.TreeView1.Nodes.Add("模块校准")
            Me.TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' The data calibration node is added only when PNodeIndex is 2 and ChildIndex is 1 at
            ' call time. With PNodeIndex 2 and ChildIndex 0, for example, the calibration root
            ' keeps a single child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If
        ElseIf InitValue(1) = 2 Then ''tw
            Me.TreeView1.Nodes.Clear()
            Me.TreeView1.BeginUpdate()
            Me.TreeView1.Nodes.Add("模塊配置")


            ' The same 21 keys appear in the same order as in the simplified Chinese branch, so
            ' child indexes match between the two.
            With Me.TreeView1.Nodes.Item(0).Nodes

                .Add("Module", "模塊設置")
                .Add("Mains", "市電設置")
                .Add("Timer", "定時器設置")
                .Add("Engine", "發動機設置")
                .Add("Gen", "發電機設置")
                .Add("Load", "負載設置")
                .Add("Switch", "開關設置")
                .Add("Sensor", "模擬傳感器設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Network", "網絡設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("GSM", "GSM")
                .Add("Alternative", "選擇性配置")
                .Add("Expansion", "擴展模塊")
                .Add("AIN24_1", "擴展AIN24模塊1")
                .Add("AIN24_2", "擴展AIN24模塊2")
                .Add("AIN8", "擴展AIN8模塊")
                .Add("PLC", "PLC")

            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Mains").Nodes

                .Add("市電選項")
                .Add("市電電壓")
                .Add("市電頻率")
            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Engine").Nodes
                .Add("發動機選項")
                .Add("ECU參數顯示設置")
                .Add("發動機電池電壓")
                .Add("轉速設置")

            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Gen").Nodes
                .Add("發電機選項")
                .Add("發電機電壓")
                .Add("發電機頻率")
            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Sensor").Nodes
                .Add("溫度傳感器")
                .Add("油壓傳感器")
                .Add("液位傳感器")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Output").Nodes
                .Add("繼電器輸出口設置")
                .Add("自定義時間段輸出1")
                .Add("自定義時間段輸出2")
                .Add("自定義時間段輸出3")
                .Add("自定義時間段輸出4")
                .Add("自定義時間段輸出5")
                .Add("自定義時間段輸出6")
                .Add("自定義組合輸出1-2")
                .Add("自定義組合輸出3-4")
                .Add("自定義組合輸出5-6")
            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Expansion").Nodes
                .Add("擴展輸入口1-8")
                .Add("擴展輸入口9-16")
                .Add("擴展輸出口1-16")
            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("AIN24_1").Nodes
                .Add("基本設置")
                .Add("可編程傳感器15")
                .Add("可編程傳感器16")
                .Add("可編程傳感器17")
                .Add("可編程傳感器18")
                .Add("可編程傳感器19")
                .Add("可編程傳感器20")
                .Add("可編程傳感器21")
                .Add("可編程傳感器22")
                .Add("可編程傳感器23")
                .Add("可編程傳感器24")

            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("AIN24_2").Nodes
                .Add("基本設置")
                .Add("可編程傳感器15")
                .Add("可編程傳感器16")
                .Add("可編程傳感器17")
                .Add("可編程傳感器18")
                .Add("可編程傳感器19")
                .Add("可編程傳感器20")
                .Add("可編程傳感器21")
                .Add("可編程傳感器22")
                .Add("可編程傳感器23")
                .Add("可編程傳感器24")

            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("AIN8").Nodes
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
                .Add("可編程傳感器3")
                .Add("可編程傳感器4")
                .Add("可編程傳感器5")
                .Add("可編程傳感器6")
                .Add("可編程傳感器7")
                .Add("可編程傳感器8")
            End With

            ' Index 1 again, because the configuration root is the only root added before it.
            Me.TreeView1.Nodes.Add("模塊監控")

            With Me.TreeView1.Nodes(1).Nodes

                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示1")
                .Add("數據顯示2")
                .Add("擴展AIN24模塊")
                .Add("擴展AIN8模塊")
                .Add("歷史記錄及模塊信息")

            End With

            Me.TreeView1.Nodes.Add("模塊校準")
            Me.TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            ' The same condition as in the simplified Chinese branch decides whether the second
            ' calibration node exists.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If
        ElseIf InitValue(1) = 1 Then  '' en
            Me.TreeView1.Nodes.Clear()
            Me.TreeView1.Nodes.Add("Module")
            ' The page keys and order match the Chinese branches except for the
            ' alternative-configuration page, so positions 0 to 20 line up across all three
            ' languages.
            With Me.TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Mains", "Mains")
                .Add("Timer", "Timers")
                .Add("Engine", "Engine")
                .Add("Gen", "Generator")
                .Add("Load", "Load")
                .Add("Switch", "Switch")
                .Add("Sensor", "Sensor")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Network", "Network")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                .Add("GSM", "GSM")
                ' This page's key is "Alternative Config", not "Alternative", so the lookup below,
                ' and any other lookup of this page by key while InitValue(1) is 1, must use this
                ' exact string.
                .Add("Alternative Config", "Alternative Config")

                .Add("Expansion", "Expansion")
                .Add("AIN24_1", "Expansion AIN24 1")
                .Add("AIN24_2", "Expansion AIN24 2")
                .Add("AIN8", "Expansion AIN8")
                .Add("PLC", "PLC")
            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("Mains").Nodes
                .Add("Mains Options")
                .Add("Mains Voltage")
                .Add("Mains Frequency")
            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("Engine").Nodes
                .Add("Engine Options")
                .Add("ECU Parameter Display")
                .Add("Engine Battery Voltage")
                .Add("Speed Settings")
            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("Gen").Nodes
                .Add("Gen Options")
                .Add("Gen Voltage")
                .Add("Gen Frequency")
            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("Sensor").Nodes
                .Add("Temperature Sensor")
                .Add("Pressure Sensor")
                .Add("Fuel Level Sensor")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
            End With

            ' The relay-output children follow the Chinese order: the general node, then six
            ' user-defined periods, then three paired combinations.
            With Me.TreeView1.Nodes(0).Nodes.Item("Output").Nodes
                .Add("Relay Outputs")
                .Add("User Defined Period 1")
                .Add("User Defined Period 2")
                .Add("User Defined Period 3")
                .Add("User Defined Period 4")
                .Add("User Defined Period 5")
                .Add("User Defined Period 6")
                .Add("User Defined Combined 1-2")
                .Add("User Defined Combined 3-4")
                .Add("User Defined Combined 5-6")

            End With
            With Me.TreeView1.Nodes(0).Nodes.Item("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("Expansion").Nodes
                .Add("Expansion Input 1-8")
                .Add("Expansion Input 9-16")
                .Add("Expansion Output 1-16")
            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("AIN24_1").Nodes
                .Add("Basic Settings")
                .Add("Flexible Sensor 15")
                .Add("Flexible Sensor 16")
                .Add("Flexible Sensor 17")
                .Add("Flexible Sensor 18")
                .Add("Flexible Sensor 19")
                .Add("Flexible Sensor 20")
                .Add("Flexible Sensor 21")
                .Add("Flexible Sensor 22")
                .Add("Flexible Sensor 23")
                .Add("Flexible Sensor 24")

            End With

            With Me.TreeView1.Nodes(0).Nodes.Item("AIN24_2").Nodes
                .Add("Basic Settings")
                .Add("Flexible Sensor 15")
                .Add("Flexible Sensor 16")
                .Add("Flexible Sensor 17")
                .Add("Flexible Sensor 18")
                .Add("Flexible Sensor 19")
                .Add("Flexible Sensor 20")
                .Add("Flexible Sensor 21")
                .Add("Flexible Sensor 22")
                .Add("Flexible Sensor 23")
                .Add("Flexible Sensor 24")

            End With
            ' These labels use AIN8 wording instead of the generic flexible-sensor wording, but
            ' the eight nodes keep the same count and order as in the Chinese branches.
            With Me.TreeView1.Nodes(0).Nodes.Item("AIN8").Nodes
                .Add("AIN8 Sensor 1")
                .Add("AIN8 Sensor 2")
                .Add("AIN8 Sensor 3")
                .Add("AIN8 Sensor 4")
                .Add("AIN8 Sensor 5")
                .Add("AIN8 Sensor 6")
                .Add("AIN8 Sensor 7")
                .Add("AIN8 Sensor 8")

            End With
            ' This root is added second, after the configuration root, so Nodes(1) below refers to
            ' it.
            Me.TreeView1.Nodes.Add("Module Monitoring")

            With Me.TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display 1")
                .Add("Data Display 2")

                .Add("Expansion AIN24")
                .Add("Expansion AIN8")
                .Add("Event Log and Module Info")
            End With

            Me.TreeView1.Nodes.Add("Module Calibrate")
            Me.TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")
            ' In English too, the calibration root has one or two children depending on PNodeIndex
            ' and ChildIndex at the moment of the call.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("Data Calibrate")

            End If
        End If
        ' This call runs on every pass, even when no language branch matched, and it runs before
        ' EndUpdate.
        Mains_display_on1()


        ' Painting resumes here, so the rebuilt tree appears in one step; this line runs whichever
        ' branch was taken.
        Me.TreeView1.EndUpdate()

    End Sub

End Class
