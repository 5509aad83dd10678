' Shows the currently active alarm bits as named lists in five categories, each list with a header
' label. AlarmsDisplay reads bit words from BitDataN and sorts the active names into rows by
' ActionType. It rebuilds a list box only when its row has changed since the last call, then
' stores the new rows in ActionStr as the baseline for the next call. Headers appear only over
' non-empty lists and swap their colors on every call. A communication error hides every list and
' header and leaves ActionStr untouched.
Imports System
Partial Public Class HGM9560_Monitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name rows from the previous successful call, indexed by category and then slot. Every slot
    ''' starts as Nothing, which VB string comparison treats as equal to an empty slot in a new row.
    ''' </summary>
    Public ActionStr(5, 543) As String

    Public Sub AlarmsDisplay()
        Dim i, j As UShort
        Dim ActionStrr(5, 543) As String
        Dim ActionNum(5) As UInt16
        Dim ActionName(543) As String
        ' On a communication fault the controls are hidden but their items and ActionStr are kept.
        ' The next good call then compares against the last good pass, and the label sections
        ' below make non-empty lists visible again.
        If ComData_Err Or Com_Err Then
            ListBox1.Visible = False
            ListBox2.Visible = False
            ListBox3.Visible = False
            ListBox4.Visible = False
            ListBox5.Visible = False
            Label43.Visible = False
            Label44.Visible = False
            Label45.Visible = False
            Label46.Visible = False
            Label47.Visible = False
            Exit Sub
        End If
        ' Names are looked up with an offset of 16, so bit 0 uses GetActionName(16) and bit 543
        ' uses GetActionName(559).
        For i = 0 To UBound(ActionName)
            ActionName(i) = GetActionName(16 + i)
        Next i
        For i = 0 To 543
            ' Bit i lives in word i \ 16 + 1 at position i Mod 16. For example, i = 37 reads word
            ' 3, bit 5, so the 544 bits span words 1 to 34.
            If BitDataN(i \ 16 + 1, i Mod 16) Then
                ' Active alarms are appended in bit order to the row chosen by their type.
                ' ActionNum keeps each row's count and next free slot; a row can hold a name for
                ' every bit.
                ActionStrr(CInt(ActionType(i)), ActionNum(CInt(ActionType(i)))) = ActionName(i)
                ActionNum(CInt(ActionType(i))) += 1
            End If
        Next i
        ' All 544 slots are compared with the last pass. The list is rebuilt only when one of
        ' them differs.
        For j = 0 To UBound(ActionStrr, 2)          '停机 报警
            ' The first differing slot triggers a full rebuild of this list from the new row. A
            ' cleared alarm also counts, because the names after it shift down a slot.
            If ActionStr(0, j) <> ActionStrr(0, j) Then
                ListBox1.Items.Clear()
                ' When the row has no entries, ActionNum is 0 and this loop runs zero times,
                ' leaving the list empty.
                For i = 1 To ActionNum(0)
                    ListBox1.Items.Add(ActionStrr(0, i - 1))
                Next i
                Exit For
            End If
        Next j

        For j = 0 To UBound(ActionStrr, 2)          '跳闸 停机
            If ActionStr(1, j) <> ActionStrr(1, j) Then
                ListBox2.Items.Clear()
                For i = 1 To ActionNum(1)
                    ListBox2.Items.Add(ActionStrr(1, i - 1))
                Next i
                Exit For
            End If
        Next j

        For j = 0 To UBound(ActionStrr, 2)         '分闸 报警
            If ActionStr(2, j) <> ActionStrr(2, j) Then
                ListBox3.Items.Clear()
                For i = 1 To ActionNum(2)
                    ListBox3.Items.Add(ActionStrr(2, i - 1))
                Next i
                Exit For
            End If
        Next j


        For j = 0 To UBound(ActionStrr, 2)        '警告
            If ActionStr(3, j) <> ActionStrr(3, j) Then
                ListBox4.Items.Clear()
                For i = 1 To ActionNum(3)
                    ListBox4.Items.Add(ActionStrr(3, i - 1))
                Next i
                Exit For
            End If
        Next j

        For j = 0 To UBound(ActionStrr, 2)           '指示
            If ActionStr(4, j) <> ActionStrr(4, j) Then
                ListBox5.Items.Clear()
                For i = 1 To ActionNum(4)
                    ListBox5.Items.Add(ActionStrr(4, i - 1))
                Next i
                Exit For
            End If
        Next j
        ' The field now refers to this pass's array, which becomes the baseline for the next
        ' comparison. Each call allocates a fresh local array, so the two never share storage
        ' across calls.
        ActionStr = ActionStrr
        If ListBox1.Items.Count = 0 Then
            Label43.Visible = False
            ListBox1.Visible = False
        Else
            ' InitValue(1) picks the header text. With 0 or 2 the header includes the item count,
            ' with 1 it shows an English word without the count, and any other value keeps the
            ' previous text.
            If InitValue(1) = 0 Then
                Label43.Text = "停机报警 (" & ListBox1.Items.Count & ")"
            ElseIf InitValue(1) = 2 Then
                Label43.Text = "停機報警 (" & ListBox1.Items.Count & ")"
            ElseIf InitValue(1) = 1 Then
                Label43.Text = "Shutdown"
            End If
            Label43.Visible = True
            ' The colors swap on each call while the list has items, so repeated calls alternate
            ' the header between white on red and red on white.
            If Label43.BackColor = Color.Red Then
                Label43.BackColor = Color.White
                Label43.ForeColor = Color.Red
            Else
                Label43.BackColor = Color.Red
                Label43.ForeColor = Color.White
            End If
            ListBox1.Visible = True
        End If
        ' The other four headers follow the same pattern, each with its own text and color.
        If ListBox2.Items.Count = 0 Then
            Label44.Visible = False
            ListBox2.Visible = False
        Else
            If InitValue(1) = 0 Then
                Label44.Text = "跳闸停机 (" & ListBox2.Items.Count & ")"
            ElseIf InitValue(1) = 2 Then
                Label44.Text = "跳閘停機 (" & ListBox2.Items.Count & ")"
            ElseIf InitValue(1) = 1 Then
                Label44.Text = "Trip"
            End If
            Label44.Visible = True
            If Label44.BackColor = Color.Purple Then
                Label44.BackColor = Color.White
                Label44.ForeColor = Color.Purple
            Else
                Label44.BackColor = Color.Purple
                Label44.ForeColor = Color.White
            End If
            ListBox2.Visible = True
        End If
        If ListBox3.Items.Count = 0 Then
            Label45.Visible = False
            ListBox3.Visible = False
        Else
            If InitValue(1) = 0 Then
                Label45.Text = "分闸报警 (" & ListBox3.Items.Count & ")"
            ElseIf InitValue(1) = 2 Then
                Label45.Text = "分閘報警 (" & ListBox3.Items.Count & ")"
            ElseIf InitValue(1) = 1 Then
                Label45.Text = "Closemains"
            End If
            Label45.Visible = True
            If Label45.BackColor = Color.Olive Then
                Label45.BackColor = Color.White
                Label45.ForeColor = Color.Olive
            Else
                Label45.BackColor = Color.Olive
                Label45.ForeColor = Color.White
            End If
            ListBox3.Visible = True
        End If
        If ListBox4.Items.Count = 0 Then
            Label46.Visible = False
            ListBox4.Visible = False
        Else
            If InitValue(1) = 0 Then
                Label46.Text = "警告 (" & ListBox4.Items.Count & ")"
            ElseIf InitValue(1) = 2 Then
                Label46.Text = "警告 (" & ListBox4.Items.Count & ")"
            ElseIf InitValue(1) = 1 Then
                Label46.Text = "Warn"
            End If
            Label46.Visible = True
            ' The warning header keeps black text in both states; only its background alternates
            ' between yellow and white.
            If Label46.BackColor = Color.Yellow Then
                Label46.BackColor = Color.White
                Label46.ForeColor = Color.Black
            Else
                Label46.BackColor = Color.Yellow
                Label46.ForeColor = Color.Black
            End If
            ListBox4.Visible = True
        End If

        If ListBox5.Items.Count = 0 Then
            Label47.Visible = False
            ListBox5.Visible = False
        Else
            If InitValue(1) = 0 Then
                Label47.Text = "指示 (" & ListBox5.Items.Count & ")"
            ElseIf InitValue(1) = 2 Then
                Label47.Text = "指示 (" & ListBox5.Items.Count & ")"
            ElseIf InitValue(1) = 1 Then
                Label47.Text = "Indication"
            End If
            Label47.Visible = True
            If Label47.BackColor = Color.LimeGreen Then
                Label47.BackColor = Color.White
                Label47.ForeColor = Color.LimeGreen
            Else
                Label47.BackColor = Color.LimeGreen
                Label47.ForeColor = Color.White
            End If
            ListBox5.Visible = True
        End If

    End Sub
End Class
