' Prints a text stream as a paged two-column listing, switches the interface language and rebuilds
' the navigation tree to match, reconnects the TCP client when the IP address changes, and lets a
' click on the splitter collapse or show the side panel. Several pieces of shared state tie these
' together. Define.InitValue(0) holds the model name, which picks the tree loader and sets the
' window title. Define.InitValue(1) holds the language index that every text branch reads, and
' Define.fr is the one MDI child form on show, which each switch closes before replacing it.
' SetUILanguage stores the new index before it rebuilds the tree, so the loaders write their texts
' in the new language, and the tree must keep the same shape in every language for the reselection
' by index path to land on the same entry.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "CAA TYPE"

    ''' <summary>
    ''' Called once per page while printing: it draws a heading and page number, then reads lines
    ''' from streamToPrint from where the previous page stopped. It fills the left column first and
    ''' then the right, and sets HasMorePages from whether the stream still has text left.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim i As Integer = 0
        Dim linefeed As Single = 0.0F
        ' Holds the rows of both columns together: twice the rows of one column. For example, a
        ' margin height of 900 and a font height of 18 give CInt(50) + 7 = 57 rows per column, so
        ' 114 lines per page. Because the first row starts 50 above the top margin, 57 rows of 18
        ' end 76 below the bottom margin.
        Dim linesPerPage As Integer = 0
        Dim xpos As Single = 0.0F
        Dim ypos As Single = 0.0F
        Dim line As String = Nothing

        ' Mono's libgdiplus places text in points (1/72 inch) whatever the page unit, while this
        ' layout counts in the hundredths of an inch of MarginBounds: scaling the world by 0.72
        ' puts the lines where the layout means them (the letters shrink by as much). Mono keeps
        ' one Graphics for all pages, so the scale is set, not multiplied.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then ev.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        '计算页码
        linesPerPage = 2 * (CInt(ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)) + 7)
        ' PageNum is never reset here and only grows, so the number printed on each page counts on
        ' from whatever value it held when printing began.
        PageNum += 1

        ' Text starts 50 hundredths of an inch left of and above the margin box, while the two
        ' heading lines sit at fixed heights of 10 and 30 whatever the margins are.
        xpos = ev.MarginBounds.Left - 50
        ypos = ev.MarginBounds.Top - 50
        ' A language index of 0 gives simplified Chinese headings and 2 gives traditional ones;
        ' any other value falls through to English, whose right column is also shifted further
        ' out.
        If Define.InitValue(1) = 0 Then
            ev.Graphics.DrawString("HGM9XXX模块配置清单", New Font("Arial", 14), Brushes.Black, xpos, 10, New StringFormat())
            ' The page number's x position is the margin width less 100, taken without adding the
            ' Left edge.
            ev.Graphics.DrawString("第" & PageNum & "页", New Font("Arial", 10), Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())
            While (i < linesPerPage)
                ' ReadLine returns Nothing once the stream is used up, which ends the page early
                ' and leaves the remaining rows blank.
                line = streamToPrint.ReadLine()   ''读取文本行
                If (line Is Nothing) Then       '文本结束
                    Exit While
                End If
                ' linesPerPage is always even, so half of it is a whole number and the split
                ' between the columns falls exactly between two rows.
                If (i < linesPerPage / 2) Then
                    linefeed = ypos + (i * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, xpos, linefeed, New StringFormat())
                Else
                    linefeed = ypos + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, xpos + 300, linefeed, New StringFormat())
                End If

                i += 1

            End While
        ElseIf Define.InitValue(1) = 2 Then
            ' The traditional Chinese branch repeats the simplified one step for step, with only
            ' the heading texts changed.
            ev.Graphics.DrawString("HGM9XXX模塊配置清單", New Font("Arial", 14), Brushes.Black, xpos, 10, New StringFormat())
            ev.Graphics.DrawString("第" & PageNum & "頁", New Font("Arial", 10), Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())
            While (i < linesPerPage)
                line = streamToPrint.ReadLine()   ''读取文本行
                If (line Is Nothing) Then       '文本结束
                    Exit While
                End If
                If (i < linesPerPage / 2) Then
                    linefeed = ypos + (i * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, xpos, linefeed, New StringFormat())
                Else
                    linefeed = ypos + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, xpos + 300, linefeed, New StringFormat())
                End If

                i += 1

            End While
        Else

            ' The English branch lays out the same rows as the Chinese branches, but places its
            ' right column 400 across instead of 300.
            ev.Graphics.DrawString("HGM9XXX Configuration", New Font("Arial", 14), Brushes.Black, xpos, 10, New StringFormat())
            ev.Graphics.DrawString("Page " & PageNum, New Font("Arial", 10), Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())
            While (i < linesPerPage)
                line = streamToPrint.ReadLine()   ''读取文本行
                If (line Is Nothing) Then       '文本结束
                    Exit While
                End If
                If (i < linesPerPage / 2) Then
                    linefeed = ypos + (i * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, xpos, linefeed, New StringFormat())
                Else
                    linefeed = ypos + ((i - linesPerPage / 2) * printFont.GetHeight(ev.Graphics))
                    ' The English right column starts 400 from the left column rather than 300.
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, xpos + 400, linefeed, New StringFormat())
                End If

                i += 1

            End While
        End If

        '判断是否打印完毕
        If Not streamToPrint.EndOfStream Then
            ' Setting HasMorePages makes the print system raise this event again for the next
            ' page, which then reads on from the current stream position.
            ev.HasMorePages = True
        Else
            ' When the text ends exactly on a full page, EndOfStream is already true here, so no
            ' empty page follows.
            ev.HasMorePages = False
            ' The completion message is shown from inside the handler of the last page.
            MsgBox(Info(ParaSet.info_Text.打印完毕), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
        End If
    End Sub
#End Region
#Region "菜单栏设置"
    ''' <summary>
    ''' Replaces the current child form with Frm_Translate. Define.fr has to refer to a form
    ''' already, since it is closed before being reassigned.
    ''' </summary>
    Private Sub 系统工具TToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统工具TToolStripMenuItem.Click
        Define.fr.Close()
        Define.fr = Frm_Translate
        Label1.Text = 系统工具TToolStripMenuItem.Text
        Text = Define.InitValue(0) & "  V" & Application.ProductVersion
        ' These are the same child-form settings used for the calibration form: a maximized MDI
        ' child with no control box, which fills the main window's client area.
        Define.fr.AutoScroll = True
        Define.fr.AutoSize = False
        Define.fr.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Define.fr.MdiParent = Me

        Define.fr.ControlBox = False
        Define.fr.WindowState = FormWindowState.Maximized
        Define.fr.Show()
    End Sub

#End Region

#Region "IP地址"
    ''' <summary>
    ''' Applies a new IP address only while the connection style is 3 and a TCP client exists. In
    ''' that case the client is disconnected and dropped, and OpenCom is called with no client
    ''' present. With no client at all, nothing happens here.
    ''' </summary>
    Private Sub IpAddr1_IpAddr_ValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles IpAddr1.IpAddr_ValueChange
        If Define.ComStyle = 3 Then
            If Not (Define.TCPClient Is Nothing) Then
                Define.TCPClient.DisConnect()
                Define.TCPClient = Nothing
                OpenCom()
            End If
        End If
    End Sub
#End Region

#Region "换中英"

    ''' <summary>
    ''' Both traditional Chinese menu items share this handler, and the other language items go
    ''' through SetUILanguage in the same way.
    ''' </summary>
    Private Sub 繁体中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 繁体中文ToolStripMenuItem.Click, 繁体中文ToolStripMenuItem1.Click
        SetUILanguage(Language.繁体中文, "zh-TW")
    End Sub
    ''' <summary>
    ''' The three language handlers of both menus come here with InitValue(1)'s value and the
    ''' culture of the resources; all six language items are set so the two menus show the same choice.
    ''' </summary>
    Friend Sub SetUILanguage(ByVal languageIndex As Language, ByVal cultureName As String)
        ' Any exception is shown in a message box; the Finally block still refreshes the title,
        ' the IP control's position and the string names, even when the switch fails partway.
        Try
            英文ToolStripMenuItem.Checked = (languageIndex = Language.英文)
            中文ToolStripMenuItem.Checked = (languageIndex = Language.简体中文)
            繁体中文ToolStripMenuItem.Checked = (languageIndex = Language.繁体中文)
            英文EnglishToolStripMenuItem.Checked = (languageIndex = Language.英文)
            简体中文ToolStripMenuItem.Checked = (languageIndex = Language.简体中文)
            繁体中文ToolStripMenuItem1.Checked = (languageIndex = Language.繁体中文)
            ' The index has to be stored before TreeLanguage and the tree loaders run, because
            ' they pick their texts by reading it.
            Define.InitValue(1) = languageIndex
            If LFlag = False Then
                ' The selected entry is selected again in the rebuilt tree when its page is the one
                ' open: the page then opens anew with its title and the texts the tree sets in the
                ' new language, and saves and reads its values as on any change of entry.
                Dim path As List(Of Integer) = SelectedPath()
                ' A reopen only happens when the tree had a selection and the open child's title
                ' still matches Label1, that is, when the page on show belongs to the selected
                ' entry.
                Dim reopen As Boolean = path.Count > 0 AndAlso Define.fr.Text = Label1.Text
                TreeLanguage()
                changeLanguage(cultureName, Me)
                If reopen Then SelectPath(path)
            Else
                ' With LFlag set, the open child form is closed for good unless it was the voltage
                ' and current calibration form.
                Define.fr.Close()
                TreeLanguage()
                changeLanguage(cultureName, Me)
                ' Define.fr still refers to the closed form here, so its Name tells which page was
                ' open. The empty first branch leaves every form other than the two named ones
                ' closed, and Frm_About stays closed as well.
                If Define.fr.Name <> "Frm_Calibrate_VoltCurrent" And Define.fr.Name <> "Frm_About" Then
                ElseIf Define.fr.Name = "Frm_Calibrate_VoltCurrent" Then
                    Define.fr = Frm_Calibrate_VoltCurrent
                    ' The calibration page is given an English title whatever language was chosen.
                    Define.fr.Text = "Data Calibrate"
                    Label1.Text = "Data Calibrate"
                    Define.fr.AutoScroll = True
                    Define.fr.AutoSize = False
                    Define.fr.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
                    Define.fr.MdiParent = Me

                    Define.fr.ControlBox = False
                    Define.fr.WindowState = FormWindowState.Maximized
                    Define.fr.Show()
                End If
                ' After a switch with LFlag set, the tree always opens on its first root.
                TreeView1.Nodes(0).Expand()
                TreeView1.SelectedNode = TreeView1.Nodes(0)
            End If

            ' Alarm names and PLC alarm strings are rebuilt only after InitValue(1) has changed,
            ' so they come out in the new language.
            Initial_Value.AlarmName(False)
            PLC_Define.InitPLCAlarmStr()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

            Text = Define.InitValue(0) & "  V" & Application.ProductVersion
            ' The IP control is put back at 400 after every switch, whether or not the switch
            ' succeeded.
            IpAddr1.Left = 400
            Initial_Value.Init_StrName()
        End Try
    End Sub
#End Region


#Region "Splitter事件"

    ''' <summary>
    ''' Draws the collapse arrow straight onto the splitter through CreateGraphics rather than
    ''' through a Paint event's Graphics, which is why both Paint and the form's Resize call it. It
    ''' shows "&lt;" while SplitState is True (panel shown) and "&gt;" while it is False.
    ''' </summary>
    Private Sub DrawSplit()
        Dim mg As Graphics
        Dim myfont As New Font("宋体", 14.0!)
        Dim mbrush As New SolidBrush(Color.Black)
        mg = Splitter1.CreateGraphics
        mg.Clear(Splitter1.BackColor)
        If (SplitState = True) Then
            ' For a splitter 400 high, the glyph's top sits at 180, inside the click band of 178
            ' to 202 that MouseMove and MouseUp test.
            mg.DrawString("<", myfont, mbrush, Splitter1.Width / 2 - 8.0!, Splitter1.Height / 2 - 20.0!)
        Else
            mg.DrawString(">", myfont, mbrush, Splitter1.Width / 2 - 8.0!, Splitter1.Height / 2 - 20.0!)
        End If
        mg.Dispose()

    End Sub

    ''' <summary>
    ''' MouseUp only sets SplitRefresh. The whole-form refresh waits until the splitter gives up
    ''' mouse capture, and it runs once per toggle.
    ''' </summary>
    Private Sub Splitter1_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter1.MouseCaptureChanged
        If (SplitRefresh = True) Then
            Me.Refresh()
            SplitRefresh = False
        End If
    End Sub

    Private Sub Splitter1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splitter1.MouseMove
        ' Inside the band around the arrow the splitter acts as a button with the normal cursor;
        ' outside it, the resize cursor shows and the splitter drags as usual.
        If (e.Y > Splitter1.Height / 2 - 22.0! And e.Y < Splitter1.Height / 2 + 2.0!) Then
            Splitter1.Cursor = Cursors.Default
        Else
            Splitter1.Cursor = Cursors.SizeWE
        End If
    End Sub

    ''' <summary>
    ''' A release inside the arrow band flips SplitState and Panel1's visibility together. A release
    ''' elsewhere leaves them unchanged, so an ordinary drag never toggles the panel.
    ''' </summary>
    Private Sub Splitter1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splitter1.MouseUp
        If (e.Y > Splitter1.Height / 2 - 22.0! And e.Y < Splitter1.Height / 2 + 2.0!) Then
            If (SplitState = True) Then
                SplitState = False
                Panel1.Visible = False

                SplitRefresh = True
            Else
                SplitState = True
                Panel1.Visible = True

                SplitRefresh = True
            End If
        End If
    End Sub

    Private Sub Splitter1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Splitter1.Paint
        DrawSplit()
    End Sub

    Private Sub FrmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        DrawSplit()
    End Sub

    ''' <summary>
    ''' Hovering over a collapsed splitter shows Panel1 without changing SplitState, so the arrow
    ''' stays "&gt;". The next click in the band then sets SplitState True while the panel is
    ''' already visible.
    ''' </summary>
    Private Sub Splitter1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter1.MouseEnter
        If SplitState = False And Panel1.Visible = False Then
            Panel1.Visible = True
        End If

    End Sub
#End Region

    Public Sub Display_MenuTypeName(ByVal tsmstring As String)

    End Sub

    ''' <summary>
    ''' 新建
    ''' </summary>
    Private Sub ToolStripSplitButton2_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton2.ButtonClick
        ' After confirmation, the open child form is closed, the PLC count and input data are
        ' reset, and the initial configuration is copied into IndataConfig from index 0. That copy
        ' needs IndataConfig to be at least as long as InitConfig. The tree is rebuilt after the
        ' reset and opens on the first page of the first root.
        If MsgBox(Info(ParaSet.info_Text.新建), MsgBoxStyle.Critical + vbOKCancel + MsgBoxStyle.Question, Info(ParaSet.info_Text.警告)) = vbOK Then
            Define.fr.Close()
            PLC_Count = 0
            IndataConfig_Init()
            SetCurrentControl()
            Define.InitConfig.CopyTo(Define.IndataConfig, 0)
            Text = Define.InitValue(0) & "  V" & Application.ProductVersion
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            Display_MenuTypeName(Define.InitValue(0))
            ComCheck()
            ToolStripTextBox4.Text = ""
            TreeLanguage()
            TreeView1.Nodes(0).Expand()
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
        End If
    End Sub

    ''' <summary>
    ''' 打开dat文件
    ''' </summary>
    Private Sub 打开dat文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开dat文件ToolStripMenuItem.Click
        ' Starts ReadLog.exe from the application's folder and passes the current language index
        ' as its command-line argument.
        Process.Start(Application.StartupPath & "\ReadLog.exe", Define.InitValue(1))
    End Sub

#Region "TreeLanguage()"
    ''' <summary>
    ''' Picks the tree loader from the model name in InitValue(0). All three DC models share one
    ''' loader, and a name that matches no case leaves the tree as it was, only with its selection
    ''' cleared.
    ''' </summary>
    Public Sub TreeLanguage()
        ' Mono's Nodes.Clear selects the next root as it removes the selected one, and
        ' TreeView1_AfterSelect then reaches for roots already gone; with no selection it selects
        ' none.
        TreeView1.SelectedNode = Nothing
        Select Case Define.InitValue(0)

            Case "HGM8110V/L/CAN"
                LoadTree_HGM8110N()
            Case "HGM8120V/L/CAN"
                LoadTree_HGM8120N()
            Case "HGM8151"
                LoadTree_HGM8151()
            Case "HGM8151Z"
                LoadTree_HGM8151Z()
            Case "HGM8110DC"
                LoadTree_HGM8110DC()
            Case "HGM8110DC-1"
                LoadTree_HGM8110DC()
            Case "HGM8110ZDC"
                LoadTree_HGM8110DC()
            Case "HGM8152"
                LoadTree_HGM8152()
            Case "HGM8152Z"
                LoadTree_HGM8152Z()
            Case "HGM8156"
                LoadTree_HGM8156()
            Case "HGM8156Z"
                LoadTree_HGM8156Z()
            Case "HGM8110LT"
                LoadTree_HGM8110LT()
            Case "HGM8120LT"
                LoadTree_HGM8120LT()
            Case "HGM8110Z"
                LoadTree_HGM8110Z()
            Case "HGM8120Z"
                LoadTree_HGM8120Z()
        End Select
    End Sub

#Region "树"


    ''' <summary>
    ''' Builds three roots in the language of InitValue(1): configuration at index 0, monitoring at
    ''' 1 and calibration at 2. Sub-items are attached by looking up their parent through the key
    ''' given to each configuration child. The order of children must stay the same across languages
    ''' so that an index path taken before a switch selects the same entry afterwards.
    ''' </summary>
    Public Sub LoadTree_HGM8110DC()
        If Define.InitValue(1) = 0 Then
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模块配置")
            ' The first argument of each Add is the node's key, used below to find its parent.
            ' Only the second argument is the text shown.
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
                .Add("Timer", "定时器设置")
                .Add("Engine", "发动机设置")
                .Add("DCGen", "直流发电机设置")
                .Add("Gen", "交流发电机设置")
                .Add("Load", "交流负载设置")
                .Add("Switch", "开关设置")
                .Add("Sensor", "模拟传感器设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Network", "网络设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("Alternative", "选择性配置")
                .Add("Expansion", "扩展模块")
                .Add("AIN24_1", "扩展AIN24模块1")
                .Add("AIN24_2", "扩展AIN24模块2")
                .Add("PLC", "PLC")
            End With
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("发动机选项")
                .Add("发动机电池电压")
                .Add("转速设置")
            End With

            With TreeView1.Nodes(0).Nodes("DCGen").Nodes
                .Add("直流发电机选项")
                .Add("直流发电机电压")
            End With
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("交流发电机选项")
                .Add("交流发电机电压")
                .Add("交流发电机频率")

            End With

            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("油压传感器")
                .Add("液位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")

            End With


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
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With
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


            ' The monitoring root is reached by position, Nodes(1), so it has to stay second.
            TreeView1.Nodes.Add("模块监控")
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示1")
                .Add("数据显示2")
                .Add("扩展模块监控")
                .Add("扩展AIN24模块")
                .Add("历史记录及模块信息")
            End With

            TreeView1.Nodes.Add("模块校准")
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")

            ' The data calibration entry would sit at root 2, child 1, and it is added only while
            ' PNodeIndex and ChildIndex already hold exactly that position. Otherwise a rebuild
            ' leaves it out.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf Define.InitValue(1) = 2 Then
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                .Add("Timer", "定時器設置")
                .Add("Engine", "發動機設置")
                .Add("DCGen", "直流發電機設置")
                .Add("Gen", "交流發電機設置")
                .Add("Load", "交流負載設置")
                .Add("Switch", "開關設置")
                .Add("Sensor", "模擬傳感器設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Network", "網絡設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("Alternative", "選擇性配置")
                .Add("Expansion", "擴展模塊")
                .Add("AIN24_1", "擴展AIN24模塊1")
                .Add("AIN24_2", "擴展AIN24模塊2")
                .Add("PLC", "PLC")
            End With
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("發動機選項")
                .Add("發動機電池電壓")
                .Add("轉速設置")
            End With

            With TreeView1.Nodes(0).Nodes("DCGen").Nodes
                .Add("直流發電機選項")
                .Add("直流發電機電壓")
            End With
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("交流發電機選項")
                .Add("交流發電機電壓")
                .Add("交流發電機頻率")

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
            TreeView1.Nodes.Add("模塊監控")
            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示1")
                .Add("數據顯示2")
                .Add("擴展模塊監控")
                .Add("擴展AIN24模塊")
                .Add("歷史記錄及模塊信息")
            End With

            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")

            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf Define.InitValue(1) = 1 Then

            ' In the English tree, the alternative-configuration key is "Alternative Config"
            ' rather than "Alternative", and the lookup further down uses the same key.
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Timer", "Timers")
                .Add("Engine", "Engine")
                .Add("DCGen", "DC Generator")
                .Add("Gen", "AC Generator")
                .Add("Load", "AC Load")
                .Add("Switch", "Breaker")
                .Add("Sensor", "Sensor")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Network", "Network")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                .Add("Alternative Config", "Alternative Config")
                .Add("Expansion", "Expansion")
                .Add("AIN24_1", "Expansion AIN24 1")
                .Add("AIN24_2", "Expansion AIN24 2")
                .Add("PLC", "PLC")
            End With
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("Engine Options")
                .Add("Engine Battery Voltage")
                .Add("Speed Settings")
            End With

            With TreeView1.Nodes(0).Nodes("DCGen").Nodes
                .Add("DC Gen Options")
                .Add("DC Gen Voltage")
            End With
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("AC Gen Options")
                .Add("AC Gen Voltage")
                .Add("AC Gen Frequency")

            End With

            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("Temperature Sensor")
                .Add("Oil Pressure Sensor")
                .Add("Level Sensor")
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

            ' This lookup has to use the English key set above; looking up "Alternative" here
            ' would find no node.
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
            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display 1")
                .Add("Data Display 2")
                .Add("Expansion Monitor")
                .Add("Expansion AIN24")
                .Add("Event Log and Module Info")
            End With
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Date/Time and Accumulation")
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If
        ' Runs after the tree is built, in every language branch, and also when the language index
        ' matches none of them.
        Mains_display_on1()

        TreeView1.EndUpdate()

    End Sub

#End Region
#End Region


End Class
