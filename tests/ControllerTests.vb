Imports System.Net.Sockets

''' <summary>
''' The jobs the program does with a controller, each against the controller stand-in that the
''' test starts, driven as a user drives them: the port chosen in the settings, FrmMain's timer
''' running WorkMain's steps, the menus' read and write, the tree's pages.
''' </summary>
Public Class ControllerTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   Program.Stop()
                   HGM8100N.My.MySettings.Default.Technician1 = ""
                   HGM8100N.My.MySettings.Default.Save()
               End Sub)
    End Sub

    ''' <summary>Writes one register of the stand-in with a Modbus TCP request of its own (function 6).</summary>
    Private Shared Sub WriteRegister(ByVal address As Integer, ByVal value As Integer)
        Modbus(6, address, value)
    End Sub

    ''' <summary>Reads one register of the stand-in with a Modbus TCP request of its own (function 3).</summary>
    Private Shared Function ReadRegister(ByVal address As Integer) As Integer
        Dim reply = Modbus(3, address, 1)
        Return reply(9) * 256 + reply(10)
    End Function

    Private Shared Function Modbus(ByVal fc As Byte, ByVal address As Integer, ByVal value As Integer) As Byte()
        Using c As New TcpClient("127.0.0.1", 502)
            Dim s = c.GetStream()
            Dim req() As Byte = {0, 1, 0, 0, 0, 6, 1, fc, address >> 8, address And &HFF, value >> 8, value And &HFF}
            s.Write(req, 0, req.Length)
            Dim reply(259) As Byte
            Dim n = 0
            Do
                n += s.Read(reply, n, reply.Length - n)
            Loop Until n >= 6 AndAlso n >= 6 + reply(4) * 256 + reply(5)
            Return reply
        End Using
    End Function

    ''' <summary>
    ''' Reads bytes of the stand-in's glyph memory as the controller's USB link answers them: a
    ''' function 11 report (framed by a 2-byte length) on the stand-in's USB port.
    ''' </summary>
    Private Shared Function ReadGlyphBytes(ByVal address As Integer, ByVal count As Integer) As Byte()
        Using c As New TcpClient("127.0.0.1", 5020)
            Dim s = c.GetStream()
            Dim report() As Byte = {1, 11, address >> 24, (address >> 16) And &HFF, (address >> 8) And &HFF, address And &HFF, count, 0, 0}
            Dim crc = &HFFFF
            For i As Integer = 0 To 6
                crc = crc Xor report(i)
                For b As Integer = 0 To 7
                    crc = If((crc And 1) = 1, (crc >> 1) Xor &HA001, crc >> 1)
                Next
            Next
            report(7) = crc And &HFF
            report(8) = crc >> 8
            s.Write({0, 9}, 0, 2)
            s.Write(report, 0, report.Length)
            Dim reply(2 + 7 + count + 2 - 1) As Byte
            Dim n = 0
            While n < reply.Length
                n += s.Read(reply, n, reply.Length - n)
            End While
            Return reply.Skip(2 + 7).Take(count).ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Answers the program's password dialog (InPW) as an operator does: types the password into
    ''' its box and presses its OK button. The dialog runs its own loop, where this timer ticks.
    ''' </summary>
    Private Shared Function AnswerPassword(ByVal password As String) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.OfType(Of InPW)().ToList()
                                   If f.Visible Then
                                       f.TextBox1.Text = password
                                       f.Button1.PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Waits until WorkMain's step 2 has read the stand-in's model code.</summary>
    Private Shared Function Connected(ByVal code As Integer) As Boolean
        Return Ui.WaitFor(Function() Define.RealTimeData IsNot Nothing AndAlso Define.RealTimeData(170) = code, 15000)
    End Function

    ''' <summary>A copy in the temporary folder of a language file beside the program, its first text replaced.</summary>
    Private Shared Function LanguageFileStartingWith(ByVal file As String, ByVal firstText As String) As String
        Dim translation = IO.Path.Combine(IO.Path.GetTempPath(), "hgm" & Process.GetCurrentProcess().Id & ".lang")
        Dim lines = IO.File.ReadAllLines(IO.Path.Combine(Application.StartupPath, file), Text.Encoding.Unicode)
        lines(0) = firstText
        IO.File.WriteAllLines(translation, lines, Text.Encoding.Unicode)
        Return translation
    End Function

    ''' <summary>Seeds the registers that Frm_Gens's general page shows: rated voltage 231 V at 1302 (IndataConfig(90)), the others in their bars' ranges.</summary>
    Private Shared Sub SeedGenerator()
        WriteRegister(1301, 4)
        WriteRegister(1302, 231)
        WriteRegister(1304, 500)
        WriteRegister(1307, 200)
        WriteRegister(1308, 200)
    End Sub

    <Fact>
    Public Sub OverTcpTheProgramReadsTheModelAndTheConfigurationThatThePagesShow()
        Using standIn As New StandIn("--model HGM8152 --version 52 --usb off")
            SeedGenerator()
            Program.RunAndStop(Sub()
                      Dim main = Program.Start("HGM8110V/L/CAN", "0", "TCP/IP")
                      Assert.True(Connected(8152))
                      main.读取配置RToolStripMenuItem.PerformClick()
                      Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 20000))
                      Assert.Equal(Common.Info(ParaSet.info_Text.提示) & ": " & Common.Info(ParaSet.info_Text.读取配置完成), Ui.Messages(0))
                      Assert.Equal("HGM8152", Define.InitValue(0))
                      Assert.Equal(231, CInt(Define.IndataConfig(90)))
                      Program.Open(main, "发电机设置", "发电机选项")
                      Ui.Pump(200)
                      Dim page = HGM8100N.My.MyProject.Forms.Frm_Gens
                      Assert.Same(page, Define.fr)
                      Assert.Equal("231V", page.Label21.Text)
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AReadWhoseValuesAPageCannotShowReportsItOnceAndTheProgramStaysUsable()
        ' The stand-in's memory is all zero: the options page's bars take no 0 and its read fails.
        Using standIn As New StandIn("--model HGM8152 --version 52 --usb off")
            Program.RunAndStop(Sub()
                      Dim main = Program.Start("HGM8152", "0", "TCP/IP")
                      Assert.True(Connected(8152))
                      Program.Open(main, "发电机设置")
                      main.读取配置RToolStripMenuItem.PerformClick()
                      Assert.True(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.EndsWith(Common.Info(ParaSet.info_Text.读取配置完成))), 20000))
                      Ui.Pump(1500)
                      Assert.Equal(1, Ui.Messages.Where(Function(m) m.Contains(Common.Info(ParaSet.info_Text.读取配置数据错误))).Count())
                      Assert.True(main.Visible)
                  End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' A key pressed on 模块校准 adds 数据校准 under it; on a DC model that page shows the
    ''' controller's live values, and a new coefficient is written to the controller once the
    ''' operator gives a password that allows calibration.
    ''' </summary>
    <Fact>
    Public Sub AKeyOnTheCalibrationEntryReachesDataCalibrationWhichWritesACoefficient()
        Using standIn As New StandIn("--model HGM8110DC --version 52 --usb off")
            WriteRegister(39 + 31, 220)
            WriteRegister(Mod_ComProtocol.CompanyJZAddr + 10, 1000)
            Program.RunAndStop(Sub()
                      HGM8100N.My.MySettings.Default.Technician1 = "2468"
                      Dim main = Program.Start("HGM8110DC", "0", "TCP/IP")
                      Assert.True(Connected(8111))
                      Program.Open(main, "模块校准")
                      Assert.DoesNotContain("数据校准", Program.AllNodes(main.TreeView1.Nodes).Select(Function(n) n.Text))
                      Program.PressKey(main, main.TreeView1, "c"c)
                      Dim cal = Assert.IsType(Of Frm_Calibrate_VoltCurrent_DC)(Program.Open(main, "数据校准"))
                      Assert.True(Ui.WaitFor(Function() cal.Label11.Text = "220", 10000))
                      ' A key typed into the page's box is the box's: the tree stays as it is.
                      Dim selected = main.TreeView1.SelectedNode
                      Program.PressKey(main, cal.NumericUpDown6, "2"c)
                      Assert.Same(selected, main.TreeView1.SelectedNode)
                      cal.NumericUpDown6.Value = 230
                      Using password = AnswerPassword("2468")
                          cal.Button6.PerformClick()
                          Assert.True(Ui.WaitFor(Function() Define.ComCmd.WriteJZData = 0 AndAlso Define.OperatePower = 1, 10000))
                      End Using
                      ' A rebuild keeps the entry while it is selected and drops it once another one is.
                      main.简体中文ToolStripMenuItem.PerformClick()
                      Assert.Contains("数据校准", Program.AllNodes(main.TreeView1.Nodes).Select(Function(n) n.Text))
                      Program.Open(main, "模块校准")
                      main.简体中文ToolStripMenuItem.PerformClick()
                      Assert.DoesNotContain("数据校准", Program.AllNodes(main.TreeView1.Nodes).Select(Function(n) n.Text))
                  End Sub)
            Assert.Equal(1045, ReadRegister(Mod_ComProtocol.CompanyJZAddr + 10))
        End Using
    End Sub

    <Fact>
    Public Sub AValueChangedOnAPageIsWrittenToTheControllerWithTheOperatorsPassword()
        Using standIn As New StandIn("--model HGM8110V/L/CAN --version 52 --usb off")
            SeedGenerator()
            Program.RunAndStop(Sub()
                      HGM8100N.My.MySettings.Default.Technician1 = "2468"
                      Dim main = Program.Start("HGM8110V/L/CAN", "1", "TCP/IP")
                      Assert.True(Connected(8110))
                      main.读取配置RToolStripMenuItem.PerformClick()
                      Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 20000))
                      Program.Open(main, "Gen Options", "Generator")
                      Ui.Pump(200)
                      Dim page = HGM8100N.My.MyProject.Forms.Frm_Gens
                      Assert.Equal(231D, page.NumericUpDown1.Value)
                      page.NumericUpDown1.Value = 240
                      Assert.Equal(240, page.TrackBar2.Value)
                      Ui.Messages.Clear()
                      Using password = AnswerPassword("2468")
                          main.写入配置WToolStripMenuItem.PerformClick()
                          Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 20000))
                      End Using
                      Assert.Equal(1, Define.OperatePower)
                      Assert.Equal(Common.Info(ParaSet.info_Text.提示) & ": " & Common.Info(ParaSet.info_Text.模块配置写入完成), Ui.Messages(0))
                  End Sub)
            Assert.Equal(240, ReadRegister(1302))
            ' After the test's own seeding, only the changed value is written.
            SyncLock standIn.Log
                Assert.Equal({"register 1301 = 4", "register 1302 = 231", "register 1304 = 500", "register 1307 = 200", "register 1308 = 200", "register 1302 = 240"},
                             standIn.Log.Where(Function(l) l.StartsWith("register")).ToArray())
            End SyncLock
        End Using
    End Sub

    <Fact>
    Public Sub OverTheSerialLineTheProgramReadsTheModelAndTheConfiguration()
        ' A pair of pseudo-terminals: the stand-in on one end, the program on the other.
        Dim link = "/tmp/hgm" & Process.GetCurrentProcess().Id
        Using socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & link & "Ctl pty,raw,echo=0,link=" & link & "App") With {.UseShellExecute = False})
            Try
                Dim until = DateTime.Now.AddSeconds(10)
                Do Until IO.File.Exists(link & "Ctl") AndAlso IO.File.Exists(link & "App")
                    Assert.True(DateTime.Now < until, "socat made no pseudo-terminals")
                    Threading.Thread.Sleep(50)
                Loop
                ' The stand-in's mono inherits this process's LD_PRELOAD (the pty shim).
                Using standIn As New StandIn("--model HGM8120V/L/CAN --version 52 --usb off --serial " & link & "Ctl")
                    SeedGenerator()
                    Program.RunAndStop(Sub()
                              Dim main = Program.Start("HGM8110V/L/CAN", "0", link & "App")
                              Assert.True(Connected(8120))
                              Assert.Equal(1, Define.ComStyle)
                              main.读取配置RToolStripMenuItem.PerformClick()
                              Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 30000))
                              Assert.Equal(Common.Info(ParaSet.info_Text.提示) & ": " & Common.Info(ParaSet.info_Text.读取配置完成), Ui.Messages(0))
                              Assert.Equal("HGM8120V/L/CAN", Define.InitValue(0))
                              Assert.Equal(231, CInt(Define.IndataConfig(90)))
                          End Sub)
                End Using
            Finally
                socat.Kill()
                IO.File.Delete(link & "Ctl")
                IO.File.Delete(link & "App")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheMonitoringPageShowsTheControllersLiveValuesAndMarksThemWhenItIsGone()
        Dim standIn As New StandIn("--model HGM8156 --version 20 --usb off")
        Dim running = True
        Try
            ' The input voltage in tenths of a volt, RealTimeData(95): register JianKongAddr + 95.
            WriteRegister(39 + 95, 2301)
            Program.RunAndStop(Sub()
                      Dim main = Program.Start("HGM8156", "1", "TCP/IP")
                      Assert.True(Connected(8156))
                      Program.Open(main, "Module Monitoring")
                      Ui.Pump(100)
                      Dim page = Assert.IsType(Of HGM9560_Monitor)(Define.fr)
                      Assert.True(Ui.WaitFor(Function() page.Label10.Text = "230.1 V", 5000), page.Label10.Text)
                      WriteRegister(39 + 95, 2205)
                      Assert.True(Ui.WaitFor(Function() page.Label10.Text = "220.5 V", 5000), page.Label10.Text)
                      ' The controller goes away: the page marks its values as unknown.
                      standIn.Dispose()
                      running = False
                      Assert.True(Ui.WaitFor(Function() page.Label10.Text = "- - -", 10000), page.Label10.Text)
                  End Sub)
        Finally
            If running Then standIn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The translation tool's Write over USB on a controller of the newer layout (HGM8110 from version
    ''' 52): step 14 writes the texts, then the glyphs of the characters in neither of the
    ''' controller's tables and their codes into the code table.
    ''' </summary>
    <Fact>
    Public Sub OnANewerControllerTheTranslationToolWritesTheGlyphsOfNewCharactersAfterTheTexts()
        Dim translation = LanguageFileStartingWith("EnglishH.lang", "发电油压低")
        Using standIn As New StandIn("--model HGM8110V/L/CAN --version 52")
            ' The controller's fixed table (register 14000 and on): two characters.
            WriteRegister(14000, 2)
            WriteRegister(14001, AscW("发"c))
            WriteRegister(14002, AscW("电"c))
            Try
                Program.RunAndStop(Sub()
                          Dim main = Program.Start("HGM8110V/L/CAN", "1", "USB")
                          Assert.True(Connected(8110))
                          Assert.True(Ui.WaitFor(Function() Not Define.ComCmd.ReadUcode, 10000))
                          main.系统工具TToolStripMenuItem.PerformClick()
                          Dim tool = Assert.IsType(Of Frm_Translate)(Define.fr)
                          Program.PickLanguageFile(tool, translation)
                          tool.Button2.PerformClick()
                          Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 30000))
                          Assert.EndsWith(": " & Common.Info(ParaSet.info_Text.模块配置写入完成), Ui.Messages(0))
                      End Sub)
                ' The texts went first, then the new glyphs from the start of the glyph area, 24 bytes a character.
                Assert.True(standIn.Log.FindIndex(Function(l) l.StartsWith("bytes " & Mod_ComProtocol.HGM9500_mainotherString_Addr & " ")) <
                            standIn.Log.FindIndex(Function(l) l.StartsWith("bytes " & Mod_ComProtocol.HGM9500_Chinese_Addr & " ")))
                Dim expected = String.Concat("油压低".Select(Function(c) Mod_ComProtocol.GetZiku(AscW(c))))
                Assert.Equal(expected, String.Concat(ReadGlyphBytes(Mod_ComProtocol.HGM9500_Chinese_Addr, 3 * 24).Select(Function(b) b.ToString("X2"))))
                ' The code table: the count of new characters and their codes.
                Assert.Equal({3, AscW("油"c), AscW("压"c), AscW("低"c)}, {ReadRegister(21001), ReadRegister(21004), ReadRegister(21005), ReadRegister(21006)})
            Finally
                IO.File.Delete(translation)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The translation tool's Write over USB: the new characters of the chosen language file get
    ''' their glyphs written after the controller's own (WorkMain steps 12 and 13), their codes
    ''' into the code table, then the texts (step 14).
    ''' </summary>
    <Fact>
    Public Sub TheTranslationToolWritesTheGlyphsOfNewCharactersOverUsb()
        Dim translation = LanguageFileStartingWith(IO.Path.Combine("HGM815Xlanguage", "English.lang"), "油压低")
        Using standIn As New StandIn("--model HGM8151 --version 40")
            ' The controller's code table (older layout): two standard characters, no others.
            WriteRegister(21000, 2)
            WriteRegister(21003, 0)
            WriteRegister(21004, AscW("发"c))
            WriteRegister(21005, AscW("电"c))
            Try
                Program.RunAndStop(Sub()
                          Dim main = Program.Start("HGM8151", "1", "USB")
                          Assert.True(Connected(8151))
                          Assert.True(Ui.WaitFor(Function() Not Define.ComCmd.ReadUcode, 10000))
                          Assert.Equal("发电", Define.StrWord)
                          main.系统工具TToolStripMenuItem.PerformClick()
                          Dim tool = Assert.IsType(Of Frm_Translate)(Define.fr)
                          Program.PickLanguageFile(tool, translation)
                          Assert.Equal("油压低", tool.DataGridView1.Item(2, 0).Value)
                          tool.Button2.PerformClick()
                          Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 30000))
                          Assert.EndsWith(": " & Common.Info(ParaSet.info_Text.模块配置写入完成), Ui.Messages(0))
                          Assert.Equal("油压低", Define.OtherStrWord)
                      End Sub)
                ' The glyphs follow the two standard ones, 24 bytes a character.
                Dim expected = String.Concat("油压低".Select(Function(c) Mod_ComProtocol.GetZiku(AscW(c))))
                Assert.Equal(expected, String.Concat(ReadGlyphBytes(Mod_ComProtocol.HGM9500_Chinese_Addr + 2 * 24, 3 * 24).Select(Function(b) b.ToString("X2"))))
                ' The code table: the count of other characters and their codes after the standard ones.
                Assert.Equal({3, AscW("油"c), AscW("压"c), AscW("低"c)}, {ReadRegister(21001), ReadRegister(21006), ReadRegister(21007), ReadRegister(21008)})
            Finally
                IO.File.Delete(translation)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The Help menu's update check pings the address and reads the update file the settings name,
    ''' here the update stand-in served on this machine.
    ''' </summary>
    <Fact>
    Public Sub TheUpdateCheckAnswersFromTheUpdateServer()
        Using server = ServeUpdate(UpdateFolder)
            Try
                Program.RunAndStop(Sub()
                          HGM8100N.My.MySettings.Default.UpdateXmlUrl = "http://127.0.0.1:8100/HGM8100.xml"
                          HGM8100N.My.MySettings.Default.UpdatePingAddress = "127.0.0.1"
                          Dim main = Program.Start("HGM8110V/L/CAN", "1", "TCP/IP")
                          HGM8100N.My.MyProject.Forms.Frm_UpDate = Nothing
                          Dim answer As String = Nothing
                          Dim upgrade As Boolean = True
                          ' The dialog runs its own loop, where this timer reads its answer and closes it.
                          Dim look As New Timer With {.Interval = 100}
                          AddHandler look.Tick, Sub()
                                                    Dim dlg = HGM8100N.My.MyProject.Forms.m_Frm_UpDate
                                                    If dlg Is Nothing OrElse Not dlg.Visible Then Return
                                                    look.Stop()
                                                    answer = dlg.Label1.Text
                                                    upgrade = dlg.Button1.Enabled
                                                    dlg.Button2.PerformClick()
                                                End Sub
                          look.Start()
                          main.在线更新ToolStripMenuItem.PerformClick()
                          look.Dispose()
                          Assert.Equal("Current Version:V1.0.0.0" & vbCrLf & "Your test software is the latest version!", answer)
                          Assert.False(upgrade)
                      End Sub)
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' With a newer version on the update server, 升级 hands the download's address (UpdateExeUrl,
    ''' the version, ".rar") to the browser, the explorer stand-in beside the program, which saves
    ''' the file in the downloads folder; the program stays open.
    ''' </summary>
    <Fact>
    Public Sub TheUpgradeDownloadsTheNewVersionThroughTheBrowser()
        Dim root = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim served = IO.Directory.CreateDirectory(IO.Path.Combine(root, "update")).FullName
        Dim downloads = IO.Path.Combine(root, "Downloads")
        Dim xml = IO.File.ReadAllText(IO.Path.Combine(UpdateFolder, "HGM8100.xml"))
        IO.File.WriteAllText(IO.Path.Combine(served, "HGM8100.xml"), xml.Replace(">1.0.0.0</VersionNumber>", ">1.2.0.0</VersionNumber>"))
        IO.File.WriteAllBytes(IO.Path.Combine(served, "HGM81001.2.0.0.rar"), {})
        ' The stand-in saves in the folder XDG_DOWNLOAD_DIR names; a started program inherits it.
        Dim keptDownloads = Environment.GetEnvironmentVariable("XDG_DOWNLOAD_DIR")
        Environment.SetEnvironmentVariable("XDG_DOWNLOAD_DIR", downloads)
        Try
            Using server = ServeUpdate(served)
                Try
                    Program.RunAndStop(Sub()
                              HGM8100N.My.MySettings.Default.UpdateXmlUrl = "http://127.0.0.1:8100/HGM8100.xml"
                              HGM8100N.My.MySettings.Default.UpdatePingAddress = "127.0.0.1"
                              HGM8100N.My.MySettings.Default.UpdateExeUrl = "http://127.0.0.1:8100/HGM8100"
                              Dim main = Program.Start("HGM8110V/L/CAN", "1", "TCP/IP")
                              HGM8100N.My.MyProject.Forms.Frm_UpDate = Nothing
                              Dim look As New Timer With {.Interval = 100}
                              AddHandler look.Tick, Sub()
                                                        Dim dlg = HGM8100N.My.MyProject.Forms.m_Frm_UpDate
                                                        If dlg Is Nothing OrElse Not dlg.Visible Then Return
                                                        look.Stop()
                                                        dlg.Button1.PerformClick()
                                                    End Sub
                              look.Start()
                              main.在线更新ToolStripMenuItem.PerformClick()
                              look.Dispose()
                              Assert.True(Ui.WaitFor(Function() IO.File.Exists(IO.Path.Combine(downloads, "HGM81001.2.0.0.rar")), 20000), "nothing landed in the downloads folder")
                              Assert.True(main.Visible)
                          End Sub)
                Finally
                    server.Kill()
                End Try
            End Using
        Finally
            Environment.SetEnvironmentVariable("XDG_DOWNLOAD_DIR", keptDownloads)
            IO.Directory.Delete(root, True)
        End Try
    End Sub

    Private Shared ReadOnly UpdateFolder As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/update"))

    ''' <summary>
    ''' Serves a folder with Python's plain server on 127.0.0.1:8100, as the README serves the update
    ''' stand-in, and waits until it answers.
    ''' </summary>
    Private Shared Function ServeUpdate(ByVal folder As String) As Process
        Dim server = Process.Start(New ProcessStartInfo("python3", "-m http.server 8100 -b 127.0.0.1") With {.UseShellExecute = False, .WorkingDirectory = folder, .RedirectStandardError = True, .RedirectStandardOutput = True})
        ' Its request log is not the tests' output.
        server.BeginErrorReadLine()
        server.BeginOutputReadLine()
        Dim until = DateTime.Now.AddSeconds(10)
        Do
            Try
                Using c As New TcpClient("127.0.0.1", 8100)
                End Using
                Return server
            Catch ex As SocketException
                If DateTime.Now > until Then server.Kill()
                Assert.True(DateTime.Now < until, "the update server did not start")
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Function

    ''' <summary>
    ''' The word conversions the pages and the link rest on: signed and unsigned views of 16- and
    ''' 32-bit registers, a field or bit set in a word, a bit of the byte-swapped status words, and
    ''' the value and time texts.
    ''' </summary>
    <Fact>
    Public Sub TheWordConversionsKeepSignsBitsAndFields()
        Assert.Equal({0S, 32767S, Short.MinValue, -1S}, {Common.Cint16(0), Common.Cint16(32767), Common.Cint16(32768), Common.Cint16(65535)})
        Assert.Equal({65535US, 32768US, 32767US}, {Common.Cuint16(-1), Common.Cuint16(Short.MinValue), Common.Cuint16(32767)})
        Assert.Equal({UInteger.MaxValue, 2147483648UI}, {Common.CUint32(-1), Common.CUint32(Integer.MinValue)})
        Assert.Equal({-1, Integer.MinValue, Integer.MaxValue}, {Common.Cint32(UInteger.MaxValue), Common.Cint32(2147483648UI), Common.Cint32(2147483647UI)})
        Assert.Equal({-2, 65538, Integer.MinValue}, {Common.CU16toInt32(&HFFFF, &HFFFE), Common.CU16toInt32(1, 2), Common.CU16toInt32(&H8000, 0)})
        Assert.Equal({UInteger.MaxValue, 65538UI}, {Common.CU16toUInt32(&HFFFF, &HFFFF), Common.CU16toUInt32(1, 2)})

        Assert.Equal({&H12A4US, &H1235US, &HF234US}, {Common.ValueSet(&H1234, &HA, 4), Common.ValueSet(&H1234, 5, 0), Common.ValueSet(&H1234, &HF, 12)})
        Assert.Equal({9US, &H7FFFUS, &H8000US}, {Common.BitSet(True, 1, 3), Common.BitSet(False, &HFFFF, 15), Common.BitSet(True, 0, 15)})
        Dim kept = Define.BitData
        Try
            Define.BitData = {&H800US, &H8US}
            Assert.Equal({True, False, True, False}, {Common.BitState(3), Common.BitState(11), Common.BitState(27), Common.BitState(19)})
            Assert.Equal({True, False, True}, {Common.BitDataN(0, 11), Common.BitDataN(0, 3), Common.BitDataN(1, 3)})
        Finally
            Define.BitData = kept
        End Try

        Assert.Equal({"-1.0", "12.34", "++++", "####", "32767"},
                     {Common.GetMonitorValue(&HFFF6, 1), Common.GetMonitorValue(1234, 2), Common.GetMonitorValue(&H7FFF, 1), Common.GetMonitorValue(&H7FFE), Common.GetMonitorValue(&H7FFF, , True)})
        Assert.Equal({"0.5s", "2min 5s", "1h ", "1h 2min 5s", "1d 1h 1min 1s"},
                     {Common.DisTime(5, 0.1D), Common.DisTime(125), Common.DisTime(3600), Common.DisTime(3725), Common.DisTime(90061)})
    End Sub

    ''' <summary>
    ''' The Modbus RTU CRC that every serial and USB frame carries (low byte first): the standard
    ''' example frames, and a whole frame with its CRC checking to zero.
    ''' </summary>
    <Fact>
    Public Sub CalcCrcGivesTheModbusCrc()
        Dim crcOf = Function(frame() As Byte)
                        Define.CRCH = &HFF
                        Define.CRCL = &HFF
                        For Each b In frame
                            Common.Calc_CRC(b)
                        Next
                        Return {Define.CRCL, Define.CRCH}
                    End Function
        Assert.Equal(New Byte() {&HC5, &HCD}, crcOf({1, 3, 0, 0, 0, &HA}))
        Assert.Equal(New Byte() {&H98, &HB}, crcOf({1, 6, 0, 1, 0, 3}))
        Assert.Equal(New Byte() {0, 0}, crcOf({1, 3, 0, 0, 0, &HA, &HC5, &HCD}))
    End Sub
End Class
