Imports System.IO
Imports System.Text
Imports HGM8100N

''' <summary>
''' The generator pages, the 8110ZDC status page, the module monitor, the DC calibration page, the
''' GSM page and the translation tool, opened inside the main window as the tree and the menu open
''' them, each showing what its own code reads from IndataConfig, ModConfig and RealTimeData.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>Exceptions a page's handler or timer let escape to the UI thread's loop.</summary>
    Private ReadOnly escaped As New List(Of Exception)
    Private ReadOnly noteEscaped As Threading.ThreadExceptionEventHandler = Sub(s, e) escaped.Add(e.Exception)

    Public Sub New()
        Ui.Run(Sub() AddHandler Application.ThreadException, noteEscaped)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   RemoveHandler Application.ThreadException, noteEscaped
                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) TypeOf o Is Frm_GSMDetail OrElse TypeOf o Is Frm_GSMDetail1).ToList()
                       f.Close()
                   Next
                   Program.Stop()
               End Sub)
    End Sub

    ''' <summary>Opens the page of this caption as Program.Open does, shown inside the main window.</summary>
    Private Shared Function Open(ByVal main As FrmMain, ByVal caption As String) As Form
        Program.Open(main, caption)
        Assert.True(Define.fr.Visible)
        Assert.Same(main, Define.fr.MdiParent)
        Return Define.fr
    End Function

    ''' <summary>
    ''' With no controller the worker keeps reconnecting and clears RealTimeData on each try: it is
    ''' stopped, and the link counted good, so the page shows the values the test sets.
    ''' </summary>
    Private Shared Sub HoldWorker(ByVal main As FrmMain)
        main.TmrMain.Enabled = False
        Define.Com_Err = False
        Define.ComData_Err = False
    End Sub

    <Fact>
    Public Sub GeneratorPagesShowTheStoredRatingsAndLimitsAndStoreWhatIsEntered()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8110V/L/CAN", "0")
                   Define.IndataConfig(88) = 1
                   Define.IndataConfig(90) = 400
                   Define.IndataConfig(91) = 90
                   Define.IndataConfig(92) = 600
                   Define.IndataConfig(93) = 95
                   Define.IndataConfig(110) = 110

                   Dim gens = DirectCast(Open(main, "发电机选项"), Frm_Gens)
                   Assert.True(gens.Panel1.Visible)
                   Assert.Equal(1, gens.ComboBox1.SelectedIndex)
                   Assert.Equal(400D, gens.NumericUpDown1.Value)
                   Assert.Equal("400V", gens.Label21.Text)
                   Assert.Equal("90%(360V)", gens.Label22.Text)
                   Assert.Equal("60.0Hz", gens.Label23.Text)
                   Assert.Equal("95%(57.0Hz)", gens.Label24.Text)

                   ' The bar follows the number box; leaving the page stores the bar.
                   gens.NumericUpDown1.Value = 380
                   Assert.Equal(380, gens.TrackBar2.Value)
                   gens = DirectCast(Open(main, "发电机电压"), Frm_Gens)
                   Assert.Equal(380, CInt(Define.IndataConfig(90)))
                   Assert.True(gens.Panel2.Visible)
                   Assert.False(gens.Panel1.Visible)
                   Assert.Equal("过压警告", gens.CheckBox3.Text)
                   Assert.Equal("110%(418V)", gens.Label33.Text)
                   Assert.Empty(Ui.Messages)
               End Sub)
        Assert.Empty(escaped)
    End Sub

    ''' <summary>
    ''' A language switch from either menu with a tree page open opens it anew in that language,
    ''' the title and the tree's texts included, with the values it showed, and leaving it
    ''' afterwards still stores them. A page the menu opened stays and takes its own resources
    ''' in that language, none of the main window's.
    ''' </summary>
    <Fact>
    Public Sub ALanguageSwitchOpensThePageInThatLanguageWithItsValues()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8110V/L/CAN", "0")
                   Define.IndataConfig(90) = 400
                   Define.IndataConfig(110) = 110
                   Dim gens = DirectCast(Open(main, "发电机电压"), Frm_Gens)
                   ' Items 5 and 6 are the alarm names at indices 55 and 367, which the language's list gives this model.
                   For Each s In {(main.英文EnglishToolStripMenuItem, "Gen Voltage", "Set Value", "Over Voltage Warn", "DC Over Power Shutdown", "EXP 2 Cyl TempHigh"),
                                  (main.繁体中文ToolStripMenuItem, "發電機電壓", "閾值", "過壓警告", "直流過功率報警停機", "輸入模塊2缸溫高"),
                                  (main.英文ToolStripMenuItem, "Gen Voltage", "Set Value", "Over Voltage Warn", "DC Over Power Shutdown", "EXP 2 Cyl TempHigh"),
                                  (main.简体中文ToolStripMenuItem, "发电机电压", "阈值", "过压警告", "直流过功率报警停机", "输入模块2缸温高")}
                       s.Item1.PerformClick()
                       gens = Assert.IsType(Of Frm_Gens)(Define.fr)
                       Assert.True(gens.Visible)
                       Assert.Equal({s.Item2, s.Item2}, {gens.Text, main.TreeView1.SelectedNode.Text})
                       Assert.Equal(s.Item3, gens.Label14.Text)
                       Assert.Equal(s.Item4, gens.CheckBox3.Text)
                       Assert.Equal("110%(440V)", gens.Label33.Text)
                       Assert.Equal({s.Item5, s.Item6}, {Define.GetActionName(55), Define.GetActionName(367)})
                   Next
                   Open(main, "发电机选项")
                   Assert.Equal(110, CInt(Define.IndataConfig(110)))
                   ' The GSM page's hint in the language left is not stored as site information; a number is kept.
                   main.繁体中文ToolStripMenuItem.PerformClick()
                   Dim gsm = DirectCast(Open(main, "GSM"), Frm_GSM)
                   Assert.Equal("輸入站點信息", gsm.TextBox6.Text)
                   gsm.TextBox1.Text = "139"
                   main.英文ToolStripMenuItem.PerformClick()
                   gsm = Assert.IsType(Of Frm_GSM)(Define.fr)
                   Assert.Equal({"Enter site information", "139"}, {gsm.TextBox6.Text, gsm.TextBox1.Text})
                   Assert.Equal(0, CInt(Define.IndataConfig(234)))
                   ' FrmMain's resources hold a Button1 too, hidden.
                   main.系统工具TToolStripMenuItem.PerformClick()
                   Dim tool = Assert.IsType(Of Frm_Translate)(Define.fr)
                   main.英文EnglishToolStripMenuItem.PerformClick()
                   Assert.Same(tool, Define.fr)
                   Assert.True(tool.Button1.Visible)
                   Assert.Equal("Language", tool.Button1.Text)
                   Assert.Empty(Ui.Messages)
               End Sub)
        Assert.Empty(escaped)
    End Sub

    <Fact>
    Public Sub GsmPageShowsTheNumbersAndActionAndOpensItsDetailWindows()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8110V/L/CAN", "0")
                   Define.IndataConfig(178) = 1
                   Define.IndataConfig(179) = 1
                   Define.IndataConfig(190) = 0
                   ' Number 1 from word 180 on, two characters a word, the first in the low byte.
                   Define.IndataConfig(180) = &H3331 ' "13"
                   Define.IndataConfig(181) = &H3038 ' "80"
                   For i = 182 To 189
                       Define.IndataConfig(i) = &H2020
                   Next
                   Define.IndataConfig(284) = 3

                   Dim gsm = DirectCast(Open(main, "GSM"), Frm_GSM)
                   Assert.True(gsm.CheckBox8.Checked)
                   Assert.True(gsm.Panel2.Enabled)
                   Assert.Equal("1380", gsm.TextBox1.Text)
                   Assert.True(gsm.TextBox1.Enabled)
                   Assert.False(gsm.TextBox2.Enabled)
                   Assert.Equal("警告", gsm.Label2.Text)

                   gsm.Button1.PerformClick()
                   gsm.Button2.PerformClick()
                   Assert.True(HGM8100N.My.MyProject.Forms.Frm_GSMDetail.Visible)
                   Assert.True(HGM8100N.My.MyProject.Forms.Frm_GSMDetail1.Visible)

                   ' Leaving the page packs the number back, an odd last character with a space.
                   gsm.TextBox1.Text = "139"
                   Open(main, "模块设置")
                   Assert.Equal(&H3331, CInt(Define.IndataConfig(180)))
                   Assert.Equal(&H2039, CInt(Define.IndataConfig(181)))
                   Assert.Equal(&H2020, CInt(Define.IndataConfig(182)))
                   Assert.Empty(Ui.Messages)
               End Sub)
        Assert.Empty(escaped)
    End Sub

    <Fact>
    Public Sub GeneratorStatusPageNamesThePortsListsAlarmsAndSwitchesRemoteOutputs()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8110ZDC", "0")
                   HoldWorker(main)
                   Define.RealTimeData(170) = 8331
                   Define.ModConfig(533) = 2      ' input 1: alarm mute
                   Define.ModConfig(714) = 26     ' output 1: remote control
                   Define.BitData(1) = 1          ' alarm bit 0

                   Dim page = DirectCast(Open(main, "发电机组状态"), Frm_实时_8110ZDC)
                   Assert.Equal("1  报警静音", page.Label56.Text)
                   Assert.Equal("1  遥控输出", page.Label42.Text)
                   Assert.True(page.Button1.Visible)
                   Assert.True(page.Button2.Visible)
                   Assert.False(page.Button3.Visible)
                   Assert.Equal("开", page.Button1.Text)
                   Assert.Equal("关", page.Button2.Text)

                   ' The display timer fills the alarm lists.
                   Assert.True(Ui.WaitFor(Function() page.ListBox1.Items.Count > 0, 3000))
                   Assert.Equal(Define.GetActionName(16), page.ListBox1.Items(0))
                   Assert.Equal("停机报警 (1)", page.Label43.Text)

                   ' Output 1's off button writes its coil off (WorkMain step 4).
                   page.Button2.PerformClick()
                   Assert.Equal(21, CInt(Define.ComCmd.RemoteControl))
                   Assert.Equal(0, CInt(Define.RemoteContorlFlag))
                   Define.RemoteContorlFlag = 1   ' as step 4 leaves it once it has written

                   ' Bit 351's name is the DC overcurrent warning in each language.
                   For Each s In {(main.繁体中文ToolStripMenuItem, "直流過流警告"), (main.英文ToolStripMenuItem, "DC Over Current"), (main.简体中文ToolStripMenuItem, "直流过流警告")}
                       s.Item1.PerformClick()
                       Assert.Equal(s.Item2, Define.GetActionName(367))
                   Next
               End Sub)
        Assert.Empty(escaped)
    End Sub

    <Fact>
    Public Sub ModuleMonitorShowsReadingsStatesAndAlarmsOnItsTimer()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8156", "0")
                   HoldWorker(main)
                   Define.RealTimeData(170) = 8156
                   Define.RealTimeData(95) = 2301
                   Define.RealTimeData(185) = 12
                   Define.RealTimeData(148) = 2
                   Define.RealTimeData(178) = 24
                   Define.RealTimeData(179) = 5
                   Define.RealTimeData(180) = 6
                   Define.RealTimeData(182) = 7
                   Define.RealTimeData(183) = 8
                   Define.RealTimeData(184) = 9
                   Define.BitData(1) = 1

                   Dim page = DirectCast(Open(main, "模块监控"), HGM9560_Monitor)
                   Assert.True(Ui.WaitFor(Function() page.Label10.Text = "230.1 V", 3000))
                   Assert.Equal("12", page.Label2.Text)
                   Assert.Equal("停机", page.Label138.Text)
                   Assert.Equal("2024-05-06", page.Label118.Text)
                   Assert.Equal("07:08:09", page.Label120.Text)
                   Assert.Equal(Define.GetActionName(16), page.ListBox1.Items(0))
                   Assert.Equal("停机报警 (1)", page.Label43.Text)
               End Sub)
        Assert.Empty(escaped)
    End Sub

    <Fact>
    Public Sub DcCalibrationPageReadsItsBlockShowsReadingsAndKeepsTheReferences()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8110DC", "0")
                   Program.Open(main, "模块校准")
                   Program.PressKey(main, main.TreeView1, "c"c)
                   HoldWorker(main)
                   Define.RealTimeData(31) = 231
                   Define.RealTimeData(48) = 125
                   Define.RealTimeData(101) = 32767
                   Define.RealTimeDataDC(0) = 27

                   Dim cal = DirectCast(Open(main, "数据校准"), Frm_Calibrate_VoltCurrent_DC)
                   Assert.True(Define.ComCmd.ReadJZData)
                   Assert.True(Ui.WaitFor(Function() cal.Label3.Text = "27", 3000))
                   Assert.Equal("231", cal.Label11.Text)
                   Assert.Equal("12.5", cal.Label17.Text)
                   Assert.Equal("+ + +", cal.Label47.Text)
                   Assert.True(cal.Button6.Enabled)

                   cal.NumericUpDown6.Value = 230
                   Open(main, "日期/时间及累计数据")
                   Assert.False(Define.ComCmd.ReadJZData)
                   cal = DirectCast(Open(main, "数据校准"), Frm_Calibrate_VoltCurrent_DC)
                   Assert.Equal(230D, cal.NumericUpDown6.Value)
               End Sub)
        Assert.Empty(escaped)
    End Sub

    <Fact>
    Public Sub TranslationToolLoadsTheChosenLanguageFileBesideTheStandardOne()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8110V/L/CAN", "0")
                   main.系统工具TToolStripMenuItem.PerformClick()
                   Dim tool = DirectCast(Define.fr, Frm_Translate)
                   Assert.True(tool.Visible)
                   Assert.Equal("语言选择", tool.Button1.Text)
                   Assert.False(tool.Button2.Enabled)

                   Dim chosen = Path.Combine(Application.StartupPath, "HighMultiLang", "English.lang")
                   Program.PickLanguageFile(tool, chosen)

                   Dim standard = File.ReadAllLines(Path.Combine(Application.StartupPath, "ChineseH.lang"), Encoding.Unicode)
                   Dim english = File.ReadAllLines(chosen, Encoding.Unicode)
                   Assert.Equal("English", tool.Column2.HeaderText)
                   Assert.Equal(standard(0), tool.DataGridView1.Item(1, 0).Value)
                   Assert.Equal(english(0), tool.DataGridView1.Item(2, 0).Value)
                   Assert.Equal(english(english.Length - 1), tool.DataGridView1.Item(2, english.Length - 1).Value)
                   Assert.True(tool.Button2.Enabled)
                   Assert.Empty(Ui.Messages)
               End Sub)
        Assert.Empty(escaped)
    End Sub
End Class
