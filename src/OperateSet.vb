''' <summary>
''' Changes the password of the level InPW has just opened (OperatePower 1 to 3, the same slots of
''' OperatePW that InPW compares).
''' </summary>
Public Class OperateSet

    ''' <summary>
    ''' InitValue(1) picks the label language: 2 traditional Chinese, 1 English, any other value
    ''' simplified Chinese, which sets only the level names.
    ''' </summary>
    Private Sub OperateSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim names() As String
        If InitValue(1) = 2 Then
            names = New String() {"技術員1", "技術員2", "工程師"}
            Text = "密碼修改"
            Label2.Text = "新密碼"
            Label3.Text = "確認密碼"
            Button1.Text = "確定"
        ElseIf InitValue(1) = 1 Then
            names = New String() {"Technician 1", "Technician 2", "Engineer"}
            Text = "Change Password"
            Label2.Text = "New"
            Label3.Text = "Confirm"
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        Else
            names = New String() {"技术员1", "技术员2", "工程师"}
        End If
        ' Levels 1 to 3 map to indexes 0 to 2; any other level gets an empty label instead of an
        ' out-of-range index.
        If OperatePower >= 1 And OperatePower <= 3 Then
            Label1.Text = names(OperatePower - 1)
        Else
            Label1.Text = ""
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' On a mismatch the message follows InitValue(1) and nothing is stored; the form stays
        ' open.
        If TextBox1.Text <> TextBox2.Text Then
            If InitValue(1) = 0 Then
                MsgBox("两次输入的密码不一致")
            ElseIf InitValue(1) = 2 Then
                MsgBox("兩次輸入的密碼不一致")
            Else
                MsgBox("The two passwords do not match")
            End If
            Return
        End If
        ' Level 3 writes OperatePW(1, 0), not (0, 2); any other level stores nothing but still
        ' returns OK.
        Select Case OperatePower
            Case 1
                OperatePW(0, 0) = TextBox1.Text
            Case 2
                OperatePW(0, 1) = TextBox1.Text
            Case 3
                OperatePW(1, 0) = TextBox1.Text
        End Select
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
