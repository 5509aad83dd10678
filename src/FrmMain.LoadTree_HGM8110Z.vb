' Rebuilds the TreeView1 navigation menu for the HGM8110Z, choosing labels by the language code in
' InitValue(1): 0 for simplified Chinese, 2 for traditional Chinese and 1 for English. Each branch
' clears the tree and adds three root nodes in a fixed order (configuration, monitoring,
' calibration), then reaches them by index 0, 1 and 2. The configuration root's first-level
' children are added with a key, and their sub-menus are attached by looking those keys up, so
' each key and its lookup must agree within a branch. The calibration root gets a second child
' only when PNodeIndex is 2 and ChildIndex is 1. After the branch, Mains_display_on1 is called and
' EndUpdate runs, whatever InitValue(1) held.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its result is the rebuilt contents of TreeView1. It
    ''' reads InitValue(1), PNodeIndex and ChildIndex but never writes them.
    ''' </summary>
    Public Sub LoadTree_HGM8110Z()
        ' A value other than 0, 1 or 2 matches no branch, so the tree is neither cleared nor
        ' rebuilt and keeps its previous nodes, yet Mains_display_on1 and EndUpdate at the end
        ' still run.
        If InitValue(1) = 0 Then '中文
            ' Clearing first makes each call a full rebuild: calling the method twice leaves 3
            ' root nodes, not 6.
            Me.TreeView1.Nodes.Clear()
            ' Suspends repainting while the nodes are added; it pairs with the EndUpdate at the
            ' end of the method.
            Me.TreeView1.BeginUpdate()
            ' Added first to an empty collection, so this root is Nodes(0), the index that every
            ' With block below uses for the configuration sub-menus.
            Me.TreeView1.Nodes.Add("模块配置")
            With Me.TreeView1.Nodes(0).Nodes
                ' The two-argument Add takes the key first and the text second. The later
                ' Nodes("Engine")-style lookups match the key, not the displayed label, and the
                ' key is the same English word in both Chinese branches. The 22 children are
                ' indexed in the order they are added, from 0 for Module to 21 for PLC.
                .Add("Module", "模块设置")
                .Add("Timer", "定时器设置")
                .Add("Engine", "发动机设置")
                .Add("Gen", "发电机设置")
                .Add("Load", "负载设置")
                .Add("Switch", "开关设置")
                .Add("Sensor", "模拟传感器设置")
                .Add("Louver", "百叶窗设置")
                .Add("Smart Preheat", "智能预热")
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
            '发动机(Engine)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                ' A lookup by key returns Nothing when no child has that key, so renaming a key at
                ' its Add without changing this string makes the .Nodes access fail. Children
                ' added here have text only and no key, so they can be reached only by index or by
                ' text.
                .Add("发动机选项")
                .Add("ECU参数显示设置")
                .Add("发动机电池电压")
                .Add("转速设置")
            End With
            '发电机(Generator)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
            End With
            '传感器(sensor)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("油压传感器")
                .Add("液位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With
            '输出(output)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
                ' Ten entries: the relay-output page at index 0, six time-period outputs at
                ' indices 1 to 6, then three combined outputs pairing periods 1-2, 3-4 and 5-6 at
                ' indices 7 to 9.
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
            '选择性配置(alternative)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            '扩展模块(expansion)选项子集
            With Me.TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With
            '扩展AIN24_1模块（可编程传感器10个）
            With Me.TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
                ' Both AIN24 modules get the same eleven children: a basic-settings page at index
                ' 0 and sensors 15 to 24 at indices 1 to 10. The labels alone do not tell the two
                ' modules apart; only the parent node does.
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
            '扩展AIN24_2模块（可编程传感器10个）
            With Me.TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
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
            '扩展AIN8模块（可编程传感器8个）
            With Me.TreeView1.Nodes(0).Nodes("AIN8").Nodes
                ' AIN8 has no basic-settings entry, so sensor n sits at index n−1 (sensor 1 at 0,
                ' sensor 8 at 7). In the AIN24 lists, by contrast, the first sensor is at index 1.
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("可编程传感器4")
                .Add("可编程传感器5")
                .Add("可编程传感器6")
                .Add("可编程传感器7")
                .Add("可编程传感器8")
            End With
            ' The second root, so it is Nodes(1); its eight children run from remote control at
            ' index 0 to history records and module info at index 7.
            Me.TreeView1.Nodes.Add("模块监控")
            '模块监控子菜单
            With Me.TreeView1.Nodes(1).Nodes
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示1")
                .Add("数据显示2")
                .Add("扩展AIN24模块")
                .Add("扩展AIN8模块")
                .Add("扩展I/O")
                .Add("历史记录及模块信息")
            End With
            Me.TreeView1.Nodes.Add("模块校准")
            ' The date/time and accumulated-data child is added on every pass through this branch,
            ' so it always sits at index 0 of the calibration root.
            Me.TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")

            ' In VB, And evaluates both sides. The data-calibration child is added only when
            ' PNodeIndex is 2 and ChildIndex is 1, which are the root and child indices this node
            ' itself takes. Otherwise the calibration root has a single child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf InitValue(1) = 2 Then '繁体
            ' Mirrors the simplified-Chinese branch with traditional-character labels and the same
            ' keys, so the key lookups below match the ones above.
            Me.TreeView1.Nodes.Clear()
            Me.TreeView1.BeginUpdate()
            Me.TreeView1.Nodes.Add("模塊配置")
            With Me.TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                .Add("Timer", "定時器設置")
                .Add("Engine", "發動機設置")
                .Add("Gen", "發電機設置")
                .Add("Load", "負載設置")
                .Add("Switch", "開關設置")
                .Add("Sensor", "模擬傳感器設置")
                .Add("Louver", "百葉窗設置")
                .Add("Smart Preheat", "智能預熱")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Network", "網絡設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("GSM", "GSM")
                ' This branch keys the node as "Alternative", as the simplified branch does; the
                ' English branch uses a different key for the same position.
                .Add("Alternative", "選擇性配置")
                .Add("Expansion", "擴展模塊")
                .Add("AIN24_1", "擴展AIN24模塊1")
                .Add("AIN24_2", "擴展AIN24模塊2")
                .Add("AIN8", "擴展AIN8模塊")
                .Add("PLC", "PLC")
            End With
            '發動機(Engine)選擇子集
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("發動機選項")
                .Add("ECU參數顯示設置")
                .Add("發動機電池電壓")
                .Add("轉速設置")
            End With
            '發電機(Generator)選擇子集
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("發電機選項")
                .Add("發電機電壓")
                .Add("發電機頻率")
            End With
            '傳感器(sensor)選擇子集
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("溫度傳感器")
                .Add("油壓傳感器")
                .Add("液位傳感器")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
            End With
            '輸出(output)選擇子集
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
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
            '選擇性配置(alternative)選擇子集
            With Me.TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            '擴展模塊(expansion)選項子集
            With Me.TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("擴展輸入口1-8")
                .Add("擴展輸入口9-16")
                .Add("擴展輸出口1-16")
            End With
            '擴展AIN24_1模塊（可編程傳感器10個）
            With Me.TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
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
            '擴展AIN24_2模塊（可編程傳感器10個）
            With Me.TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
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
            '擴展AIN8模塊（可編程傳感器8個）
            With Me.TreeView1.Nodes(0).Nodes("AIN8").Nodes
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
                .Add("可編程傳感器3")
                .Add("可編程傳感器4")
                .Add("可編程傳感器5")
                .Add("可編程傳感器6")
                .Add("可編程傳感器7")
                .Add("可編程傳感器8")
            End With
            Me.TreeView1.Nodes.Add("模塊監控")
            '模塊監控子菜單
            With Me.TreeView1.Nodes(1).Nodes
                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示1")
                .Add("數據顯示2")
                .Add("擴展AIN24模塊")
                .Add("擴展AIN8模塊")
                .Add("擴展I/O")
                .Add("歷史記錄及模塊信息")
            End With

            Me.TreeView1.Nodes.Add("模塊校準")
            Me.TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            If PNodeIndex = 2 And ChildIndex = 1 Then
                ' Same condition as in the simplified branch, so the calibration root has one or
                ' two children depending only on PNodeIndex and ChildIndex, not on the language.
                Me.TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If
        ElseIf InitValue(1) = 1 Then '英文
            '初始化treeview1控件
            Me.TreeView1.Nodes.Clear()
            ' Unlike the two Chinese branches, this branch calls no BeginUpdate before adding
            ' nodes, so this root still becomes Nodes(0) but is added with repainting not
            ' suspended.
            Me.TreeView1.Nodes.Add("Module")
            With Me.TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Timer", "Timers")
                .Add("Engine", "Engine")
                .Add("Gen", "Generator")
                .Add("Load", "Load")
                .Add("Switch", "Switch")
                .Add("Sensor", "Sensor")
                .Add("Louver", "Louver")
                .Add("Smart Preheat", "Smart Preheat")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Network", "Network")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                .Add("GSM", "GSM")
                ' The key here is "Alternative Config", not "Alternative", and the lookup further
                ' down uses the same string. Finding this node by key therefore depends on which
                ' language branch built the tree; its index, 16, is the same in all three
                ' branches.
                .Add("Alternative Config", "Alternative Config")
                .Add("Expansion", "Expansion")
                .Add("AIN24_1", "Expansion AIN24 1")
                .Add("AIN24_2", "Expansion AIN24 2")
                .Add("AIN8", "Expansion AIN8")
                .Add("PLC", "PLC")
            End With
            '发动机(Engine)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("Engine Options")
                .Add("ECU Parameter Display")
                .Add("Engine Battery Voltage")
                .Add("Speed Settings")
            End With
            '发电机(Generator)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("Gen Options")
                .Add("Gen Voltage")
                .Add("Gen Frequency")
            End With
            '传感器(Sensor)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("Temperature Sensor")
                .Add("Pressure Sensor")
                .Add("Fuel Level Sensor")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
            End With
            '输出(output)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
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
            '选择性配置(alternative)选择子集
            With Me.TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                ' Three configuration entries at indices 0 to 2, matching the count and order of
                ' the Chinese branches.
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With
            '扩展模块(Expansion)选项子集
            With Me.TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("Expansion Input 1-8")
                .Add("Expansion Input 9-16")
                .Add("Expansion Output 1-16")
            End With
            '扩展AIN24_1模块（可编程传感器10个）
            With Me.TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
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
            '扩展AIN24_2模块（可编程传感器10个）
            With Me.TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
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
            '扩展AIN8模块（可编程传感器8个）
            With Me.TreeView1.Nodes(0).Nodes("AIN8").Nodes
                ' These labels read "AIN8 Sensor n", while the Chinese branches reuse the
                ' programmable-sensor wording of the Sensor menu. Across languages, only the
                ' positions of these nodes match, not their label patterns.
                .Add("AIN8 Sensor 1")
                .Add("AIN8 Sensor 2")
                .Add("AIN8 Sensor 3")
                .Add("AIN8 Sensor 4")
                .Add("AIN8 Sensor 5")
                .Add("AIN8 Sensor 6")
                .Add("AIN8 Sensor 7")
                .Add("AIN8 Sensor 8")
            End With
            '添加模块监控子菜单
            Me.TreeView1.Nodes.Add("Module Monitoring")
            ' Module Monitoring was the second root added, so Nodes(1) reaches it; its eight
            ' children keep the same order as in the Chinese branches.
            With Me.TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display 1")
                .Add("Data Display 2")
                .Add("Expansion AIN24")
                .Add("Expansion AIN8")
                .Add("Expansion I/O")
                .Add("Event Log and Module Info")
            End With
            '添加模块校准子菜单
            Me.TreeView1.Nodes.Add("Module Calibrate")
            ' Always added, so this child is at index 0, and the optional data-calibration child
            ' below can only take index 1.
            Me.TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")


            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If


        End If

        ' Runs after whichever branch was taken, including none, and before the EndUpdate that
        ' follows it.
        Call Mains_display_on1()
        '结束TreeView自动变化，节省系统内存
        Me.TreeView1.EndUpdate()

    End Sub
End Class
