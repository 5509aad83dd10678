' Rebuilds the form's navigation tree from scratch in one of three label sets, chosen by
' InitValue(1): 0 gives simplified Chinese, 2 gives traditional Chinese and 1 gives English. Each
' branch clears the tree and adds three roots in a fixed order: configuration, monitoring and
' calibration. Code later in the same branch reaches these roots by index 0, 1 and 2. The
' configuration children are added with string keys, and the sub-sections below are found again
' through those keys. After the chosen branch, Mains_display_on1 is called and EndUpdate ends the
' batch; both still run when InitValue(1) matches no branch and the tree is left as it was.
Imports System.IO.Ports
Imports System.Threading
Imports HGM8100N.Define
Imports TEEUI
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no parameters or return value; its result is the contents of TreeView1, built from the
    ''' form fields InitValue, PNodeIndex and ChildIndex.
    ''' </summary>
    Public Sub LoadTree_HGM8151()

        ' The branches are tested in the order 0, 2, 1, and only one of them runs; all three build
        ' the same shape, so only the label text differs between them.
        If InitValue(1) = 0 Then
            ' Clearing first means a repeated call does not duplicate nodes, and it makes the
            ' hard-coded root indexes 0, 1 and 2 used below line up with the roots added in this
            ' call.
            TreeView1.Nodes.Clear()    '清空树的所有节点  
            TreeView1.BeginUpdate()  '树形框在重画的时候屏蔽更新，可以解决闪烁问题

            ' This is the first root after the clear, so it sits at index 0, which every Nodes(0)
            ' lookup below depends on.
            TreeView1.Nodes.Add("模块配置")

            ' Add(key, text) stores the first argument as the node's key and shows the second; the
            ' key blocks below look these nodes up by key, so each key here must stay spelled the
            ' same as in its lookup.
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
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
                .Add("GSM", "GSM")
                .Add("Alternative", "选择性配置")
                .Add("Sync", "同步设置")
                .Add("SyncAdjust", "同步校准")
                .Add("Expansion", "扩展模块")
                .Add("AIN24_1", "扩展AIN24模块1")
                .Add("AIN24_2", "扩展AIN24模块2")
                .Add("AIN8", "扩展AIN8模块")
                .Add("PLC", "PLC")
            End With

            'Engine模块
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                ' Sub-section children are added with text only and have no key. If the "Engine"
                ' key above were renamed, Nodes("Engine") would return Nothing and the With line
                ' would throw a NullReferenceException.
                .Add("发动机选项")
                .Add("ECU参数显示设置")
                .Add("发动机电池电压")
                .Add("转速设置")
            End With

            'Gen模块
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
                .Add("发电机电流")
                .Add("发电机功率")
            End With

            '传感器模块
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("油压传感器")
                .Add("液位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With

            '继电器输出口
            With TreeView1.Nodes(0).Nodes("Output").Nodes
                ' The first of ten Output children is the general relay page, followed by six
                ' time-period outputs and three outputs that combine pairs 1-2, 3-4 and 5-6.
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

            'Software Configuration
            With TreeView1.Nodes(0).Nodes("Alternative").Nodes    '选择性配置
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            'Sync Sys     '同步系统
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("自动同步")
                .Add("同步检测")
                .Add("多机同步")
                .Add("非重要负载设置")
            End With

            'Sync Calibration 同步系统  同步校准
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多机通讯")
                .Add("同步控制")
                .Add("负载控制")
                .Add("负载大小")
                .Add("GOV/AVR")
            End With

            ' These three Expansion children split the inputs into 1-8 and 9-16 but keep all 16
            ' outputs in one node.
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With


            '=========================================================
            'Expansion AIN24 - 1
            With TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
                ' The basic settings node takes child index 0, so the sensor nodes added by the
                ' loop start at index 1.
                .Add("基本设置")
                ' The loop runs from 15 to 24 inclusive, which adds 10 sensor nodes, for 11
                ' children in all under this module.
                For i As Integer = 15 To 24
                    ' The string + i.ToString joins the number to the label, so i = 15 gives
                    ' 可编程传感器15.
                    .Add("可编程传感器" + i.ToString)
                Next
            End With

            'Expansion AIN24 - 2
            With TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
                ' The second AIN24 module repeats the first one's layout and sensor numbers 15 to
                ' 24; only its parent key differs.
                .Add("基本设置")
                For i As Integer = 15 To 24
                    .Add("可编程传感器" + i.ToString)
                Next
            End With

            'Expansion AIN8     
            With TreeView1.Nodes(0).Nodes("AIN8").Nodes
                ' The AIN8 module has no basic settings node, so its eight sensors, numbered 1 to
                ' 8, take child indexes 0 to 7.
                For i As Integer = 1 To 8
                    .Add("可编程传感器" + i.ToString)
                Next
            End With

            '模块监控
            TreeView1.Nodes.Add("模块监控")   '添加根节点Monitor
            ' There are seven monitoring pages in a fixed order; no keys are given, so they can
            ' only be reached by position or text.
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")    '添加远程控制点
                .Add("发电机组状态")   '发电机组状态

                .Add("数据显示1")
                .Add("数据显示2")
                .Add("扩展AIN24模块")
                .Add("扩展AIN8模块")

                .Add("历史记录及模块信息")
            End With

            '模块校准
            TreeView1.Nodes.Add("模块校准")
            ' The calibration root is index 2, and the date, time and accumulated data page is
            ' always its first child.
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")

            ' The data calibration page is added only while PNodeIndex is 2 and ChildIndex is 1.
            ' For example, with PNodeIndex = 2 and ChildIndex = 0 the calibration root keeps just
            ' one child. VB's And evaluates both sides.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If


        ElseIf InitValue(1) = 2 Then
            '===========================================================================
            TreeView1.Nodes.Clear()    '清空树的所有节点  
            TreeView1.BeginUpdate()  '树形框在重画的时候屏蔽更新，可以解决闪烁问题

            ' This traditional-Chinese branch adds the same nodes, keys and order as branch 0, so
            ' positions and key lookups match across the two Chinese label sets.
            TreeView1.Nodes.Add("模塊配置")

            With TreeView1.Nodes(0).Nodes
                ' The keys here are identical to those in branch 0; only the display text uses
                ' traditional characters.
                .Add("Module", "模塊設置")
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
                .Add("GSM", "GSM")
                .Add("Alternative", "選擇性配置")
                .Add("Sync", "同步設置")
                .Add("SyncAdjust", "同步校準")
                .Add("Expansion", "擴展模塊")
                .Add("AIN24_1", "擴展AIN24模塊1")
                .Add("AIN24_2", "擴展AIN24模塊2")
                .Add("AIN8", "擴展AIN8模塊")
                .Add("PLC", "PLC")
            End With

            'Engine模块
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("發動機選項")
                .Add("ECU參數顯示設置")
                .Add("發動機電池電壓")
                .Add("轉速設置")
            End With

            'Gen模块
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("發電機選項")
                .Add("發電機電壓")
                .Add("發電機頻率")
                .Add("發電機電流")
                .Add("發電機功率")
            End With


            '传感器模块
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("溫度傳感器")
                .Add("油壓傳感器")
                .Add("液位傳感器")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
            End With

            '继电器输出口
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

            'Software Configuration
            With TreeView1.Nodes(0).Nodes("Alternative").Nodes    '选择性配置
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            'Sync Sys     '同步系统
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("自動同步")
                .Add("同步檢測")
                .Add("多機同步")
                .Add("非重要負載設置")
            End With

            'Sync Calibration 同步系统  同步校准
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


            '=========================================================
            'Expansion AIN24 - 1
            With TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
                .Add("基本設置")
                For i As Integer = 15 To 24
                    .Add("可編程傳感器" + i.ToString)
                Next
            End With

            'Expansion AIN24 - 2
            With TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
                .Add("基本設置")
                For i As Integer = 15 To 24
                    .Add("可編程傳感器" + i.ToString)
                Next
            End With

            'Expansion AIN8     
            With TreeView1.Nodes(0).Nodes("AIN8").Nodes
                ' The loop has the same bounds as in branch 0: eight sensor nodes, numbered 1 to
                ' 8.
                For i As Integer = 1 To 8

                    .Add("可編程傳感器" + i.ToString)
                Next
            End With

            '模块监控
            TreeView1.Nodes.Add("模塊監控")   '添加根节点Monitor
            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")    '添加远程控制点
                .Add("發電機組狀態")   '发电机组状态

                .Add("數據顯示1")
                .Add("數據顯示2")
                .Add("擴展AIN24模塊")
                .Add("擴展AIN8模塊")

                .Add("歷史記錄及模塊信息")
            End With

            '模块校准
            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")

            ' This condition is the same one used in branch 0, so the second calibration child
            ' appears under the same form state in both Chinese modes.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf InitValue(1) = 1 Then
            '===========================================================================
            TreeView1.Nodes.Clear()    '清空树的所有节点  

            ' The root is added by text alone and has no key; like the Chinese roots, it is
            ' reached only by index 0.
            TreeView1.Nodes.Add("Module")

            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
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
                .Add("GSM", "GSM")
                ' Here the key is "Alternative Config", not "Alternative" as in the Chinese
                ' branches, so a lookup by key "Alternative" returns Nothing while InitValue(1) is
                ' 1.
                .Add("Alternative Config", "Alternative Config")
                .Add("Sync", "Sync")
                .Add("SyncAdjust", "Sync Calibration")
                .Add("Expansion", "Expansion")
                .Add("AIN24_1", "Expansion AIN24 1")
                .Add("AIN24_2", "Expansion AIN24 2")
                .Add("AIN8", "Expansion AIN8")
                .Add("PLC", "PLC")
            End With

            'Engine模块
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("Engine Options")
                .Add("ECU Parameter Display")
                .Add("Engine Battery Voltage")
                .Add("Speed Settings")
            End With

            'Gen模块
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("Gen Options")
                .Add("Gen Voltage")
                .Add("Gen Frequency")
                .Add("Gen Current")
                .Add("Gen Power")
            End With

            '传感器模块
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("Temperature Sensor")
                .Add("Pressure Sensor")
                .Add("Fuel Level Sensor")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
            End With

            '继电器输出口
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

            'Software Configuration
            With TreeView1.Nodes(0).Nodes("Alternative Config").Nodes    '选择性配置
                ' The lookup key on the With line matches the English key added above; changing
                ' one without the other breaks this block.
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

            'Sync Calibration 同步系统  同步校准
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                ' The five Sync Calibration children line up in position with the five Chinese
                ' ones, from MSC through GOV/AVR.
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
            '=========================================================
            'Expansion AIN24 - 1
            With TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
                .Add("Basic Settings")
                For i As Integer = 15 To 24
                    ' As in the Chinese branches, this adds sensors 15 to 24 after Basic Settings;
                    ' for example, i = 24 gives "Flexible Sensor 24".
                    .Add("Flexible Sensor " + i.ToString)
                Next
            End With

            'Expansion AIN24 - 2
            With TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
                .Add("Basic Settings")
                For i As Integer = 15 To 24
                    .Add("Flexible Sensor " + i.ToString)
                Next
            End With

            'Expansion AIN8     
            With TreeView1.Nodes(0).Nodes("AIN8").Nodes
                For i As Integer = 1 To 8
                    ' The English AIN8 labels read "AIN8 Sensor n" rather than reusing the
                    ' flexible sensor wording, but the count, 1 to 8, is the same as in the
                    ' Chinese branches.
                    .Add("AIN8 Sensor " + i.ToString)
                Next
            End With
            '=========================================================
            '模块监控
            TreeView1.Nodes.Add("Module Monitoring")   '添加根节点Monitor
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")    '添加远程控制点
                .Add("Generator Status")   '发电机组状态

                .Add("Data Display 1")
                .Add("Data Display 2")

                .Add("Expansion AIN24")
                .Add("Expansion AIN8")

                .Add("Event Log and Module Info")
            End With

            '模块校准
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")

            ' This repeats the PNodeIndex = 2 and ChildIndex = 1 gate, so the English calibration
            ' root also has one or two children.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If
        End If

        ' This call comes after the If block, so it runs whichever label set was built, and also
        ' when none was.
        Call Mains_display_on1()  '电网 显示修改
        ' The tree is redrawn once, here, after all nodes exist, rather than once for each Add.
        TreeView1.EndUpdate() '在开始修改树节点的时候掉用BeginUpdate方法，在修改完成后EndUpdate方法被调用，这样修改节点时不会出现闪烁
    End Sub

End Class
