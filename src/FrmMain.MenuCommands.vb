' Handles the main form's menu and toolbar commands: saving and save-as of the configuration, the
' about box, operator permissions, cancelling a running operation, online update and printing.
' ToolStripTextBox4.Text holds the current configuration path. Save writes to it and opens the
' save-as handler when SaveFile returns False. Save-as puts the chosen path in that box, so later
' plain saves reuse it.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        If SaveFile(ToolStripTextBox4.Text) = False Then
            另存为ToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    Private Sub 另存为ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 另存为ToolStripMenuItem.Click
        Dim saveFileDlg As New SaveFileDialog()


        Dim num As Integer
        Dim currrecAll As Integer
        Dim FileNowName As String
        num = 0
        currrecAll = 0
        With saveFileDlg
            .FileName = ""
            .Filter = "config.hgm|*.hgm"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                FileNowName = fr.Text

                ' InitValue(1) equal to 1 selects the English label; any other value selects the
                ' Chinese one.
                ToolStripLabel4.Text = IIf(InitValue(1) = 1, "Config File:", "配置文件：")
                ToolStripLabel4.Visible = True
                ToolStripTextBox4.Text = .FileName
                ToolStripTextBox4.Visible = True
                ' Saves to the path just stored in the text box rather than to the dialog's field
                ' directly.
                If SaveFile(ToolStripTextBox4.Text) = True Then
                    MsgBox(Common.Info(info_Text.文件保存成功), MsgBoxStyle.Exclamation, Common.Info(info_Text.保存))
                Else
                    MsgBox(Common.Info(info_Text.错误))

                End If

            End If
        End With
        ' Runs whether or not the dialog was confirmed.
        saveFileDlg.Dispose()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        Frm_About.ShowDialog()
    End Sub

    Private Sub HGM9X00MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub 密码修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 操作权限ToolStripMenuItem.Click
        ' Only Cancel aborts; any other dialog result goes on to the OperatePower check.
        If InPW.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return

        If OperatePower > 0 Then
            OperateSet.ShowDialog()
            OperateSet.Close()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MsgBox(Common.Info(info_Text.确定要取消), MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Common.Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ' Runs only after the user confirms with OK; a Cancel answer leaves the flag and the
            ' controls as they were.
            CancelFlag = 0
            ToolStripProgressBar1.Visible = False
            Button1.Visible = False

            ' Lets the hidden progress bar and button repaint at once.
            Application.DoEvents()

        End If
    End Sub

    Private Sub 在线更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线更新ToolStripMenuItem.Click
        ' Set before ShowDialog, so the flag is already in place while the update form runs.
        Click_OnLineUpdate = True
        Frm_UpDate.ShowDialog()
    End Sub

    Private Sub HGM9XXXToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub



    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        Initial_Value.Fun_Name_init()
        Call printButton_Click()
    End Sub

End Class
