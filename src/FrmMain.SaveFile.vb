' Saves the form's current controller configuration to a .hgm text file, one key=value line per
' entry. SaveFile checks the file name and opens the file for output. It then writes a version
' line, a controller-type line, and one line for each parameter code from 0 to &HD76. Keys come
' from GetName; values come mostly from IndataConfig, but selected codes and code ranges take text
' from Config_string instead. For thirteen listed controller models it then appends a PLC section
' from the PLC_Timer_Data, PLC_Counter_Data, PLC_Function_Data, PLC_Count and PLC_Logic_Data
' members.
#Region "imports"

Imports System.IO
Imports System.Threading
#End Region

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "保存参数到文件函数"
    ''' <summary>
    ''' Returns True only for a name ending in .hgm (any case) whose whole write finishes without an
    ''' exception; a short name, another extension or any exception gives False. The file is opened
    ''' with OpenMode.Output, so an existing file of that name is replaced rather than appended to.
    ''' </summary>
    Private Function SaveFile(ByVal FileName As String) As Boolean
        Dim FileHandle As Integer
        ' codenum serves as the parameter code in the main loop and as the zero-based array index
        ' in the PLC loops, where keys use codenum + 1, so index 0 is written as Timer1, Counter1
        ' or Function1.
        dim codenum  As integer = 0
        ' Default result, so every path that leaves before the Return statements returns False,
        ' including the Exit Function below and a name that fails the extension test.
        SaveFile = False
        ' Fewer than five characters cannot hold at least one character plus ".hgm"; this also
        ' keeps the Mid start position on the next line at 2 or more.
        If Len(FileName) < 5 Then Exit Function
        ' Mid from position Len - 3 for 4 characters takes the last four characters; for example
        ' "C:\cfg.HGM" (10 characters) gives Mid(..., 7, 4) = ".HGM", which LCase turns into
        ' ".hgm". A name that fails this test skips the Try entirely and returns False without
        ' touching the disk.
        If LCase(Mid(FileName, Len(FileName) - 3, 4)) = ".hgm" Then
            Try
                ' Runs before any file is opened; an exception thrown from here is caught below
                ' and the method returns False.
                Call Fun_Name_init()
                ' FreeFile supplies an unused file number, which the FileOpen, Print and FileClose
                ' calls all share.
                FileHandle = FreeFile()
                FileOpen(FileHandle, FileName, OpenMode.Output)
                ' These flags are set, and fr.Enabled is switched off and back on, while
                ' PageSyncFlag is True. PageSyncFlag is then cleared again, all after the file is
                ' opened and before the first line is printed.
                ReadWriteFlag = False
                PageSyncFlag = True
                fr.Enabled = False
                fr.Enabled = True
                PageSyncFlag = False
                ' Print adds no line break of its own, so every entry appends ControlChars.NewLine
                ' to form exactly one line; this first line records the running program's
                ' ProductVersion prefixed with "Ver".
                Print(FileHandle, "File version" & "=" & "Ver" & Application.ProductVersion & ControlChars.NewLine)

                ' Only the key text depends on InitValue(1): 0 writes a simplified-Chinese key, 2
                ' a traditional-Chinese key, and any other value an English key, while the value
                ' written is always InitValue(0).
                If InitValue(1) = 0 Then
                    Print(FileHandle, "控制器型号" & "=" & InitValue(0) & ControlChars.NewLine)
                ElseIf InitValue(1) = 2 Then
                    Print(FileHandle, "控制器型號" & "=" & InitValue(0) & ControlChars.NewLine)
                Else
                    Print(FileHandle, "Controller Type" & "=" & InitValue(0) & ControlChars.NewLine)
                End If
                ' Main parameter section: codes 0 through &HD76 (3446) inclusive, one iteration
                ' per code unless a range branch below jumps ahead.
                codenum = 0
                While codenum <= &HD76
                    ' Each range branch covers ten codes (here &H150 to &H159) but writes a single
                    ' line, keyed by the range's first code and holding a Config_string text.
                    ' Adding 9 here plus the 1 at the loop end moves codenum from &H150 to &H15A,
                    ' so the other nine codes get no line. Seventeen such ranges skip 17 × 9 = 153
                    ' codes, leaving 3447 - 153 = 3294 lines in this section.
                    If (codenum >= &H150) And (codenum < &H15A) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.传感器1字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H183) And (codenum < &H18D) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.传感器2字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H1AE) And (codenum < &H1B8) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.传感器3字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H1DD) And (codenum < &H1E7) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.传感器4字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H208) And (codenum < &H212) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.传感器5字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H21A) And (codenum < &H224) Then
                        ' The twelve input-port ranges follow the same ten-code rule as the five
                        ' sensor ranges above; they start 15 codes apart, for example &H21A, then
                        ' &H229, then &H238.
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口1显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H229) And (codenum < &H233) Then    '开关量输入口2关联功能
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口2显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H238) And (codenum < &H242) Then    '开关量输入口3关联功能
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口3显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H247) And (codenum < &H251) Then    '开关量输入口4关联功能
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口4显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H256) And (codenum < &H260) Then    '开关量输入口5关联功能
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口5显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H265) And (codenum < &H26F) Then    '开关量输入口6关联功能
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口6显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H274) And (codenum < &H27E) Then    '开关量输入口7关联功能
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口7显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H283) And (codenum < &H28D) Then    '开关量输入口8关联功能
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口8显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H292) And (codenum < &H29C) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口9显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H2A1) And (codenum < &H2AB) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口10显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H2B0) And (codenum < &H2BA) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口11显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum >= &H2BF) And (codenum < &H2C9) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.开关量输入口12显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        codenum = codenum + 9
                    ElseIf (codenum = &H677) Then
                        ' AIN24 module 1 sensors 15 to 24 sit 43 (&H2B) codes apart, &H677 through
                        ' &H7FA; module 2 repeats the same spacing from &H82D through &H9B0.
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器15显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H6A2) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器16显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H6CD) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器17显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H6F8) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器18显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H723) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器19显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H74E) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器20显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H779) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器21显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H7A4) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器22显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H7CF) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器23显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H7FA) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块1可编程传感器24显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串

                        '////////////////////////////////////////////
                    ElseIf (codenum = &H82D) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器15显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H858) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器16显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H883) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器17显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H8AE) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器18显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H8D9) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器19显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H904) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器20显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H92F) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器21显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H95A) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器22显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H985) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器23显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &H9B0) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN24模块2可编程传感器24显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        '///////////////////////////////////////////////////////////////

                    ElseIf (codenum = &HAD2) Then
                        ' The AIN8 sensor codes are only 10 apart, from &HAD2 through &HB18 for
                        ' sensors 1 to 8.
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN8模块可编程传感器1显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HADC) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN8模块可编程传感器2显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HAE6) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN8模块可编程传感器3显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HAF0) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN8模块可编程传感器4显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HAFA) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN8模块可编程传感器5显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HB04) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN8模块可编程传感器6显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HB0E) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN8模块可编程传感器7显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HB18) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展AIN8模块可编程传感器8显示字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串

                        '=================================
                    ElseIf (codenum = &HB84) Then
                        ' MIO19 sensor codes are 43 apart within a module: &HB84, &HBAF and &HBDA
                        ' for module 1, and &HC8F, &HCBA and &HCE5 for module 2.
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1可编程传感器1字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HBAF) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1可编程传感器2字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HBDA) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1可编程传感器3字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HC8F) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2可编程传感器1字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HCBA) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2可编程传感器2字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HCE5) Then
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2可编程传感器3字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HBE9) Then                                                                       '扩展mio19模块1的输入口配置
                        ' MIO19 input-port codes are 15 apart, &HBE9 through &HC52 for module 1
                        ' and &HCF4 through &HD5D for module 2. Module 1's ports are tested after
                        ' module 2's sensors, which does not change the result because every test
                        ' is an exact match.
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1输入口1字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HBF8) Then                                                                       '扩展mio19模块1的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1输入口2字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HC07) Then                                                                       '扩展mio19模块1的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1输入口3字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HC16) Then                                                                       '扩展mio19模块1的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1输入口4字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HC25) Then                                                                       '扩展mio19模块1的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1输入口5字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HC34) Then                                                                       '扩展mio19模块1的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1输入口6字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HC43) Then                                                                       '扩展mio19模块1的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1输入口7字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HC52) Then                                                                       '扩展mio19模块1的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块1输入口8字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HCF4) Then                                                                               '扩展mio19模块2的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2输入口1字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HD03) Then                                                                               '扩展mio19模块2的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2输入口2字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HD12) Then                                                                               '扩展mio19模块2的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2输入口3字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HD21) Then                                                                               '扩展mio19模块2的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2输入口4字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HD30) Then                                                                               '扩展mio19模块2的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2输入口5字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HD3F) Then                                                                               '扩展mio19模块2的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2输入口6字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HD4E) Then                                                                               '扩展mio19模块2的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2输入口7字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                    ElseIf (codenum = &HD5D) Then                                                                               '扩展mio19模块2的输入口配置
                        Print(FileHandle, GetName(codenum) & "=" & Config_string.扩展MIO19模块2输入口8字符串 & ControlChars.NewLine) '串口配置器输入时保存正确的字符串
                        '=================================
                    Else
                        ' Every code not matched above writes IndataConfig(codenum) under its
                        ' GetName key. This covers most of the section, including the codes next
                        ' to single-code text entries.
                        Print(FileHandle, GetName(codenum) & "=" & IndataConfig(codenum) & ControlChars.NewLine) '保存正确的整数
                    End If
                    ' Shared step for all branches; for a range branch it completes the jump past
                    ' the end of the range.
                    codenum = codenum + 1
                End While
                ' The PLC section is written only when InitValue(0) equals one of the thirteen
                ' model strings listed here; for any other model the file ends after the line for
                ' code &HD76.
                If ((InitValue(0) = "HGM8110V/L/CAN")) Or (InitValue(0) = "HGM8120V/L/CAN") Or (InitValue(0) = "HGM8151") Or (InitValue(0) = "HGM8151Z") Or
                    (InitValue(0) = "HGM8110DC") Or (InitValue(0) = "HGM8110DC-1") Or (InitValue(0) = "HGM8110ZDC") Or (InitValue(0) = "HGM8152") Or (InitValue(0) = "HGM8152Z") Or (InitValue(0) = "HGM8110LT") Or (InitValue(0) = "HGM8120LT") Or (InitValue(0) = "HGM8110Z") Or (InitValue(0) = "HGM8120Z") Then
                    ' A fixed marker line separates the PLC section from the parameter lines above
                    ' it.
                    Print(FileHandle, "PLC=[PLC]" & ControlChars.NewLine)
                    ' Timers, then counters, are written one line per array element with 1-based
                    ' keys; an empty array makes the For run from 0 To -1 and writes no lines.
                    For codenum = 0 To PLC_Timer_Data.Length - 1
                        Print(FileHandle, "Timer" & (codenum + 1) & "=" & PLC_Timer_Data(codenum) & ControlChars.NewLine)
                    Next
                    For codenum = 0 To PLC_Counter_Data.Length - 1
                        Print(FileHandle, "Counter" & (codenum + 1) & "=" & PLC_Counter_Data(codenum) & ControlChars.NewLine)
                    Next

                    ' Indices 10, 40, 70 and so on up to 580 (every 30th from 10) write the text
                    ' of function k = (index - 10) / 30 + 1 instead of the array value. For
                    ' example, index 40 writes Function41 with 函数2显示字符串. Unlike the main loop,
                    ' nothing is skipped after these indices, and a case past the array's end is
                    ' never reached.
                    For codenum = 0 To PLC_Function_Data.Length - 1
                        Select Case codenum
                            Case 10
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数1显示字符串 & ControlChars.NewLine)
                            Case 40
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数2显示字符串 & ControlChars.NewLine)
                            Case 70
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数3显示字符串 & ControlChars.NewLine)
                            Case 100
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数4显示字符串 & ControlChars.NewLine)
                            Case 130
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数5显示字符串 & ControlChars.NewLine)
                            Case 160
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数6显示字符串 & ControlChars.NewLine)
                            Case 190
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数7显示字符串 & ControlChars.NewLine)
                            Case 220
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数8显示字符串 & ControlChars.NewLine)
                            Case 250
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数9显示字符串 & ControlChars.NewLine)
                            Case 280
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数10显示字符串 & ControlChars.NewLine)
                            Case 310
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数11显示字符串 & ControlChars.NewLine)
                            Case 340
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数12显示字符串 & ControlChars.NewLine)
                            Case 370
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数13显示字符串 & ControlChars.NewLine)
                            Case 400
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数14显示字符串 & ControlChars.NewLine)
                            Case 430
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数15显示字符串 & ControlChars.NewLine)

                            Case 460
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数16显示字符串 & ControlChars.NewLine)

                            Case 490
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数17显示字符串 & ControlChars.NewLine)

                            Case 520
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数18显示字符串 & ControlChars.NewLine)

                            Case 550
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数19显示字符串 & ControlChars.NewLine)

                            Case 580
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & Config_string.函数20显示字符串 & ControlChars.NewLine)

                            Case Else
                                Print(FileHandle, "Function" & (codenum + 1) & "=" & PLC_Function_Data(codenum) & ControlChars.NewLine)
                        End Select

                    Next
                    ' The count line is always written in the PLC section, even when PLC_Count is
                    ' 0.
                    Print(FileHandle, "PLC数量=" & PLC_Count & ControlChars.NewLine)
                    ' Only a positive PLC_Count calls TwoToOneArray with PLC_Logic_Data; each byte
                    ' of the returned array then becomes one line, numbered from PLCData1.
                    If PLC_Count > 0 Then
                        Dim PLC_Expression() As Byte = TwoToOneArray(PLC_Logic_Data, PLC_Count)
                        For codenum = 0 To PLC_Expression.Length - 1
                            Print(FileHandle, "PLCData" & (codenum + 1) & "=" & PLC_Expression(codenum) & ControlChars.NewLine)
                        Next
                    End If

                End If

                ' Closing before returning True flushes what Print wrote. This is the only path
                ' that returns True, since the Try wraps only the .hgm case.
                FileClose(FileHandle)
                Return True
            Catch err As Exception
                ' Any exception while opening or writing closes the file number and returns False.
                ' Lines already printed stay in the file, because Output mode replaced the old
                ' contents when it opened.
                FileClose(FileHandle)
                Return False
            End Try
        End If
    End Function
#End Region

End Class
