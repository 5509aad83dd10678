''' <summary>
''' On load, picks Chinese or English captions from InitValue(1), then shows the application's
''' product name and version.
''' </summary>
Public Class Frm_About

    Private Sub Frm_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any value other than 1 or 2 leaves both captions unchanged.
        If InitValue(1) = 2 Then
            Text = "關於"
            Button1.Text = "確定"
        ElseIf InitValue(1) = 1 Then
            Text = "About"
            Button1.Text = "OK"
        End If
        Label1.Text = My.Application.Info.ProductName
        Label2.Text = "V" & My.Application.Info.Version.ToString
    End Sub
End Class
