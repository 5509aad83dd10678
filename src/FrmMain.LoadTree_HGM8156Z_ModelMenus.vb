' Builds the settings tree in one of three languages, and handles menu items that either start a
' fresh configuration for a chosen model or switch the current model without resetting data.
' First-level tree nodes carry fixed English keys, so sub-nodes are attached by key lookup
' whichever language supplies the visible text, while the three roots are reached by position. The
' handlers share form-wide state: InitValue(0) holds the model string, InitValue(1) picks the tree
' language, and IndataConfig, InitConfig and PLC_Count hold the working configuration. Every
' handler stores the model first, then calls SetCurrentControl, ComCheck and TreeLanguage, and
' ends by expanding and selecting a node in the rebuilt tree.
Option Explicit On

Imports System.Threading

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "HGM8156Z  树菜单点击处理过程"
    ''' <summary>
    ''' Rebuilds TreeView1 from scratch. InitValue(1) chooses the text set: 0 gives simplified
    ''' Chinese, 2 traditional Chinese and 1 English, and any other value leaves the tree as it was.
    ''' Each branch builds the same shape: root 0 with fourteen keyed children, five of which
    ''' (Mains, Gen, Output, Sync, SyncAdjust) get children of their own, root 1 with three
    ''' children, and root 2 with one or two.
    ''' </summary>
    Public Sub LoadTree_HGM8156Z()    'index=0  中文, 1=英文, 2=台文,根据不同的语言，取不同的菜单名
        If InitValue(1) = 0 Then
            With TreeView1
                ' Clearing first means each rebuild replaces the previous tree instead of
                ' appending a second copy of every node.
                .Nodes.Clear()
                ' Suspends repainting while the nodes are added; the matching EndUpdate is the
                ' single call after the If block.
                .BeginUpdate()
                .Nodes.Add("模块配置")
                ' Add(key, text) gives each node a key that stays the same in every language
                ' branch. The Nodes("Mains")-style lookups below find nodes by that key, and a
                ' lookup on a key that does not exist returns Nothing, so changing a key here
                ' without changing its lookup makes the following With throw.
                With .Nodes(0).Nodes
                    .Add("Module", "模块设置")
                    .Add("Mains", "市电设置")
                    .Add("Timer", "定时器设置")
                    .Add("Voltage", "供电电池电压")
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

                ' These lookups work only because the keyed first-level nodes above were added
                ' before them. Only the fifth child gets a key, "MainSync"; the other four can be
                ' found only by text or position.
                With .Nodes(0).Nodes("Mains").Nodes
                    .Add("市电选项")
                    .Add("市电电压")
                    .Add("市电频率")
                    .Add("电流/功率")
                    .Add("MainSync", "市电解列")
                End With

                ' The three bus children have no keys; they are reachable only by index 0 to 2
                ' under the "Gen" node.
                With .Nodes(0).Nodes("Gen").Nodes
                    .Add("母排选项")
                    .Add("母排电流")
                    .Add("母排功率")
                End With

                ' Four children: the first repeats the parent's text, and the next three cover
                ' combined outputs in pairs 1-2, 3-4 and 5-6.
                With .Nodes(0).Nodes("Output").Nodes
                    .Add("继电器输出口设置")
                    .Add("自定义组合输出1-2")
                    .Add("自定义组合输出3-4")
                    .Add("自定义组合输出5-6")
                End With

                With .Nodes(0).Nodes("Sync").Nodes
                    .Add("同步检测")
                    .Add("多机同步")
                End With

                ' The "SyncAdjust" node gets four unkeyed children, at indexes 0 to 3 in the order
                ' added.
                With .Nodes(0).Nodes("SyncAdjust").Nodes
                    .Add("多机通讯")
                    .Add("同步控制")
                    .Add("负载控制")
                    .Add("负载大小")
                End With

                ' Root nodes have no keys, so they are reached by position: 0 is configuration, 1
                ' monitoring, 2 calibration. This holds only because they are added in exactly
                ' this order.
                .Nodes.Add("模块监控")
                With .Nodes(1).Nodes
                    .Add("模块状态")
                    .Add("电量显示")
                    .Add("历史记录及模块信息")
                End With

                .Nodes.Add("模块校准")
                .Nodes(2).Nodes.Add("日期/时间及累计数据")
                ' The second calibration node exists only when PNodeIndex is 2 and ChildIndex is 1
                ' at the moment of the rebuild. With any other pair, for example PNodeIndex 2 and
                ' ChildIndex 0, root 2 has a single child.
                If PNodeIndex = 2 And ChildIndex = 1 Then
                    .Nodes(2).Nodes.Add("数据校准")
                End If
            End With
        ElseIf InitValue(1) = 2 Then
            With TreeView1
                .Nodes.Clear()
                .BeginUpdate()
                .Nodes.Add("模塊配置")
                With .Nodes(0).Nodes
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

                ' Same key lookup as in the first branch; "MainSync" again keys the fifth child.
                With .Nodes(0).Nodes("Mains").Nodes
                    .Add("市電選項")
                    .Add("市電電壓")
                    .Add("市電頻率")
                    .Add("電流/功率")
                    .Add("MainSync", "市電解列")
                End With

                With .Nodes(0).Nodes("Gen").Nodes
                    .Add("母排選項")
                    .Add("母排電流")
                    .Add("母排功率")
                End With

                With .Nodes(0).Nodes("Output").Nodes
                    .Add("繼電器輸出口設置")
                    .Add("自定義組合輸出1-2")
                    .Add("自定義組合輸出3-4")
                    .Add("自定義組合輸出5-6")
                End With

                With .Nodes(0).Nodes("Sync").Nodes
                    .Add("同步檢測")
                    .Add("多機同步")
                End With

                With .Nodes(0).Nodes("SyncAdjust").Nodes
                    .Add("多機通訊")
                    .Add("同步控制")
                    .Add("負載控制")
                    .Add("負載大小")
                End With

                .Nodes.Add("模塊監控")
                With .Nodes(1).Nodes
                    .Add("模塊狀態")
                    .Add("電量顯示")
                    .Add("歷史記錄及模塊信息")
                End With

                .Nodes.Add("模塊校準")
                .Nodes(2).Nodes.Add("日期/時間及累計數據")
                ' Same condition as in the simplified-Chinese branch, so the calibration root has
                ' two children only for PNodeIndex 2 with ChildIndex 1.
                If PNodeIndex = 2 And ChildIndex = 1 Then
                    .Nodes(2).Nodes.Add("數據校準")
                End If
            End With
        ElseIf InitValue(1) = 1 Then    '英文
            ' English text with the same keys and child order as the two Chinese branches, so
            ' positional indexes mean the same node in all three languages.
            With TreeView1
                .Nodes.Clear()
                .Nodes.Add("Module")
                With .Nodes(0).Nodes
                    .Add("Module", "Module Settings")
                    .Add("Mains", "Mains")
                    .Add("Timer", "Timers")
                    .Add("Voltage", "Battery Voltage")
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

                With .Nodes(0).Nodes("Mains").Nodes
                    .Add("Mains Options")
                    .Add("Mains Voltage")
                    .Add("Mains Frequency")
                    .Add("Current/Power")
                    ' Keyed "MainSync" exactly as in the other branches, so a lookup by that key
                    ' finds this node in any language.
                    .Add("MainSync", "Mains Decoupling")
                End With

                With .Nodes(0).Nodes("Gen").Nodes
                    .Add("Bus Options")
                    .Add("Bus Current")
                    .Add("Bus Power")
                End With

                With .Nodes(0).Nodes("Output").Nodes
                    .Add("Relay Outputs")
                    .Add("User Defined Combined 1-2")
                    .Add("User Defined Combined 3-4")
                    .Add("User Defined Combined 5-6")
                End With

                With .Nodes(0).Nodes("Sync").Nodes
                    .Add("Check Sync")
                    .Add("Multi Sync")
                End With

                With .Nodes(0).Nodes("SyncAdjust").Nodes
                    .Add("MSC")
                    .Add("Sync Control")
                    .Add("Load Control")
                    .Add("Load Levels")
                End With

                .Nodes.Add("Module Monitoring")
                With .Nodes(1).Nodes
                    .Add("Module Status")
                    .Add("Electricity Display")
                    .Add("Event Log and Module Info")
                End With

                .Nodes.Add("Module Calibrate")
                .Nodes(2).Nodes.Add("Date/Time and Accumulation")
                ' Same condition as the other branches; otherwise "Module Calibrate" keeps only
                ' its date/time child.
                If PNodeIndex = 2 And ChildIndex = 1 Then
                    .Nodes(2).Nodes.Add("Data Calibrate")
                End If
            End With

        End If
        ' Reached after every branch, including when InitValue(1) matched none of them and no node
        ' was added.
        TreeView1.EndUpdate()
    End Sub
#End Region

#Region "菜单栏操作"

#Region "新建"

    ''' <summary>
    ''' Starts a new configuration for its model and serves two menu items. Cancel in the
    ''' confirmation box exits before any state changes, so the current model, data and open form
    ''' stay as they were; closing the box with its close button also returns Cancel.
    ''' </summary>
    Private Sub HGM8110NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110NToolStripMenuItem.Click, HGM8110NToolStripMenuItem2.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        ' 根据此处的设置，显示原始值
        fr.Close()
        ' The model string is stored first, so it already holds the new model when
        ' SetCurrentControl, ComCheck and TreeLanguage run. The title and Display_MenuTypeName
        ' below read it directly.
        InitValue(0) = "HGM8110V/L/CAN"
        ' Reset only in the fresh-start handlers; the switch handlers leave PLC_Count as it is.
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        ' IndataConfig_Init runs before this copy, so at every index InitConfig covers, the copied
        ' value replaces whatever the init left. Array.CopyTo from index 0 throws if IndataConfig
        ' is shorter than InitConfig.
        InitConfig.CopyTo(IndataConfig, 0)
        ' Title is the model string, two spaces, "V" and then the assembly's product version
        ' string.
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ' The text box and its label are hidden here, and the text box is emptied a few lines
        ' below, so a fresh configuration starts with both blank and out of view.
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        ' TreeLanguage must come before the expand and select, because a rebuild clears the nodes
        ' those two lines refer to.
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        ' Selects the first child of root 0, which throws if the rebuilt tree has no child there.
        ' Assigning SelectedNode raises the tree's BeforeSelect and AfterSelect events, so their
        ' handlers run for that node.
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub

    ''' <summary>
    ''' Switches the model only: there is no confirmation, PLC_Count and the configuration arrays
    ''' are not reset, fr stays open and the text box keeps its state. It selects root node 0 itself
    ''' rather than its first child.
    ''' </summary>
    Private Sub HGM8110NToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110NToolStripMenuItem1.Click
        InitValue(0) = "HGM8110V/L/CAN"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub

    ''' <summary>
    ''' Switch handler for another model; like the one above, it leaves the current configuration
    ''' data in place.
    ''' </summary>
    Private Sub HGM8120NToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8120NToolStripMenuItem1.Click
        InitValue(0) = "HGM8120V/L/CAN"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub

    ''' <summary>
    ''' Switch handler; it uses the same model string as the fresh-start handler
    ''' HGM8151ToolStripMenuItem1_Click, but keeps the existing data.
    ''' </summary>
    Private Sub HGM8151NToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8151NToolStripMenuItem1.Click
        InitValue(0) = "HGM8151"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub

    ''' <summary>
    ''' Fresh-start handler, wired to two menu items; the steps match the first one, so a change to
    ''' the reset order belongs in every copy.
    ''' </summary>
    Private Sub HGM8120NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8120NToolStripMenuItem.Click, HGM8120NToolStripMenuItem2.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        ' 根据此处的设置，显示原始值
        fr.Close()
        InitValue(0) = "HGM8120V/L/CAN"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        ' Runs after IndataConfig_Init and SetCurrentControl, as in the other fresh-start
        ' handlers, so InitConfig's values win at every index it covers.
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Fresh-start handler for the DC model string; Cancel again leaves everything untouched.
    ''' </summary>
    Private Sub HGM8110DCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110DCToolStripMenuItem.Click, HGM8110DCToolStripMenuItem1.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        ' 根据此处的设置，显示原始值
        fr.Close()
        InitValue(0) = "HGM8110DC"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Switch handler for the same model string as the handler above, without the reset or the
    ''' confirmation box.
    ''' </summary>
    Private Sub HGM8110DCToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110DCToolStripMenuItem2.Click
        InitValue(0) = "HGM8110DC"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, decides which item runs this:
    ''' HGM8152NToolStripMenuItem1. It switches the model without resetting data.
    ''' </summary>
    Private Sub HGM8152ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8152NToolStripMenuItem1.Click
        InitValue(0) = "HGM8152"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub

    ''' <summary>
    ''' Fresh-start handler wired to both HGM8156 menu items despite its generic name.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8156ToolStripMenuItem1.Click, HGM8156ToolStripMenuItem.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8156"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        ' Copies InitConfig over the freshly initialised IndataConfig, as in the other fresh-start
        ' handlers.
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        ' Selecting a child rather than the root is what distinguishes the fresh-start handlers'
        ' final step from the switch handlers'.
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Switch handler for the same model string as the fresh-start handler above.
    ''' </summary>
    Private Sub HGM8156ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8156ToolStripMenuItem2.Click
        InitValue(0) = "HGM8156"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub

    ''' <summary>
    ''' Fresh-start handler wired to two items; the confirm, close, reset and rebuild order is the
    ''' same as in the others.
    ''' </summary>
    Private Sub LTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110LTToolStripMenuItem.Click, HGM8110LTToolStripMenuItem2.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8110LT"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Same fresh-start sequence for its model string, shared by two menu items.
    ''' </summary>
    Private Sub HGM8120LTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8120LTToolStripMenuItem.Click, HGM8120LTToolStripMenuItem2.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8120LT"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' This switches to HGM8110LT (Options > Module).
    ''' </summary>
    Private Sub HGM8110LTToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110LTToolStripMenuItem1.Click
        ' Only the model, title and tree change; the loaded configuration and PLC_Count carry over
        ' to the new model.
        InitValue(0) = "HGM8110LT"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub
    ''' <summary>
    ''' This switches to HGM8120LT (Options > Module).
    ''' </summary>
    Private Sub HGM8120LTToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8120LTToolStripMenuItem1.Click
        ' As with the handler above, no confirmation is asked because nothing in the configuration
        ' arrays is reset.
        InitValue(0) = "HGM8120LT"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub
    ''' <summary>
    ''' Fresh-start handler whose stored model string, "HGM8110DC-1", differs from the menu item
    ''' names; code that compares InitValue(0) sees only the string.
    ''' </summary>
    Private Sub HGM8110DCS01ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110DCS01ToolStripMenuItem1.Click, HGM8110DCS01ToolStripMenuItem2.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8110DC-1"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub

    ''' <summary>
    ''' Switch counterpart that stores the same "HGM8110DC-1" string without resetting data.
    ''' </summary>
    Private Sub HGM8110DC_1TSM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110DC_1TSM2.Click
        InitValue(0) = "HGM8110DC-1"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub
    ''' <summary>
    ''' Fresh-start handler shared by two menu items.
    ''' </summary>
    Private Sub HGM8110ZToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110ZToolStripMenuItem.Click, HGM8110ZToolStripMenuItem1.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8110Z"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Same fresh-start sequence; two menu items run it.
    ''' </summary>
    Private Sub HGM8120ZToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8120ZToolStripMenuItem.Click, HGM8120ZToolStripMenuItem1.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8120Z"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Switch handler; it keeps PLC_Count and both configuration arrays and selects root node 0.
    ''' </summary>
    Private Sub HGM8110ZToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110ZToolStripMenuItem2.Click
        InitValue(0) = "HGM8110Z"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub
    ''' <summary>
    ''' Switch handler for the model string used by HGM8120ZToolStripMenuItem_Click, without the
    ''' reset.
    ''' </summary>
    Private Sub HGM8120ZToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8120ZToolStripMenuItem2.Click
        InitValue(0) = "HGM8120Z"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub
    ''' <summary>
    ''' Fresh-start handler wired to HGM8151ToolStripMenuItem1 and HGM8151ToolStripMenuItem3.
    ''' </summary>
    Private Sub HGM8151ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8151ToolStripMenuItem1.Click, HGM8151ToolStripMenuItem3.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8151"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub

    ''' <summary>
    ''' Fresh-start handler wired to two HGM8152 items; HGM8152ToolStripMenuItem2_Click stores the
    ''' same model string without the reset.
    ''' </summary>
    Private Sub HGM8152ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8152ToolStripMenuItem1.Click, HGM8152ToolStripMenuItem3.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8152"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Fresh-start handler shared by two menu items.
    ''' </summary>
    Private Sub HGM8151ZToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8151ZToolStripMenuItem.Click, HGM8151ZToolStripMenuItem1.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8151Z"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Fresh-start handler shared by two menu items; Cancel exits before fr is closed or any value
    ''' changes.
    ''' </summary>
    Private Sub HGM8152ZToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8152ZToolStripMenuItem.Click, HGM8152ZToolStripMenuItem1.Click
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(ParaSet.info_Text.警告)) = MsgBoxResult.Cancel Then Exit Sub
        fr.Close()
        InitValue(0) = "HGM8152Z"
        PLC_Count = 0
        IndataConfig_Init()
        SetCurrentControl()
        InitConfig.CopyTo(IndataConfig, 0)
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Me.ToolStripTextBox4.Visible = False
        Me.ToolStripLabel4.Visible = False
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        ToolStripTextBox4.Text = ""
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
    End Sub
    ''' <summary>
    ''' Switch handler that stores the same model string as HGM8151ZToolStripMenuItem_Click but
    ''' keeps the current data.
    ''' </summary>
    Private Sub HGM8151ZNToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8151ZNToolStripMenuItem1.Click
        InitValue(0) = "HGM8151Z"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub
    ''' <summary>
    ''' Switch handler for the model string used by HGM8152ZToolStripMenuItem_Click.
    ''' </summary>
    Private Sub HGM8152ZNToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8152ZNToolStripMenuItem1.Click
        InitValue(0) = "HGM8152Z"
        SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        ComCheck()

        ' As in every handler, the tree is rebuilt only after the model string and ComCheck have
        ' run, and the expand and select then act on the new nodes.
        TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub
#End Region

#End Region

End Class
