' Rebuilds TreeView1 as a navigation tree, with label text chosen by InitValue(1): 0 gives
' simplified Chinese text, 2 traditional Chinese and 1 English. Each branch clears the tree and
' then adds three root nodes in a fixed order, so the positional lookups Nodes(0), Nodes(1) and
' Nodes(2) reach configuration, monitoring and calibration. Configuration children are added with
' a key as well as text, and their sub-lists are then attached by looking those keys up. An extra
' calibration entry appears only when PNodeIndex is 2 and ChildIndex is 1 at the time of the call.
' After the branch, Mains_display_on1 runs and EndUpdate lets the tree repaint.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If InitValue(1) is anything other than 0, 1 or 2, no branch runs and the tree keeps its
    ''' current nodes, but Mains_display_on1 and EndUpdate at the end still run.
    ''' </summary>
    Public Sub LoadTree_HGM8120Z()
        ' Branch for InitValue(1) = 0, which fills the tree with simplified Chinese labels.
        If InitValue(1) = 0 Then
            ' Clearing first restarts the root indexes at 0; without it a second call would append
            ' duplicate roots, and Nodes(0) would still point at the old configuration root.
            TreeView1.Nodes.Clear()
            ' Suspends repainting while many nodes are added; the matching EndUpdate is the call
            ' after the If block.
            TreeView1.BeginUpdate()


            ' Added first after Clear, so this configuration root is Nodes(0) for all lookups
            ' below.
            TreeView1.Nodes.Add("模块配置")
            ' The Add(key, text) overload gives each child a key for the Nodes("...") lookups
            ' below and a separate display text; the order of these calls fixes the indexes noted
            ' in the trailing comments, e.g. "Mains" is child 1 and "Output" child 11.
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
                .Add("Mains", "市电设置") '(1)
                .Add("Timer", "定时器设置")
                .Add("Engine", "发动机设置") '(3)
                .Add("Gen", "发电机设置") '(4)
                .Add("Load", "负载设置")   '(5)
                .Add("Switch", "开关设置")
                .Add("Sensor", "模拟传感器设置") '(7)
                .Add("Louver", "百叶窗设置") '(8)
                .Add("Smart Preheat", "智能预热")
                .Add("Input", "开关量输入口设置") '(10)
                .Add("Output", "继电器输出口设置") '(11)
                .Add("Network", "网络设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("GSM", "GSM")
                .Add("Alternative", "选择性配置") '(17)
                .Add("Expansion", "扩展模块")
                .Add("AIN24_1", "扩展AIN24模块1") '(19)
                .Add("AIN24_2", "扩展AIN24模块2") '(20)
                .Add("AIN8", "扩展AIN8模块") '(21)
                .Add("PLC", "PLC")
            End With
            ' The string indexer of TreeNodeCollection matches keys without regard to case and
            ' returns Nothing when no key matches, so a misspelt key here would throw a
            ' NullReferenceException on .Nodes.
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市电选项")
                .Add("市电电压")
                .Add("市电频率")
            End With
            ' Engine gets four children, reachable only by index 0 to 3 because they are added
            ' with text and no key.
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
            End With
            ' Five keyless children: three fixed sensors at indexes 0 to 2, then programmable
            ' sensors 1 and 2 at indexes 3 and 4.
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("油压传感器")
                .Add("液位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With
            ' Ten children: index 0 is the relay output list, indexes 1 to 6 the six time-period
            ' outputs, and indexes 7 to 9 the three combined outputs, e.g. "1-2" sits at index 7.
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
            ' Three keyless children in the order inputs 1-8, inputs 9-16, outputs 1-16.
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With
            ' Eleven children: index 0 is the basic settings node and the sensors follow, so the
            ' node labelled n sits at index n - 14, e.g. sensor 15 at index 1 and sensor 24 at
            ' index 10.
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
            ' Carries exactly the same eleven labels as AIN24_1, so a node's text alone does not
            ' show which module it belongs to; the parent node has to be checked.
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
            ' Unlike the AIN24 lists there is no basic settings node, so index i holds sensor i +
            ' 1, e.g. index 0 is sensor 1 and index 7 is sensor 8.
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
            '模块监控节点
            TreeView1.Nodes.Add("模块监控")
            ' Nodes(1) is the monitoring root because it was the second root added after Clear;
            ' its eight keyless children follow the indexes in the trailing comments.
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")     '(0)
                .Add("发电机组状态") '(1)
                .Add("数据显示1") '(2)
                .Add("数据显示2") '(3)
                .Add("扩展AIN24模块") '(4)
                .Add("扩展AIN8模块") '(5)
                .Add("扩展I/O") '(6)
                .Add("历史记录及模块信息") '(7)
            End With
            '模块校准
            TreeView1.Nodes.Add("模块校准")
            ' Added unconditionally, so this node is always child 0 of the calibration root
            ' Nodes(2).
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' The data calibration node is added only when PNodeIndex equals 2 and ChildIndex
            ' equals 1, where it becomes child 1 of Nodes(2); a rebuild under any other pair of
            ' values leaves it out.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If
        ElseIf InitValue(1) = 2 Then
            ' As in the first branch, clearing resets the root indexes so Nodes(0), Nodes(1) and
            ' Nodes(2) below refer to the roots added here.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()


            TreeView1.Nodes.Add("模塊配置")
            ' Same keys in the same order as the first branch, so the indexes in the trailing
            ' comments still hold.
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                .Add("Mains", "市電設置") '(1)
                .Add("Timer", "定時器設置")
                .Add("Engine", "發動機設置") '(3)
                .Add("Gen", "發電機設置") '(4)
                .Add("Load", "負載設置")   '(5)
                .Add("Switch", "開關設置")
                .Add("Sensor", "模擬傳感器設置") '(7)
                .Add("Louver", "百葉窗設置") '(8)
                .Add("Smart Preheat", "智能預熱")
                .Add("Input", "開關量輸入口設置") '(10)
                .Add("Output", "繼電器輸出口設置") '(11)
                .Add("Network", "網絡設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("GSM", "GSM")
                .Add("Alternative", "選擇性配置") '(17)
                .Add("Expansion", "擴展模塊")
                .Add("AIN24_1", "擴展AIN24模塊1") '(19)
                .Add("AIN24_2", "擴展AIN24模塊2") '(20)
                .Add("AIN8", "擴展AIN8模塊") '(21)
                .Add("PLC", "PLC")
            End With
            ' These lookups use the keys added just above; a key that is missing there makes the
            ' indexer return Nothing and the access to .Nodes fails.
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市電選項")
                .Add("市電電壓")
                .Add("市電頻率")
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
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("擴展輸入口1-8")
                .Add("擴展輸入口9-16")
                .Add("擴展輸出口1-16")
            End With
            ' Same layout as the simplified Chinese branch: basic settings at index 0 and the
            ' sensor labelled n at index n - 14.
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
            '模块监控节点
            TreeView1.Nodes.Add("模塊監控")
            ' Monitoring root is Nodes(1) here too, with the same eight child positions.
            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")     '(0)
                .Add("發電機組狀態") '(1)
                .Add("數據顯示1") '(2)
                .Add("數據顯示2") '(3)
                .Add("擴展AIN24模塊") '(4)
                .Add("擴展AIN8模塊") '(5)
                .Add("擴展I/O") '(6)
                .Add("歷史記錄及模塊信息") '(7)
            End With
            '模块校准
            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            ' Same condition as in the other branches: the extra calibration node is added only
            ' for PNodeIndex 2 and ChildIndex 1.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf InitValue(1) = 1 Then
            ' Clearing resets root indexes, so the English roots become Nodes(0) to Nodes(2).
            TreeView1.Nodes.Clear()


            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Mains", "Mains") '(1)
                .Add("Timer", "Timers")
                .Add("Engine", "Engine") '(3)
                .Add("Gen", "Generator") '(4)
                .Add("Load", "Load")   '(5)
                .Add("Switch", "Switch")
                .Add("Sensor", "Sensor") '(7)
                .Add("Louver", "Louver") '(8)
                .Add("Smart Preheat", "Smart Preheat")
                .Add("Input", "Digital Inputs") '(10)
                .Add("Output", "Relay Outputs") '(11)
                .Add("Network", "Network")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                .Add("GSM", "GSM")
                ' The key differs from "Alternative" in the other two branches, so any lookup of
                ' this node by key has to use the string that matches the current language branch.
                .Add("Alternative Config", "Alternative Config") '(17)
                .Add("Expansion", "Expansion")
                .Add("AIN24_1", "Expansion AIN24 1") '(19)
                .Add("AIN24_2", "Expansion AIN24 2") '(20)
                .Add("AIN8", "Expansion AIN8") '(21)
                .Add("PLC", "PLC")
            End With
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("Mains Options")
                .Add("Mains Voltage")
                .Add("Mains Frequency")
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
            ' This lookup has to use the same "Alternative Config" key as the Add call above,
            ' otherwise the indexer returns Nothing.
            With TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")

            End With
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("Expansion Input 1-8")
                .Add("Expansion Input 9-16")
                .Add("Expansion Output 1-16")
            End With
            ' Index 0 is basic settings, and the sensor labelled n sits at index n - 14, as in the
            ' Chinese branches.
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
            ' Eight keyless children with no basic settings node, so index i holds AIN8 sensor i +
            ' 1.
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
            '模块监控节点
            TreeView1.Nodes.Add("Module Monitoring")
            ' Eight monitoring children in the same order as the Chinese branches, so index-based
            ' handling matches across languages.
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")     '(0)
                .Add("Generator Status") '(1)
                .Add("Data Display 1") '(2)
                .Add("Data Display 2") '(3)
                .Add("Expansion AIN24") '(4)
                .Add("Expansion AIN8") '(5)
                .Add("Expansion I/O") '(6)
                .Add("Event Log and Module Info") '(7)
            End With
            '模块校准
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")
            ' Adds the data calibration node only when PNodeIndex is 2 and ChildIndex is 1, making
            ' it child 1 of the calibration root.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If
        End If
        ' Runs after whichever branch was taken, and also when none was, so it always sees the
        ' tree in its rebuilt or unchanged state.
        Mains_display_on1()
        ' Resumes drawing of the tree after the bulk adds; it runs on every path, including the
        ' ones where no node was added.
        TreeView1.EndUpdate()

    End Sub
End Class
