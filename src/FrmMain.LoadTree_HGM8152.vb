Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports System.Threading

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form
#Region "变量定义"

#End Region
#Region "2.Treeview set"
    ''' <summary>
    ''' Rebuilds the whole navigation tree in the language held by InitValue(1): 0 is Simplified
    ''' Chinese, 2 is Traditional Chinese and 1 is English. Any other value leaves the existing tree
    ''' as it is. The three branches must build the same shape. Root pages are reached by position
    ''' (0 configuration, 1 monitoring, 2 calibration), and configuration groups are reached by key.
    ''' </summary>
    Public Sub LoadTree_HGM8152()
        ' Builds TreeView1 as a three-root navigation tree whose labels follow the language code
        ' in InitValue(1). The roots are a configuration root with 22 keyed groups (twelve of
        ' which get their own pages), a monitoring root with seven pages, and a calibration root.
        ' The calibration root holds a date/time page, plus a data-calibration page only when
        ' PNodeIndex is 2 and ChildIndex is 1 at call time. Groups are fetched by key, but pages
        ' and roots are fetched only by the order they are added. Each branch adds the same number
        ' of nodes in the same order, so every index stays the same across languages.
        If InitValue(1) = 0 Then '简体中文
            ' Clearing first makes each call a full rebuild, so calling it again after a language
            ' change leaves no nodes from the previous language behind.
            TreeView1.Nodes.Clear()
            ' Suspends redrawing while the many nodes below are added.
            TreeView1.BeginUpdate()
            ' The root is added without a key and its text changes with the language, so index 0
            ' is the only steady way to reach it.
            TreeView1.Nodes.Add("模块配置")
            ' Only one root exists at this point, so index 0 is the configuration root. Its
            ' children get keys so the blocks below can fetch them with Nodes("Mains") and the
            ' like. Key lookup ignores case. A key that was never added gives Nothing, and reading
            ' .Nodes from it throws a NullReferenceException.
            With TreeView1.Nodes(0)
                ' The 22 groups take indices 0 to 21 in add order, for example Module at 0, Engine
                ' at 3, Alternative at 14 and PLC at 21; inserting a group shifts the index of
                ' every group after it.
                .Nodes.Add("Module", "模块设置")
                .Nodes.Add("Mains", "市电设置")
                .Nodes.Add("Timer", "定时器设置")
                .Nodes.Add("Engine", "发动机设置")
                .Nodes.Add("Gen", "发电机设置")
                .Nodes.Add("Switch", "开关设置")
                .Nodes.Add("Sensor", "模拟传感器设置")
                .Nodes.Add("Input", "开关量输入口设置")
                .Nodes.Add("Output", "继电器输出口设置")
                .Nodes.Add("Network", "网络设置")
                .Nodes.Add("Scheduled Run", "定时开机设置")
                .Nodes.Add("Scheduled Not Run", "定时不开机设置")
                .Nodes.Add("Maintenance", "维护设置")
                ' GSM is the one group whose label reads the same in both Chinese branches and in
                ' English.
                .Nodes.Add("GSM", "GSM")
                .Nodes.Add("Alternative", "选择性配置")
                .Nodes.Add("Sync", "同步设置")
                .Nodes.Add("SyncAdjust", "同步校准")
                .Nodes.Add("Expansion", "扩展模块")
                .Nodes.Add("AIN24_1", "扩展AIN24模块1")
                .Nodes.Add("AIN24_2", "扩展AIN24模块2")
                .Nodes.Add("AIN8", "扩展AIN8模块")
                ' The groups no block below fills (Module, Timer, Switch, Input, Network, both
                ' schedule groups, Maintenance, GSM and PLC) stay leaf nodes, ten of the 22.
                .Nodes.Add("PLC", "PLC")
            End With

            ' Only MainSync gets a key at this level. The other pages have no key and can be told
            ' apart only by position or text, so their add order fixes their index.
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                ' Pages take indices 0 to 4 in add order; MainSync, last at index 4, can also be
                ' fetched with Nodes("MainSync") on the Mains node, since a key lookup searches
                ' only that one collection and not deeper levels.
                .Add("市电选项")
                .Add("市电电压")
                .Add("市电频率")
                .Add("电流/功率")
                .Add("MainSync", "市电解列")
            End With

            ' Four pages at indices 0 to 3, the fewest of any filled group apart from Alternative
            ' and Expansion.
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("发动机选项")
                .Add("ECU参数显示设置")
                .Add("发动机电池电压")
                .Add("转速设置")

            End With

            ' Five generator pages at indices 0 to 4, in the same order as their English
            ' counterparts.
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
                .Add("发电机电流")
                .Add("发电机功率")
            End With

            ' The three fixed sensors sit at indices 0 to 2, and programmable sensors 1 and 2
            ' follow at 3 and 4.
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("油压传感器")
                .Add("液位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")

            End With


            With TreeView1.Nodes(0).Nodes("Output").Nodes

                ' The first page repeats the group's own label, so periods 1 to 6 land at indices
                ' 1 to 6 (period 4 at index 4), and the three combined outputs at 7 to 9.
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

            ' Three pages at indices 0 to 2, one per configuration number minus one.
            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            ' Four sync pages at indices 0 to 3; the load setting page is last at index 3.
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("自动同步")
                .Add("同步检测")
                .Add("多机同步")
                .Add("非重要负载设置")
            End With

            ' Five pages at indices 0 to 4, with GOV/AVR last at index 4 under the same label in
            ' every language.
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多机通讯")
                .Add("同步控制")
                .Add("负载控制")
                .Add("负载大小")
                .Add("GOV/AVR")
            End With

            With TreeView1.Nodes(0).Nodes("Expansion").Nodes

                ' Two input pages at indices 0 and 1, then the output page at index 2.
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With

            With TreeView1.Nodes(0).Nodes("AIN24_1").Nodes

                ' Basic settings sit at index 0, then sensor n at index n minus 14, so sensor 20
                ' is at index 6 and sensor 24 at index 10, for 11 pages in all.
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
            ' Its 11 labels match AIN24_1's exactly, so only the parent key, not a page's text,
            ' tells the pages of the two groups apart.
            With TreeView1.Nodes(0).Nodes("AIN24_2").Nodes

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
            With TreeView1.Nodes(0).Nodes("AIN8").Nodes
                ' Sensor n sits at index n minus 1, so sensor 8 is at index 7; the group has no
                ' basic-settings page at the front.
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("可编程传感器4")
                .Add("可编程传感器5")
                .Add("可编程传感器6")
                .Add("可编程传感器7")
                .Add("可编程传感器8")
            End With

            ' This root is added second, so it is Nodes(1); the block below relies on that order.
            TreeView1.Nodes.Add("模块监控")

            With TreeView1.Nodes(1).Nodes
                ' Seven pages at indices 0 to 6, with the remote page first and the history and
                ' module information page last at index 6.
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示1")
                .Add("数据显示2")
                .Add("扩展AIN24模块")
                .Add("扩展AIN8模块")
                .Add("历史记录及模块信息")
            End With


            ' This root is added third, so it is Nodes(2), and the date/time page becomes its
            ' child 0.
            TreeView1.Nodes.Add("模块校准")
            ' This page is added on every call, so the calibration root always has at least one
            ' child, at index 0.
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' The pair 2 and 1 is the position this node itself takes: root 2, child 1, right
            ' after the date/time page. With any other pair the calibration root keeps only one
            ' child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf InitValue(1) = 2 Then '繁体中文
            ' Same tree as the Simplified Chinese branch with Traditional Chinese text. The keys
            ' are identical, so lookups by key work the same in both languages.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0)
                .Nodes.Add("Module", "模塊設置")
                .Nodes.Add("Mains", "市電設置")
                .Nodes.Add("Timer", "定時器設置")
                .Nodes.Add("Engine", "發動機設置")
                .Nodes.Add("Gen", "發電機設置")
                .Nodes.Add("Switch", "開關設置")
                .Nodes.Add("Sensor", "模擬傳感器設置")
                .Nodes.Add("Input", "開關量輸入口設置")
                .Nodes.Add("Output", "繼電器輸出口設置")
                .Nodes.Add("Network", "網絡設置")
                .Nodes.Add("Scheduled Run", "定時開機設置")
                .Nodes.Add("Scheduled Not Run", "定時不開機設置")
                .Nodes.Add("Maintenance", "維護設置")
                .Nodes.Add("GSM", "GSM")
                .Nodes.Add("Alternative", "選擇性配置")
                .Nodes.Add("Sync", "同步設置")
                .Nodes.Add("SyncAdjust", "同步校準")
                .Nodes.Add("Expansion", "擴展模塊")
                .Nodes.Add("AIN24_1", "擴展AIN24模塊1")
                .Nodes.Add("AIN24_2", "擴展AIN24模塊2")
                .Nodes.Add("AIN8", "擴展AIN8模塊")
                ' The groups come in the same order as in the Simplified Chinese branch, so every
                ' index noted there holds here.
                .Nodes.Add("PLC", "PLC")

            End With

            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市電選項")
                .Add("市電電壓")
                .Add("市電頻率")
                .Add("電流/功率")
                ' The key matches the one in the other two branches, so Nodes("MainSync") resolves
                ' no matter which language built the tree.
                .Add("MainSync", "市電解列")

            End With

            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("發動機選項")
                .Add("ECU參數顯示設置")
                .Add("發動機電池電壓")
                .Add("轉速設置")

            End With

            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("發電機選項")
                .Add("發電機電壓")
                .Add("發電機頻率")
                .Add("發電機電流")
                .Add("發電機功率")
            End With
            ' Page positions match the other branches, so programmable sensor 1 is again at index
            ' 3.
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("溫度傳感器")
                .Add("油壓傳感器")
                .Add("液位傳感器")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")

            End With

            With TreeView1.Nodes(0).Nodes("Output").Nodes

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

            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("自動同步")
                .Add("同步檢測")
                .Add("多機同步")
                .Add("非重要負載設置")
            End With

            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多機通訊")
                .Add("同步控制")
                .Add("負載控制")
                .Add("負載大小")
                .Add("GOV/AVR")
            End With

            With TreeView1.Nodes(0).Nodes("Expansion").Nodes

                .Add("擴展輸入口1-8")
                .Add("擴展輸入口9-16")
                .Add("擴展輸出口1-16")
            End With

            With TreeView1.Nodes(0).Nodes("AIN24_1").Nodes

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
            With TreeView1.Nodes(0).Nodes("AIN24_2").Nodes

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
            With TreeView1.Nodes(0).Nodes("AIN8").Nodes
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
                .Add("可編程傳感器3")
                .Add("可編程傳感器4")
                .Add("可編程傳感器5")
                .Add("可編程傳感器6")
                .Add("可編程傳感器7")
                .Add("可編程傳感器8")
            End With

            ' Added second, so the monitoring root is index 1, as in the other branches.
            TreeView1.Nodes.Add("模塊監控")

            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示1")
                .Add("數據顯示2")
                .Add("擴展AIN24模塊")
                .Add("擴展AIN8模塊")
                .Add("歷史記錄及模塊信息")
            End With


            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            ' The condition matches the other branches, so whether the data-calibration page
            ' appears depends only on PNodeIndex and ChildIndex, never on the language.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf InitValue(1) = 1 Then '英语
            ' Clears the tree just as the Chinese branches do, so switching to English replaces
            ' every earlier node.
            TreeView1.Nodes.Clear()
            ' English branch. The keys match the Chinese branches except for the
            ' alternative-configuration group.
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0)


                ' Key and text differ here, and the root added just above with the text "Module"
                ' has no key, so Nodes("Module") on the tree itself does not find it.
                .Nodes.Add("Module", "Module Settings")

                .Nodes.Add("Mains", "Mains")

                .Nodes.Add("Timer", "Timers")

                .Nodes.Add("Engine", "Engine")

                .Nodes.Add("Gen", "Generator")

                .Nodes.Add("Switch", "Switch")


                .Nodes.Add("Sensor", "Sensor")

                .Nodes.Add("Input", "Digital Inputs")
                .Nodes.Add("Output", "Relay Outputs")
                .Nodes.Add("Network", "Network")
                .Nodes.Add("Scheduled Run", "Scheduled Run")
                .Nodes.Add("Scheduled Not Run", "Scheduled Not Run")
                .Nodes.Add("Maintenance", "Maintenance")
                .Nodes.Add("GSM", "GSM")
                ' Unlike the Chinese branches, the key here is "Alternative Config", so a lookup
                ' by "Alternative" finds nothing in this language.
                .Nodes.Add("Alternative Config", "Alternative Config")
                .Nodes.Add("Sync", "Sync")
                .Nodes.Add("SyncAdjust", "Sync Calibration")
                .Nodes.Add("Expansion", "Expansion")
                .Nodes.Add("AIN24_1", "Expansion AIN24 1")
                .Nodes.Add("AIN24_2", "Expansion AIN24 2")
                .Nodes.Add("AIN8", "Expansion AIN8")
                .Nodes.Add("PLC", "PLC")


            End With

            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("Mains Options")
                .Add("Mains Voltage")
                .Add("Mains Frequency")
                .Add("Current/Power")
                ' The English label differs from the Chinese, but the key and index 4 are the same
                ' as in both Chinese branches.
                .Add("MainSync", "Mains Decoupling")

            End With

            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("Engine Options")
                .Add("ECU Parameter Display")
                .Add("Engine Battery Voltage")
                .Add("Speed Settings")
            End With

            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("Gen Options")
                .Add("Gen Voltage")
                .Add("Gen Frequency")
                .Add("Gen Current")

                .Add("Gen Power")
            End With

            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("Temperature Sensor")
                .Add("Pressure Sensor")
                .Add("Fuel Level Sensor")
                ' The sensor pages keep the Chinese order, so Flexible Sensor 1 and 2 sit at
                ' indices 3 and 4.
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
            End With


            With TreeView1.Nodes(0).Nodes("Output").Nodes
                ' As in Chinese, the first page shares the group's label "Relay Outputs", keeping
                ' period n at index n.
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

            ' Must use the same string as the key given to this node above, or the lookup returns
            ' Nothing.
            With TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                ' Configuration n sits at index n minus 1, the same slots as in the Chinese
                ' branches.
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With

            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("Auto Sync")

                .Add("Check Sync")
                .Add("Multi Sync")

                .Add("Load Shedding Control")
            End With

            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                ' This page takes index 0, the same slot as the first page of the Chinese sync
                ' calibration group.
                .Add("MSC")

                .Add("Sync Control")
                .Add("Load Control")
                .Add("Load Levels")
                .Add("GOV/AVR")
            End With

            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("Expansion Input 1-8")
                .Add("Expansion Input 9-16")
                .Add("Expansion Output 1-16")

            End With
            With TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
                ' Basic Settings at index 0, then Flexible Sensor n at index n minus 14, matching
                ' the Chinese layout.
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
            With TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
                ' The labels repeat AIN24_1's, as in the Chinese branches, so the parent key
                ' separates the two groups.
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

            With TreeView1.Nodes(0).Nodes("AIN8").Nodes
                ' These labels read "AIN8 Sensor" rather than the "Flexible Sensor" wording used
                ' elsewhere, so only their positions, sensor n at index n minus 1, line up with
                ' the Chinese branches.
                .Add("AIN8 Sensor 1")
                .Add("AIN8 Sensor 2")
                .Add("AIN8 Sensor 3")
                .Add("AIN8 Sensor 4")
                .Add("AIN8 Sensor 5")
                .Add("AIN8 Sensor 6")
                .Add("AIN8 Sensor 7")
                .Add("AIN8 Sensor 8")

            End With


            ' Added second, so this root is index 1 and the block below fills it.
            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                ' The seven monitoring pages keep the same order and indices 0 to 6 as the Chinese
                ' branches.
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display 1")
                .Add("Data Display 2")
                .Add("Expansion AIN24")
                .Add("Expansion AIN8")
                .Add("Event Log and Module Info")
            End With


            ' Added third, so this root is index 2 and the date/time page becomes its child 0.
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")
            ' Same condition as the Chinese branches; when it holds, Data Calibrate becomes child
            ' 1 of the calibration root.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If
        ' Redraws the tree once, after all nodes are in place.
        TreeView1.EndUpdate()
    End Sub

#End Region
End Class
