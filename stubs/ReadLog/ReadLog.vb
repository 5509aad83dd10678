' ReadLog: a stand-in for the event-file viewer that FrmMain's 打开dat文件 menu starts with
' Process.Start(Application.StartupPath & "\ReadLog.exe", InitValue(1)). It opens a .dat event
' file and lists its records.
' A .dat event file holds the event records as the controller keeps them from register 10002
' (HGM7200MainF.ReadEventlog_More): 30 big-endian 16-bit words a record, word 0 the type (high
' byte) and code (low byte), words 1 to 3 year-month, day-hour and minute-second, a byte each.
' The first argument is the program's language (0 Chinese, 2 Traditional Chinese, any other
' English); a second argument names the file, otherwise an open dialog asks for it.
Imports System.IO

Friend Class ReadLog
    Inherits Form

    Private Const RecordBytes As Integer = 60

    <STAThread>
    Shared Sub Main(ByVal args() As String)
        Dim lang As Integer = If(args.Length > 0, CInt(Val(args(0))), 1)
        Dim path As String = If(args.Length > 1, args(1), Nothing)
        If path Is Nothing Then
            Dim dlg As New OpenFileDialog With {.Filter = "*.dat|*.dat"}
            If dlg.ShowDialog() <> DialogResult.OK Then Return
            path = dlg.FileName
        End If
        Application.Run(New ReadLog(lang, path))
    End Sub

    Public Sub New(ByVal lang As Integer, ByVal path As String)
        Dim heads() As String
        If lang = 0 Then
            heads = {"序号", "类型", "代码", "日期", "时间"}
        ElseIf lang = 2 Then
            heads = {"序號", "類型", "代碼", "日期", "時間"}
        Else
            heads = {"No.", "Type", "Code", "Date", "Time"}
        End If
        Text = path
        Width = 480
        Height = 400
        Dim list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        For Each h As String In heads
            list.Columns.Add(h, 85)
        Next
        Controls.Add(list)

        Dim b() As Byte = File.ReadAllBytes(path)
        For r As Integer = 0 To b.Length \ RecordBytes - 1
            Dim o As Integer = r * RecordBytes
            list.Items.Add(New ListViewItem(New String() {
                CStr(r + 1), CStr(b(o)), CStr(b(o + 1)),
                "20" & Format(b(o + 2), "00") & "-" & Format(b(o + 3), "00") & "-" & Format(b(o + 4), "00"),
                Format(b(o + 5), "00") & ":" & Format(b(o + 6), "00") & ":" & Format(b(o + 7), "00")}))
        Next
    End Sub
End Class
