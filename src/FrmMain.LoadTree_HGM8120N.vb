' Rebuilds the form's TreeView navigation tree with one of three label sets, chosen by
' Define.InitValue(1): 0 gives simplified Chinese, 2 traditional Chinese and 1 English. Each
' branch clears the tree and adds three root nodes in a fixed order, so Nodes(0) is configuration,
' Nodes(1) is monitoring and Nodes(2) is calibration, with the same child layout under each.
' Configuration children get string keys so the With blocks that follow can fetch them by key and
' attach grandchildren. After whichever branch runs, Common.Mains_display_on1 is called and the
' tree's update batch is closed with EndUpdate.
Imports System.IO.File
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can be called again to rebuild the tree, because each recognised branch starts with Clear
    ''' and so never duplicates nodes. For any InitValue(1) other than 0, 1 or 2 no branch runs and
    ''' the existing nodes stay as they are, but Mains_display_on1 and EndUpdate at the end still
    ''' execute.
    ''' </summary>
    Public Sub LoadTree_HGM8120N()
        If Define.InitValue(1) = 0 Then
            ' Clear must come before the roots are added, because the code below addresses roots
            ' by position (Nodes(0), Nodes(1), Nodes(2)); any leftover node would shift those
            ' indices and attach children to the wrong root.
            TreeView1.Nodes.Clear()

            ' Suspends repainting while many nodes are added one by one; the matching EndUpdate is
            ' the last call in the method.
            TreeView1.BeginUpdate()

            ' Added with text only and no key; it becomes Nodes(0) because the collection was just
            ' cleared.
            TreeView1.Nodes.Add("模块配置")

            With TreeView1.Nodes(0)

                With .Nodes
                    ' First argument is the node key and second is the displayed text. The With
                    ' blocks below find parents through these keys, so renaming a key here means
                    ' renaming the matching .Nodes("...") lookup too. The 21 children sit at
                    ' indices 0 (Module) through 20 (PLC).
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

                ' The string indexer finds the child by key; if no child had that key it would
                ' return Nothing and the following .Nodes access would throw. Grandchildren are
                ' added by text only, so they have no key and sit by position, e.g. options 0,
                ' voltage 1, frequency 2.
                With .Nodes("Mains").Nodes
                    .Add("市电选项")
                    .Add("市电电压")
                    .Add("市电频率")
                End With

                With .Nodes("Engine").Nodes
                    .Add("发动机选项")
                    .Add("ECU参数显示设置")
                    .Add("发动机电池电压")
                    .Add("转速设置")
                End With

                With .Nodes("Gen").Nodes
                    .Add("发电机选项")
                    .Add("发电机电压")
                    .Add("发电机频率")
                End With

                ' Three fixed sensor pages come first, so the two programmable sensors land at
                ' indices 3 and 4.
                With .Nodes("Sensor").Nodes
                    .Add("温度传感器")
                    .Add("油压传感器")
                    .Add("液位传感器")
                    .Add("可编程传感器1")
                    .Add("可编程传感器2")
                End With

                ' Index 0 is the general relay output page, indices 1 to 6 are the six time-period
                ' outputs and indices 7 to 9 are the combined outputs in pairs (1-2, 3-4, 5-6).
                With .Nodes("Output").Nodes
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

                ' The three selectable configurations take indices 0 to 2 under this node.
                With .Nodes("Alternative").Nodes
                    .Add("配置1")
                    .Add("配置2")
                    .Add("配置3")
                End With

                With .Nodes("Expansion").Nodes
                    .Add("扩展输入口1-8")
                    .Add("扩展输入口9-16")
                    .Add("扩展输出口1-16")
                End With

                ' Index 0 is the basic settings page and the ten sensors labelled 15 to 24 follow
                ' at indices 1 to 10. The AIN24_2 block below gives its node the same labels.
                With .Nodes("AIN24_1").Nodes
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

                With .Nodes("AIN24_2").Nodes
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

                ' Unlike the AIN24 nodes there is no basic settings entry, so sensors 1 to 8 map
                ' straight to indices 0 to 7.
                With .Nodes("AIN8").Nodes
                    .Add("可编程传感器1")
                    .Add("可编程传感器2")
                    .Add("可编程传感器3")
                    .Add("可编程传感器4")
                    .Add("可编程传感器5")
                    .Add("可编程传感器6")
                    .Add("可编程传感器7")
                    .Add("可编程传感器8")
                End With

            End With

            '监视界面
            TreeView1.Nodes.Add("模块监控")

            ' Nodes(1) is the monitoring root added just above; its seven pages are added in a
            ' fixed order, index 0 remote control through index 6 history and module information.
            With TreeView1.Nodes(1)
                With .Nodes
                    .Add("远程控制")
                    .Add("发电机组状态")
                    .Add("数据显示1")
                    .Add("数据显示2")
                    .Add("扩展AIN24模块")
                    .Add("扩展AIN8模块")
                    .Add("历史记录及模块信息")
                End With
            End With

            '校准界面
            TreeView1.Nodes.Add("模块校准")

            ' The first calibration child is added unconditionally and is always index 0 under
            ' Nodes(2).
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")

            ' The second calibration child appears only when the form fields PNodeIndex is 2 and
            ' ChildIndex is 1; with PNodeIndex 2 and ChildIndex 0, for example, the calibration
            ' root ends up with a single child. And evaluates both comparisons, which has no side
            ' effects here.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If


        ElseIf Define.InitValue(1) = 2 Then
            ' This branch mirrors branch 0 node for node, with traditional Chinese text and
            ' identical keys, so keyed lookups and child positions are the same.
            TreeView1.Nodes.Clear()

            TreeView1.BeginUpdate()

            TreeView1.Nodes.Add("模塊配置")

            ' Same configuration root as in branch 0, reached as Nodes(0) because the tree was
            ' just cleared.
            With TreeView1.Nodes(0)

                With .Nodes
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

                With .Nodes("Mains").Nodes
                    .Add("市電選項")
                    .Add("市電電壓")
                    .Add("市電頻率")
                End With

                With .Nodes("Engine").Nodes
                    .Add("發動機選項")
                    .Add("ECU參數顯示設置")
                    .Add("發動機電池電壓")
                    .Add("轉速設置")
                End With

                With .Nodes("Gen").Nodes
                    .Add("發電機選項")
                    .Add("發電機電壓")
                    .Add("發電機頻率")
                End With

                With .Nodes("Sensor").Nodes
                    .Add("溫度傳感器")
                    .Add("油壓傳感器")
                    .Add("液位傳感器")
                    .Add("可編程傳感器1")
                    .Add("可編程傳感器2")
                End With

                With .Nodes("Output").Nodes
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

                With .Nodes("Alternative").Nodes
                    .Add("配置1")
                    .Add("配置2")
                    .Add("配置3")
                End With

                With .Nodes("Expansion").Nodes
                    .Add("擴展輸入口1-8")
                    .Add("擴展輸入口9-16")
                    .Add("擴展輸出口1-16")
                End With

                With .Nodes("AIN24_1").Nodes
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

                With .Nodes("AIN24_2").Nodes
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

                With .Nodes("AIN8").Nodes
                    .Add("可編程傳感器1")
                    .Add("可編程傳感器2")
                    .Add("可編程傳感器3")
                    .Add("可編程傳感器4")
                    .Add("可編程傳感器5")
                    .Add("可編程傳感器6")
                    .Add("可編程傳感器7")
                    .Add("可編程傳感器8")
                End With

            End With

            '监视界面
            TreeView1.Nodes.Add("模塊監控")

            ' Monitoring root at Nodes(1), with the same seven pages in the same order as the
            ' simplified Chinese branch.
            With TreeView1.Nodes(1)
                With .Nodes
                    .Add("遠程控制")
                    .Add("發電機組狀態")
                    .Add("數據顯示1")
                    .Add("數據顯示2")
                    .Add("擴展AIN24模塊")
                    .Add("擴展AIN8模塊")
                    .Add("歷史記錄及模塊信息")
                End With
            End With

            '校准界面
            TreeView1.Nodes.Add("模塊校準")

            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")

            ' Same rule as the other branches: the data calibration entry is added only for
            ' PNodeIndex 2 and ChildIndex 1.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If


        ElseIf Define.InitValue(1) = 1 Then
            ' English branch; it builds the same three roots and the same child counts and
            ' positions as the other two branches.
            TreeView1.Nodes.Clear()

            TreeView1.Nodes.Add("Module")


            With TreeView1.Nodes(0)

                With .Nodes
                    ' The root's text "Module" and this child's key "Module" sit at different
                    ' levels of the tree, so they do not clash.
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
                    ' In this branch the key is "Alternative Config" rather than "Alternative",
                    ' and the lookup below uses the same key; any code finding this node by key
                    ' has to use the key matching the active label set.
                    .Add("Alternative Config", "Alternative Config")
                    .Add("Expansion", "Expansion")
                    .Add("AIN24_1", "Expansion AIN24 1")
                    .Add("AIN24_2", "Expansion AIN24 2")
                    .Add("AIN8", "Expansion AIN8")
                    .Add("PLC", "PLC")

                End With

                With .Nodes("Mains").Nodes
                    .Add("Mains Options")
                    .Add("Mains Voltage")
                    .Add("Mains Frequency")
                End With


                With .Nodes("Engine").Nodes
                    .Add("Engine Options")
                    .Add("ECU Parameter Display")
                    .Add("Engine Battery Voltage")
                    .Add("Speed Settings")
                End With

                With .Nodes("Gen").Nodes
                    .Add("Gen Options")
                    .Add("Gen Voltage")
                    .Add("Gen Frequency")
                End With

                With .Nodes("Sensor").Nodes
                    .Add("Temperature Sensor")
                    .Add("Pressure Sensor")
                    .Add("Fuel Level Sensor")
                    .Add("Flexible Sensor 1")
                    .Add("Flexible Sensor 2")
                End With

                With .Nodes("Output").Nodes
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

                ' Looked up with the English-only key set above; the three configurations again
                ' take indices 0 to 2.
                With .Nodes("Alternative Config").Nodes
                    .Add("Configuration 1")
                    .Add("Configuration 2")
                    .Add("Configuration 3")
                End With

                With .Nodes("Expansion").Nodes
                    .Add("Expansion Input 1-8")
                    .Add("Expansion Input 9-16")
                    .Add("Expansion Output 1-16")
                End With

                With .Nodes("AIN24_1").Nodes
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

                With .Nodes("AIN24_2").Nodes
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

                ' Labels here read "AIN8 Sensor n" instead of a generic programmable sensor label,
                ' but the eight entries still occupy indices 0 to 7.
                With .Nodes("AIN8").Nodes
                    .Add("AIN8 Sensor 1")
                    .Add("AIN8 Sensor 2")
                    .Add("AIN8 Sensor 3")
                    .Add("AIN8 Sensor 4")
                    .Add("AIN8 Sensor 5")
                    .Add("AIN8 Sensor 6")
                    .Add("AIN8 Sensor 7")
                    .Add("AIN8 Sensor 8")
                End With
            End With

            '监视界面
            TreeView1.Nodes.Add("Module Monitoring")

            ' Order matches the Chinese branches, so index 4 is the AIN24 expansion page, 5 the
            ' AIN8 page and 6 the event log and module information.
            With TreeView1.Nodes(1)
                With .Nodes
                    .Add("Remote Control")
                    .Add("Generator Status")
                    .Add("Data Display 1")
                    .Add("Data Display 2")
                    .Add("Expansion AIN24")
                    .Add("Expansion AIN8")
                    .Add("Event Log and Module Info")
                End With
            End With

            '校准界面

            TreeView1.Nodes.Add("Module Calibrate")

            ' Always added, making it index 0 under the calibration root as in the other branches.
            TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")

            ' Adds the data calibration entry only when PNodeIndex is 2 and ChildIndex is 1, the
            ' same condition as in the Chinese branches.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If

        ' Runs after every path through the method, including when InitValue(1) matched none of
        ' the three branches.
        Common.Mains_display_on1()
        ' Ends the update batch opened by BeginUpdate so the tree repaints once with all the new
        ' nodes.
        TreeView1.EndUpdate()
    End Sub

End Class
