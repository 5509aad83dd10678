' Lets the user pick a .lang translation file, shows it line by line beside a standard-language
' reference file, and then either saves the edited translations or queues them to be written to
' the device. Load sets the captions from InitValue(1) and picks a per-model folder from
' InitValue(0). Button1 fills column 1 with the reference file and column 2 with the chosen file,
' then enables Button2. Button2 passes every row's text through WriteZiKu, sets ComCmd flags and
' saves back to the chosen file. Button3 saves to a new file. Both save paths cut each line to a
' 22-unit width and reload column 2 from what was written.
Imports System.IO
Public Class Frm_Translate
    Private Sub Frm_Translate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If InitValue(1) = 0 Then '中文
            Button1.Text = "语言选择"
            Button2.Text = "写入"
            Column1.HeaderText = "中文"
        ElseIf InitValue(1) = 2 Then
            Button1.Text = "語言選擇"
            Button2.Text = "寫入"
            Column1.HeaderText = "中文"
        Else '英语
            Button1.Text = "Language"
            Button2.Text = "Write"
            Column1.HeaderText = "English"
        End If

        ' FileDir is only the starting folder for the open and save dialogs; models outside these
        ' four groups share one folder.
        If InitValue(0) = "HGM8110ZDC" Then '8100转接板文件夹
            FileDir = "\HGM8110ZDClanguage"
        ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
            FileDir = "\HGM815Xlanguage"
        ElseIf InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
            FileDir = "\HGM815XZDClanguage"
        ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
            FileDir = "\HGM8100Zlanguage"
        Else
            FileDir = "\HighMultiLang"
        End If

        Dim ib As New DataGridViewImageColumn '插入NEW图片
        ib.Image = My.Resources.Resources.NEW0
        ib.Width = My.Resources.Resources.NEW0.Width + 10
        ' Inserting at index 0 shifts the existing columns up by one, so indices 1 and 2 used
        ' throughout this form refer to the reference and translation columns.
        DataGridView1.Columns.Insert(0, ib)
        DataGridView1.RowHeadersDefaultCellStyle.Padding = New Padding(DataGridView1.RowHeadersWidth)

        DataGridView1.Columns(1).ReadOnly = True '标准语言列不可编辑

        DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        ' Write stays disabled until Button1 has loaded both files without error.
        Button2.Enabled = False
    End Sub
    Private FileDir As String
    ''' <summary>
    ''' Grid row i holds line i of the file. The reference file and the translation must therefore
    ''' list their strings in the same order.
    ''' </summary>
    Private Sub FillDataGridView(ByVal filename As String, ByVal ColumnIndex As Integer)
        Dim tempfile As StreamReader

        Dim i As Integer = 0
        ' Files are read as UTF-16 (UnicodeEncoding), matching SaveOtherChange. Opening sits
        ' outside the Try, so a missing file throws to the caller, where Button1's handler reports
        ' it.
        tempfile = My.Computer.FileSystem.OpenTextFileReader(filename, New System.Text.UnicodeEncoding)

        Dim oneline As String = ""

        i = 0

        ' Clearing the whole column first keeps values from a previously loaded file out of rows
        ' this file does not reach.
        For Each row As DataGridViewRow In DataGridView1.Rows
            row.Cells(ColumnIndex).Value = Nothing
        Next

        Try
            ' Read errors end the loop silently, keeping the lines read so far, and the reader is
            ' closed in Finally.
            While tempfile.Peek() >= 0
                oneline = tempfile.ReadLine

                ' Rows are only ever added, never removed; the column was cleared above, so rows
                ' beyond the end of a shorter file are left empty.
                If DataGridView1.RowCount <= i Then
                    DataGridView1.RowCount = i + 1
                End If
                DataGridView1.Item(ColumnIndex, i).Value = oneline.ToString


                i = i + 1
            End While

        Catch ex As Exception
            tempfile.Close()
        Finally
            tempfile.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one line per grid row from column 2, cutting each line to a width of 22 units.
    ''' </summary>
    Private Sub SaveOtherChange(ByVal filename As String)

        Dim tempByte As Char '文本长度小于11个汉字
        Dim i, j As Integer
        Dim aLenstr As Integer
        Dim tempfile As StreamWriter = Nothing '写文件
        Dim tempstr As String = ""

        Try
            tempfile = My.Computer.FileSystem.OpenTextFileWriter(filename, False, New System.Text.UnicodeEncoding)
            For i = 0 To DataGridView1.RowCount - 1 '行数
                aLenstr = Len(Convert.ToString(DataGridView1.Item(2, i).Value))
                Dim mCount As Integer = 0
                For j = 0 To aLenstr - 1
                    tempByte = Convert.ToString(DataGridView1.Item(2, i).Value).Substring(j, 1)
                    ' Characters for which ASC_New gives below 0 or above 256 cost two units, all
                    ' others one.
                    If ASC_New(tempByte) < 0 Or ASC_New(tempByte) > 256 Then
                        mCount = mCount + 2
                    Else : mCount = mCount + 1
                    End If
                    ' If every character costs two, the 11th brings mCount to exactly 22, is kept,
                    ' and the line stops there. With 21 one-unit characters followed by a two-unit
                    ' one, mCount jumps from 21 to 23, so a space replaces that character and the
                    ' width stays 22.
                    If mCount < 22 Then
                        tempstr = tempstr + tempByte
                    ElseIf mCount = 22 Then
                        tempstr = tempstr + tempByte
                        Exit For
                    Else
                        tempstr = tempstr + " "
                        Exit For
                    End If

                Next
                tempfile.WriteLine(tempstr)
                tempstr = ""
                ' Fills the second half of the progress bar, 15 to 30. For example, with 11 rows,
                ' row 5 gives 15 + 75 \ 10 = 22, and the last row gives 30.
                FrmMain.ToolStripProgressBar1.Value = 15 + i * 15 \ (DataGridView1.RowCount - 1)
            Next


            tempfile.Close()
            ' Reloading column 2 from the file just written makes the grid show the cut text as it
            ' was actually saved.
            FillDataGridView(filename, 2)

        Catch ex As Exception
            If tempfile IsNot Nothing Then tempfile.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.提示))

        End Try


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '写入
        If (ComData_Err Or Com_Err) Then
            MsgBox(Info(ParaSet.info_Text.未连接), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.提示))
            Exit Sub
        End If

        ' Only a USB connection sets the device-write flags. Other ports get the message, but the
        ' glyph collection and the save below still run.
        If InitValue(2) = "USB" Then
            ComCmd.WriteLangString = True
            ReturnFlag = True
            Button2.Enabled = False
        Else
            ' 提示用户此功能只有在用USB通迅时可用
            If InitValue(1) = 0 Then
                MsgBox("仅当端口通过USB连接时可用!")
            ElseIf InitValue(1) = 2 Then
                MsgBox("僅當端口通過USB連接時可用!")
            Else
                MsgBox("This function is available,only when the ports via the USB connection!")
            End If
        End If
        FrmMain.ToolStripProgressBar1.Visible = True
        ' These shared accumulators are reset before the loop so that each WriteZiKu call only
        ' adds text from this write.
        ByteNum = ""
        ZK_Num_OHZ = 0
        OtherStrWord = ""
        MenuString = ""
        OtherStrWordUcode = ""
        Wi = Len(StrWord)
        Dim i As Integer
        For i = 0 To DataGridView1.RowCount - 1
            ' A blank or whitespace-only translation falls back to the standard text, so every row
            ' still contributes a string.
            If Len(Trim(DataGridView1.Item(2, i).Value)) = 0 Then
                WriteZiKu(DataGridView1.Item(1, i).Value.ToString, False)
            Else
                WriteZiKu(DataGridView1.Item(2, i).Value.ToString, False)
            End If

            ' Covers the first half of the progress bar, 0 to 15. SaveOtherChange continues it
            ' from 15.
            FrmMain.ToolStripProgressBar1.Value = (i * 15) \ (DataGridView1.RowCount - 1)
        Next
        ' ByteNum holds the characters the loop found in neither table; with the new method, step
        ' 14 writes their glyphs after the strings only when this is set.
        ZK_Info.LangString_WriteZk = Len(ByteNum) <> 0

        ' The character-write flags are raised only when the loop left text in OtherStrWord.
        If Len(OtherStrWord) <> 0 Then
            LabelStrWord = ""
            ComCmd.WriteFlag = True
            ComCmd.WriteChars = True
        End If

        ' The file chosen in Button1 is overwritten with the cut text, and column 2 is reloaded
        ' from it.
        SaveOtherChange(LanguagePath)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '语言选择
        Dim fileDlg As New OpenFileDialog
        Dim filenum As Integer
        Try
            fileDlg.Filter = "LanguageName.lang|*.lang"
            ' Uses the folder chosen in Load, under the application's startup path.
            fileDlg.InitialDirectory = Application.StartupPath & FileDir

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Dim result As System.Windows.Forms.DialogResult
        result = fileDlg.ShowDialog(Me)
        If result = Windows.Forms.DialogResult.OK Then

            Try

                Dim aStr As String = fileDlg.FileName

                ' Kept for Button2, which saves back to this same file.
                LanguagePath = aStr


                ' The reference file depends on the UI language and the model. For example,
                ' Chinese with HGM8151 loads StartupPath\HGM815XlanguageStandard\Chinese.lang,
                ' while unlisted models load ChineseH.lang, EnglishH.lang or
                ' TraditionalChineseH.lang straight from the startup path.
                If InitValue(1) = 0 Then '中文
                    If InitValue(0) = "HGM8110ZDC" Then '8100转接板文件夹
                        FillDataGridView(Application.StartupPath + "\" + "HGM8110ZDClanguageStandard" + "\" + "Chinese_8110ZDC" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM815XlanguageStandard" + "\" + "Chinese" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM815XZDClanguageStandard" + "\" + "Chinese" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM8100ZlanguageStandard" + "\" + "ChineseH" + ".lang", 1)
                    Else
                        FillDataGridView(Application.StartupPath + "\" + "ChineseH" + ".lang", 1)
                    End If
                ElseIf InitValue(1) = 2 Then 'TW
                    If InitValue(0) = "HGM8110ZDC" Then '8100转接板文件夹
                        FillDataGridView(Application.StartupPath + "\" + "HGM8110ZDClanguageStandard" + "\" + "TraditionalChinese_8110ZDC" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM815XlanguageStandard" + "\" + "TraditionalChinese" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM815XZDClanguageStandard" + "\" + "TraditionalChinese" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM8100ZlanguageStandard" + "\" + "TraditionalChineseH" + ".lang", 1)
                    Else
                        FillDataGridView(Application.StartupPath + "\" + "TraditionalChineseH" + ".lang", 1)
                    End If
                Else '英语
                    If InitValue(0) = "HGM8110ZDC" Then '8100转接板文件夹
                        FillDataGridView(Application.StartupPath + "\" + "HGM8110ZDClanguageStandard" + "\" + "English_8110ZDC" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM815XlanguageStandard" + "\" + "English" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM815XZDClanguageStandard" + "\" + "English" + ".lang", 1)
                    ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                        FillDataGridView(Application.StartupPath + "\" + "HGM8100ZlanguageStandard" + "\" + "EnglishH" + ".lang", 1)
                    Else
                        FillDataGridView(Application.StartupPath + "\" + "EnglishH" + ".lang", 1)
                    End If

                End If
                ' The reference loads first. If the chosen file has more lines, this second fill
                ' adds the extra rows, leaving their reference cells empty.
                FillDataGridView(aStr, 2)
                ' The file name without its folder and ".lang" becomes the translation column
                ' header; the folder ends at the system's separator ("/" under Mono).
                LanguageNameStr = fileDlg.FileName.Substring(fileDlg.FileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1).Replace(".lang", "").ToString
                Column2.HeaderText = LanguageNameStr

                FileClose(filenum)

                ' Write is enabled only after both fills and the header update succeed. Any
                ' failure above disables it again.
                Button2.Enabled = True
            Catch ex As Exception
                MsgBox(Info(ParaSet.info_Text.打开文件时出错), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.提示))
                FileClose(filenum)
                Button2.Enabled = False
            End Try
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '另存为
        Dim fileDlg As New SaveFileDialog
        Try
            fileDlg.Filter = "LanguageName.lang|*.lang"
            ' Unlike Button1, this dialog starts under the current working directory rather than
            ' the startup path.
            fileDlg.InitialDirectory = Directory.GetCurrentDirectory() & FileDir

            fileDlg.OverwritePrompt = True

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Dim result As System.Windows.Forms.DialogResult
        result = fileDlg.ShowDialog(Me)
        If result = Windows.Forms.DialogResult.OK Then
            ' Saving also reloads column 2 from the new file, but LanguagePath still points at the
            ' file opened in Button1.
            SaveOtherChange(fileDlg.FileName)
        End If
        fileDlg.Dispose()
    End Sub

End Class
