' Rebuilds the form's navigation tree from scratch, using one of three text sets chosen by
' Define.InitValue(1): 0 gives simplified Chinese labels, 2 gives traditional Chinese and 1 gives
' English. Each branch adds three roots in a fixed order (configuration, monitoring, calibration),
' so the method can reach them as Nodes.Item(0), (1) and (2). The configuration pages get string
' keys so their sub-pages can be attached by key lookup. Whichever branch runs,
' Common.Mains_display_on1 is then called and tree painting resumes. Option Strict Off permits
' implicit narrowing conversions and late binding in this file.
Option Strict Off
Option Explicit On


Partial Public Class FrmMain
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Clears and repopulates TreeView1. For an InitValue(1) other than 0, 1 or 2 no branch runs,
	''' so the existing nodes stay as they were and only the two closing calls execute.
	''' </summary>
	Public Sub LoadTree_HGM8151Z()
		' The branches test 0 first, then 2, then 1; each builds the same tree shape.
		If Define.InitValue(1) = 0 Then
			' Clearing before adding is what makes the root indices 0, 1 and 2 used below valid.
			' Without it the new roots would be appended after the old ones, and Item(0) would
			' still be the old first root.
			TreeView1.Nodes.Clear()
			' Suspends repainting while the many nodes are added; the EndUpdate at the end of the
			' method resumes it.
			TreeView1.BeginUpdate()

			' First root, index 0, holding the configuration pages.
			TreeView1.Nodes.Add("模块配置")
			
			
			' In each Add the first argument is the node key and the second is its shown text.
			' These keys are the ones the With blocks below pass to Nodes.Item, so renaming a key
			' means renaming its lookup too. The string indexer returns Nothing for an unknown
			' key, and the .Nodes after it would then throw. Positions run from Module at 0 to PLC
			' at 21; for example, Engine is child 2 and Sync is child 13.
			With TreeView1.Nodes.Item(0).Nodes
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
			' Sub-pages are added with text only and no key, so they can be found only by position
			' or by text. Engine gets children 0 to 3.
			With TreeView1.Nodes.Item(0).Nodes.Item("Engine").Nodes
				.Add("发动机选项")
				.Add("ECU参数显示设置")
				.Add("发动机电池电压")
				.Add("转速设置")
			End With
			' Five generator sub-pages at positions 0 to 4, with the options page first.
			With TreeView1.Nodes.Item(0).Nodes.Item("Gen").Nodes
				.Add("发电机选项")
				.Add("发电机电压")
				.Add("发电机频率")
				.Add("发电机电流")
				.Add("发电机功率")
			End With
			' Five sensor sub-pages: the three fixed sensors at 0 to 2, then the two programmable
			' ones at 3 and 4.
			With TreeView1.Nodes.Item(0).Nodes.Item("Sensor").Nodes
				.Add("温度传感器")
				.Add("油压传感器")
				.Add("液位传感器")
				.Add("可编程传感器1")
				.Add("可编程传感器2")
			End With
			' Ten children: the relay output page at 0, six time-period outputs at 1 to 6, and
			' three combined outputs at 7 to 9.
			With TreeView1.Nodes.Item(0).Nodes.Item("Output").Nodes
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
            ' Three alternative configurations at positions 0 to 2; the key "Alternative" must
            ' match the one added at position 12 above.
            With TreeView1.Nodes.Item(0).Nodes.Item("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            ' Four sync sub-pages; the last one, at position 3, is the non-essential load page.
            With TreeView1.Nodes.Item(0).Nodes.Item("Sync").Nodes
                .Add("自动同步")
                .Add("同步检测")
                .Add("多机同步")
                .Add("非重要负载设置")
            End With
            ' Five sync calibration sub-pages, with GOV/AVR last at position 4.
            With TreeView1.Nodes.Item(0).Nodes.Item("SyncAdjust").Nodes
                .Add("多机通讯")
                .Add("同步控制")
                .Add("负载控制")
                .Add("负载大小")
                .Add("GOV/AVR")
            End With
            ' Three expansion pages: inputs 1-8, inputs 9-16 and outputs 1-16.
            With TreeView1.Nodes.Item(0).Nodes.Item("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With
            ' Each AIN24 page gets a basic-settings node at 0 followed by ten sensor nodes at 1 to
            ' 10, eleven in total. The sensor labels are numbered 15 to 24, so label n sits at
            ' position n minus 14.
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN24_1").Nodes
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
            ' Same eleven-node layout and labels as the first AIN24 page.
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN24_2").Nodes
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
            ' No basic-settings node here, so sensor n sits at position n minus 1, e.g. sensor 8
            ' at 7.
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN8").Nodes
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("可编程传感器4")
                .Add("可编程传感器5")
                .Add("可编程传感器6")
                .Add("可编程传感器7")
                .Add("可编程传感器8")
            End With
            ' Basic settings at 0, sensors 1 to 3 at positions 1 to 3, digital inputs at 4 and
            ' outputs at 5.
            With TreeView1.Nodes.Item(0).Nodes.Item("MIO19_1").Nodes
                .Add("基本设置")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("开关量输入口设置")
                .Add("开关量输出口设置")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("MIO19_2").Nodes
                .Add("基本设置")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
                .Add("可编程传感器3")
                .Add("开关量输入口设置")
                .Add("开关量输出口设置")
            End With

			' Second root, index 1, holding nine keyless monitoring pages; the history and module
			' info page is last at position 8.
			TreeView1.Nodes.Add("模块监控")
			With TreeView1.Nodes.Item(1).Nodes
				.Add("远程控制")
				.Add("发电机组状态")
				.Add("数据显示1")
				.Add("数据显示2")
                .Add("扩展AIN24模块")
                .Add("扩展AIN8模块")
                .Add("扩展MIO19Z模块")
                .Add("扩展I/O")
                .Add("历史记录及模块信息")

			End With

			' Third root, index 2. Its date/time child is always added first, at position 0.
			TreeView1.Nodes.Add("模块校准")
			TreeView1.Nodes.Item(2).Nodes.Add("日期/时间及累计数据")
			' The second calibration child appears only when PNodeIndex is 2 and ChildIndex is 1
			' at the time of the rebuild. For example, with 2 and 1 the root ends with two
			' children, and with 2 and 0 it has one. VB's And evaluates both comparisons.
			If PNodeIndex = 2 And ChildIndex = 1 Then
				TreeView1.Nodes.Item(2).Nodes.Add("数据校准")
			End If


		ElseIf Define.InitValue(1) = 2 Then
			' Builds the same tree as the 0 branch, key for key and position for position, with
			' traditional Chinese text. The keys are identical, so the key lookups below behave
			' the same.
			TreeView1.Nodes.Clear()
			TreeView1.BeginUpdate()

			TreeView1.Nodes.Add("模塊配置")

			With TreeView1.Nodes.Item(0).Nodes
				' Keys match the first branch exactly; only the second, displayed argument
				' changes.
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
			With TreeView1.Nodes.Item(0).Nodes.Item("Engine").Nodes
				.Add("發動機選項")
				.Add("ECU參數顯示設置")
				.Add("發動機電池電壓")
				.Add("轉速設置")
			End With
			With TreeView1.Nodes.Item(0).Nodes.Item("Gen").Nodes
				.Add("發電機選項")
				.Add("發電機電壓")
				.Add("發電機頻率")
				.Add("發電機電流")
				.Add("發電機功率")
			End With
			With TreeView1.Nodes.Item(0).Nodes.Item("Sensor").Nodes
				.Add("溫度傳感器")
				.Add("油壓傳感器")
				.Add("液位傳感器")
				.Add("可編程傳感器1")
				.Add("可編程傳感器2")
			End With
			With TreeView1.Nodes.Item(0).Nodes.Item("Output").Nodes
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
            With TreeView1.Nodes.Item(0).Nodes.Item("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("Sync").Nodes
                .Add("自動同步")
                .Add("同步檢測")
                .Add("多機同步")
                .Add("非重要負載設置")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("SyncAdjust").Nodes
                .Add("多機通訊")
                .Add("同步控制")
                .Add("負載控制")
                .Add("負載大小")
                .Add("GOV/AVR")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("Expansion").Nodes
                .Add("擴展輸入口1-8")
                .Add("擴展輸入口9-16")
                .Add("擴展輸出口1-16")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN24_1").Nodes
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
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN24_2").Nodes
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
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN8").Nodes
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
                .Add("可編程傳感器3")
                .Add("可編程傳感器4")
                .Add("可編程傳感器5")
                .Add("可編程傳感器6")
                .Add("可編程傳感器7")
                .Add("可編程傳感器8")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("MIO19_1").Nodes
                .Add("基本設置")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
                .Add("可編程傳感器3")
                .Add("開關量輸入口設置")
                .Add("開關量輸出口設置")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("MIO19_2").Nodes
                .Add("基本設置")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
                .Add("可編程傳感器3")
                .Add("開關量輸入口設置")
                .Add("開關量輸出口設置")
            End With


			TreeView1.Nodes.Add("模塊監控")
			With TreeView1.Nodes.Item(1).Nodes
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
			TreeView1.Nodes.Item(2).Nodes.Add("日期/時間及累計數據")
			If PNodeIndex = 2 And ChildIndex = 1 Then
				TreeView1.Nodes.Item(2).Nodes.Add("數據校準")
			End If


		ElseIf Define.InitValue(1) = 1 Then
			' English text, with the same three roots in the same order.
			TreeView1.Nodes.Clear()

			TreeView1.Nodes.Add("Module")
			With TreeView1.Nodes.Item(0).Nodes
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
                ' This branch keys the alternative-configuration node as "Alternative Config"
                ' rather than "Alternative". The lookup further down uses the same key, and the
                ' node still sits at position 12.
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
			With TreeView1.Nodes.Item(0).Nodes.Item("Engine").Nodes
				.Add("Engine Options")
				.Add("ECU Parameter Display")
				.Add("Engine Battery Voltage")
				.Add("Speed Settings")
			End With
			With TreeView1.Nodes.Item(0).Nodes.Item("Gen").Nodes
				.Add("Gen Options")
				.Add("Gen Voltage")
				.Add("Gen Frequency")
				.Add("Gen Current")
				.Add("Gen Power")
			End With
			With TreeView1.Nodes.Item(0).Nodes.Item("Sensor").Nodes
				.Add("Temperature Sensor")
				.Add("Pressure Sensor")
				.Add("Fuel Level Sensor")
				.Add("Flexible Sensor 1")
				.Add("Flexible Sensor 2")
			End With
			With TreeView1.Nodes.Item(0).Nodes.Item("Output").Nodes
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
            ' Must use "Alternative Config", the key given in this branch; "Alternative" would
            ' return Nothing here.
            With TreeView1.Nodes.Item(0).Nodes.Item("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("Sync").Nodes
                .Add("Auto Sync")
                .Add("Check Sync")
                .Add("Multi Sync")
                .Add("Load Shedding Control")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("SyncAdjust").Nodes
                .Add("MSC")
                .Add("Sync Control")
                .Add("Load Control")
                .Add("Load Levels")
                .Add("GOV/AVR")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("Expansion").Nodes
                .Add("Expansion Input 1-8")
                .Add("Expansion Input 9-16")
                .Add("Expansion Output 1-16")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN24_1").Nodes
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
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN24_2").Nodes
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
            ' Eight nodes labelled as AIN8 sensors, at positions 0 to 7.
            With TreeView1.Nodes.Item(0).Nodes.Item("AIN8").Nodes
                .Add("AIN8 Sensor 1")
                .Add("AIN8 Sensor 2")
                .Add("AIN8 Sensor 3")
                .Add("AIN8 Sensor 4")
                .Add("AIN8 Sensor 5")
                .Add("AIN8 Sensor 6")
                .Add("AIN8 Sensor 7")
                .Add("AIN8 Sensor 8")
            End With
            ' The children come in a different order from the two Chinese branches: basic settings
            ' at 0, digital inputs at 1, digital outputs at 2, and sensors 1 to 3 at positions 3
            ' to 5.
            With TreeView1.Nodes.Item(0).Nodes.Item("MIO19_1").Nodes
                .Add("Basic Settings")
                .Add("Digital Inputs")
                .Add("Digital Outputs")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
                .Add("Flexible Sensor 3")
            End With
            With TreeView1.Nodes.Item(0).Nodes.Item("MIO19_2").Nodes
                .Add("Basic Settings")
                .Add("Digital Inputs")
                .Add("Digital Outputs")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
                .Add("Flexible Sensor 3")
            End With



			' Second root, index 1, with the same nine monitoring pages in the same order as the
			' Chinese branches.
			TreeView1.Nodes.Add("Module Monitoring")
			With TreeView1.Nodes.Item(1).Nodes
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

			' Third root, index 2, with the date/time child always at position 0.
			TreeView1.Nodes.Add("Module Calibrate")
			TreeView1.Nodes.Item(2).Nodes.Add("Date/Time and Accumulation")
			' Same condition as in the other branches: the calibration child is added only when
			' PNodeIndex is 2 and ChildIndex is 1.
			If PNodeIndex = 2 And ChildIndex = 1 Then
				TreeView1.Nodes.Item(2).Nodes.Add("Data Calibrate")
			End If

		End If


		' Runs after whichever branch has rebuilt the tree, or none, and before painting resumes.
		Call Common.Mains_display_on1()


		' Resumes painting so the rebuilt tree is drawn in one pass. It runs for every
		' InitValue(1) value, including those that match no branch.
		TreeView1.EndUpdate()

	End Sub


End Class
