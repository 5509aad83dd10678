Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' The links and controls from outside the program's own forms: Modbus TCP and the USB link to the
''' controller, the address box, the setting control of the AIN24 page and the curve editors' chart.
''' </summary>
Public Class OutsidePartsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Program.Stop())
    End Sub

    ''' <summary>
    ''' Hands a window message to the control as the system does when the mouse or keyboard acts on
    ''' it, so the control raises its own mouse and key events.
    ''' </summary>
    Private Shared Sub Send(ByVal c As Control, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
        Dim m = Message.Create(c.Handle, msg, New IntPtr(wParam), New IntPtr(lParam))
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {m})
    End Sub

    Private Const WM_MOUSEMOVE = &H200, WM_LBUTTONDOWN = &H201, WM_LBUTTONUP = &H202, WM_CHAR = &H102, MK_LBUTTON = 1

    Private Shared Sub Drag(ByVal c As Control, ByVal from As Point, ByVal [to] As Point)
        Send(c, WM_LBUTTONDOWN, MK_LBUTTON, from.Y << 16 Or from.X)
        Send(c, WM_MOUSEMOVE, MK_LBUTTON, [to].Y << 16 Or [to].X)
        Send(c, WM_LBUTTONUP, 0, [to].Y << 16 Or [to].X)
    End Sub

    ''' <summary>
    ''' The centres of the red point marks drawn on the chart, left to right.
    ''' </summary>
    Private Shared Function DrawnPoints(ByVal chart As Control) As List(Of Point)
        Dim marks As New List(Of List(Of Point))
        Using bmp As New Bitmap(chart.Width, chart.Height)
            chart.DrawToBitmap(bmp, New Rectangle(0, 0, chart.Width, chart.Height))
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    Dim c = bmp.GetPixel(x, y)
                    If c.R > 200 And c.G < 60 And c.B < 60 Then
                        Dim p As New Point(x, y)
                        Dim mark = marks.FirstOrDefault(Function(m) Math.Abs(m(0).X - p.X) <= 8 And Math.Abs(m(0).Y - p.Y) <= 8)
                        If mark Is Nothing Then marks.Add(New List(Of Point) From {p}) Else mark.Add(p)
                    End If
                Next
            Next
        End Using
        Return marks.Select(Function(m) New Point(CInt(m.Average(Function(p) p.X)), CInt(m.Average(Function(p) p.Y)))).OrderBy(Function(p) p.X).ToList()
    End Function

    <Fact>
    Public Sub TheWorkerReadsTheControllersModelOverModbusTcp()
        Using standIn As New StandIn("--model HGM8151 --version 61")
            Program.RunAndStop(Sub()
                          Program.Start("HGM8151", "0", "TCP/IP")
                          ' Step 2 reads 294 words from JianKongAddr in three requests; the model code
                          ' and version lie in the second.
                          Assert.True(Ui.WaitFor(Function() RealTimeData(JianKongVerAddr) = 8151, 10000))
                          Assert.Equal(61, CInt(RealTimeData(JianKongVerAddr + 1)))
                          Assert.Equal(3, CInt(ComStyle))
                          Assert.True(TCPClient.Connected)
                      End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TheWorkerReadsTheControllersModelOverUsbOnceTheControllerIsThere()
        Program.RunAndStop(Sub()
                      Program.Start("HGM8152", "0", "USB")
                      ' Nothing answers on the USB link yet: every report fails and is tried anew.
                      Ui.Pump(500)
                      Assert.NotEqual(8152, CInt(RealTimeData(JianKongVerAddr)))
                      Using standIn As New StandIn("--model HGM8152 --version 60 --usb " & HGM8100N.My.MySettings.Default.UsbPort)
                          Assert.True(Ui.WaitFor(Function() RealTimeData(JianKongVerAddr) = 8152, 10000))
                          Assert.Equal(60, CInt(RealTimeData(JianKongVerAddr + 1)))
                          Assert.Equal(2, CInt(ComStyle))
                          Assert.Null(TCPClient)
                          Program.Stop()
                      End Using
                  End Sub)
    End Sub

    <Fact>
    Public Sub AnAddressTypedIntoTheAddressBoxRebuildsTheTcpLink()
        Using standIn As New StandIn("--model HGM8151")
            Program.RunAndStop(Sub()
                          Dim main = Program.Start("HGM8151", "0", "TCP/IP")
                          Assert.True(Ui.WaitFor(Function() RealTimeData(JianKongVerAddr) = 8151, 10000))
                          Dim old = TCPClient
                          ' The user selects the last number and types it anew.
                          Dim box = main.IpAddr1.TextBox4
                          box.Focus()
                          box.SelectAll()
                          Send(box, WM_CHAR, AscW("1"c), 0)
                          Assert.Equal("127.0.0.1", main.IpAddr1.IpAddress)
                          Assert.NotSame(old, TCPClient)
                          Assert.False(old.Connected)
                          RealTimeData(JianKongVerAddr) = 0
                          Assert.True(Ui.WaitFor(Function() TCPClient.Connected And RealTimeData(JianKongVerAddr) = 8151, 10000))
                      End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ARefusedConnectLeavesTheLinkDownUntilTheControllerAnswers()
        Program.RunAndStop(Sub()
                      Program.Start("HGM8151", "0", "TCP/IP")
                      ' Nothing listens on port 502 yet: each connect is refused and ends.
                      Assert.True(Ui.WaitFor(Function() TCPClient IsNot Nothing AndAlso Not TCPClient.AsynConnecting, 5000))
                      Ui.Pump(300)
                      Assert.False(TCPClient IsNot Nothing AndAlso TCPClient.Connected)
                      Assert.NotEqual(8151, CInt(RealTimeData(JianKongVerAddr)))
                      Using standIn As New StandIn("--model HGM8151")
                          Assert.True(Ui.WaitFor(Function() RealTimeData(JianKongVerAddr) = 8151, 10000))
                          Program.Stop()
                      End Using
                  End Sub)
    End Sub

    <Fact>
    Public Sub AReplyToAnotherRequestIsIgnoredAndAReplyInPiecesIsJoined()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        ' The controller answers late: first the reply to an earlier request (the transaction
        ' before this one), then this request's reply in two pieces.
        Dim controller As New Thread(Sub()
                                         Try
                                             Using c = listener.AcceptTcpClient(), s = c.GetStream()
                                                 Dim req(11) As Byte
                                                 Dim n = 0
                                                 While n < 12
                                                     n += s.Read(req, n, 12 - n)
                                                 End While
                                                 Dim id = req(0) * 256 + req(1)
                                                 Dim earlier = (id + 65535) Mod 65536
                                                 Dim stale() As Byte = {earlier >> 8, earlier And 255, 0, 0, 0, 7, req(6), 3, 4, 4, 87, 8, 174}
                                                 Dim reply() As Byte = {req(0), req(1), 0, 0, 0, 7, req(6), 3, 4, 8151 >> 8, 8151 And 255, 0, 61}
                                                 s.Write(stale, 0, stale.Length)
                                                 s.Write(reply, 0, 8)
                                                 s.Flush()
                                                 Thread.Sleep(200)
                                                 s.Write(reply, 8, reply.Length - 8)
                                                 Thread.Sleep(1000)
                                             End Using
                                         Catch ex As Exception
                                             ' The test failed before the request came; its assertion tells why.
                                         End Try
                                     End Sub)
        controller.IsBackground = True
        controller.Start()
        Try
            Ui.Run(Sub()
                       ComStyle = 3
                       TCPClient = New ModbusTCP("127.0.0.1", port)
                       TCPClient.Connect()
                       Assert.True(Ui.WaitFor(Function() TCPClient.Connected, 5000))
                       Assert.True(ReadWriteData(ModAddr, 3, JianKongAddr + JianKongVerAddr, 2))
                       Assert.Equal(8151, CInt(InData(0)))
                       Assert.Equal(61, CInt(InData(1)))
                   End Sub)
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TheAin24PageShowsItsSettingsAndKeepsWhatTheUserMoves()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8151", "0", "TCP/IP")
                   IndataConfig(2056) = 345      ' threshold
                   IndataConfig(2058) = 125      ' delay in seconds
                   IndataConfig(2862) = 80       ' exhaust return value
                   main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes("AIN24_2").Nodes(0)
                   Ui.Pump(200)
                   Dim page = HGM8100N.My.MyProject.Forms.Frm_AIN24_2_Basic
                   Assert.Same(page, fr)
                   Assert.Equal(345, CInt(page.MyControl1.TrackBar1.Value))
                   Assert.Equal(345D, page.MyControl1.NumericUpDown1.Value)
                   Assert.Equal(125D, page.MyControl3.NumericUpDown1.Value)
                   Assert.Equal("0:02:05", page.MyControl3.CView)
                   Assert.Equal(80D, page.MyControl8.NumericUpDown1.Value)

                   ' The user moves one track bar and types into one number box; each moves its twin.
                   page.MyControl1.TrackBar1.Value = 400
                   Assert.Equal(400D, page.MyControl1.NumericUpDown1.Value)
                   page.MyControl8.NumericUpDown1.Value = 250
                   Assert.Equal(250, page.MyControl8.TrackBar1.Value)
                   page.MyControl3.NumericUpDown1.Value = 3600
                   Assert.Equal("1:00:00", page.MyControl3.CView)

                   ' Another page replaces this one, which keeps its values as it closes.
                   main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes(0)
                   Ui.Pump(200)
                   Assert.Equal(400, CInt(IndataConfig(2056)))
                   Assert.Equal(3600, CInt(IndataConfig(2058)))
                   Assert.Equal(250, CInt(IndataConfig(2862)))
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens AIN8 sensor 1's page with its stored temperature curve and the curve editor on it.
    ''' </summary>
    Private Shared Function OpenCurveEditor(ByVal model As String) As Form
        Dim main = Program.Start(model, "0", "TCP/IP")
        ' Sensor 1's block starts at 2490: X at 2509 to 2516, Y at 2517 to 2524.
        For i As Integer = 0 To 7
            IndataConfig(2509 + i) = 10 * (i + 1)
            IndataConfig(2517 + i) = 100 - 10 * i
        Next
        main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes("AIN8").Nodes(0)
        Ui.Pump(200)
        CType(fr.Controls.Find("Button1", True)(0), Button).PerformClick()
        Ui.Pump(300)
        Assert.False(main.Enabled)
        Return Application.OpenForms.Cast(Of Form).First(Function(f) f.Name.StartsWith("Frm_curve8"))
    End Function

    <Fact>
    Public Sub TheCurveEditorDrawsTheStoredCurveAndADraggedPointIsStored()
        Ui.Run(Sub()
                   ' The HGM8110Z's AIN8 page opens Frm_curve8.
                   Dim editor As Frm_curve8 = OpenCurveEditor("HGM8110Z")
                   Dim chart = editor.AxTChart1
                   Dim points = DrawnPoints(chart)
                   Assert.Equal(8, points.Count)
                   Assert.True(points(0).Y < points(7).Y)      ' Y falls from 100 to 30, so the line runs down.

                   ' The fourth point (40, 70) is dragged 40 pixels up.
                   Dim target As New Point(points(3).X, points(3).Y - 40)
                   Dim y = CInt(Math.Round(chart.Series(0).YScreenToValue(target.Y)))
                   Assert.True(y > 70)
                   Drag(chart, points(3), target)
                   Assert.Equal(40D, editor.NumericUpDown4.Value)
                   Assert.Equal(y, CInt(Math.Round(editor.NumericUpDown12.Value)))
                   Assert.True(DrawnPoints(chart)(3).Y < points(3).Y)
                   ' The first point, which has no point before it, moves too.
                   Dim first = DrawnPoints(chart)(0)
                   Drag(chart, first, New Point(first.X, first.Y - 20))
                   Assert.True(editor.NumericUpDown9.Value > 100D)

                   editor.Button1.PerformClick()
                   Assert.Equal(40, CInt(IndataConfig(2512)))
                   Assert.Equal(y, CInt(IndataConfig(2520)))
                   Assert.Equal(50, CInt(IndataConfig(2522)))      ' an untouched point
                   Assert.True(HGM8100N.My.MyProject.Forms.FrmMain.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ThePointsOfTheOtherCurveEditorKeepTheirOrderAndStayAboveZero()
        Ui.Run(Sub()
                   ' The HGM8110LT's AIN8 page opens Frm_curve8_8100Z.
                   Dim editor As Frm_curve8_8100Z = OpenCurveEditor("HGM8110LT")
                   Dim chart = editor.AxTChart1
                   Dim points = DrawnPoints(chart)
                   Assert.Equal(8, points.Count)

                   ' The third point (30, 80) dragged past the fourth (40, 70) stops on its X; dragged
                   ' below the axis' zero it stops at 0.
                   Drag(chart, points(2), New Point(points(5).X, chart.Height - 35))
                   Assert.Equal(40D, editor.NumericUpDown3.Value)
                   Assert.Equal(0D, editor.NumericUpDown11.Value)

                   editor.Button1.PerformClick()
                   Assert.Equal(40, CInt(IndataConfig(2511)))
                   Assert.Equal(0, CInt(IndataConfig(2519)))

                   ' A stored negative Y (65496 is -40) opens as -40.
                   IndataConfig(2524) = 65496
                   CType(fr.Controls.Find("Button1", True)(0), Button).PerformClick()
                   Ui.Pump(300)
                   editor = Application.OpenForms.OfType(Of Frm_curve8_8100Z).Single()
                   Assert.Equal(-40D, editor.NumericUpDown16.Value)
                   editor.Close()
               End Sub)
    End Sub
End Class
