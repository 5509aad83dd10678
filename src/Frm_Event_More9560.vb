''' <summary>
''' The buttons raise the requests that WorkMain's steps 8 and 9 wait for. Step 8 reads the log
''' into Define.EventLog and calls ReadLog; step 9 clears the module's log and this grid.
''' </summary>
Public Class Frm_Event_More9560

    Private Sub Frm_Event_More9560_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim heads() As String
        If InitValue(1) = 0 Then
            heads = New String() {"类型", "事件", "日期", "时间"}
        ElseIf InitValue(1) = 2 Then
            heads = New String() {"類型", "事件", "日期", "時間"}
            Button1.Text = "讀取記錄"
            Button2.Text = "清除記錄"
        Else
            heads = New String() {"Type", "Event", "Date", "Time"}
            Button1.Text = "Read Log"
            Button2.Text = "Clear Log"
        End If
        ' Columns after the time hold the record's values in the order ReadEventlog_More stores
        ' them; they are headed by their index.
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).HeaderText = If(i < heads.Length, heads(i), CStr(i))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ComCmd.ReadEventLog = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ComCmd.ClrEventLog = True
    End Sub

    ''' <summary>
    ''' Shows Define.EventLog, one record a row, up to the first record left without an event name.
    ''' </summary>
    Public Sub ReadLog()
        DataGridView1.Rows.Clear()
        If EventLog Is Nothing OrElse EventLog.GetLength(1) < 2 Then Return
        Dim cells(Math.Min(DataGridView1.ColumnCount, EventLog.GetLength(1)) - 1) As Object
        For i As Integer = 0 To EventLog.GetLength(0) - 1
            If EventLog(i, 1) Is Nothing Then Exit For
            For j As Integer = 0 To cells.Length - 1
                cells(j) = EventLog(i, j)
            Next
            DataGridView1.Rows.Add(cells)
        Next
    End Sub
End Class
