''' <summary>
''' Starts the program's main window as My.Application does, with the settings a test gives,
''' and shuts it down again.
''' </summary>
Public Module Program
    ''' <summary>
    ''' Sets the saved settings, then shows FrmMain (its Load reads them, starts the worker and
    ''' builds the tree). Must run on the UI thread.
    ''' </summary>
    Public Function Start(Optional ByVal model As String = "HGM8110V/L/CAN", Optional ByVal language As String = "0",
                          Optional ByVal port As String = "TCP/IP") As FrmMain
        Dim settings = HGM8100N.My.MySettings.Default
        settings.ModName = model
        settings.Languange = language
        settings.COM = port
        settings.IpAddress = "127.0.0.1"
        settings.Update = "0"
        Dim main = HGM8100N.My.MyProject.Forms.FrmMain
        main.Show()
        Ui.Pump(300)
        Return main
    End Function

    ''' <summary>
    ''' Closes the main window (it saves the settings) so the next test starts anew. Called while a
    ''' step of the worker waits for a reply (a test's call runs inside that wait), it also ends
    ''' the wait, so the step gives up at once.
    ''' </summary>
    Public Sub [Stop]()
        Define.Tmr_Rxd_Flag = True
        If HGM8100N.My.MyProject.Forms.m_FrmMain IsNot Nothing Then
            HGM8100N.My.MyProject.Forms.FrmMain.Close()
            HGM8100N.My.MyProject.Forms.FrmMain = Nothing
        End If
        Define.fr.Close()
        ' Works fills these once a process in the program; a test's next start fills them anew.
        Define.specialchar.Clear()
        Define.OperatePower = 0
        Define.WorkNum = 0
        Define.ComCmd = New Define.Cmd
        Define.Com_Err = False
        If Define.COM.IsOpen Then Define.COM.Close()
        If Define.TCPClient IsNot Nothing Then Define.TCPClient.DisConnect() : Define.TCPClient = Nothing
    End Sub

    ''' <summary>
    ''' Runs a test's steps on the UI thread and closes the program at their end, within the same
    ''' call. The UI thread runs Ui.Run's code from whatever loop is pumping, also from a WorkMain
    ''' step's wait for a reply; a later call would land inside such a step and hold it until the
    ''' call ends.
    ''' </summary>
    Public Sub RunAndStop(ByVal steps As System.Action)
        Ui.Run(Sub()
                   Try
                       steps()
                   Finally
                       [Stop]()
                   End Try
               End Sub)
    End Sub

    ''' <summary>A key pressed on a control of the main window: its KeyPress, as KeyPreview raises it first.</summary>
    Public Sub PressKey(ByVal main As FrmMain, ByVal focused As Control, ByVal key As Char)
        focused.Focus()
        Assert.True(focused.ContainsFocus)
        main.GetType().GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {New KeyPressEventArgs(key)})
    End Sub

    ''' <summary>
    ''' Chooses a language file with the translation tool's language button. The open dialog runs its
    ''' own loop, where a timer types the file's name and presses Open.
    ''' </summary>
    Public Sub PickLanguageFile(ByVal tool As Frm_Translate, ByVal file As String)
        Dim pick As New Timer With {.Interval = 100}
        Dim ticks = 0
        AddHandler pick.Tick, Sub()
                                  Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible)
                                  If dlg Is Nothing Then Return
                                  Dim name = dlg.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "")
                                  Dim open = dlg.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Open")
                                  ticks += 1
                                  If name Is Nothing OrElse open Is Nothing Then
                                      ' Not the dialog expected: it is closed so the test fails instead of waiting.
                                      If ticks > 50 Then dlg.Close()
                                      Return
                                  End If
                                  pick.Stop()
                                  name.Text = file
                                  open.PerformClick()
                              End Sub
        pick.Start()
        tool.Button1.PerformClick()
        pick.Dispose()
    End Sub

    ''' <summary>The nodes of a tree, each followed by those below it.</summary>
    Public Function AllNodes(ByVal nodes As TreeNodeCollection) As List(Of TreeNode)
        Dim list As New List(Of TreeNode)
        For Each n As TreeNode In nodes
            list.Add(n)
            list.AddRange(AllNodes(n.Nodes))
        Next
        Return list
    End Function

    ''' <summary>
    ''' Selects, as a click does, the first tree node whose caption is one of the given ones, and
    ''' returns the page it shows.
    ''' </summary>
    Public Function Open(ByVal main As FrmMain, ByVal ParamArray captions() As String) As Form
        Dim node = AllNodes(main.TreeView1.Nodes).FirstOrDefault(Function(n) captions.Contains(n.Text))
        Assert.True(node IsNot Nothing, "no tree entry " & String.Join(" / ", captions))
        main.TreeView1.SelectedNode = node
        Ui.Pump(100)
        Return Define.fr
    End Function
End Module
