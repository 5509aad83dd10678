''' <summary>
''' Prints a DataGridView as a ruled table with a title above it, through a PrintDocument whose
''' PrintPage event the constructor routes to pd_PrintMain. On the first page the handler measures
''' headers and cell text, scales the column widths down until the table fits the margin width, and
''' makes rows taller to match. Each page then draws the header row and as many data rows as fit,
''' continuing on later pages. The shared counters pNo and hi carry the position between pages and
''' are reset after the last row. MyDataGridView and Title must be set before Print or PrintPreview.
''' </summary>
Public Class PrintConfig
    Private WithEvents PrintDocument1 As New System.Drawing.Printing.PrintDocument
    Private WithEvents PageSetupDialog1 As New System.Windows.Forms.PageSetupDialog
    Private WithEvents FontDialog1 As New FontDialog
    Private WithEvents PrintPreviewDialog1 As New PrintPreviewDialog
    Dim DGV As DataGridView 'DataGridView 控件，具体数据要打印的
    Dim strTitle As String 'DataGridView上面的标题
    Dim tsiDisplayStyle As ToolStripItemDisplayStyle = ToolStripItemDisplayStyle.Image
    Dim tirTextImageRelation As TextImageRelation = TextImageRelation.ImageAboveText
    ''' <summary>
    ''' Added to every column in the fit calculation and used as the left inset of header text.
    ''' </summary>
    Dim wInc As Single = 5 'X轴的宽度增加量
    ''' <summary>
    ''' Added once to the scaled row height and used as the top inset of header text.
    ''' </summary>
    Dim hInc As Single = 5 'Y轴的高度的增加量
    Dim MainStartHeigth As Single 'DataGridView上的标题的开始高度
    Dim StartHeigth As Single 'DataGridView用的开始高度
    Dim StartPos As Single 'DataGridView用的开始宽度
    Public PrintFont As Font = New System.Drawing.Font("Arial", 16) '打印时用到的字体
    ''' <summary>
    ''' pNo and hi are Shared, so all PrintConfig instances share one page and row position; they
    ''' are reset only when the last row has been printed.
    ''' </summary>
    Shared pNo As Integer = 1 '当前字体的当前页
    Shared hi As Integer = 0 '当前的行数
    Dim ColumnsWidth() As Single 'DataGridView控件上的当前宽度数组
    Dim orgColumnsWidth() As Single 'DataGridView控件上的宽度数组
    Dim RowHeigth As Single 'DataGridView控件上的列高度

    Public Sub New()
        AddHandler PrintDocument1.PrintPage, AddressOf pd_PrintMain '主要用于打印的自动处理
    End Sub

    ''' <summary>
    ''' ColumnsWidth starts as each column's on-screen width. orgColumnsWidth takes the wider of
    ''' that width and the header text, then grows to the widest cell text in PrintFont. Hidden
    ''' columns stay at zero.
    ''' </summary>
    Private Sub GetLargestWidthOfColumn(ByVal g As Graphics)
        '设置当前列的宽度值
        ReDim ColumnsWidth(DGV.Columns.Count - 1)
        ReDim orgColumnsWidth(DGV.Columns.Count - 1)
        For x As Integer = 0 To DGV.Columns.Count - 1
            If DGV.Columns(x).Visible = False Then
                Continue For
            End If

            ColumnsWidth(x) = DGV.Columns(x).Width
        Next
        '从DataGridView计算出每列的宽度
        For x As Integer = 0 To DGV.Columns.Count - 1
            If DGV.Columns(x).Visible = False Then
                Continue For
            End If

            Dim dgvC As DataGridViewColumn = DGV.Columns(x)
            Dim sz As SizeF = g.MeasureString(dgvC.HeaderText, PrintFont)

            If sz.Width > ColumnsWidth(x) Then
                orgColumnsWidth(x) = sz.Width
            Else
                If orgColumnsWidth(x) > ColumnsWidth(x) * 3 Then
                    orgColumnsWidth(x) = ColumnsWidth(x) * 3
                Else
                    orgColumnsWidth(x) = ColumnsWidth(x)
                End If
            End If
            ' Overwritten for each column, so RowHeigth ends as the header text height of the last
            ' visible column; GetFitHeightOfRow multiplies this base.
            RowHeigth = sz.Height
            For y As Integer = 0 To DGV.Rows.Count - 1
                Dim dgvR As DataGridViewRow = DGV.Rows(y)
                If dgvR.Cells(x).Value IsNot Nothing Then
                    If Not IsDBNull(dgvR.Cells(x).Value) Then
                        sz = g.MeasureString(dgvR.Cells(x).Value.ToString, PrintFont)
                        If orgColumnsWidth(x) < sz.Width Then orgColumnsWidth(x) = sz.Width
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Tries scales from 100% down to 1%, each pass writing scaled widths into ColumnsWidth and
    ''' summing width + wInc for every column. Hidden columns add only wInc. Example: widths 300,
    ''' 250 and 200 with pWidth 650 give 765 at 100% and 652.5 at 85%, then 645 at 84%, so 84 is
    ''' returned.
    ''' </summary>
    Private Function GetFitWidthOfColumn(ByVal pWidth As Single) As Integer
        Dim j As Integer
        Dim CUB As Integer = orgColumnsWidth.Length
        Dim sHeigth As Single
        Dim i As Integer = 100
        Do
            sHeigth = 0
            For j = 0 To CUB - 1
                ColumnsWidth(j) = ((orgColumnsWidth(j) * i) / 100)
                sHeigth += ((orgColumnsWidth(j) * i) / 100) + wInc
            Next
            If sHeigth <= pWidth Then Exit Do
            i -= 1
        Loop While i >= 1
        Return i
    End Function
    ''' <summary>
    ''' Taller rows leave room for text that wraps in narrower columns. Fix(100 / scale + 1) is 2 at
    ''' 100%, 2 at 84% (2.19) and 3 at 40% (3.5); hInc is then added once.
    ''' </summary>
    Private Sub GetFitHeightOfRow(ByVal pScale As Integer)
        RowHeigth = (RowHeigth * Fix(100 / pScale + 1)) + hInc
    End Sub
    Private Sub pd_PrintMain(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        ' Measuring and scaling run only on page 1, so a new PrintFont or grid change takes effect
        ' at the next job, not partway through one.
        If pNo = 1 Then 'Only need to work this on the first page
            GetLargestWidthOfColumn(g)
            GetFitHeightOfRow(GetFitWidthOfColumn(e.MarginBounds.Width)) 'Width scale 'Height scale
        End If

        Dim i As Integer
        Dim strMap As SizeF
        Using titleFont As New System.Drawing.Font("宋体", 30, System.Drawing.FontStyle.Bold)
            strMap = e.Graphics.MeasureString(Title, titleFont)
        End Using
        ' Space for the title is reserved on every page from the 30-point measurement, though the
        ' title is drawn only on page 1.
        MainStartHeigth = strMap.Height + e.MarginBounds.Top
        StartHeigth = MainStartHeigth
        StartPos = e.MarginBounds.Left

        For i = 0 To (DGV.Columns.Count - 1)
            If DGV.Columns(i).Visible = False Then
                Continue For
            End If

            Dim dgvC As DataGridViewColumn = DGV.Columns(i)
            Dim _size As New SizeF
            _size = e.Graphics.MeasureString(dgvC.HeaderText, PrintFont, CInt(ColumnsWidth(i)))
            ' Text wraps inside the scaled column width. Each cell draws only its top and left
            ' borders; the right and bottom lines of the table are drawn after the row loop.
            g.DrawString(dgvC.HeaderText, PrintFont, Brushes.Black, New RectangleF(StartPos + wInc, StartHeigth + hInc, ColumnsWidth(i) - wInc, RowHeigth - hInc))
            g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos + ColumnsWidth(i), StartHeigth)
            g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)
            StartPos += ColumnsWidth(i)
        Next
        StartHeigth += RowHeigth 'Set top margin
        ' Rows are drawn until the grid runs out or the next row would cross the bottom margin; hi
        ' then points at the first row of the next page.
        Do While (hi < DGV.Rows.Count) And (StartHeigth + RowHeigth <= e.MarginBounds.Bottom)
            StartPos = e.MarginBounds.Left 'Set left margin
            Dim objValue As Object = New Object()
            Dim j As Integer = 0
            For j = 0 To DGV.Columns.Count - 1
                If DGV.Columns(j).Visible = False Then
                    Continue For
                End If

                Dim cellWidth As Single = ColumnsWidth(j)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos + cellWidth, StartHeigth)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)
                StartPos += cellWidth
                Try
                    ' Empty and DBNull cells stay blank. An error in one cell is reported, and the rest of
                    ' the row is still drawn.
                    If DGV.Rows(hi).Cells(j).Value IsNot Nothing AndAlso Not IsDBNull(DGV.Rows(hi).Cells(j).Value) Then
                        g.DrawString(DGV.Rows(hi).Cells(j).Value.ToString(), PrintFont, Brushes.Black, New RectangleF(StartPos - cellWidth + 2, StartHeigth + 3, cellWidth + 2, RowHeigth))
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Next
            StartHeigth += RowHeigth 'Increase top margin
            hi += 1
        Loop
        If pNo = 1 Then
            ' If the table is narrower than the 30-point title, the font shrinks one point at a
            ' time until the title fits. If no size fits, no title is drawn.
            If StartPos - e.MarginBounds.Left < strMap.Width Then
                For i = 30 To 1 Step -1
                    Using stepFont As New System.Drawing.Font("宋体", i, System.Drawing.FontStyle.Bold)
                        strMap = e.Graphics.MeasureString(Title, stepFont)
                        If strMap.Width < StartPos - e.MarginBounds.Left Then
                            ' The title is centered over the drawn table width, and vertically
                            ' between the page's top edge and MainStartHeigth.
                            g.DrawString(Title, stepFont, Brushes.Black, (StartPos - e.MarginBounds.Left - strMap.Width) / 2 + e.MarginBounds.Left, (MainStartHeigth - strMap.Height) / 2)
                            Exit For
                        End If
                    End Using
                Next
            Else
                Using titleFont As New System.Drawing.Font("宋体", 30, System.Drawing.FontStyle.Bold)
                    g.DrawString(Title, titleFont, Brushes.Black, (StartPos - e.MarginBounds.Left - strMap.Width) / 2 + e.MarginBounds.Left, (MainStartHeigth - strMap.Height) / 2)
                End Using
            End If
        End If
        ' These close the table with its bottom line and right-hand border.
        g.DrawLine(Pens.Black, e.MarginBounds.Left, StartHeigth, StartPos, StartHeigth)
        g.DrawLine(Pens.Black, StartPos, MainStartHeigth, StartPos, StartHeigth)

        ' While rows remain, HasMorePages makes the framework raise PrintPage again for the next
        ' page.
        If StartHeigth + RowHeigth > e.MarginBounds.Height And hi < DGV.Rows.Count Then
            e.HasMorePages = True
            pNo += 1
            StartPos = e.MarginBounds.Left
            StartHeigth = e.MarginBounds.Top
            Exit Sub
        Else
            e.HasMorePages = False
        End If
        ' Resetting here makes the next Print or preview start at row 0 and measure again; a
        ' preview followed by a print depends on it.
        If hi >= DGV.Rows.Count Then
            hi = 0
            pNo = 1
            Exit Sub
        End If

    End Sub
    '在外部给当前表格确定列的宽度, 打印DataGridView用
    Public Property MyDataGridView() As DataGridView
        Get
            Return Me.DGV
        End Get
        Set(ByVal value As DataGridView)
            Me.DGV = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return strTitle
        End Get
        Set(ByVal value As String)
            strTitle = value
        End Set
    End Property
    ''' <summary>
    ''' The dialog's settings are copied back to the document whichever button closes it, since the
    ''' result isn't checked.
    ''' </summary>
    Public Sub PageSetup()
        ' In order to set page margin this.printDocument.DefaultPageSettings.Margin
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()
        PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
    End Sub

    Public Sub PrintPreview()
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' A chosen font applies from the next first page, when columns are measured again.
    ''' </summary>
    Public Sub PrintPreviewFont()
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            Me.PrintFont = FontDialog1.Font
        End If
    End Sub

    ''' <summary>
    ''' Prints without a dialog; MyDataGridView must be set beforehand, because the PrintPage
    ''' handler reads DGV.
    ''' </summary>
    Public Sub Print()
        PrintDocument1.Print()
    End Sub
End Class
