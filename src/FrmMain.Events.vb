Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the saved settings, starts the worker (Works sizes the arrays and starts TmrMain),
    ''' fills the port list and applies the saved language, which also builds the saved model's
    ''' tree.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ReadInitValue()
        Works()
        ComCheck()
        Select Case Val(InitValue(1))
            Case Language.英文
                SetUILanguage(Language.英文, "en")
            Case Language.繁体中文
                SetUILanguage(Language.繁体中文, "zh-TW")
            Case Else
                SetUILanguage(Language.简体中文, "zh-CN")
        End Select
    End Sub

    Private Sub FrmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If TreeView1.Nodes.Count > 0 Then
            TreeView1.Nodes(0).Expand()
            TreeView1.SelectedNode = TreeView1.Nodes(0)
        End If
    End Sub

    ''' <summary>
    ''' A key pressed while 模块校准 or one of its entries is selected stores the selection the
    ''' tree builders add 数据校准 for (child 1 of top-level node 2) and rebuilds the tree.
    ''' KeyPreview brings the keys typed into a page's controls here too: those are left to the
    ''' page. (The page an entry opens takes the focus, so a key right after the click is counted.)
    ''' </summary>
    Private Sub FrmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Define.fr.ContainsFocus AndAlso Define.fr.ActiveControl IsNot Nothing Then Exit Sub
        Dim path As List(Of Integer) = SelectedPath()
        If path.Count = 0 OrElse path.Count > 2 OrElse path(0) <> 2 Then Exit Sub
        PNodeIndex = 2
        ChildIndex = 1
        TreeLanguage()
        ' With no entry selected, Mono's tree selects its first one at the next click: the entry the
        ' key was pressed on is selected again.
        SelectPath(path)
    End Sub

    ''' <summary>The indices of the selected entry and of those above it, the top-level one first; none when nothing is selected.</summary>
    Private Function SelectedPath() As List(Of Integer)
        Dim path As New List(Of Integer)
        Dim node As TreeNode = TreeView1.SelectedNode
        Do While node IsNot Nothing
            path.Insert(0, node.Index)
            node = node.Parent
        Loop
        Return path
    End Function

    ''' <summary>Selects the entry at the path SelectedPath gave, in a tree rebuilt since.</summary>
    Private Sub SelectPath(ByVal path As List(Of Integer))
        Dim node As TreeNode = Nothing
        Dim nodes As TreeNodeCollection = TreeView1.Nodes
        For Each i As Integer In path
            node = nodes(i)
            nodes = node.Nodes
        Next
        TreeView1.SelectedNode = node
    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TmrMain.Enabled = False
        SaveConfig()
    End Sub

    ''' <summary>
    ''' HGM7200_Main waits for replies with Application.DoEvents, so the timer is stopped while a
    ''' step runs; otherwise a tick would start the next step inside the current one.
    ''' </summary>
    Private Sub TmrMain_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrMain.Tick
        TmrMain.Enabled = False
        Try
            HGM7200_Main()
        Finally
            ' A window closed during the step stays stopped.
            If Not IsDisposed Then TmrMain.Enabled = True
        End Try
    End Sub

    Private Sub 简体中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 简体中文ToolStripMenuItem.Click, 中文ToolStripMenuItem.Click
        SetUILanguage(Language.简体中文, "zh-CN")
    End Sub

    Private Sub 英文EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 英文EnglishToolStripMenuItem.Click, 英文ToolStripMenuItem.Click
        SetUILanguage(Language.英文, "en")
    End Sub

    ''' <summary>
    ''' WorkMain's step 6 reads the configuration once RConfig is set, and step 7 writes it once
    ''' WConfig is set. The toolbar's read and write buttons stand beside the File buttons as the
    ''' Connect menu's two items stand beside the port.
    ''' </summary>
    Private Sub 读取配置RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 读取配置RToolStripMenuItem.Click, ToolStripButton9.Click
        ComCmd.RConfig = True
    End Sub

    Private Sub 写入配置WToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 写入配置WToolStripMenuItem.Click, ToolStripButton8.Click
        ComCmd.WConfig = True
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' The toolbar's port list and the Port menu (both filled by ComCheck) choose InitValue(2): a
    ''' serial port name, "USB" or "TCP/IP". A new port takes effect at WorkMain's step 1, which
    ''' opens the link that OpenCom picks from InitValue(2).
    ''' </summary>
    Private Sub ToolStripSplitButton1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.SelectedIndexChanged
        If ToolStripSplitButton1.Text = "" Or ToolStripSplitButton1.Text = InitValue(2) Then Return
        InitValue(2) = ToolStripSplitButton1.Text
        Com_Err = False
        WorkNum = 0
        ComCheck()
    End Sub

    ''' <summary>
    ''' Every request goes to ModAddr, which nothing else sets: the toolbar's address box beside the
    ''' port list holds it.
    ''' </summary>
    Private Sub ToolStripTextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox3.TextChanged
        If IsNumeric(ToolStripTextBox3.Text) AndAlso Val(ToolStripTextBox3.Text) >= 0 AndAlso Val(ToolStripTextBox3.Text) <= 247 Then
            ModAddr = Val(ToolStripTextBox3.Text)
        End If
    End Sub

    ''' <summary>The toolbar's connect button opens the link again at WorkMain's step 1.</summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Com_Err = False
        WorkNum = 0
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        Dim openFileDlg As New OpenFileDialog()
        openFileDlg.Filter = "config.hgm|*.hgm"
        If openFileDlg.ShowDialog <> Windows.Forms.DialogResult.OK Then Return
        If OpenFile(openFileDlg.FileName) = False Then
            MsgBox(Common.Info(info_Text.错误))
        End If
    End Sub

    ''' <summary>
    ''' Reads a file that SaveFile wrote: the model line, then one line per setting code in the
    ''' same order, then the PLC section. Where SaveFile writes a label's text in place of a code
    ''' (the codes listed below, as SaveFile's branches name them), the text goes back into
    ''' IndataConfig through string_Conversion_A: below &amp;H2C9 the line stands for the label's
    ''' ten codes, above for its first code only. Returns False, with nothing changed, for a file
    ''' that does not begin as SaveFile's files do or names a model SetCurrentControl does not
    ''' know, and False when a line cannot be read.
    ''' </summary>
    Public Function OpenFile(ByVal FileName As String) As Boolean
        Try
            Dim lines() As String = IO.File.ReadAllLines(FileName)
            If lines.Length < 2 OrElse Not lines(0).StartsWith("File version=") Then Return False
            Dim model As String = InitValue(0)
            InitValue(0) = Mid(lines(1), InStr(lines(1), "=") + 1)
            SetCurrentControl()
            ' An unknown model leaves ConfigControl as it was.
            If ConfigControl.ConName <> InitValue(0) Then
                InitValue(0) = model
                Return False
            End If
            fr.Close()
            Dim codenum As Integer = 0
            Dim n As Integer = 2
            While n < lines.Length And codenum <= &HD76
                Dim value As String = Mid(lines(n), InStr(lines(n), "=") + 1)
                Select Case codenum
                    Case &H150, &H183, &H1AE, &H1DD, &H208, &H21A, &H229, &H238, &H247, &H256, &H265, &H274, &H283, &H292, &H2A1, &H2B0, &H2BF
                        string_Conversion_A(value, codenum)
                        codenum += 10
                    Case &H677, &H6A2, &H6CD, &H6F8, &H723, &H74E, &H779, &H7A4, &H7CF, &H7FA,
                         &H82D, &H858, &H883, &H8AE, &H8D9, &H904, &H92F, &H95A, &H985, &H9B0,
                         &HAD2, &HADC, &HAE6, &HAF0, &HAFA, &HB04, &HB0E, &HB18, &HB84, &HBAF, &HBDA, &HC8F, &HCBA, &HCE5,
                         &HBE9, &HBF8, &HC07, &HC16, &HC25, &HC34, &HC43, &HC52, &HCF4, &HD03, &HD12, &HD21, &HD30, &HD3F, &HD4E, &HD5D
                        string_Conversion_A(value, codenum)
                        codenum += 1
                    Case Else
                        IndataConfig(codenum) = CUShort(value)
                        codenum += 1
                End Select
                n += 1
            End While
            For n = n To lines.Length - 1
                Dim key As String = Microsoft.VisualBasic.Left(lines(n), InStr(lines(n), "=") - 1)
                Dim value As String = Mid(lines(n), InStr(lines(n), "=") + 1)
                Dim index As Integer = Val(System.Text.RegularExpressions.Regex.Match(key, "\d+$").Value) - 1
                If key.StartsWith("Timer") Then
                    PLC_Timer_Data(index) = value
                ElseIf key.StartsWith("Counter") Then
                    PLC_Counter_Data(index) = value
                ElseIf key.StartsWith("Function") Then
                    ' SaveFile writes function k's label in place of byte 10 + 30 * (k - 1).
                    If index Mod 30 = 10 Then
                        String_Conversion_Postion_PLC(value, index)
                    Else
                        PLC_Function_Data(index) = value
                    End If
                ElseIf key = "PLC数量" Then
                    PLC_Count = value
                    ReDim PLC_Logic_Data(Math.Max(PLC_Count, 1) - 1, 1)
                ElseIf key.StartsWith("PLCData") Then
                    ' TwoToOneArray wrote the rows one after another, two bytes a row.
                    PLC_Logic_Data(index \ 2, index Mod 2) = value
                End If
            Next
            ReDim InData(IndataConfig.Length - 1)
            IndataConfig.CopyTo(InData, 0)
            Config_string_Conversion_B()
            Text = InitValue(0) & "  V" & Application.ProductVersion
            ToolStripLabel4.Text = IIf(InitValue(1) = 1, "Config File:", "配置文件：")
            ToolStripLabel4.Visible = True
            ToolStripTextBox4.Text = FileName
            ToolStripTextBox4.Visible = True
            ComCheck()
            TreeLanguage()
            TreeView1.Nodes(0).Expand()
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
