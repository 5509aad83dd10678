' Rebuilds TreeView1 as a three-level navigation menu whose labels are in one of three languages,
' chosen by the numeric value of InitValue(1): 0 gives Simplified Chinese, 2 gives Traditional
' Chinese and 1 gives English. Each branch adds the same structure: a configuration root with
' twenty keyed children, nine of which get unkeyed sub-items, then a monitoring root with seven
' children, then a calibration root with one or two children. Keyed children are found again by
' key to attach their sub-items, while the three roots are reached by position, so the order of
' additions matters. After the tree is built, Mains_display_on1 is called and TreeView1.EndUpdate
' lets the control repaint.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    ''树节点序号

    '****************************************************
    '函数名称: LoadTree_HGM8110LT()
    '功能说明: 加载设置及查看
    '参 数:    无
    '返 回 值: 无
    '备   注: 无
    '****************************************************
    Public Sub LoadTree_HGM8110LT()
        ' CDbl converts InitValue(1) before comparing, so a numeric string such as "0" selects
        ' this branch, and a value that cannot be converted raises an InvalidCastException before
        ' the tree is touched. A value other than 0, 1 or 2 skips all three branches and leaves
        ' the existing nodes in place, though Mains_display_on1 and EndUpdate still run.
        If CDbl(InitValue(1)) = 0 Then

            ' Clearing first means each call replaces the whole tree instead of appending to it,
            ' so repeated calls do not duplicate nodes, and the positional references .Item(0),
            ' .Item(1) and .Item(2) below land on the roots added in this call.
            TreeView1.Nodes.Clear()
            ' Drawing stays suspended through the whole rebuild and the Mains_display_on1 call,
            ' until the EndUpdate at the end of the method.
            TreeView1.BeginUpdate() ''停止重绘TreeView中的节点，以防止屏幕闪烁
            ' Inside this block a leading dot means the root collection; each nested With rebinds
            ' the dot to a child collection until its End With, after which it refers to the roots
            ' again.
            With TreeView1.Nodes

                ' The first root added becomes .Item(0); it is added without a key, so the code
                ' below reaches it only by that position.
                .Add("模块配置")   ''二级节点
                With .Item(0).Nodes ''三级节点
                    ' Children at this level take a key (first argument) and a display label
                    ' (second); the keys are English strings in all three language branches, so
                    ' lookups such as Nodes("Engine") work whichever language is shown. Example:
                    ' "Engine" is the third child added, so it sits at index 2 of .Item(0).Nodes,
                    ' and Nodes("Engine") finds it by key without relying on that index.
                    .Add("Module", "模块设置")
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

                    ''gsm
                    .Add("GSM", "GSM")

                    ' The key here is "Alternative", while the English branch uses "Alternative
                    ' Config"; each branch's sub-item lookup matches its own key, and if a key and
                    ' its lookup differ, Nodes(key) returns Nothing and the following .Nodes
                    ' access throws a NullReferenceException.
                    .Add("Alternative", "选择性配置")

                    .Add("Expansion", "扩展模块")

                    .Add("AIN24_1", "扩展AIN24模块1")
                    .Add("AIN24_2", "扩展AIN24模块2")

                    .Add("AIN8", "扩展AIN8模块")

                    .Add("PLC", "PLC")

                End With

                'engine 下级
                With .Item(0).Nodes("Engine").Nodes
                    ' Sub-items from here on are added with label text only and no key, so their
                    ' index under the parent is fixed purely by the order of these calls; for
                    ' example the fourth one added here sits at index 3.
                    .Add("发动机选项")
                    .Add("ECU参数显示设置")
                    .Add("发动机电池电压")
                    .Add("转速设置")
                End With

                'Gen 下级
                With .Item(0).Nodes("Gen").Nodes
                    .Add("发电机选项")
                    .Add("发电机电压")
                    .Add("发电机频率")
                End With

                'Sensor 下级
                With .Item(0).Nodes("Sensor").Nodes
                    ' Five sensor sub-items, indexes 0 to 4, with the two programmable sensors
                    ' last.
                    .Add("温度传感器")
                    .Add("油压传感器")
                    .Add("液位传感器")
                    .Add("可编程传感器1")
                    .Add("可编程传感器2")
                End With

                'output 下级
                With .Item(0).Nodes("Output").Nodes
                    ' Ten sub-items: the general relay entry at index 0, six period outputs at
                    ' indexes 1 to 6, then three combined outputs at 7 to 9.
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

                'Alternative config 下级
                With .Item(0).Nodes("Alternative").Nodes
                    ' Three sub-items, indexes 0 to 2, one per configuration.
                    .Add("配置1")
                    .Add("配置2")
                    .Add("配置3")
                End With

                'Expansion 下级
                With .Item(0).Nodes("Expansion").Nodes
                    .Add("扩展输入口1-8")
                    .Add("扩展输入口9-16")
                    .Add("扩展输出口1-16")

                End With

                'Expansion AIN24 1 下级
                With .Item(0).Nodes("AIN24_1").Nodes
                    ' Eleven sub-items: a basic-settings entry at index 0, then sensors 15 to 24
                    ' at indexes 1 to 10. The AIN24_2 list below uses the same labels, so the two
                    ' groups can be told apart only by their parent node.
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

                'Expansion AIN24 2 下级
                With .Item(0).Nodes("AIN24_2").Nodes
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

                'Expansion AIN8下级
                With .Item(0).Nodes("AIN8").Nodes
                    ' Eight sensor sub-items numbered 1 to 8, at indexes 0 to 7.
                    .Add("可编程传感器1")
                    .Add("可编程传感器2")
                    .Add("可编程传感器3")
                    .Add("可编程传感器4")
                    .Add("可编程传感器5")
                    .Add("可编程传感器6")
                    .Add("可编程传感器7")
                    .Add("可编程传感器8")
                End With

                ' Added right after the configuration root, this becomes .Item(1); adding another
                ' root before it would shift the .Item(1) and .Item(2) references below onto the
                ' wrong nodes.
                .Add("模块监控")

                ' Seven children at indexes 0 to 6, none with a key.
                With .Item(1).Nodes
                    .Add("远程控制")
                    .Add("发电机组状态")
                    .Add("数据显示1")
                    .Add("数据显示2")
                    .Add("扩展AIN24模块")
                    .Add("扩展AIN8模块")
                    .Add("历史记录及模块信息")

                End With


                ' Third root, so it is .Item(2); its first child is always added, at index 0.
                .Add("模块校准")
                .Item(2).Nodes.Add("日期/时间及累计数据")
                ' VB And evaluates both operands; the second calibration child appears only when
                ' PNodeIndex is 2 and ChildIndex is 1. For example, PNodeIndex 2 with ChildIndex 0
                ' leaves the calibration root with a single child.
                If PNodeIndex = 2 And ChildIndex = 1 Then
                    .Item(2).Nodes.Add("数据校准")
                End If

            End With

        Else
            ' Reached only when the value is not 0; 2 builds Traditional Chinese labels with the
            ' same keys, order and layout as the branch above.
            If CDbl(InitValue(1)) = 2 Then

                TreeView1.Nodes.Clear()
                TreeView1.BeginUpdate() ''停止重绘TreeView中的节点，以防止屏幕闪烁
                With TreeView1.Nodes

                    .Add("模塊配置")   ''二级节点
                    With .Item(0).Nodes ''三级节点
                        .Add("Module", "模塊設置")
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

                        ''gsm
                        .Add("GSM", "GSM")

                        ' Uses the same "Alternative" key as the Simplified Chinese branch,
                        ' matching the lookup that attaches its three sub-items.
                        .Add("Alternative", "選擇性配置")

                        .Add("Expansion", "擴展模塊")

                        .Add("AIN24_1", "擴展AIN24模塊1")
                        .Add("AIN24_2", "擴展AIN24模塊2")


                        .Add("AIN8", "擴展AIN8模塊")


                        .Add("PLC", "PLC")
                    End With

                    'engine 下級
                    With .Item(0).Nodes("Engine").Nodes
                        .Add("發動機選項")
                        .Add("ECU參數顯示設置")
                        .Add("發動機電池電壓")

                        .Add("轉速設置")
                    End With

                    '''''''''''''''''''Gen 下級'''''''''''''''''''''''
                    With .Item(0).Nodes("Gen").Nodes
                        .Add("發電機選項")
                        .Add("發電機電壓")
                        .Add("發電機頻率")

                    End With

                    'Sensor 下級
                    With .Item(0).Nodes("Sensor").Nodes
                        .Add("溫度傳感器")
                        .Add("油壓傳感器")
                        .Add("液位傳感器")
                        .Add("可編程傳感器1")
                        .Add("可編程傳感器2")

                    End With

                    'output 下級
                    With .Item(0).Nodes("Output").Nodes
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

                    'Alternative config 下级
                    With .Item(0).Nodes("Alternative").Nodes
                        .Add("配置1")
                        .Add("配置2")
                        .Add("配置3")
                    End With

                    'Expansion 下級
                    With .Item(0).Nodes("Expansion").Nodes
                        .Add("擴展輸入口1-8")
                        .Add("擴展輸入口9-16")
                        .Add("擴展輸出口1-16")


                    End With

                    'Expansion AIN24 1 下級
                    With .Item(0).Nodes("AIN24_1").Nodes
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

                    'Expansion AIN24 2 下級
                    With .Item(0).Nodes("AIN24_2").Nodes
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

                    'Expansion AIN8下级
                    With .Item(0).Nodes("AIN8").Nodes
                        .Add("可編程傳感器1")
                        .Add("可編程傳感器2")
                        .Add("可編程傳感器3")
                        .Add("可編程傳感器4")
                        .Add("可編程傳感器5")
                        .Add("可編程傳感器6")
                        .Add("可編程傳感器7")
                        .Add("可編程傳感器8")
                    End With

                    .Add("模塊監控")

                    With .Item(1).Nodes
                        .Add("遠程控制")
                        .Add("發電機組狀態")
                        .Add("數據顯示1")
                        .Add("數據顯示2")
                        .Add("擴展AIN24模塊")
                        .Add("擴展AIN8模塊")
                        .Add("歷史記錄及模塊信息")

                    End With


                    .Add("模塊校準")
                    .Item(2).Nodes.Add("日期/時間及累計數據")
                    ' Same condition as in the other branches, so the calibration root again has
                    ' one or two children.
                    If PNodeIndex = 2 And ChildIndex = 1 Then
                        .Item(2).Nodes.Add("數據校準")
                    End If

                End With

            ElseIf CDbl(InitValue(1)) = 1 Then
                ' English labels are built with the same three roots in the same order and the
                ' same keys, except for the alternative-configuration node.
                TreeView1.Nodes.Clear()

                '节点加载选择
                With TreeView1.Nodes

                    '二级节点1
                    .Add("Module")

                    '三级节点1
                    With .Item(0).Nodes
                        ' Keys match the Chinese branches, so code that looks children up by key
                        ' gets the same nodes in any language.
                        .Add("Module", "Module Settings")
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
                        ''gsm
                        .Add("GSM", "GSM")

                        ''alternate config
                        .Add("Alternative Config", "Alternative Config")

                        ''expansion
                        .Add("Expansion", "Expansion")

                        .Add("AIN24_1", "Expansion AIN24 1")
                        .Add("AIN24_2", "Expansion AIN24 2")

                        .Add("AIN8", "Expansion AIN8")

                        .Add("PLC", "PLC")
                    End With

                    'engine 下級
                    With .Item(0).Nodes("Engine").Nodes
                        .Add("Engine Options")
                        .Add("ECU Parameter Display")
                        .Add("Engine Battery Voltage")
                        .Add("Speed Settings")
                    End With

                    'Gen 下級
                    With .Item(0).Nodes("Gen").Nodes
                        .Add("Gen Options")
                        .Add("Gen Voltage")
                        .Add("Gen Frequency")

                    End With

                    'Sensor 下級
                    With .Item(0).Nodes("Sensor").Nodes
                        .Add("Temperature Sensor")
                        .Add("Pressure Sensor")
                        .Add("Fuel Level Sensor")
                        .Add("Flexible Sensor 1")
                        .Add("Flexible Sensor 2")

                    End With

                    'output 下級
                    With .Item(0).Nodes("Output").Nodes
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

                    'Alternative config 下级
                    With .Item(0).Nodes("Alternative Config").Nodes
                        ' Looked up by "Alternative Config", the key this branch gave the node;
                        ' the Chinese branches use "Alternative" for the same position.
                        .Add("Configuration 1")
                        .Add("Configuration 2")
                        .Add("Configuration 3")
                    End With

                    'Expansion 下級
                    With .Item(0).Nodes("Expansion").Nodes
                        .Add("Expansion Input 1-8")
                        .Add("Expansion Input 9-16")
                        .Add("Expansion Output 1-16")

                    End With

                    'Expansion AIN24 1 下級
                    With .Item(0).Nodes("AIN24_1").Nodes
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

                    'Expansion AIN24 2 下級
                    With .Item(0).Nodes("AIN24_2").Nodes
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

                    'Expansion AIN8下级
                    With .Item(0).Nodes("AIN8").Nodes
                        ' The sub-item labels here differ in wording from the Chinese branches,
                        ' but the count and order are the same: eight items at indexes 0 to 7.
                        .Add("AIN8 Sensor 1")
                        .Add("AIN8 Sensor 2")
                        .Add("AIN8 Sensor 3")
                        .Add("AIN8 Sensor 4")
                        .Add("AIN8 Sensor 5")
                        .Add("AIN8 Sensor 6")
                        .Add("AIN8 Sensor 7")
                        .Add("AIN8 Sensor 8")

                    End With

                    ' Again the second root, reached as .Item(1) just below.
                    .Add("Module Monitoring")

                    With .Item(1).Nodes
                        .Add("Remote Control")
                        .Add("Generator Status")
                        .Add("Data Display 1")
                        .Add("Data Display 2")
                        .Add("Expansion AIN24")
                        .Add("Expansion AIN8")
                        .Add("Event Log and Module Info")
                    End With


                    .Add("Module Calibrate")
                    .Item(2).Nodes.Add("Date/Time and Accumulation")
                    ' With PNodeIndex 2 and ChildIndex 1 this adds "Data Calibrate" at index 1
                    ' under the calibration root; any other pair leaves only the date/time entry.
                    If PNodeIndex = 2 And ChildIndex = 1 Then
                        .Item(2).Nodes.Add("Data Calibrate")
                    End If

                End With

            End If
        End If
        ' Runs after whichever branch was taken, and also when none matched, always before
        ' EndUpdate.
        Call Mains_display_on1()
        ' Ends the update begun in the 0 and 2 branches, so the control repaints the rebuilt tree
        ' in one pass.
        TreeView1.EndUpdate()

    End Sub

End Class
