Imports HGM8100N

''' <summary>
''' The pages the tree opens, the event log read and cleared through WorkMain's steps, the AIN8
''' sensor page's curve editor, and the operator's password (InPW, OperateSet).
''' </summary>
Public Class PageTests
    Implements IDisposable

    ''' <summary>Passwords the operator types into the next InPW or OperateSet that shows.</summary>
    Private ReadOnly typed As New Queue(Of String)
    ''' <summary>
    ''' Runs on the UI thread, so it keeps ticking inside the modal loop of a dialog's ShowDialog;
    ''' that is what lets queued passwords reach InPW and OperateSet.
    ''' </summary>
    Private typist As Windows.Forms.Timer

    ''' <summary>
    ''' The typist is disposed before the program stops, so no tick can answer a dialog while the
    ''' window closes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   If typist IsNot Nothing Then typist.Dispose()
                   Program.Stop()
                   ' The passwords outlive the window; the next test starts with none.
                   HGM8100N.My.MySettings.Default.Technician1 = ""
                   HGM8100N.My.MySettings.Default.Technician2 = ""
                   HGM8100N.My.MySettings.Default.Engineer = ""
                   HGM8100N.My.MySettings.Default.Save()
               End Sub)
    End Sub

    ''' <summary>
    ''' Answers the password dialogs as an operator does: types the next queued password and
    ''' presses OK, or presses Cancel when none is queued. Must run on the UI thread.
    ''' </summary>
    Private Sub StartTypist()
        ' It polls every 50 ms, and each tick answers at most one dialog. InPW is checked first,
        ' so when both dialogs show, InPW is answered before OperateSet.
        typist = New Windows.Forms.Timer With {.Interval = 50}
        AddHandler typist.Tick,
            Sub()
                Dim forms = HGM8100N.My.MyProject.Forms
                If forms.m_InPW IsNot Nothing AndAlso forms.m_InPW.Visible Then
                    ' With nothing queued it presses Cancel, so a test that gets an unexpected
                    ' dialog goes on instead of waiting forever.
                    If typed.Count = 0 Then forms.m_InPW.Button2.PerformClick() : Return
                    forms.m_InPW.TextBox1.Text = typed.Dequeue()
                    forms.m_InPW.Button1.PerformClick()
                ElseIf forms.m_OperateSet IsNot Nothing AndAlso forms.m_OperateSet.Visible Then
                    If typed.Count = 0 Then forms.m_OperateSet.Button2.PerformClick() : Return
                    Dim pw = typed.Dequeue()
                    ' OperateSet gets the same dequeued password in both of its text boxes, so one
                    ' queued entry answers that dialog.
                    forms.m_OperateSet.TextBox1.Text = pw
                    forms.m_OperateSet.TextBox2.Text = pw
                    forms.m_OperateSet.Button1.PerformClick()
                End If
            End Sub
        typist.Start()
    End Sub

    <Theory>
    <InlineData("HGM8110V/L/CAN", "0")>
    <InlineData("HGM8151", "1")>
    <InlineData("HGM8152Z", "2")>
    <InlineData("HGM8156", "1")>
    <InlineData("HGM8110DC", "0")>
    <InlineData("HGM8110ZDC", "1")>
    <InlineData("HGM8110LT", "2")>
    <InlineData("HGM8120Z", "1")>
    Public Sub EveryCaptionOfTheTreeOpensItsPageInsideTheMainWindow(ByVal model As String, ByVal language As String)
        ' Failures are collected per node rather than asserted at once, so one run reports every
        ' tree entry that does not open its page.
        Dim wrong As New List(Of String)
        Ui.Run(Sub()
                   Dim main = Program.Start(model, language)
                   ' AllNodes lists each parent before its children, so every caption at every
                   ' depth is selected in turn.
                   For Each node In Program.AllNodes(main.TreeView1.Nodes)
                       Try
                           main.TreeView1.SelectedNode = node
                           ' The 20 ms pump lets the selection handlers build and show the page
                           ' before Define.fr is read.
                           Ui.Pump(20)
                           Dim fr = Define.fr
                           ' Sensors of an expansion module carry the module's caption before their own.
                           Dim titled = fr.Text = node.Text OrElse (node.Parent IsNot Nothing AndAlso fr.Text = node.Parent.Text & " " & node.Text)
                           ' A node fails if the page's caption differs from the node's (or from
                           ' the parent's caption plus its own), if Label1 does not echo the page
                           ' caption, if the page is not an MDI child of main, if it is hidden, or
                           ' if any message box appeared.
                           If Not (titled AndAlso main.Label1.Text = fr.Text AndAlso fr.MdiParent Is main AndAlso fr.Visible) OrElse Ui.Messages.Count > 0 Then
                               wrong.Add(node.Text & ": " & fr.GetType().Name & " '" & fr.Text & "' in main " & (fr.MdiParent Is main) &
                                         ", visible " & fr.Visible & " " & String.Join(" | ", Ui.Messages))
                           End If
                       Catch ex As Exception
                           ' An exception from one node is recorded as that node's failure and the
                           ' walk continues with the next node.
                           wrong.Add(node.Text & ": " & ex.ToString())
                       End Try
                       ' Cleared after each node, so a message box is blamed only on the node
                       ' whose selection raised it.
                       Ui.Messages.Clear()
                   Next
               End Sub)
        Assert.Empty(wrong)
    End Sub

    <Fact>
    Public Sub TheEventPageReadsTheControllersLogAndClearsItWithTheOperatorsPassword()
        Using controller As New StandIn("--model HGM8151 --event 0:0 --event 1:10 --event 0:12")
            Ui.Run(Sub()
                       HGM8100N.My.MySettings.Default.Technician1 = "2468"
                       Dim main = Program.Start("HGM8151", "1")
                       StartTypist()
                       Dim page = Assert.IsType(Of Frm_Event_More)(Program.Open(main, "Event Log and Module Info"))

                       page.Button1.PerformClick()
                       ' Finished means the read flag has cleared and all three seeded records are
                       ' in the grid, with up to 20 seconds allowed.
                       Assert.True(Ui.WaitFor(Function() Not Define.ComCmd.ReadEventLog AndAlso page.DataGridView1.Rows.Count = 3, 20000))
                       ' The newest record first: the third seeded one, day 3, 08:02:00.
                       Dim row = page.DataGridView1.Rows(0)
                       ' Rows come newest first, so row 0 is the last seeded record and row 2,
                       ' checked next, is the first one.
                       Assert.Equal(New Object() {Common.Info(ParaSet.info_Text.开停机事件), "Module Power Up", "2024-01-03", "08:02:00"},
                                    New Object() {row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value, row.Cells(3).Value})
                       Assert.Equal("Manual Start", page.DataGridView1.Rows(2).Cells(1).Value)
                       Assert.Contains(Ui.Messages, Function(m) m.EndsWith(Common.Info(ParaSet.info_Text.读历史记录成功)))

                       ' Queued before the click: Button2 asks for a password through InPW, and
                       ' the typist answers from this queue.
                       typed.Enqueue("2468")
                       page.Button2.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Not Define.ComCmd.ClrEventLog, 20000))
                       ' An empty queue shows that the dialog really appeared and took the
                       ' password.
                       Assert.Empty(typed)
                       ' "2468" is Technician1's password, so a successful clear leaves the
                       ' operator at level 1.
                       Assert.Equal(1, Define.OperatePower)
                       Assert.Equal(0, page.DataGridView1.Rows.Count)
                       Assert.Contains(Ui.Messages, Function(m) m.EndsWith(Common.Info(ParaSet.info_Text.清除历史记录成功)))

                       page.Button1.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Not Define.ComCmd.ReadEventLog, 20000))
                       Assert.Equal(0, page.DataGridView1.Rows.Count)
                   End Sub)
            Assert.Contains("register 10000 = 0", controller.Log)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongPasswordLeavesTheEventLogUncleared()
        Using controller As New StandIn("--model HGM8156 --event 1:10 --event 0:12")
            Ui.Run(Sub()
                       HGM8100N.My.MySettings.Default.Technician1 = "2468"
                       Dim main = Program.Start("HGM8156", "0")
                       StartTypist()
                       ' The same page is opened through its caption in language "0", and on this
                       ' model it is a different form type.
                       Dim page = Assert.IsType(Of Frm_Event_More9560)(Program.Open(main, "历史记录及模块信息"))
                       page.Button1.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Not Define.ComCmd.ReadEventLog AndAlso page.DataGridView1.Rows.Count = 2, 20000))

                       ' "1357" is not Technician1's "2468", so the clear must be refused.
                       typed.Enqueue("1357")
                       page.Button2.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Not Define.ComCmd.ClrEventLog, 20000))
                       Assert.Empty(typed)
                       ' Level 0, both rows still present and no logged write together show that
                       ' the refusal stopped the clear before anything was sent.
                       Assert.Equal(0, Define.OperatePower)
                       Assert.Equal(2, page.DataGridView1.Rows.Count)
               End Sub)
            Assert.DoesNotContain("register 10000 = 0", controller.Log)
        End Using
    End Sub

    ''' <summary>
    ''' HGM8110LT's AIN8 sensors open Frm_EXPSensorAIN8, HGM8120Z's Frm_EXPSensorAIN8_8100Z; each
    ''' opens the curve editor that reads its own TrackBar9.
    ''' </summary>
    <Theory>
    <InlineData("HGM8110LT", GetType(Frm_EXPSensorAIN8), GetType(Frm_curve8_8100Z))>
    <InlineData("HGM8120Z", GetType(Frm_EXPSensorAIN8_8100Z), GetType(Frm_curve8))>
    Public Sub AnAIN8SensorPageOpensTheCurveEditorOnTheSensorsEightPoints(ByVal model As String, ByVal pageType As Type, ByVal editorType As Type)
        Ui.Run(Sub()
                   Dim main = Program.Start(model, "1")
                   ' Sensor 3's block: X points at 2490 + 2 * 35 + 19, Y points 8 further.
                   For i As Integer = 0 To 7
                       ' X points are 10, 30 … 150 and Y points 150, 135 … 45, at addresses 2579
                       ' to 2586 and 2587 to 2594 (2490 + 70 + 19 = 2579).
                       Define.IndataConfig(2579 + i) = 10 + 20 * i
                       Define.IndataConfig(2587 + i) = 150 - 15 * i
                   Next
                   Dim page = Program.Open(main, "AIN8 Sensor 3")
                   Assert.IsType(pageType, page)
                   Assert.Equal("Expansion AIN8 AIN8 Sensor 3", page.Text)

                   ' The page's controls are looked up among its direct children; the editor's are
                   ' found with a recursive Find, because they sit deeper.
                   DirectCast(page.Controls("Button1"), Button).PerformClick()
                   Ui.Pump(100)
                   ' Single also asserts that exactly one editor of the expected type is open.
                   Dim editor = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is editorType)
                   Assert.True(editor.Visible)
                   ' While the editor shows, the main window is disabled, and closing the editor
                   ' enables it again.
                   Assert.False(main.Enabled)
                   Assert.Equal(page.Text, editor.Text)
                   For i As Integer = 0 To 7
                       ' NumericUpDown1 to 8 hold the X points and 9 to 16 the Y points, in the
                       ' order of the configuration registers.
                       Assert.Equal(CDec(10 + 20 * i), DirectCast(editor.Controls.Find("NumericUpDown" & (i + 1), True)(0), NumericUpDown).Value)
                       Assert.Equal(CDec(150 - 15 * i), DirectCast(editor.Controls.Find("NumericUpDown" & (i + 9), True)(0), NumericUpDown).Value)
                   Next

                   DirectCast(editor.Controls.Find("Button2", True)(0), Button).PerformClick()
                   Ui.Pump(100)
                   Assert.False(editor.Visible)
                   Assert.True(main.Enabled)

                   ' A 4-20 mA pressure preset scales by this page's TrackBar9 (the value at 20 mA).
                   DirectCast(page.Controls("ComboBox1"), ComboBox).SelectedIndex = CurveType.压力
                   DirectCast(page.Controls("ComboBox2"), ComboBox).SelectedIndex = 1
                   ' With 160 at 20 mA the preset spreads 0 to 160 over 4 to 20 mA, which is 10
                   ' per mA. For example, 14 mA gives (14 − 4) × 10 = 100.
                   DirectCast(page.Controls("TrackBar9"), TrackBar).Value = 160
                   DirectCast(page.Controls("Button1"), Button).PerformClick()
                   Ui.Pump(100)
                   editor = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is editorType)
                   Dim mA() As Integer = {4, 6, 8, 10, 14, 16, 18, 20}
                   For i As Integer = 0 To 7
                       Assert.Equal(CDec((mA(i) - 4) * 10), DirectCast(editor.Controls.Find("NumericUpDown" & (i + 9), True)(0), NumericUpDown).Value)
                   Next
                   ' Closing the editor directly also re-enables the main window, as Button2 does.
                   editor.Close()
                   Assert.True(main.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ThePasswordsOpenTheirLevelsAndTheOperatorChangesHisOwn()
        Ui.Run(Sub()
                   HGM8100N.My.MySettings.Default.Technician1 = "1111"
                   HGM8100N.My.MySettings.Default.Technician2 = "2222"
                   HGM8100N.My.MySettings.Default.Engineer = "3333"
                   Dim main = Program.Start("HGM8151", "1")
                   StartTypist()

                   ' The levels WorkMain reads: 1 technician 1, 2 technician 2, 3 engineer, 0 none.
                   For Each pw In {"2222", "3333", "1111"}
                       typed.Enqueue(pw)
                       ' ShowDialog returns only after the typist presses OK, so every step is
                       ' finished before the next assertion.
                       Assert.Equal(DialogResult.OK, HGM8100N.My.MyProject.Forms.InPW.ShowDialog())
                   Next
                   Assert.Equal(1, Define.OperatePower)
                   typed.Enqueue("3333")
                   HGM8100N.My.MyProject.Forms.InPW.ShowDialog()
                   Assert.Equal(3, Define.OperatePower)
                   typed.Enqueue("2222")
                   HGM8100N.My.MyProject.Forms.InPW.ShowDialog()
                   Assert.Equal(2, Define.OperatePower)
                   ' "2223" differs from "2222" by one digit; a wrong password drops the level to
                   ' 0 rather than keeping the previous one.
                   typed.Enqueue("2223")
                   HGM8100N.My.MyProject.Forms.InPW.ShowDialog()
                   Assert.Equal(0, Define.OperatePower)

                   ' The menu asks the password, then lets technician 2 set a new one for his level.
                   typed.Enqueue("2222")
                   ' The first queued password answers the menu's InPW and the second fills
                   ' OperateSet as the new password.
                   typed.Enqueue("4444")
                   main.操作权限ToolStripMenuItem.PerformClick()
                   ' Only technician 2's entry, (0, 1), changes; (0, 0) technician 1 and (1, 0)
                   ' engineer keep their passwords.
                   Assert.Equal("4444", Define.OperatePW(0, 1))
                   Assert.Equal("1111", Define.OperatePW(0, 0))
                   Assert.Equal("3333", Define.OperatePW(1, 0))
                   ' The replaced password "2222" no longer opens any level.
                   typed.Enqueue("2222")
                   HGM8100N.My.MyProject.Forms.InPW.ShowDialog()
                   Assert.Equal(0, Define.OperatePower)

                   ' A wrong password opens no password change.
                   HGM8100N.My.MyProject.Forms.OperateSet = Nothing
                   ' OperateSet was cleared just before this, so a null m_OperateSet afterwards
                   ' shows that the wrong password created no password-change dialog.
                   typed.Enqueue("9999")
                   main.操作权限ToolStripMenuItem.PerformClick()
                   Assert.Equal(0, Define.OperatePower)
                   Assert.Null(HGM8100N.My.MyProject.Forms.m_OperateSet)
                   Assert.Equal("4444", Define.OperatePW(0, 1))
               End Sub)
    End Sub
End Class
