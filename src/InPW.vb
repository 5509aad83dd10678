''' <summary>
''' Asks the operator's password and sets OperatePower to the level it opens, in the order the
''' passwords are kept: 1 for OperatePW(0, 0) (technician 1), 2 for OperatePW(0, 1) (technician 2),
''' 3 for OperatePW(1, 0) (engineer), and 0 when it matches none of them.
''' </summary>
Public Class InPW

    Private Sub InPW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If InitValue(1) = 2 Then
            Text = "操作權限"
            Label1.Text = "請輸入密碼"
            Button1.Text = "確定"
        ElseIf InitValue(1) = 1 Then
            Text = "Operation Authority"
            Label1.Text = "Please enter the password"
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = OperatePW(0, 0) Then
            OperatePower = 1
        ElseIf TextBox1.Text = OperatePW(0, 1) Then
            OperatePower = 2
        ElseIf TextBox1.Text = OperatePW(1, 0) Then
            OperatePower = 3
        Else
            OperatePower = 0
        End If
        TextBox1.Text = ""
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
    End Sub
End Class
