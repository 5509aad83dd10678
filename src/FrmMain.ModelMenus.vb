' Menu handlers that switch the form between two controller models, HGM8110ZDC and HGM8156Z, with
' an identical pair of handlers for each. The new-file handler asks for confirmation, closes fr,
' stores the model in InitValue(0), resets PLC_Count and the configuration, then refreshes the
' title, port check and tree, selecting the root's first child. The other handler sets the model
' and refreshes the same views, but keeps PLC_Count and the configuration and selects the root.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '新建
    Private Sub HGM8110ZDCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110ZDCToolStripMenuItem.Click, HGM8110ZDCToolStripMenuItem1.Click
        ' Nothing changes unless the user answers OK, so Cancel keeps the current configuration.
        If MsgBox(Common.Info(ParaSet.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Common.Info(ParaSet.info_Text.警告)) = MsgBoxResult.Ok Then
            fr.Close()
            InitValue(0) = "HGM8110ZDC"
            PLC_Count = 0
            Call IndataConfig_Init()
            Call SetCurrentControl()
            ' This runs after IndataConfig_Init, so InitConfig's elements overwrite IndataConfig
            ' from index 0. IndataConfig must be at least as long as InitConfig or CopyTo throws.
            InitConfig.CopyTo(IndataConfig, 0)
            Me.Text = InitValue(0) & "  V" & Application.ProductVersion
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            Display_MenuTypeName(InitValue(0))
            Call ComCheck()
            '读取串口
            ToolStripTextBox4.Text = ""
            TreeLanguage()
            TreeView1.Nodes(0).Expand()
            ' Nodes(0).Nodes(0) throws unless the rebuilt tree has a root with at least one child.
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
        End If
    End Sub

    ''' <summary>
    ''' There is no prompt here, and fr stays open.
    ''' </summary>
    Private Sub HGM8110ZDCToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8110ZDCToolStripMenuItem2.Click
        InitValue(0) = "HGM8110ZDC"
        Call SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Call ComCheck()
        Call TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub

    '新建
    Private Sub HGM8156ZToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8156ZToolStripMenuItem.Click, HGM8156ZToolStripMenuItem1.Click
        If MsgBox(Common.Info(ParaSet.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Common.Info(ParaSet.info_Text.警告)) = MsgBoxResult.Ok Then
            fr.Close()
            InitValue(0) = "HGM8156Z"
            PLC_Count = 0
            Call IndataConfig_Init()
            Call SetCurrentControl()
            InitConfig.CopyTo(IndataConfig, 0)
            Me.Text = InitValue(0) & "  V" & Application.ProductVersion
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            Display_MenuTypeName(InitValue(0))
            Call ComCheck()
            '读取串口
            ToolStripTextBox4.Text = ""
            TreeLanguage()
            TreeView1.Nodes(0).Expand()
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
        End If
    End Sub

    ''' <summary>
    ''' This is the same prompt-free switch as above for HGM8156Z, and it does not reset the
    ''' configuration.
    ''' </summary>
    Private Sub HGM8156ZToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM8156ZToolStripMenuItem2.Click
        InitValue(0) = "HGM8156Z"
        Call SetCurrentControl()
        Me.Text = InitValue(0) & "  V" & Application.ProductVersion
        Call ComCheck()
        Call TreeLanguage()
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub

End Class
