' Builds the form's navigation tree, TreeView1, in two layouts: LoadTree_HGM8152Z has 23
' configuration groups and LoadTree_HGM8156 has 14. InitValue(1) picks the label language for
' both. Each method clears the tree and adds three roots in a fixed order (configuration,
' monitoring, calibration), so they sit at indices 0, 1 and 2, and then fills each root.
' Configuration groups get a string key so their sub-lists can be found by key, while leaf entries
' carry only text and are told apart by their position. The form values PNodeIndex and ChildIndex
' decide whether the calibration root gets a second entry.
Imports System
Imports System.Math
Imports System.Threading
Imports System.Diagnostics

Imports System.DateTime
Imports System.BitConverter
Imports Microsoft

Imports System.ComponentModel.TypeDescriptor
Imports System.Text.ASCIIEncoding
Imports Microsoft.VisualBasic.ErrObject
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Globals


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole tree on every call, so calling it again replaces any nodes left from an
    ''' earlier call or from the other layout. The three language branches build the same shape, and
    ''' node positions only match across languages where the branches add the same children in the
    ''' same order.
    ''' </summary>
    Sub LoadTree_HGM8152Z()

        ' InitValue(1) selects the labels: 0 gives simplified Chinese, 2 traditional Chinese and 1
        ' English. Any other value matches no branch, so nothing is cleared or added and only the
        ' EndUpdate call at the end of the method runs.
        If InitValue(1) = 0 Then

            ' Clearing first makes the roots added next land at indices 0, 1 and 2, which the
            ' Nodes(0), Nodes(1) and Nodes(2) lookups below rely on.
            TreeView1.Nodes.Clear()
            ' Suspends repainting while the many nodes are added, so the control redraws once
            ' rather than after each Add.
            TreeView1.BeginUpdate()
            ' Root 0 holds the configuration groups. It has no key, so the code below reaches it
            ' by index only.
            TreeView1.Nodes.Add("模块配置")
            ' Each group is added with a key (first argument) and display text (second). The keys
            ' are written in English in this branch too, so the With blocks below find groups by
            ' key whatever text is shown. The order of these Adds also fixes each group's index;
            ' for example, Gen is group 4 and Input is group 7.
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
                .Add("Mains", "市电设置")
                .Add("Timer", "定时器设置")
                .Add("Engine", "发动机设置")
                .Add("Gen", "发电机设置")
                .Add("Switch", "开关设置")
                .Add("Sensor", "模拟传感器设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Network", "网络设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("Alternative", "选择性配置")
                .Add("Sync", "同步设置")
                .Add("SyncAdjust", "同步校准")
                .Add("Expansion", "扩展模块")
                .Add("AIN24_1", "扩展AIN24模块1")
                .Add("AIN24_2", "扩展AIN24模块2")
                .Add("AIN8", "扩展AIN8模块")
                .Add("MIO19_1", "扩展MIO19Z模块1")
                .Add("MIO19_2", "扩展MIO19Z模块2")
                .Add("PLC", "PLC")
            End With
            ' The string indexer returns Nothing when no child has that key. So each of these
            ' blocks has to run after the group list above, and its key has to match a key given
            ' to Add, or the .Nodes access throws a NullReferenceException.
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市电选项")
                .Add("市电电压")
                .Add("市电频率")
                .Add("电流/功率")
                ' MainSync is the only Mains child with a key, so it can be found by key as well
                ' as by its position, index 4. Its siblings can be found only by position.
                .Add("MainSync", "市电解列")
            End With
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("发动机选项")
                .Add("ECU参数显示设置")
                .Add("发动机电池电压")
                .Add("转速设置")
            End With
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
                .Add("发电机电流")
                .Add("发电机功率")
            End With
            ' The sensor children are temperature, oil pressure and level at indices 0 to 2, then
            ' programmable sensors 1 and 2 at indices 3 and 4.
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("油压传感器")
                .Add("液位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With
            ' The Output children are the relay output list at index 0, six time-period outputs at
            ' 1 to 6 and three paired combined outputs at 7 to 9; for example, combined output 3-4
            ' is at index 8.
            With TreeView1.Nodes(0).Nodes("Output").Nodes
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

            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("自动同步")
                .Add("同步检测")
                .Add("多机同步")
                .Add("非重要负载设置")
            End With
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多机通讯")
                .Add("同步控制")
                .Add("负载控制")
                .Add("负载大小")
                .Add("GOV/AVR")
            End With
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With
            ' Index 0 is a basic settings entry and indices 1 to 10 are sensors numbered 15 to 24,
            ' so sensor n is at index n − 14; for example, sensor 20 is at index 6.
            With TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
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
            ' The second AIN24 group gets the same eleven children, with the same labels and
            ' numbering, as the first.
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
            ' This group has no basic settings entry, so sensor n sits at index n − 1; for
            ' example, sensor 8 is at index 7.
            With TreeView1.Nodes(0).Nodes("AIN8").Nodes
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("可编程传感器4")
                .Add("可编程传感器5")
                .Add("可编程传感器6")
                .Add("可编程传感器7")
                .Add("可编程传感器8")
            End With
            ' The MIO19 group children are basic settings at index 0, three sensors at 1 to 3,
            ' digital inputs at 4 and digital outputs at 5.
            With TreeView1.Nodes(0).Nodes("MIO19_1").Nodes
                .Add("基本设置")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("开关量输入口设置")
                .Add("开关量输出口设置")
            End With
            With TreeView1.Nodes(0).Nodes("MIO19_2").Nodes
                .Add("基本设置")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("开关量输入口设置")
                .Add("开关量输出口设置")
            End With

            ' Root 1 is monitoring. It gets index 1 even though it is added after all the
            ' configuration children, because TreeView1.Nodes counts only root nodes.
            TreeView1.Nodes.Add("模块监控")
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示1")
                .Add("数据显示2")
                ' The monitoring list has one entry per expansion type, not one per expansion
                ' group. The two AIN24 groups and the two MIO19 groups in the configuration tree
                ' each share a single monitoring entry.
                .Add("扩展AIN24模块")
                .Add("扩展AIN8模块")
                .Add("扩展MIO19Z模块")
                .Add("扩展I/O")
                .Add("历史记录及模块信息")
            End With
            ' Root 2 is calibration. The date/time entry is always its child at index 0.
            TreeView1.Nodes.Add("模块校准")
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' The extra calibration entry is added only when PNodeIndex is 2 and ChildIndex is 1.
            ' These are exactly the root index and child index the new node receives, so a rebuild
            ' with those values keeps a node at that position. With any other pair, root 2 has
            ' only one child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf InitValue(1) = 2 Then

            ' Clears and suspends repainting just as the simplified branch does, for the same
            ' reason.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            ' This branch has the same structure, keys and order as the simplified branch, with
            ' traditional characters in every label. Indices derived from one Chinese branch
            ' therefore hold for the other.
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                .Add("Mains", "市電設置")
                .Add("Timer", "定時器設置")
                .Add("Engine", "發動機設置")
                .Add("Gen", "發電機設置")
                .Add("Switch", "開關設置")
                .Add("Sensor", "模擬傳感器設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Network", "網絡設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("Alternative", "選擇性配置")
                .Add("Sync", "同步設置")
                .Add("SyncAdjust", "同步校準")
                .Add("Expansion", "擴展模塊")
                .Add("AIN24_1", "擴展AIN24模塊1")
                .Add("AIN24_2", "擴展AIN24模塊2")
                .Add("AIN8", "擴展AIN8模塊")
                .Add("MIO19_1", "擴展MIO19Z模塊1")
                .Add("MIO19_2", "擴展MIO19Z模塊2")
                .Add("PLC", "PLC")
            End With

            ' This lookup relies on the same English key as in the simplified branch, so a key
            ' renamed in one branch has to be renamed in both.
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市電選項")
                .Add("市電電壓")
                .Add("市電頻率")
                .Add("電流/功率")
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
            ' Like the simplified branch, both AIN24 groups list basic settings followed by
            ' sensors 15 to 24.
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
            ' The order is basic settings, three sensors, then digital inputs and outputs, as in
            ' the simplified branch.
            With TreeView1.Nodes(0).Nodes("MIO19_1").Nodes
                .Add("基本設置")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
                .Add("可編程傳感器3")
                .Add("開關量輸入口設置")
                .Add("開關量輸出口設置")
            End With
            With TreeView1.Nodes(0).Nodes("MIO19_2").Nodes
                .Add("基本設置")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
                .Add("可編程傳感器3")
                .Add("開關量輸入口設置")
                .Add("開關量輸出口設置")
            End With

            TreeView1.Nodes.Add("模塊監控")
            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示1")
                .Add("數據顯示2")
                .Add("擴展AIN24模塊")
                .Add("擴展AIN8模塊")
                .Add("擴展MIO19Z模塊")
                .Add("擴展I/O")
                .Add("歷史記錄及模塊信息")
            End With
            TreeView1.Nodes.Add("模塊校準")

            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            ' This uses the same PNodeIndex and ChildIndex rule as the simplified branch, so both
            ' Chinese trees gain the extra entry under the same condition.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf InitValue(1) = 1 Then


            ' The English branch adds the same roots in the same order, so indices 0, 1 and 2 hold
            ' here as well.
            TreeView1.Nodes.Clear()
            ' The English root labels differ from the Chinese ones, but the roots are reached by
            ' index, so only the displayed text changes.
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Mains", "Mains")
                .Add("Timer", "Timers")
                .Add("Engine", "Engine")
                .Add("Gen", "Generator")
                .Add("Switch", "Switch")
                .Add("Sensor", "Sensor")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Network", "Network")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                ' Here the key is "Alternative Config", while both Chinese branches use
                ' "Alternative". A lookup by key for this group has to use the key of the branch
                ' that built the tree, and the With block for this group below uses this longer
                ' key.
                .Add("Alternative Config", "Alternative Config")
                .Add("Sync", "Sync")
                .Add("SyncAdjust", "Sync Calibration")
                .Add("Expansion", "Expansion")
                .Add("AIN24_1", "Expansion AIN24 1")
                .Add("AIN24_2", "Expansion AIN24 2")

                .Add("AIN8", "Expansion AIN8")
                .Add("MIO19_1", "Expansion MIO19Z 1")
                .Add("MIO19_2", "Expansion MIO19Z 2")
                .Add("PLC", "PLC")
            End With
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("Mains Options")
                .Add("Mains Voltage")
                .Add("Mains Frequency")
                .Add("Current/Power")
                ' MainSync keeps the same key and index 4 as in the Chinese branches, only with
                ' English text.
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
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
            End With

            With TreeView1.Nodes(0).Nodes("Output").Nodes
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
            ' This lookup matches the "Alternative Config" key added above. Using "Alternative"
            ' here would return Nothing.
            With TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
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
            ' The five SyncAdjust children are in the same order as in the Chinese branches,
            ' ending with GOV/AVR at index 4.
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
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

            ' The English sensor labels carry an AIN8 prefix, but the count and order are the same
            ' as in the Chinese branches: eight entries at indices 0 to 7.
            With TreeView1.Nodes(0).Nodes("AIN8").Nodes
                .Add("AIN8 Sensor 1")
                .Add("AIN8 Sensor 2")
                .Add("AIN8 Sensor 3")
                .Add("AIN8 Sensor 4")
                .Add("AIN8 Sensor 5")
                .Add("AIN8 Sensor 6")
                .Add("AIN8 Sensor 7")
                .Add("AIN8 Sensor 8")
            End With
            ' Here Digital Inputs and Digital Outputs are at indices 1 and 2 and the three sensors
            ' at 3 to 5. The Chinese branches put the sensors at 1 to 3 and the digital ports at 4
            ' and 5, so the same child index shows a different entry depending on language. For
            ' example, index 1 is Digital Inputs here but sensor 1 in Chinese.
            With TreeView1.Nodes(0).Nodes("MIO19_1").Nodes
                .Add("Basic Settings")
                .Add("Digital Inputs")
                .Add("Digital Outputs")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
                .Add("Flexible Sensor 3")
            End With
            With TreeView1.Nodes(0).Nodes("MIO19_2").Nodes
                .Add("Basic Settings")
                .Add("Digital Inputs")
                .Add("Digital Outputs")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
                .Add("Flexible Sensor 3")
            End With
            ' The monitoring root has nine children in the same order as the Chinese branches,
            ' with the event log entry last at index 8.
            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display 1")
                .Add("Data Display 2")
                .Add("Expansion AIN24")
                .Add("Expansion AIN8")
                .Add("Expansion MIO19Z")
                .Add("Expansion I/O")
                .Add("Event Log and Module Info")
            End With
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")
            ' Uses the same PNodeIndex and ChildIndex rule as the Chinese branches.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If
        ' Resumes painting after whichever branch ran, so the rebuilt tree is drawn once.
        TreeView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Builds the smaller layout with the same three roots and the same language rule as
    ''' LoadTree_HGM8152Z. Several keys are shared with that layout, but positions drift after the
    ''' first few groups; for example, Input is group 7 there and group 6 here, because this layout
    ''' has no Sensor group.
    ''' </summary>
    Sub LoadTree_HGM8156()

        If InitValue(1) = 0 Then

            ' Clearing before adding the roots keeps them at indices 0, 1 and 2, as in the other
            ' layout.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()

            TreeView1.Nodes.Add("模块配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
                .Add("Mains", "市电设置")
                .Add("Timer", "定时器设置")
                ' The Voltage key appears only in this layout, and no sub-list is built under it.
                .Add("Voltage", "供电电池电压")
                ' The Gen key is kept from the other layout, at the same index 4, but its text and
                ' children here refer to the bus. The group has three children: options, current
                ' and power.
                .Add("Gen", "母排设置")
                .Add("Switch", "开关设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Network", "网络设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("Sync", "同步设置")
                .Add("SyncAdjust", "同步校准")
            End With
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市电选项")
                .Add("市电电压")
                .Add("市电频率")
                .Add("电流/功率")
                .Add("MainSync", "市电解列")
            End With
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("母排选项")
                .Add("母排电流")
                .Add("母排功率")
            End With
            ' Without the six time-period outputs, combined output 1-2 is at index 1 here,
            ' compared with index 7 in the other layout.
            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("继电器输出口设置")
                .Add("自定义组合输出1-2")
                .Add("自定义组合输出3-4")
                .Add("自定义组合输出5-6")
            End With
            ' This Sync group has two children, sync check at index 0 and multi-unit sync at index
            ' 1. The other layout has an auto-sync entry first, so sync check moves from index 1
            ' there to index 0 here.
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("同步检测")
                .Add("多机同步")
            End With
            ' This SyncAdjust group has four children and no GOV/AVR entry.
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多机通讯")
                .Add("同步控制")
                .Add("负载控制")
                .Add("负载大小")
            End With

            ' The monitoring root has three children here, so the history and module info entry is
            ' at index 2 instead of 8.
            TreeView1.Nodes.Add("模块监控")
            With TreeView1.Nodes(1).Nodes
                .Add("模块状态")
                .Add("电量显示")
                .Add("历史记录及模块信息")
            End With
            ' The calibration root is built the same way as in the other layout, with the
            ' date/time entry at index 0.
            TreeView1.Nodes.Add("模块校准")
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' Uses the same PNodeIndex and ChildIndex rule as the other layout, so the extra entry
            ' again lands at child index 1 of root 2.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf InitValue(1) = 2 Then

            ' Clears and suspends repainting just as the simplified branch does.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()


            ' Same keys and order as the simplified branch of this method, with traditional
            ' characters in every label.
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                .Add("Mains", "市電設置")
                .Add("Timer", "定時器設置")
                .Add("Voltage", "供電電池電壓")
                .Add("Gen", "母排設置")
                .Add("Switch", "開關設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Network", "網絡設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("Sync", "同步設置")
                .Add("SyncAdjust", "同步校準")
            End With
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市電選項")
                .Add("市電電壓")
                .Add("市電頻率")
                .Add("電流/功率")
                .Add("MainSync", "市電解列")


            End With
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("母排選項")
                .Add("母排電流")
                .Add("母排功率")
            End With
            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("繼電器輸出口設置")
                .Add("自定義組合輸出1-2")
                .Add("自定義組合輸出3-4")
                .Add("自定義組合輸出5-6")
            End With
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("同步檢測")
                .Add("多機同步")
            End With
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多機通訊")
                .Add("同步控制")
                .Add("負載控制")
                .Add("負載大小")
            End With

            TreeView1.Nodes.Add("模塊監控")
            With TreeView1.Nodes(1).Nodes
                .Add("模塊狀態")
                .Add("電量顯示")
                .Add("歷史記錄及模塊信息")
            End With
            ' The calibration root and its optional second entry follow the same rule as every
            ' other branch.
            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf InitValue(1) = 1 Then


            ' Unlike the English branch of the other method, this branch uses exactly the same 14
            ' keys as its Chinese branches, so any key lookup works in all three languages.
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Mains", "Mains")
                .Add("Timer", "Timers")
                .Add("Voltage", "Battery Voltage")
                ' The Gen key is kept, with Bus as its English text.
                .Add("Gen", "Bus")
                .Add("Switch", "Switch")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Network", "Network")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                .Add("Sync", "Sync")
                .Add("SyncAdjust", "Sync Calibration")
            End With
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("Mains Options")
                .Add("Mains Voltage")
                .Add("Mains Frequency")
                .Add("Current/Power")
                .Add("MainSync", "Mains Decoupling")
            End With
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("Bus Options")
                .Add("Bus Current")
                .Add("Bus Power")
            End With
            ' The same four Output entries in the same order as the Chinese branches of this
            ' method.
            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("Relay Outputs")
                .Add("User Defined Combined 1-2")
                .Add("User Defined Combined 3-4")
                .Add("User Defined Combined 5-6")
            End With
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("Check Sync")
                .Add("Multi Sync")
            End With
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("MSC")
                .Add("Sync Control")
                .Add("Load Control")
                .Add("Load Levels")
            End With
            ' The three monitoring entries keep the Chinese order, with the event log entry at
            ' index 2.
            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                .Add("Module Status")
                .Add("Electricity Display")
                .Add("Event Log and Module Info")
            End With
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")
            ' Uses the same PNodeIndex and ChildIndex rule as the Chinese branches.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If
        ' Resumes painting after whichever branch ran.
        TreeView1.EndUpdate()
    End Sub
End Class
