Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows Form 设计器所必需的
    '可以使用 Windows Form 设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8151ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8151ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8151ZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8152ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8152ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8152ZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8156ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8156ZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110DCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110DCS01ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110LTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120LTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110ZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120ZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110ZDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.另存为ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.打印PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.连接EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.端口UToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.读取配置RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.写入配置WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.选项TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.模块MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110NToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120NToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8151NToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8152NToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8156ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8156ZToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110DCToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110DC_1TSM2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110LTToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120LTToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110ZToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120ZToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8151ZNToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8152ZNToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110ZDCToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.语言ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.英文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.繁体中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.操作权限ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.打开dat文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.系统工具TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.语言ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.简体中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.英文EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.繁体中文ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.在线更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox4 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton
        Me.HGM8110NToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120NToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8151ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8151ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8151ZToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8152ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8152ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8152ZToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8156ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8156ZToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110DCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110DCS01ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110LTToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120LTToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110ZToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8120ZToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM8110ZDCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.IpAddr1 = New IpAddr
        Me.MenuStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.连接EToolStripMenuItem, Me.选项TToolStripMenuItem, Me.系统工具TToolStripMenuItem, Me.语言ToolStripMenuItem1, Me.HelpMenu})
        Me.MenuStrip.Name = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.另存为ToolStripMenuItem, Me.打印PToolStripMenuItem, Me.ToolStripSeparator4, Me.ExitToolStripMenuItem})
        resources.ApplyResources(Me.FileMenu, "FileMenu")
        Me.FileMenu.Name = "FileMenu"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM8110NToolStripMenuItem, Me.HGM8120NToolStripMenuItem, Me.HGM8151ToolStripMenuItem, Me.HGM8152ToolStripMenuItem, Me.HGM8156ToolStripMenuItem1, Me.HGM8156ZToolStripMenuItem, Me.HGM8110DCToolStripMenuItem, Me.HGM8110DCS01ToolStripMenuItem1, Me.HGM8110LTToolStripMenuItem, Me.HGM8120LTToolStripMenuItem, Me.HGM8110ZToolStripMenuItem, Me.HGM8120ZToolStripMenuItem, Me.HGM8110ZDCToolStripMenuItem})
        resources.ApplyResources(Me.NewToolStripMenuItem, "NewToolStripMenuItem")
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        '
        'HGM8110NToolStripMenuItem
        '
        Me.HGM8110NToolStripMenuItem.Name = "HGM8110NToolStripMenuItem"
        resources.ApplyResources(Me.HGM8110NToolStripMenuItem, "HGM8110NToolStripMenuItem")
        '
        'HGM8120NToolStripMenuItem
        '
        Me.HGM8120NToolStripMenuItem.Name = "HGM8120NToolStripMenuItem"
        resources.ApplyResources(Me.HGM8120NToolStripMenuItem, "HGM8120NToolStripMenuItem")
        '
        'HGM8151ToolStripMenuItem
        '
        Me.HGM8151ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM8151ToolStripMenuItem1, Me.HGM8151ZToolStripMenuItem})
        Me.HGM8151ToolStripMenuItem.Name = "HGM8151ToolStripMenuItem"
        resources.ApplyResources(Me.HGM8151ToolStripMenuItem, "HGM8151ToolStripMenuItem")
        '
        'HGM8151ToolStripMenuItem1
        '
        Me.HGM8151ToolStripMenuItem1.Name = "HGM8151ToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8151ToolStripMenuItem1, "HGM8151ToolStripMenuItem1")
        '
        'HGM8151ZToolStripMenuItem
        '
        Me.HGM8151ZToolStripMenuItem.Name = "HGM8151ZToolStripMenuItem"
        resources.ApplyResources(Me.HGM8151ZToolStripMenuItem, "HGM8151ZToolStripMenuItem")
        '
        'HGM8152ToolStripMenuItem
        '
        Me.HGM8152ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM8152ToolStripMenuItem1, Me.HGM8152ZToolStripMenuItem})
        Me.HGM8152ToolStripMenuItem.Name = "HGM8152ToolStripMenuItem"
        resources.ApplyResources(Me.HGM8152ToolStripMenuItem, "HGM8152ToolStripMenuItem")
        '
        'HGM8152ToolStripMenuItem1
        '
        Me.HGM8152ToolStripMenuItem1.Name = "HGM8152ToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8152ToolStripMenuItem1, "HGM8152ToolStripMenuItem1")
        '
        'HGM8152ZToolStripMenuItem
        '
        Me.HGM8152ZToolStripMenuItem.Name = "HGM8152ZToolStripMenuItem"
        resources.ApplyResources(Me.HGM8152ZToolStripMenuItem, "HGM8152ZToolStripMenuItem")
        '
        'HGM8156ToolStripMenuItem1
        '
        Me.HGM8156ToolStripMenuItem1.Name = "HGM8156ToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8156ToolStripMenuItem1, "HGM8156ToolStripMenuItem1")
        '
        'HGM8156ZToolStripMenuItem
        '
        Me.HGM8156ZToolStripMenuItem.Name = "HGM8156ZToolStripMenuItem"
        resources.ApplyResources(Me.HGM8156ZToolStripMenuItem, "HGM8156ZToolStripMenuItem")
        '
        'HGM8110DCToolStripMenuItem
        '
        Me.HGM8110DCToolStripMenuItem.Name = "HGM8110DCToolStripMenuItem"
        resources.ApplyResources(Me.HGM8110DCToolStripMenuItem, "HGM8110DCToolStripMenuItem")
        '
        'HGM8110DCS01ToolStripMenuItem1
        '
        Me.HGM8110DCS01ToolStripMenuItem1.Name = "HGM8110DCS01ToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8110DCS01ToolStripMenuItem1, "HGM8110DCS01ToolStripMenuItem1")
        '
        'HGM8110LTToolStripMenuItem
        '
        Me.HGM8110LTToolStripMenuItem.Name = "HGM8110LTToolStripMenuItem"
        resources.ApplyResources(Me.HGM8110LTToolStripMenuItem, "HGM8110LTToolStripMenuItem")
        '
        'HGM8120LTToolStripMenuItem
        '
        Me.HGM8120LTToolStripMenuItem.Name = "HGM8120LTToolStripMenuItem"
        resources.ApplyResources(Me.HGM8120LTToolStripMenuItem, "HGM8120LTToolStripMenuItem")
        '
        'HGM8110ZToolStripMenuItem
        '
        Me.HGM8110ZToolStripMenuItem.Name = "HGM8110ZToolStripMenuItem"
        resources.ApplyResources(Me.HGM8110ZToolStripMenuItem, "HGM8110ZToolStripMenuItem")
        '
        'HGM8120ZToolStripMenuItem
        '
        Me.HGM8120ZToolStripMenuItem.Name = "HGM8120ZToolStripMenuItem"
        resources.ApplyResources(Me.HGM8120ZToolStripMenuItem, "HGM8120ZToolStripMenuItem")
        '
        'HGM8110ZDCToolStripMenuItem
        '
        Me.HGM8110ZDCToolStripMenuItem.Name = "HGM8110ZDCToolStripMenuItem"
        resources.ApplyResources(Me.HGM8110ZDCToolStripMenuItem, "HGM8110ZDCToolStripMenuItem")
        '
        'OpenToolStripMenuItem
        '
        resources.ApplyResources(Me.OpenToolStripMenuItem, "OpenToolStripMenuItem")
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        '
        'SaveToolStripMenuItem
        '
        resources.ApplyResources(Me.SaveToolStripMenuItem, "SaveToolStripMenuItem")
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        '
        '另存为ToolStripMenuItem
        '
        Me.另存为ToolStripMenuItem.Name = "另存为ToolStripMenuItem"
        resources.ApplyResources(Me.另存为ToolStripMenuItem, "另存为ToolStripMenuItem")
        '
        '打印PToolStripMenuItem
        '
        Me.打印PToolStripMenuItem.Name = "打印PToolStripMenuItem"
        resources.ApplyResources(Me.打印PToolStripMenuItem, "打印PToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        '连接EToolStripMenuItem
        '
        Me.连接EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.端口UToolStripMenuItem, Me.toolStripSeparator13, Me.读取配置RToolStripMenuItem, Me.写入配置WToolStripMenuItem})
        Me.连接EToolStripMenuItem.Name = "连接EToolStripMenuItem"
        resources.ApplyResources(Me.连接EToolStripMenuItem, "连接EToolStripMenuItem")
        '
        '端口UToolStripMenuItem
        '
        Me.端口UToolStripMenuItem.Name = "端口UToolStripMenuItem"
        resources.ApplyResources(Me.端口UToolStripMenuItem, "端口UToolStripMenuItem")
        '
        'toolStripSeparator13
        '
        Me.toolStripSeparator13.Name = "toolStripSeparator13"
        resources.ApplyResources(Me.toolStripSeparator13, "toolStripSeparator13")
        '
        '读取配置RToolStripMenuItem
        '
        resources.ApplyResources(Me.读取配置RToolStripMenuItem, "读取配置RToolStripMenuItem")
        Me.读取配置RToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.读取配置RToolStripMenuItem.Name = "读取配置RToolStripMenuItem"
        '
        '写入配置WToolStripMenuItem
        '
        resources.ApplyResources(Me.写入配置WToolStripMenuItem, "写入配置WToolStripMenuItem")
        Me.写入配置WToolStripMenuItem.Name = "写入配置WToolStripMenuItem"
        '
        '选项TToolStripMenuItem
        '
        Me.选项TToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.模块MToolStripMenuItem, Me.语言ToolStripMenuItem, Me.操作权限ToolStripMenuItem, Me.打开dat文件ToolStripMenuItem})
        Me.选项TToolStripMenuItem.Name = "选项TToolStripMenuItem"
        resources.ApplyResources(Me.选项TToolStripMenuItem, "选项TToolStripMenuItem")
        '
        '模块MToolStripMenuItem
        '
        Me.模块MToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM8110NToolStripMenuItem1, Me.HGM8120NToolStripMenuItem1, Me.HGM8151NToolStripMenuItem1, Me.HGM8152NToolStripMenuItem1, Me.HGM8156ToolStripMenuItem2, Me.HGM8156ZToolStripMenuItem2, Me.HGM8110DCToolStripMenuItem2, Me.HGM8110DC_1TSM2, Me.HGM8110LTToolStripMenuItem1, Me.HGM8120LTToolStripMenuItem1, Me.HGM8110ZToolStripMenuItem2, Me.HGM8120ZToolStripMenuItem2, Me.HGM8151ZNToolStripMenuItem1, Me.HGM8152ZNToolStripMenuItem1, Me.HGM8110ZDCToolStripMenuItem2})
        resources.ApplyResources(Me.模块MToolStripMenuItem, "模块MToolStripMenuItem")
        Me.模块MToolStripMenuItem.Name = "模块MToolStripMenuItem"
        '
        'HGM8110NToolStripMenuItem1
        '
        Me.HGM8110NToolStripMenuItem1.Name = "HGM8110NToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8110NToolStripMenuItem1, "HGM8110NToolStripMenuItem1")
        '
        'HGM8120NToolStripMenuItem1
        '
        Me.HGM8120NToolStripMenuItem1.Name = "HGM8120NToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8120NToolStripMenuItem1, "HGM8120NToolStripMenuItem1")
        '
        'HGM8151NToolStripMenuItem1
        '
        Me.HGM8151NToolStripMenuItem1.Name = "HGM8151NToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8151NToolStripMenuItem1, "HGM8151NToolStripMenuItem1")
        '
        'HGM8152NToolStripMenuItem1
        '
        Me.HGM8152NToolStripMenuItem1.Name = "HGM8152NToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8152NToolStripMenuItem1, "HGM8152NToolStripMenuItem1")
        '
        'HGM8156ToolStripMenuItem2
        '
        Me.HGM8156ToolStripMenuItem2.Name = "HGM8156ToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8156ToolStripMenuItem2, "HGM8156ToolStripMenuItem2")
        '
        'HGM8156ZToolStripMenuItem2
        '
        Me.HGM8156ZToolStripMenuItem2.Name = "HGM8156ZToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8156ZToolStripMenuItem2, "HGM8156ZToolStripMenuItem2")
        '
        'HGM8110DCToolStripMenuItem2
        '
        Me.HGM8110DCToolStripMenuItem2.Name = "HGM8110DCToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8110DCToolStripMenuItem2, "HGM8110DCToolStripMenuItem2")
        '
        'HGM8110DC_1TSM2
        '
        Me.HGM8110DC_1TSM2.Name = "HGM8110DC_1TSM2"
        resources.ApplyResources(Me.HGM8110DC_1TSM2, "HGM8110DC_1TSM2")
        '
        'HGM8110LTToolStripMenuItem1
        '
        Me.HGM8110LTToolStripMenuItem1.Name = "HGM8110LTToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8110LTToolStripMenuItem1, "HGM8110LTToolStripMenuItem1")
        '
        'HGM8120LTToolStripMenuItem1
        '
        Me.HGM8120LTToolStripMenuItem1.Name = "HGM8120LTToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8120LTToolStripMenuItem1, "HGM8120LTToolStripMenuItem1")
        '
        'HGM8110ZToolStripMenuItem2
        '
        Me.HGM8110ZToolStripMenuItem2.Name = "HGM8110ZToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8110ZToolStripMenuItem2, "HGM8110ZToolStripMenuItem2")
        '
        'HGM8120ZToolStripMenuItem2
        '
        Me.HGM8120ZToolStripMenuItem2.Name = "HGM8120ZToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8120ZToolStripMenuItem2, "HGM8120ZToolStripMenuItem2")
        '
        'HGM8151ZNToolStripMenuItem1
        '
        Me.HGM8151ZNToolStripMenuItem1.Name = "HGM8151ZNToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8151ZNToolStripMenuItem1, "HGM8151ZNToolStripMenuItem1")
        '
        'HGM8152ZNToolStripMenuItem1
        '
        Me.HGM8152ZNToolStripMenuItem1.Name = "HGM8152ZNToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8152ZNToolStripMenuItem1, "HGM8152ZNToolStripMenuItem1")
        '
        'HGM8110ZDCToolStripMenuItem2
        '
        Me.HGM8110ZDCToolStripMenuItem2.Name = "HGM8110ZDCToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8110ZDCToolStripMenuItem2, "HGM8110ZDCToolStripMenuItem2")
        '
        '语言ToolStripMenuItem
        '
        Me.语言ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.中文ToolStripMenuItem, Me.英文ToolStripMenuItem, Me.繁体中文ToolStripMenuItem})
        resources.ApplyResources(Me.语言ToolStripMenuItem, "语言ToolStripMenuItem")
        Me.语言ToolStripMenuItem.Name = "语言ToolStripMenuItem"
        '
        '中文ToolStripMenuItem
        '
        Me.中文ToolStripMenuItem.Name = "中文ToolStripMenuItem"
        resources.ApplyResources(Me.中文ToolStripMenuItem, "中文ToolStripMenuItem")
        '
        '英文ToolStripMenuItem
        '
        Me.英文ToolStripMenuItem.Name = "英文ToolStripMenuItem"
        resources.ApplyResources(Me.英文ToolStripMenuItem, "英文ToolStripMenuItem")
        '
        '繁体中文ToolStripMenuItem
        '
        Me.繁体中文ToolStripMenuItem.Name = "繁体中文ToolStripMenuItem"
        resources.ApplyResources(Me.繁体中文ToolStripMenuItem, "繁体中文ToolStripMenuItem")
        '
        '操作权限ToolStripMenuItem
        '
        Me.操作权限ToolStripMenuItem.Name = "操作权限ToolStripMenuItem"
        resources.ApplyResources(Me.操作权限ToolStripMenuItem, "操作权限ToolStripMenuItem")
        '
        '打开dat文件ToolStripMenuItem
        '
        resources.ApplyResources(Me.打开dat文件ToolStripMenuItem, "打开dat文件ToolStripMenuItem")
        Me.打开dat文件ToolStripMenuItem.Name = "打开dat文件ToolStripMenuItem"
        '
        '系统工具TToolStripMenuItem
        '
        Me.系统工具TToolStripMenuItem.Name = "系统工具TToolStripMenuItem"
        resources.ApplyResources(Me.系统工具TToolStripMenuItem, "系统工具TToolStripMenuItem")
        '
        '语言ToolStripMenuItem1
        '
        Me.语言ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.简体中文ToolStripMenuItem, Me.英文EnglishToolStripMenuItem, Me.繁体中文ToolStripMenuItem1})
        Me.语言ToolStripMenuItem1.Name = "语言ToolStripMenuItem1"
        resources.ApplyResources(Me.语言ToolStripMenuItem1, "语言ToolStripMenuItem1")
        '
        '简体中文ToolStripMenuItem
        '
        Me.简体中文ToolStripMenuItem.Name = "简体中文ToolStripMenuItem"
        resources.ApplyResources(Me.简体中文ToolStripMenuItem, "简体中文ToolStripMenuItem")
        '
        '英文EnglishToolStripMenuItem
        '
        Me.英文EnglishToolStripMenuItem.Name = "英文EnglishToolStripMenuItem"
        resources.ApplyResources(Me.英文EnglishToolStripMenuItem, "英文EnglishToolStripMenuItem")
        '
        '繁体中文ToolStripMenuItem1
        '
        Me.繁体中文ToolStripMenuItem1.Name = "繁体中文ToolStripMenuItem1"
        resources.ApplyResources(Me.繁体中文ToolStripMenuItem1, "繁体中文ToolStripMenuItem1")
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem, Me.ToolStripSeparator2, Me.在线更新ToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        resources.ApplyResources(Me.HelpMenu, "HelpMenu")
        '
        'ContentsToolStripMenuItem
        '
        resources.ApplyResources(Me.ContentsToolStripMenuItem, "ContentsToolStripMenuItem")
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        '在线更新ToolStripMenuItem
        '
        Me.在线更新ToolStripMenuItem.Name = "在线更新ToolStripMenuItem"
        resources.ApplyResources(Me.在线更新ToolStripMenuItem, "在线更新ToolStripMenuItem")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TreeView1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'TreeView1
        '
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ItemHeight = 20
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("TreeView1.Nodes"), System.Windows.Forms.TreeNode), CType(resources.GetObject("TreeView1.Nodes1"), System.Windows.Forms.TreeNode), CType(resources.GetObject("TreeView1.Nodes2"), System.Windows.Forms.TreeNode)})
        Me.TreeView1.ShowNodeToolTips = True
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        resources.ApplyResources(Me.Splitter1, "Splitter1")
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.TabStop = False
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6})
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.Name = "StatusStrip"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        '
        'ToolStripStatusLabel2
        '
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel3
        '
        resources.ApplyResources(Me.ToolStripStatusLabel3, "ToolStripStatusLabel3")
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        '
        'ToolStripProgressBar1
        '
        resources.ApplyResources(Me.ToolStripProgressBar1, "ToolStripProgressBar1")
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        '
        'ToolStripStatusLabel5
        '
        resources.ApplyResources(Me.ToolStripStatusLabel5, "ToolStripStatusLabel5")
        Me.ToolStripStatusLabel5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.ActiveLinkColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.ToolStripStatusLabel6, "ToolStripStatusLabel6")
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        '
        'TmrMain
        '
        Me.TmrMain.Interval = 10
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'ToolStripTextBox3
        '
        resources.ApplyResources(Me.ToolStripTextBox3, "ToolStripTextBox3")
        Me.ToolStripTextBox3.ForeColor = System.Drawing.Color.Red
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        resources.ApplyResources(Me.ToolStripLabel5, "ToolStripLabel5")
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ToolStripSplitButton1, "ToolStripSplitButton1")
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton7, "ToolStripButton7")
        Me.ToolStripButton7.Name = "ToolStripButton7"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        resources.ApplyResources(Me.ToolStripLabel4, "ToolStripLabel4")
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ToolStripTextBox4, "ToolStripTextBox4")
        Me.ToolStripTextBox4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.ReadOnly = True
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton2, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.ToolStripButton9, Me.ToolStripButton8, Me.ToolStripLabel3, Me.ToolStripTextBox3, Me.ToolStripLabel5, Me.ToolStripSplitButton1, Me.ToolStripButton7, Me.ToolStripLabel1, Me.ToolStripLabel4, Me.ToolStripTextBox4})
        Me.ToolStrip.Name = "ToolStrip"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM8110NToolStripMenuItem2, Me.HGM8120NToolStripMenuItem2, Me.HGM8151ToolStripMenuItem2, Me.HGM8152ToolStripMenuItem2, Me.HGM8156ToolStripMenuItem, Me.HGM8156ZToolStripMenuItem1, Me.HGM8110DCToolStripMenuItem1, Me.HGM8110DCS01ToolStripMenuItem2, Me.HGM8110LTToolStripMenuItem2, Me.HGM8120LTToolStripMenuItem2, Me.HGM8110ZToolStripMenuItem1, Me.HGM8120ZToolStripMenuItem1, Me.HGM8110ZDCToolStripMenuItem1})
        resources.ApplyResources(Me.ToolStripSplitButton2, "ToolStripSplitButton2")
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        '
        'HGM8110NToolStripMenuItem2
        '
        Me.HGM8110NToolStripMenuItem2.Name = "HGM8110NToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8110NToolStripMenuItem2, "HGM8110NToolStripMenuItem2")
        '
        'HGM8120NToolStripMenuItem2
        '
        Me.HGM8120NToolStripMenuItem2.Name = "HGM8120NToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8120NToolStripMenuItem2, "HGM8120NToolStripMenuItem2")
        '
        'HGM8151ToolStripMenuItem2
        '
        Me.HGM8151ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM8151ToolStripMenuItem3, Me.HGM8151ZToolStripMenuItem1})
        Me.HGM8151ToolStripMenuItem2.Name = "HGM8151ToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8151ToolStripMenuItem2, "HGM8151ToolStripMenuItem2")
        '
        'HGM8151ToolStripMenuItem3
        '
        Me.HGM8151ToolStripMenuItem3.Name = "HGM8151ToolStripMenuItem3"
        resources.ApplyResources(Me.HGM8151ToolStripMenuItem3, "HGM8151ToolStripMenuItem3")
        '
        'HGM8151ZToolStripMenuItem1
        '
        Me.HGM8151ZToolStripMenuItem1.Name = "HGM8151ZToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8151ZToolStripMenuItem1, "HGM8151ZToolStripMenuItem1")
        '
        'HGM8152ToolStripMenuItem2
        '
        Me.HGM8152ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM8152ToolStripMenuItem3, Me.HGM8152ZToolStripMenuItem1})
        Me.HGM8152ToolStripMenuItem2.Name = "HGM8152ToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8152ToolStripMenuItem2, "HGM8152ToolStripMenuItem2")
        '
        'HGM8152ToolStripMenuItem3
        '
        Me.HGM8152ToolStripMenuItem3.Name = "HGM8152ToolStripMenuItem3"
        resources.ApplyResources(Me.HGM8152ToolStripMenuItem3, "HGM8152ToolStripMenuItem3")
        '
        'HGM8152ZToolStripMenuItem1
        '
        Me.HGM8152ZToolStripMenuItem1.Name = "HGM8152ZToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8152ZToolStripMenuItem1, "HGM8152ZToolStripMenuItem1")
        '
        'HGM8156ToolStripMenuItem
        '
        Me.HGM8156ToolStripMenuItem.Name = "HGM8156ToolStripMenuItem"
        resources.ApplyResources(Me.HGM8156ToolStripMenuItem, "HGM8156ToolStripMenuItem")
        '
        'HGM8156ZToolStripMenuItem1
        '
        Me.HGM8156ZToolStripMenuItem1.Name = "HGM8156ZToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8156ZToolStripMenuItem1, "HGM8156ZToolStripMenuItem1")
        '
        'HGM8110DCToolStripMenuItem1
        '
        Me.HGM8110DCToolStripMenuItem1.Name = "HGM8110DCToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8110DCToolStripMenuItem1, "HGM8110DCToolStripMenuItem1")
        '
        'HGM8110DCS01ToolStripMenuItem2
        '
        Me.HGM8110DCS01ToolStripMenuItem2.Name = "HGM8110DCS01ToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8110DCS01ToolStripMenuItem2, "HGM8110DCS01ToolStripMenuItem2")
        '
        'HGM8110LTToolStripMenuItem2
        '
        Me.HGM8110LTToolStripMenuItem2.Name = "HGM8110LTToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8110LTToolStripMenuItem2, "HGM8110LTToolStripMenuItem2")
        '
        'HGM8120LTToolStripMenuItem2
        '
        Me.HGM8120LTToolStripMenuItem2.Name = "HGM8120LTToolStripMenuItem2"
        resources.ApplyResources(Me.HGM8120LTToolStripMenuItem2, "HGM8120LTToolStripMenuItem2")
        '
        'HGM8110ZToolStripMenuItem1
        '
        Me.HGM8110ZToolStripMenuItem1.Name = "HGM8110ZToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8110ZToolStripMenuItem1, "HGM8110ZToolStripMenuItem1")
        '
        'HGM8120ZToolStripMenuItem1
        '
        Me.HGM8120ZToolStripMenuItem1.Name = "HGM8120ZToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8120ZToolStripMenuItem1, "HGM8120ZToolStripMenuItem1")
        '
        'HGM8110ZDCToolStripMenuItem1
        '
        Me.HGM8110ZDCToolStripMenuItem1.Name = "HGM8110ZDCToolStripMenuItem1"
        resources.ApplyResources(Me.HGM8110ZDCToolStripMenuItem1, "HGM8110ZDCToolStripMenuItem1")
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.OpenToolStripButton, "OpenToolStripButton")
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.SaveToolStripButton, "SaveToolStripButton")
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton9, "ToolStripButton9")
        Me.ToolStripButton9.Name = "ToolStripButton9"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton8, "ToolStripButton8")
        Me.ToolStripButton8.Name = "ToolStripButton8"
        '
        'ToolStripLabel1
        '
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'IpAddr1
        '
        Me.IpAddr1.Addr1 = CType(192, Long)
        Me.IpAddr1.Addr2 = CType(168, Long)
        Me.IpAddr1.Addr3 = CType(0, Long)
        Me.IpAddr1.Addr4 = CType(144, Long)
        Me.IpAddr1.BackColor = System.Drawing.SystemColors.Control
        Me.IpAddr1.IpAddress = "192.168.0.144"
        resources.ApplyResources(Me.IpAddr1, "IpAddr1")
        Me.IpAddr1.Name = "IpAddr1"
        '
        'FrmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.IpAddr1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "FrmMain"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
