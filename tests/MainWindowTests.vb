Imports System.IO
Imports HGM8100N

''' <summary>
''' The main window's menus as the user works them: File &gt; New and Options &gt; Module, the three
''' languages, Save and Open, the port choice, and closing, which keeps the settings.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes each test's class instance after that test, so every test ends with the
    ''' program stopped on the UI thread and leaves no window or worker for the next one.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Program.Stop())
    End Sub

    ''' <summary>The leaf items of a menu, a sub-menu's items in place of the sub-menu.</summary>
    Private Shared Function Leaves(ByVal items As ToolStripItemCollection) As List(Of ToolStripMenuItem)
        Dim result As New List(Of ToolStripMenuItem)
        For Each item As ToolStripMenuItem In items.OfType(Of ToolStripMenuItem)()
            ' Any item with drop-down items is replaced by its own leaves, found recursively, so a
            ' sub-menu never appears itself; OfType skips entries such as separators.
            If item.DropDownItems.Count > 0 Then result.AddRange(Leaves(item.DropDownItems)) Else result.Add(item)
        Next
        Return result
    End Function

    <Fact>
    Public Sub EveryModelOfTheNewAndModuleMenusRebuildsTheTreeAndCreatesItsClass()
        Ui.Run(Sub()
                   Dim main = Program.Start()
                   Dim menus = {main.模块MToolStripMenuItem.DropDownItems, main.NewToolStripMenuItem.DropDownItems,
                                main.ToolStripSplitButton2.DropDownItems}
                   For Each menu In menus
                       ' Only the Module menu counts as a model switch; the New menu and the split
                       ' button's drop-down are treated as File > New.
                       Dim isNew As Boolean = menu IsNot main.模块MToolStripMenuItem.DropDownItems
                       Dim models = Leaves(menu)
                       ' Each of the three menus must offer 15 model leaves.
                       Assert.Equal(15, models.Count)
                       For Each item In models
                           ' PLC_Count is set to 7 before every click so that the assertion below
                           ' can tell whether the click cleared the rows (0) or kept them (7).
                           Mod_ComProtocol.PLC_Count = 7
                           ' A tree that TreeLanguage leaves in place keeps this root text.
                           main.TreeView1.Nodes(0).Text = "?"
                           ' The message count taken before the click lets the test check that the
                           ' click showed exactly one message, or none.
                           Dim asked = Ui.Messages.Count
                           item.PerformClick()
                           Dim model = item.Text
                           Assert.Equal(model, Define.InitValue(0))
                           Assert.StartsWith(model & "  V", main.Text)
                           Assert.Equal(model, Define.ConfigControl.ConName)
                           ' The class name comes from the menu text: any V/L/CAN in it is
                           ' replaced by N, and each dash by an underscore.
                           Assert.Equal(model.Replace("V/L/CAN", "N").Replace("-", "_"), Define.ConfigControl.GetType().Name)
                           ' A new configuration is confirmed and starts without PLC rows; a model
                           ' switch asks nothing and keeps them.
                           Assert.Equal(If(isNew, asked + 1, asked), Ui.Messages.Count)
                           Assert.Equal(If(isNew, 0, 7), CInt(Mod_ComProtocol.PLC_Count))
                           ' Three top nodes and the Simplified Chinese root text show that the
                           ' tree was rebuilt and the "?" set above was overwritten.
                           Assert.Equal(3, main.TreeView1.Nodes.Count)
                           Assert.Equal("模块配置", main.TreeView1.Nodes(0).Text)
                           ' The tree has a mains branch exactly for the models whose class has the
                           ' mains functions.
                           Assert.Equal(TypeOf Define.ConfigControl Is HGM8152Z, main.TreeView1.Nodes(0).Nodes("Mains") IsNot Nothing)
                       Next
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub EachLanguageItemOfBothMenusChangesTheMenusAndTheTree()
        Ui.Run(Sub()
                   ' HGM8152 is used because its tree has the Mains node that every step reads,
                   ' and the program starts with language 0.
                   Dim main = Program.Start("HGM8152", "0")
                   ' Each tuple holds the item to click, the language index that InitValue(1) must
                   ' then hold, and the expected texts of the File menu, the Connect item, the
                   ' tree root and the Mains node. The order makes each click change the language.
                   Dim steps = {
                       (main.英文EnglishToolStripMenuItem, 1, "&File", "Conn&ect", "Module", "Mains"),
                       (main.繁体中文ToolStripMenuItem, 2, "文件(&F)", "連接(&E)", "模塊配置", "市電設置"),
                       (main.中文ToolStripMenuItem, 0, "文件(&F)", "连接(&E)", "模块配置", "市电设置"),
                       (main.英文ToolStripMenuItem, 1, "&File", "Conn&ect", "Module", "Mains"),
                       (main.繁体中文ToolStripMenuItem1, 2, "文件(&F)", "連接(&E)", "模塊配置", "市電設置"),
                       (main.简体中文ToolStripMenuItem, 0, "文件(&F)", "连接(&E)", "模块配置", "市电设置")}
                   For Each s In steps
                       s.Item1.PerformClick()
                       Assert.Equal(CStr(s.Item2), CStr(Define.InitValue(1)))
                       Assert.Equal(s.Item3, main.FileMenu.Text)
                       Assert.Equal(s.Item4, main.连接EToolStripMenuItem.Text)
                       Assert.Equal(s.Item5, main.TreeView1.Nodes(0).Text)
                       Assert.Equal(s.Item6, main.TreeView1.Nodes(0).Nodes("Mains").Text)
                       ' Both menus show the one language chosen.
                       Assert.Equal({s.Item2 = 0, s.Item2 = 1, s.Item2 = 2},
                                    {main.简体中文ToolStripMenuItem.Checked, main.英文EnglishToolStripMenuItem.Checked, main.繁体中文ToolStripMenuItem1.Checked})
                       ' The second language menu is checked in the same order (Chinese, English,
                       ' Traditional Chinese), so the same boolean triple applies.
                       Assert.Equal({s.Item2 = 0, s.Item2 = 1, s.Item2 = 2},
                                    {main.中文ToolStripMenuItem.Checked, main.英文ToolStripMenuItem.Checked, main.繁体中文ToolStripMenuItem.Checked})
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenRestoresWhatSaveWrote()
        ' The file is deleted only after Ui.Run returns; if an assertion throws, the file stays in
        ' the temp folder.
        Dim file = Path.Combine(Path.GetTempPath(), "tmain-save.hgm")
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8152", "1")
                   ' A configuration as a read from the controller leaves it: values, labels, PLC rows.
                   Define.IndataConfig(5) = 1234
                   Define.IndataConfig(563) = 28
                   ' 65535 is the largest UShort, so the round trip has to keep the full 16-bit
                   ' range.
                   Define.IndataConfig(3446) = 65535
                   ' Positions 538 and 553 are read back below as the labels of digital inputs 1
                   ' and 2.
                   string_Conversion_A("Pump A", 538)
                   string_Conversion_A("12", 553)
                   Mod_ComProtocol.PLC_Timer_Data(3) = 300
                   String_Conversion_Postion_PLC("Fan", 10)
                   Mod_ComProtocol.PLC_Count = 2
                   ' Two rows of two logic words match PLC_Count = 2, and the element at (1, 1) is
                   ' checked after Open.
                   ReDim Mod_ComProtocol.PLC_Logic_Data(1, 1)
                   Mod_ComProtocol.PLC_Logic_Data(1, 0) = 17
                   Mod_ComProtocol.PLC_Logic_Data(1, 1) = 42
                   ' InData gets a copy of the configuration words before
                   ' Config_string_Conversion_B runs, in the same order that the reset below
                   ' repeats.
                   Define.InData = CType(Define.IndataConfig.Clone(), UShort())
                   Config_string_Conversion_B()

                   ' Save writes to the path held in the config-file box.
                   main.ToolStripTextBox4.Text = file
                   main.SaveToolStripMenuItem.PerformClick()
                   ' A successful Save shows no message at all.
                   Assert.Empty(Ui.Messages)
                   main.HGM8110ZToolStripMenuItem.PerformClick()
                   ' Word 5 losing 1234 shows that the model switch reset the configuration.
                   Assert.NotEqual(1234, CInt(Define.IndataConfig(5)))
                   ' New keeps the PLC program and the label texts: they go too.
                   Mod_ComProtocol.PLC_Timer_Data(3) = 0
                   ' The first 600 function words are cleared and the logic table is dropped, so
                   ' any value present after Open must come from the file.
                   Array.Clear(Mod_ComProtocol.PLC_Function_Data, 0, 600)
                   Mod_ComProtocol.PLC_Logic_Data = Nothing
                   Define.InData = CType(Define.IndataConfig.Clone(), UShort())
                   Config_string_Conversion_B()
                   ' An empty label for input 1 shows that only Open can bring "Pump A" back.
                   Assert.Equal("", Define.Config_string.开关量输入口1显示字符串)

                   ' Open must restore the saved model, HGM8152, together with its class and its
                   ' Mains branch, in place of the HGM8110Z picked after saving.
                   Assert.True(main.OpenFile(file))
                   Assert.Equal("HGM8152", Define.InitValue(0))
                   Assert.IsType(Of HGM8152)(Define.ConfigControl)
                   Assert.Equal("Mains", main.TreeView1.Nodes(0).Nodes("Mains").Text)
                   Assert.Equal({1234, 28, 65535}, {CInt(Define.IndataConfig(5)), CInt(Define.IndataConfig(563)), CInt(Define.IndataConfig(3446))})
                   Assert.Equal("Pump A", Define.Config_string.开关量输入口1显示字符串)
                   Assert.Equal("12", Define.Config_string.开关量输入口2显示字符串)
                   Assert.Equal(300, CInt(Mod_ComProtocol.PLC_Timer_Data(3)))
                   Assert.Equal("Fan", Define.Config_string.函数1显示字符串)
                   Assert.Equal(2, CInt(Mod_ComProtocol.PLC_Count))
                   Assert.Equal(42, CInt(Mod_ComProtocol.PLC_Logic_Data(1, 1)))
                   ' After opening, the toolbar shows the config-file label and the path that was
                   ' opened.
                   Assert.Equal("Config File:", main.ToolStripLabel4.Text)
                   Assert.Equal(file, main.ToolStripTextBox4.Text)
                   Assert.StartsWith("HGM8152  V", main.Text)
               End Sub)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub OpenRejectsAFileThatSaveDidNotWrite()
        Dim foreign = Path.Combine(Path.GetTempPath(), "tmain-foreign.hgm")
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8152", "1")
                   Define.IndataConfig(5) = 1234
                   ' Both files must be refused: the first has no File version line, and the
                   ' second has one but names HGM9999 as the controller type.
                   For Each content In {"[Settings]" & vbCrLf & "Controller Type=HGM8110Z" & vbCrLf & "0=1",
                                     "File version=Ver1.0.0.0" & vbCrLf & "Controller Type=HGM9999" & vbCrLf & "0=1"}
                       IO.File.WriteAllText(foreign, content)
                       Assert.False(main.OpenFile(foreign))
                       ' A refused file must leave the model, its class, word 5 and the tree
                       ' exactly as they were before.
                       Assert.Equal("HGM8152", Define.InitValue(0))
                       Assert.Equal("HGM8152", Define.ConfigControl.ConName)
                       Assert.Equal(1234, CInt(Define.IndataConfig(5)))
                       Assert.Equal("Mains", main.TreeView1.Nodes(0).Nodes("Mains").Text)
                   Next
               End Sub)
        IO.File.Delete(foreign)
    End Sub

    <Fact>
    Public Sub ThePortBoxAndThePortMenuChooseThePortTheNextConnectionOpens()
        Ui.Run(Sub()
                   ' The test starts on TCP/IP so that choosing USB is a real change.
                   Dim main = Program.Start(port:="TCP/IP")
                   main.ToolStripSplitButton1.SelectedItem = "USB"
                   Assert.Equal("USB", Define.InitValue(2))
                   ' ComStyle is awaited for up to 3 seconds rather than read at once; 2 goes with
                   ' USB and 3 with TCP/IP, as the later wait shows.
                   Assert.True(Ui.WaitFor(Function() Define.ComStyle = 2, 3000))
                   Dim items = main.端口UToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem)().ToList()
                   ' Exactly one item of the port menu is checked, and it is USB.
                   Assert.Equal({"USB"}, items.Where(Function(i) i.Checked).Select(Function(i) i.Text))
                   ' Choosing from the port menu must update both the stored port and the text of
                   ' the port box.
                   items.First(Function(i) i.Text = "TCP/IP").PerformClick()
                   Assert.Equal("TCP/IP", Define.InitValue(2))
                   Assert.Equal("TCP/IP", main.ToolStripSplitButton1.Text)
                   Assert.True(Ui.WaitFor(Function() Define.ComStyle = 3, 3000))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingKeepsTheSettingsThatTheNextStartReads()
        Ui.Run(Sub()
                   ' Each of the model, language and port changed below starts out with a
                   ' different value, so the next start shows what closing kept.
                   Dim main = Program.Start("HGM8152", "1", "TCP/IP")
                   ' What the last run kept must not pass for what this one keeps.
                   HGM8100N.My.MySettings.Default.Save()
                   ' HGM8120Z, Traditional Chinese (index 2) and USB are the three values that the
                   ' next start must show.
                   main.HGM8120ZToolStripMenuItem2.PerformClick()
                   main.繁体中文ToolStripMenuItem1.PerformClick()
                   main.ToolStripSplitButton1.SelectedItem = "USB"
                   ' Exit closes and disposes the form, and closing is where the settings are
                   ' kept.
                   main.ExitToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
                   ' Clearing the My.Forms default instance makes the next read of FrmMain create
                   ' a new form.
                   HGM8100N.My.MyProject.Forms.FrmMain = Nothing
                   Program.Stop()

                   ' Reload discards the in-memory values and rereads the stored settings, so the
                   ' new form sees only what closing saved.
                   HGM8100N.My.MySettings.Default.Reload()
                   Dim again = HGM8100N.My.MyProject.Forms.FrmMain
                   again.Show()
                   Assert.StartsWith("HGM8120Z  V", again.Text)
                   Assert.IsType(Of HGM8120Z)(Define.ConfigControl)
                   Assert.Equal("模塊配置", again.TreeView1.Nodes(0).Text)
                   Assert.True(again.繁体中文ToolStripMenuItem1.Checked)
                   Assert.Equal("USB", again.ToolStripSplitButton1.Text)
                   ' The address, which this test never changes, must also come back from the
                   ' settings.
                   Assert.Equal("127.0.0.1", again.IpAddr1.IpAddress)
               End Sub)
    End Sub
End Class
