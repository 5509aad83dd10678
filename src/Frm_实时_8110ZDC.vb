' Turns a set of alarm bits into five severity lists on the form, each shown in a list box under a
' counted heading. AlarmsDisplay walks the bits. For each set bit it looks up the name and uses
' ActionType to pick the row, then appends the name to that row in bit order. Bits 736 to 783 are
' read only when RealTimeData(170) and RealTimeData(171) match one of the listed cases. ActionStr
' keeps the previous pass, so a list box is rebuilt only when its row changed, and each call flips
' the heading colours so that repeated calls make the headings blink.
Option Strict Off
Option Explicit On
Partial Public Class Frm_实时_8110ZDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows built on the previous call of AlarmsDisplay, the same shape as PCAlarmStr. It starts
    ''' with every entry Nothing, which compares equal to an empty entry, so on the first pass a box
    ''' is only filled if its row has at least one alarm.
    ''' </summary>
    Public ActionStr(5, 783) As String
    ''' <summary>
    ''' Each list box is paired with a heading label: ListBox1 with Label43 for row 0, ListBox2 with
    ''' Label44, ListBox3 with Label45, ListBox4 with Label46, and ListBox5 with Label47 for row 4.
    ''' </summary>
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label

#Region "报警信息显示"
    ''' <summary>
    ''' When either communication flag is set, this only hides every list and heading. ActionStr and
    ''' the list contents stay as they were, so the next good pass compares against the last good
    ''' rows.
    ''' </summary>
    Public Sub AlarmsDisplay()
        Dim i As UInt16, J As UInt16
        ' Row = severity (0 shutdown, 1 trip and stop, 2 trip, 3 warning, 4 indication). Column =
        ' position within that list, in bit order. Each row can hold a name for every alarm bit.
        Dim PCAlarmStr(5, 783) As String
        ' Next free column per row; after the scans it equals the number of names in that row.
        Dim AlarmCount(5) As UInt16
        ' Names are looked up with an offset of 16: bit 0 uses GetActionName(16) and bit 783 uses
        ' GetActionName(799).
        Dim ActionName(783) As String

        If ComData_Err Or Com_Err = True Then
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
        Else
            For i = 0 To UBound(ActionName, 1)
                ActionName(i) = GetActionName(16 + i)
            Next

            ' Bit i sits in word i \ 16 + 1 at position i Mod 16; for example, i = 37 reads word
            ' 3, bit 5. A set bit appends its name to the row that ActionType(i) gives, so names
            ' within a row stay in ascending bit order.
            For i = 0 To 527
                If BitDataN(i \ 16 + 1, i Mod 16) = True Then
                    PCAlarmStr(ActionType(i), AlarmCount(ActionType(i))) = ActionName(i)
                    AlarmCount(ActionType(i)) = AlarmCount(ActionType(i)) + 1
                End If
            Next

            ' Bits 736 to 783 lie in words 47 to 49 and are added only for the RealTimeData(170)
            ' values listed in this chain. Bits 528 to 735 are not read in any case.
            If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Then '请根据产品型号修改
                ' With RealTimeData(171) at 21 this block is skipped; at 22 or more the extra bits
                ' are scanned.
                If RealTimeData(171) >= 22 Then
                    For i = 736 To 783
                        If BitDataN(i \ 16 + 1, i Mod 16) = True Then
                            PCAlarmStr(ActionType(i), AlarmCount(ActionType(i))) = ActionName(i)
                            AlarmCount(ActionType(i)) = AlarmCount(ActionType(i)) + 1
                        End If
                    Next
                End If
            ElseIf RealTimeData(170) = 8151 Then '请根据产品型号修改
                ' Same extra scan, but here RealTimeData(171) must be at least 29.
                If RealTimeData(171) >= 29 Then
                    For i = 736 To 783
                        If BitDataN(i \ 16 + 1, i Mod 16) = True Then
                            PCAlarmStr(ActionType(i), AlarmCount(ActionType(i))) = ActionName(i)
                            AlarmCount(ActionType(i)) = AlarmCount(ActionType(i)) + 1
                        End If
                    Next
                End If
            ElseIf RealTimeData(170) = 8310 Or RealTimeData(170) = 8320 Then '请根据产品型号修改
                ' These values scan the extra bits with no check on RealTimeData(171).
                For i = 736 To 783
                    If BitDataN(i \ 16 + 1, i Mod 16) = True Then
                        PCAlarmStr(ActionType(i), AlarmCount(ActionType(i))) = ActionName(i)
                        AlarmCount(ActionType(i)) = AlarmCount(ActionType(i)) + 1
                    End If
                Next
            ElseIf RealTimeData(170) = 8410 Or RealTimeData(170) = 8420 Then '请根据产品型号修改
                For i = 736 To 783
                    If BitDataN(i \ 16 + 1, i Mod 16) = True Then
                        PCAlarmStr(ActionType(i), AlarmCount(ActionType(i))) = ActionName(i)
                        AlarmCount(ActionType(i)) = AlarmCount(ActionType(i)) + 1
                    End If
                Next

            End If

            ' Every entry of a row is compared with the last pass. At the first difference, the box
            ' is refilled from the new row and the comparison stops.
            For j = 0 To UBound(PCAlarmStr, 2)
                ' In the new row, entries past AlarmCount(0) are Nothing, so a name that cleared
                ' since the last pass still shows as a difference. For example, going from two
                ' names to one makes column 1 differ.
                If ActionStr(0, j) <> PCAlarmStr(0, j) Then
                    ListBox1.Items.Clear()
                    ' When AlarmCount(0) is 0 this loop runs zero times, so clearing every alarm
                    ' in the row leaves the box empty.
                    For i = 1 To AlarmCount(0)
                        ListBox1.Items.Add(PCAlarmStr(0, i - 1))
                    Next
                    Exit For
                End If
            Next j

            For j = 0 To UBound(PCAlarmStr, 2)
                If ActionStr(1, j) <> PCAlarmStr(1, j) Then
                    ListBox2.Items.Clear()
                    For i = 1 To AlarmCount(1)
                        ListBox2.Items.Add(PCAlarmStr(1, i - 1))
                    Next
                    Exit For
                End If
            Next

            For j = 0 To UBound(PCAlarmStr, 2)
                If ActionStr(2, j) <> PCAlarmStr(2, j) Then
                    ListBox3.Items.Clear()
                    For i = 1 To AlarmCount(2)
                        ListBox3.Items.Add(PCAlarmStr(2, i - 1))
                    Next
                    Exit For
                End If
            Next

            For j = 0 To UBound(PCAlarmStr, 2)
                If ActionStr(3, j) <> PCAlarmStr(3, j) Then
                    ListBox4.Items.Clear()
                    For i = 1 To AlarmCount(3)
                        ListBox4.Items.Add(PCAlarmStr(3, i - 1))
                    Next
                    Exit For
                End If
            Next

            For j = 0 To UBound(PCAlarmStr, 2)
                If ActionStr(4, j) <> PCAlarmStr(4, j) Then
                    ListBox5.Items.Clear()
                    For i = 1 To AlarmCount(4)
                        ListBox5.Items.Add(PCAlarmStr(4, i - 1))
                    Next
                    Exit For
                End If
            Next
            ' Must come after all five comparisons, since they read the old rows. PCAlarmStr is a
            ' new local array on every call, so the next pass compares against exactly this one.
            ActionStr = PCAlarmStr

            ' The box holds the current row at this point, either because it was just refilled or
            ' because the row was unchanged, so its count matches AlarmCount(0).
            If ListBox1.Items.Count = 0 Then
                Label43.Visible = False
                ListBox1.Visible = False
            Else
                ' InitValue(1) picks the heading language: 0 and 2 give the two Chinese forms and
                ' 1 gives English. Any other value leaves the previous text, including its old
                ' count.
                If InitValue(1) = 0 Then
                    Label43.Text = "停机报警 (" & CStr(ListBox1.Items.Count) & ")"
                ElseIf InitValue(1) = 2 Then
                    Label43.Text = "停機報警 (" & CStr(ListBox1.Items.Count) & ")"
                ElseIf InitValue(1) = 1 Then
                    Label43.Text = "Shutdown (" & CStr(ListBox1.Items.Count) & ")"
                End If

                Label43.Visible = True
                ' The colours swap on every call while the list has entries, so the heading
                ' alternates between white on red and red on white.
                If Label43.BackColor = System.Drawing.Color.Red Then
                    Label43.BackColor = System.Drawing.Color.White()
                    Label43.ForeColor = System.Drawing.Color.Red()
                Else
                    Label43.BackColor = System.Drawing.Color.Red()
                    Label43.ForeColor = System.Drawing.Color.White()
                End If
                ListBox1.Visible = True
            End If

            If ListBox2.Items.Count = 0 Then
                Label44.Visible = False
                ListBox2.Visible = False
            Else
                If InitValue(1) = 0 Then
                    Label44.Text = "跳闸停机 (" & CStr(ListBox2.Items.Count) & ")"
                ElseIf InitValue(1) = 2 Then
                    Label44.Text = "跳閘停機 (" & CStr(ListBox2.Items.Count) & ")"
                ElseIf InitValue(1) = 1 Then
                    Label44.Text = "Trip and stop (" & CStr(ListBox2.Items.Count) & ")"
                End If
                Label44.Visible = True
                ' Same swap as the shutdown heading, using purple instead of red.
                If Label44.BackColor = System.Drawing.Color.Purple Then
                    Label44.BackColor = System.Drawing.Color.White()
                    Label44.ForeColor = System.Drawing.Color.Purple()
                Else
                    Label44.BackColor = System.Drawing.Color.Purple()
                    Label44.ForeColor = System.Drawing.Color.White()
                End If
                ListBox2.Visible = True
            End If


            If ListBox3.Items.Count = 0 Then
                Label45.Visible = False
                ListBox3.Visible = False
            Else
                If InitValue(1) = 0 Then
                    Label45.Text = "跳闸不停机 (" & CStr(ListBox3.Items.Count) & ")"
                ElseIf InitValue(1) = 2 Then
                    Label45.Text = "跳閘不停機 (" & CStr(ListBox3.Items.Count) & ")"
                ElseIf InitValue(1) = 1 Then
                    Label45.Text = "Trip (" & CStr(ListBox3.Items.Count) & ")"
                End If
                Label45.Visible = True
                ' Same swap, using olive.
                If Label45.BackColor = System.Drawing.Color.Olive Then
                    Label45.BackColor = System.Drawing.Color.White()
                    Label45.ForeColor = System.Drawing.Color.Olive()
                Else
                    Label45.BackColor = System.Drawing.Color.Olive()
                    Label45.ForeColor = System.Drawing.Color.White()
                End If
                ListBox3.Visible = True
            End If

            If ListBox4.Items.Count = 0 Then
                Label46.Visible = False
                ListBox4.Visible = False
            Else
                If InitValue(1) = 0 Then
                    Label46.Text = "警告 (" & CStr(ListBox4.Items.Count) & ")"
                ElseIf InitValue(1) = 2 Then
                    Label46.Text = "警告 (" & CStr(ListBox4.Items.Count) & ")"
                ElseIf InitValue(1) = 1 Then
                    Label46.Text = "Warning (" & CStr(ListBox4.Items.Count) & ")"
                End If
                Label46.Visible = True
                ' This heading keeps black text in both states and only its background alternates
                ' between yellow and white.
                If Label46.BackColor = System.Drawing.Color.Yellow Then
                    Label46.BackColor = System.Drawing.Color.White()
                    Label46.ForeColor = System.Drawing.Color.Black()
                Else
                    Label46.BackColor = System.Drawing.Color.Yellow()
                    Label46.ForeColor = System.Drawing.Color.Black()
                End If
                ListBox4.Visible = True
            End If

            If ListBox5.Items.Count = 0 Then
                Label47.Visible = False
                ListBox5.Visible = False
            Else
                If InitValue(1) = 0 Then
                    Label47.Text = "指示 (" & CStr(ListBox5.Items.Count) & ")"
                ElseIf InitValue(1) = 2 Then
                    Label47.Text = "指示 (" & CStr(ListBox5.Items.Count) & ")"
                ElseIf InitValue(1) = 1 Then
                    Label47.Text = "Indication (" & CStr(ListBox5.Items.Count) & ")"
                End If
                Label47.Visible = True
                ' The indication heading alternates between LimeGreen and white in the same way as
                ' the red, purple and olive headings.
                If Label47.BackColor = System.Drawing.Color.LimeGreen Then
                    Label47.BackColor = System.Drawing.Color.White()
                    Label47.ForeColor = System.Drawing.Color.LimeGreen()
                Else
                    Label47.BackColor = System.Drawing.Color.LimeGreen()
                    Label47.ForeColor = System.Drawing.Color.White()
                End If
                ListBox5.Visible = True
            End If
        End If
    End Sub
#End Region

End Class
