' Runs a step-by-step cycle against a connected device: each call to the main routine moves a
' shared step counter (WorkNum) forward by one and runs only that step. The steps read live
' values, module settings, event logs and character tables into shared arrays, or carry out one
' pending command flagged in ComCmd. Any communication failure sets WorkNum to 0, so the next call
' reruns step 1, which reopens the port and clears every pending command flag. The helper
' functions at the bottom pick the character-table method from the device code, refresh that table
' and clear it, and align the selected model with the device. All of them read and write the same
' globals: InData is the buffer each ReadWriteData call fills, and RealTimeData holds the device
' code that most branches test. That device code must be read in step 2 before the code-based
' branches in later steps and helpers give meaningful answers.
Imports System.Windows.Forms
Module WorkMain
    ''' <summary>
    ''' Set only at the end of a successful full poll in step 2 and cleared in step 1. When it is
    ''' true and ComCmd.ReadUcode is also true, the next call jumps to step 15. This makes the
    ''' character table read once after each full reset, and only once the device code is known.
    ''' </summary>
    Public ReadUnicodeFlag As Boolean = False
    ''' <summary>
    ''' Each call runs at most one step of the cycle. Steps 1 to 15 run in order on consecutive
    ''' calls, and Case Else wraps back so that the next call lands on step 2. Step 1 therefore runs
    ''' again only after some step sets WorkNum to 0.
    ''' </summary>
    Public Sub HGM7200_Main()
        ' The increment happens before the overrides below. An override or a step can set WorkNum
        ' to n-1 so that the next call runs step n. Step 11 uses this to send steps 12 and 13 back
        ' to step 12.
        WorkNum += 1
        ' A pending calibration write (WriteJZData above 0) takes priority over the
        ' character-table read. It is checked first, and the ElseIf means both redirects can never
        ' apply in the same call.
        If ComCmd.WriteJZData > 0 Then
            WorkNum = 11
        ElseIf ComCmd.ReadUcode = True And ReadUnicodeFlag = True Then
            WorkNum = 15
        End If

        ' The cycle is open-ended: 16 falls to Case Else, which sets 1, so the next call's
        ' increment gives step 2.
        Select Case WorkNum

            Case 1

                ' Clears every command flag. Any command that was pending when a failure forced
                ' WorkNum to 0 is dropped, not retried. RLCDDisPlay, RModeConfig and ReadUcode are
                ' set true, so the following round reads the module settings (step 3) and the
                ' character table (step 15) once.
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ComCmd.WriteFlag = False
                ComCmd.WriteChars = False
                ComCmd.RData = False
                ComCmd.RLCDDisPlay = True
                ComCmd.RModeConfig = True
                ComCmd.ReadUcode = True
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0
                ComCmd.WritePLC = False
                ComCmd.WritePicture = False
                ComCmd.RestoreStandardCharDB = False
                ReadUnicodeFlag = False

                ZK_Info.Restore_ZK = False
                ZK_Info.Restore_BZZK = False
                ComCmd.WriteLangString = False
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.Button1.Visible = False
                FrmMain.ToolStripProgressBar1.Value = 0

                ' While Com_Err is true, WorkNum is reset to 0 here without touching the port.
                ' Every call then repeats step 1 until Com_Err changes. The arrays below are still
                ' resized on this path.
                If (Com_Err = True) Then
                    WorkNum = 0
                Else

                    ' A failed open returns before the ReDims, so the arrays keep their previous
                    ' size and contents until an open succeeds.
                    If (OpenCom() = False) Then
                        WorkNum = 0
                        Exit Sub
                    End If

                End If
                ' The upper bounds give 294, 24 and 26 elements. These match the block lengths
                ' read into these arrays in step 2 (294 from JianKongAddr, 24 from 427, 26 from
                ' 451). ReDim without Preserve also discards the previous values.
                ReDim RealTimeData(293)
                ReDim RealTimeData815XZ(23)  '8151/8152/8151Z/8152Z 上传数据
                ReDim RealTimeDataMIO19(25)  '增加8164、8165
                Exit Sub

            Case 2

                ' Restore requests only take effect on the new character-table method, which
                ' PD_ZK_NewMethod chooses from the device code and the JianKongVerVerAddr value.
                ' Each flag is cleared before its work is done, so a failed restore is reported
                ' once and not retried.
                If PD_ZK_NewMethod() = True Then
                    If ZK_Info.Restore_ZK = True Then
                        ZK_Info.Restore_ZK = False

                        FrmMain.ToolStripProgressBar1.Visible = True
                        FrmMain.ToolStripProgressBar1.Value = 10
                        If NewZK_Write() = True Then
                            FrmMain.ToolStripProgressBar1.Visible = False
                            MsgBox(Info(info_Text.恢复成功), MsgBoxStyle.Information, Info(info_Text.提示))
                        Else
                            FrmMain.ToolStripProgressBar1.Visible = False
                            MsgBox(Info(info_Text.恢复失败), MsgBoxStyle.Information, Info(info_Text.提示))
                        End If
                    End If

                    If ZK_Info.Restore_BZZK = True Then
                        ZK_Info.Restore_BZZK = False
                        ' Writes 0 with function 6 to ZKUcode_Addr+1, which is the header position
                        ' that ReadUnicode takes as the entry count (InData(1) of the four-value
                        ' read at ZKUcode_Addr). The clearing call below still runs if this write
                        ' fails.
                        If ReadWriteData(0, 6, ZKUcode_Addr + 1, 0, 0) = False Then
                            MsgBox(Info(info_Text.恢复失败), MsgBoxStyle.Information, Info(info_Text.提示))
                        End If
                        If ClrFlashZK_New() = True Then
                            MsgBox(Info(info_Text.恢复成功), MsgBoxStyle.Information, Info(info_Text.提示))
                        Else
                            MsgBox(Info(info_Text.恢复失败), MsgBoxStyle.Information, Info(info_Text.提示))
                        End If
                        ' Re-reads the table after the clear, so ZK_Info reflects what is now on
                        ' the device. Its result is not checked here.
                        ReadUnicode()
                    End If
                ElseIf ComCmd.RestoreStandardCharDB = True Then
                    ' Only these ten device codes accept the standard character restore. For any
                    ' other code the request is ignored here, and nothing in this module clears
                    ' RestoreStandardCharDB.
                    If RealTimeData(JianKongVerAddr) = 8110 Or RealTimeData(JianKongVerAddr) = 8120 Or RealTimeData(JianKongVerAddr) = 8151 Or RealTimeData(JianKongVerAddr) = 8152 Or RealTimeData(JianKongVerAddr) = 8651 Or RealTimeData(JianKongVerAddr) = 8652 Or RealTimeData(JianKongVerAddr) = 8310 Or RealTimeData(JianKongVerAddr) = 8320 Or RealTimeData(JianKongVerAddr) = 8410 Or RealTimeData(JianKongVerAddr) = 8420 Then
                        If (RestoreStandardCharDB()) Then
                            ' WorkNum 14 together with ReadUcode True makes the next call run step
                            ' 15, through the increment and through the top-of-routine override,
                            ' so the table is re-read after the restore.
                            WorkNum = 14
                            ComCmd.ReadUcode = True
                            MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                        Else
                            FrmMain.ToolStripProgressBar1.Visible = False
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                        End If
                    End If


                End If


                ' AndAlso keeps the register-25 read from happening unless the calibration form is
                ' current. The block runs only when that register returns 2596, and that value is
                ' then stored as the device code.
                If fr Is My.Forms.m_Frm_Calibrate_AIN24 AndAlso ReadWriteData(ModAddr, 3, 25, 1, 0) = True AndAlso InData(0) = 2596 Then
                    RealTimeData(JianKongVerAddr) = InData(0)

                    ' On the calibration form this branch replaces the normal poll: three reads
                    ' into the calibration arrays. Any failure resets the whole cycle through
                    ' WorkNum 0.
                    If ReadWriteData(ModAddr, 3, AIN24_Value_Addr, 24, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    Else
                        For i As Integer = 0 To 23
                            AIN24_RValue(i) = InData(i)

                        Next

                    End If
                    If ReadWriteData(ModAddr, 3, AIN24_Xishu_Addr, 25, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    Else
                        For i As Integer = 0 To 24
                            AIN24_RXishu(i) = InData(i)
                        Next

                    End If
                    If ReadWriteData(ModAddr, 3, AIN24_15_19_Addr, 10, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    Else
                        For i As Integer = 0 To 9
                            AIN24_15_19(i) = InData(i)
                        Next
                        ' Setting 1 after the calibration reads means the next call runs step 2
                        ' again. While that form stays open, steps 3 to 15 are skipped and the
                        ' calibration values are refreshed on every call.
                        WorkNum = 1
                    End If
                ElseIf (ComCmd.ReadUcode = True) And (ReadUnicodeFlag = True) Then
                    WorkNum = 14
                    Exit Sub

                Else
                    If ComCmd.ReadPLCDebugData = True Then
                        ' The read length follows PLC_Debug_Data.Length, so resizing that array
                        ' changes how many values are read from 50000. This read comes before, and
                        ' independently of, the PLC-form and full-poll branch below.
                        If ReadWriteData(ModAddr, 3, 50000, PLC_Debug_Data.Length, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        Else
                            For i As Integer = 0 To PLC_Debug_Data.Length - 1
                                PLC_Debug_Data(i) = InData(i)
                            Next i
                        End If
                    End If

                    ' On the PLC form, with no settings read or write pending, only the device
                    ' code and the value after it are refreshed. RealTimeData index i maps to
                    ' register JianKongAddr + i, the same mapping the 294-value read below uses.
                    If (fr Is My.Forms.m_Frm_PLC) And (ComCmd.RConfig = False) And (ComCmd.WConfig = False) Then
                        If ReadWriteData(ModAddr, 3, JianKongAddr + JianKongVerAddr, 2, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        Else
                            RealTimeData(JianKongVerAddr) = InData(0)
                            RealTimeData(JianKongVerAddr + 1) = InData(1)
                        End If
                    Else
                        ' ContorlType is refreshed first. A failure here skips the rest of the
                        ' full poll.
                        If ReadWriteData(ModAddr, 3, CompanyJZAddr, 1, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        Else
                            ContorlType = InData(0)

                            ' The full live block: 294 values from JianKongAddr fill
                            ' RealTimeData(0..293) in the same order. Everything below that tests
                            ' the device code uses the values just read.
                            If ReadWriteData(ModAddr, 3, JianKongAddr, 294, 0) = False Then
                                WorkNum = 0
                                Exit Sub
                            Else
                                ReDim RealTimeData(293)
                                For i As Integer = 0 To 293
                                    RealTimeData(i) = InData(i)
                                Next


                                '增加8130ZH3的功能
                                If RealTimeData(JianKongVerAddr) = 8331 And RealTimeData(JianKongVerVerAddr) >= 15 Then
                                    ' Device code 8331 with a JianKongVerVerAddr value of 15 or
                                    ' more reads 12 values from 333. A lower value falls through
                                    ' to the ElseIf and reads only 5. For example, 8331 with value
                                    ' 14 fills RealTimeDataDC(0..4) and leaves entries 5 to 11
                                    ' unchanged.
                                    If ReadWriteData(ModAddr, 3, 333, 12, 0) = False Then
                                        WorkNum = 0
                                        Exit Sub
                                    Else
                                        For i As Integer = 0 To 11
                                            RealTimeDataDC(i) = InData(i)
                                        Next
                                    End If
                                ElseIf RealTimeData(JianKongVerAddr) = 8111 Or RealTimeData(JianKongVerAddr) = 8131 Or RealTimeData(JianKongVerAddr) = 8331 Then
                                    If ReadWriteData(ModAddr, 3, 333, 5, 0) = False Then
                                        WorkNum = 0
                                        Exit Sub
                                    Else
                                        For i As Integer = 0 To 4
                                            RealTimeDataDC(i) = InData(i)
                                        Next
                                    End If
                                End If
                                If RealTimeData(JianKongVerAddr) = 8410 Or RealTimeData(JianKongVerAddr) = 8420 Then
                                    ' Codes 8410 and 8420 also read from 333, but only 2 values,
                                    ' and they go into RealTimeData8100Z, not RealTimeDataDC.
                                    If ReadWriteData(ModAddr, 3, 333, 2, 0) = False Then
                                        WorkNum = 0
                                        Exit Sub
                                    Else
                                        For i As Integer = 0 To 1
                                            RealTimeData8100Z(i) = InData(i)
                                        Next
                                    End If
                                End If

                                If RealTimeData(JianKongVerAddr) = 8651 Or RealTimeData(JianKongVerAddr) = 8652 Then
                                    ' For codes 8651 and 8652 the two extra blocks are gated
                                    ' separately. A value of 22 to 24 reads only the 24 values at
                                    ' 427, and 25 or more reads both those and the 26 values at
                                    ' 451. For example, 25 fills RealTimeData815XZ(0..23) and
                                    ' RealTimeDataMIO19(0..25).
                                    If RealTimeData(JianKongVerVerAddr) >= 22 Then
                                        If ReadWriteData(ModAddr, 3, 427, 24, 0) = False Then
                                            WorkNum = 0
                                            Exit Sub
                                        Else
                                            For i As Integer = 0 To 23
                                                RealTimeData815XZ(i) = InData(i)
                                            Next
                                        End If
                                    End If
                                    If RealTimeData(JianKongVerVerAddr) >= 25 Then
                                        If ReadWriteData(ModAddr, 3, 451, 26, 0) = False Then
                                            WorkNum = 0
                                            Exit Sub
                                        Else
                                            For i As Integer = 0 To 25
                                                RealTimeDataMIO19(i) = InData(i)
                                            Next
                                        End If
                                    End If
                                End If

                                ' 51 values from register 0 are stored in BitData(0..50). ReDim
                                ' replaces the array on every poll.
                                If ReadWriteData(ModAddr, 3, 0, 51, 0) = False Then
                                    WorkNum = 0
                                    Exit Sub
                                Else
                                    ReDim BitData(50)
                                    For i As Integer = 0 To 50
                                        BitData(i) = InData(i)
                                    Next
                                End If

                                ' Set before the remaining form-specific reads. A failure after
                                ' this point still leaves the flag true, and the next successful
                                ' pass through the top check can jump to step 15.
                                ReadUnicodeFlag = True

                                ' ReadSyncFlag brackets this read and is cleared again on both
                                ' outcomes. Any new exit between setting and clearing it must
                                ' clear it too.
                                ReadSyncFlag = True  '开始读取同步
                                If ReadWriteData(ModAddr, 3, 4300, 104, 0) = False Then
                                    WorkNum = 0
                                    ReadSyncFlag = False
                                    Exit Sub
                                Else
                                    ' The copy takes InData from index 989 onward, not 0. The 104
                                    ' values read from 4300 are expected at InData(989..1092)
                                    ' while ReadSyncFlag is set, and they land in
                                    ' RealTimeSync(0..103).
                                    For i As Integer = 989 To 989 + 103
                                        RealTimeSync(i - 989) = InData(i)
                                    Next
                                    ReadSyncFlag = False  '停止读取同步

                                    '读取READMIO19的模块配置参数
                                    If (fr Is My.Forms.m_Frm_EXPMonitorMIO19) Then
                                        ' The two reads cover 34048..34314 and 34315..34581, one
                                        ' contiguous span split into 267-value halves. Each half
                                        ' is copied into ModConfig at the same index it occupies
                                        ' in InData, 2913..3179 and 3180..3446. ReadMIO19Flag must
                                        ' be cleared on every exit.
                                        ReadMIO19Flag = True
                                        If (ReadWriteData(ModAddr, 3, 34048, 267, 0) = False) Then
                                            WorkNum = 0
                                            ReadMIO19Flag = False

                                            Exit Sub
                                        Else
                                            For i As Integer = 2913 To 2913 + 266
                                                ModConfig(i) = InData(i)
                                            Next

                                        End If
                                        If (ReadWriteData(ModAddr, 3, 34315, 267, 0) = False) Then
                                            WorkNum = 0
                                            ReadMIO19Flag = False
                                            Exit Sub
                                        Else
                                            For i As Integer = 3180 To 3180 + 266
                                                ModConfig(i) = InData(i)
                                            Next
                                        End If
                                        ReadMIO19Flag = False
                                    End If

                                    If (fr Is My.Forms.m_Frm_AIN24_Monitor) Then
                                        ' Two contiguous 438-value reads (7000 and 7438) fill
                                        ' ModConfig(1614..2051) and (2052..2489), again copied
                                        ' index for index from InData while ReadAIN24Flag is set.
                                        ReadAIN24Flag = True
                                        If (ReadWriteData(ModAddr, 3, 7000, 438, 0) = False) Then
                                            WorkNum = 0
                                            ReadAIN24Flag = False

                                            Exit Sub
                                        Else
                                            For i As Integer = 1614 To 1614 + 437
                                                ModConfig(i) = InData(i)
                                            Next
                                        End If
                                        If (ReadWriteData(ModAddr, 3, 7438, 438, 0) = False) Then
                                            WorkNum = 0
                                            ReadAIN24Flag = False
                                            Exit Sub
                                        Else
                                            For i As Integer = 2052 To 2489
                                                ModConfig(i) = InData(i)
                                            Next
                                        End If

                                        ReadAIN24Flag = False
                                    End If

                                    If (fr Is My.Forms.m_Frm_AIN8_Minitor) Then
                                        ' Every AIN8 branch does the same two reads: 360 settings
                                        ' values from 32768 into ModConfig(2490..2849), then 8
                                        ' live values from 31744 into RealTimeData_AIN8. Codes
                                        ' 8110/8120 need a JianKongVerVerAddr value of 22 or more
                                        ' and 8151/8152 need 29 or more. The other listed codes
                                        ' read without a value check, and codes not listed read
                                        ' nothing.
                                        If RealTimeData(JianKongVerAddr) = 8110 Or RealTimeData(JianKongVerAddr) = 8120 Then
                                            If RealTimeData(JianKongVerVerAddr) >= 22 Then
                                                ReadAIN8Flag = True
                                                If (ReadWriteData(ModAddr, 3, 32768, 360, 0) = False) Then
                                                    WorkNum = 0
                                                    ReadAIN8Flag = False
                                                    Exit Sub
                                                Else
                                                    For i As Integer = 2490 To 2490 + 359
                                                        ModConfig(i) = InData(i)
                                                    Next
                                                End If
                                                ReadAIN8Flag = False
                                                ' ReadAIN8Flag is already false for this read, so
                                                ' its 8 values are taken from InData(0..7), unlike
                                                ' the settings block above, which is taken at
                                                ' InData(2490..).
                                                If ReadWriteData(ModAddr, 3, 31744, 8, 0) = False Then
                                                    WorkNum = 0
                                                    Exit Sub
                                                Else
                                                    ReDim RealTimeData_AIN8(7)
                                                    For i As Integer = 0 To 7
                                                        RealTimeData_AIN8(i) = InData(i)
                                                    Next
                                                End If

                                            End If
                                        ElseIf RealTimeData(JianKongVerAddr) = 8151 Or RealTimeData(JianKongVerAddr) = 8152 Then
                                            If RealTimeData(JianKongVerVerAddr) >= 29 Then
                                                ReadAIN8Flag = True
                                                If (ReadWriteData(ModAddr, 3, 32768, 360, 0) = False) Then
                                                    WorkNum = 0
                                                    ReadAIN8Flag = False
                                                    Exit Sub
                                                Else
                                                    For i As Integer = 2490 To 2490 + 359
                                                        ModConfig(i) = InData(i)
                                                    Next
                                                End If
                                                ReadAIN8Flag = False
                                                If ReadWriteData(ModAddr, 3, 31744, 8, 0) = False Then
                                                    WorkNum = 0
                                                    Exit Sub
                                                Else
                                                    ReDim RealTimeData_AIN8(7)
                                                    For i As Integer = 0 To 7
                                                        RealTimeData_AIN8(i) = InData(i)
                                                    Next
                                                End If
                                            End If
                                        ElseIf RealTimeData(JianKongVerAddr) = 8651 Or RealTimeData(JianKongVerAddr) = 8652 Then
                                            ReadAIN8Flag = True
                                            If (ReadWriteData(ModAddr, 3, 32768, 360, 0) = False) Then
                                                WorkNum = 0
                                                ReadAIN8Flag = False
                                                Exit Sub
                                            Else
                                                For i As Integer = 2490 To 2490 + 359
                                                    ModConfig(i) = InData(i)
                                                Next
                                            End If
                                            ReadAIN8Flag = False


                                            If ReadWriteData(ModAddr, 3, 31744, 8, 0) = False Then
                                                WorkNum = 0
                                                Exit Sub
                                            Else
                                                ReDim RealTimeData_AIN8(7)
                                                For i As Integer = 0 To 7
                                                    RealTimeData_AIN8(i) = InData(i)
                                                Next
                                            End If

                                        ElseIf RealTimeData(JianKongVerAddr) = 8310 Or RealTimeData(JianKongVerAddr) = 8320 Then
                                            ReadAIN8Flag = True
                                            If (ReadWriteData(ModAddr, 3, 32768, 360, 0) = False) Then
                                                WorkNum = 0
                                                ReadAIN8Flag = False
                                                Exit Sub
                                            Else
                                                For i As Integer = 2490 To 2490 + 359
                                                    ModConfig(i) = InData(i)
                                                Next
                                                ' In this branch the flag is cleared inside the
                                                ' success path. The failure path clears it before
                                                ' exiting, so both outcomes leave it false.
                                                ReadAIN8Flag = False
                                            End If


                                            If ReadWriteData(ModAddr, 3, 31744, 8, 0) = False Then
                                                WorkNum = 0
                                                Exit Sub
                                            Else
                                                ReDim RealTimeData_AIN8(7)
                                                For i As Integer = 0 To 7
                                                    RealTimeData_AIN8(i) = InData(i)
                                                Next
                                            End If
                                        ElseIf RealTimeData(JianKongVerAddr) = 8410 Or RealTimeData(JianKongVerAddr) = 8420 Then '8410Z,8410Z-L
                                            ReadAIN8Flag = True
                                            If (ReadWriteData(ModAddr, 3, 32768, 360, 0) = False) Then
                                                WorkNum = 0
                                                ReadAIN8Flag = False
                                                Exit Sub
                                            Else
                                                For i As Integer = 2490 To 2490 + 359
                                                    ModConfig(i) = InData(i)
                                                Next
                                            End If
                                            ReadAIN8Flag = False


                                            If ReadWriteData(ModAddr, 3, 31744, 8, 0) = False Then
                                                WorkNum = 0
                                                Exit Sub
                                            Else
                                                ReDim RealTimeData_AIN8(7)
                                                For i As Integer = 0 To 7
                                                    RealTimeData_AIN8(i) = InData(i)
                                                Next
                                            End If
                                        End If

                                    End If
                                    '读取监控界面的VV扩展模块的参数
                                    If (fr Is My.Forms.m_Frm_EXPMonitor) Then
                                        ' Only codes 8111, 8131 and 8331 have these blocks. 242
                                        ' values from 5000 and 34 from 6000 fill
                                        ' ModConfig(1338..1579) and (1580..1613). These sit just
                                        ' below the AIN24 window starting at 1614, so the
                                        ' form-specific windows in ModConfig do not overlap.
                                        If RealTimeData(JianKongVerAddr) = 8111 Or RealTimeData(JianKongVerAddr) = 8131 Or RealTimeData(JianKongVerAddr) = 8331 Then
                                            ReadEXPFlag = True
                                            If (ReadWriteData(ModAddr, 3, 5000, 242, 0) = False) Then
                                                WorkNum = 0
                                                ReadEXPFlag = False

                                                Exit Sub
                                            Else
                                                For i As Integer = 1338 To 1338 + 241
                                                    ModConfig(i) = InData(i)
                                                Next
                                            End If
                                            If (ReadWriteData(ModAddr, 3, 6000, 34, 0) = False) Then
                                                WorkNum = 0
                                                ReadEXPFlag = False
                                                Exit Sub
                                            Else
                                                For i As Integer = 1580 To 1580 + 33
                                                    ModConfig(i) = InData(i)
                                                Next
                                            End If
                                            ReadEXPFlag = False
                                        End If


                                    End If
                                End If
                            End If

                        End If

                    End If

                End If
                ' Step 2 always returns here, so the step-number changes made above (1, 14 or 0)
                ' decide what the next call runs.
                Exit Sub


            Case 3
                ' Runs only while RModeConfig is set. Step 1 sets it, so the settings are read
                ' once after each reset.
                If ComCmd.RModeConfig = False Then
                    Exit Sub
                End If
                ' On failure WorkNum 0 sends the next call to step 1, which sets RModeConfig
                ' again, so a failed settings read is retried after the reset.
                If ReadModConfig1() = False Then
                    WorkNum = 0
                Else

                    ' Copies only selected ranges (0..25, 43..138, 303..898), index for index from
                    ' InData. ModConfig(26..42) and (139..302) keep whatever was there, and the
                    ' form-specific windows from 1338 up are untouched.
                    For i As Integer = 0 To 25
                        ModConfig(i) = InData(i)
                    Next
                    For i As Integer = 43 To 87
                        ModConfig(i) = InData(i)
                    Next
                    For i As Integer = 88 To 138
                        ModConfig(i) = InData(i)
                    Next

                    For i As Integer = 533 To 712
                        ModConfig(i) = InData(i)
                    Next
                    For i As Integer = 713 To 898
                        ModConfig(i) = InData(i)
                    Next

                    For i As Integer = 303 To 532
                        ModConfig(i) = InData(i)
                    Next
                End If
                ComCmd.RModeConfig = False

            Case 4
                ' RemoteControl holds the target position plus one, and 0 means no command. For
                ' example, a value of 3 sends the function-5 write to position 2.
                If ComCmd.RemoteControl = 0 Then
                    Exit Sub
                Else
                    ' The value sent depends on RemoteContorlFlag: 0 when it is 0, &HFF00
                    ' otherwise. The line below sets it to 1 after the first command, so later
                    ' commands send &HFF00 unless other code resets the flag.
                    If RemoteContorlFlag = 0 Then
                        If ReadWriteData(ModAddr, &H5, ComCmd.RemoteControl - 1, &H0, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        End If
                    Else
                        If ReadWriteData(ModAddr, &H5, ComCmd.RemoteControl - 1, &HFF00, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        End If
                    End If
                    RemoteContorlFlag = 1

                    ComCmd.RemoteControl = 0

                    ' Sets 1 so the next call polls (step 2) right away and reflects the command's
                    ' effect. Steps 5 to 15 are skipped for this round.
                    WorkNum = 1
                End If


            Case 5
                If ComCmd.RLCDDisPlay = False Then
                    Exit Sub
                End If

                If ComCmd.ReadUcode = True Then
                    Exit Sub
                End If
            Case 6
                ' Settings read and write (steps 6 and 7) wait while the character table is still
                ' pending. RConfig stays set, so the read is picked up on a later round.
                If ComCmd.ReadUcode = True Then
                    Exit Sub
                Else
                    If ComCmd.RConfig = False Then
                        Exit Sub
                    End If
                    FrmMain.ToolStripProgressBar1.Value = 0
                    FrmMain.ToolStripProgressBar1.Visible = True
                    ' Switches the selected model to match the device code before reading.
                    ' ReadConfig then runs against the model that matches the connected device.
                    SetControlUI()
                    ' Seeds InData with InitConfig before ReadConfig, so positions the read does
                    ' not overwrite keep the InitConfig defaults.
                    InitConfig.CopyTo(InData, 0)

                    If ReadConfig() = True Then
                        FrmMain.ToolStripProgressBar1.Value = 100
                        FrmMain.ToolStripProgressBar1.Visible = False

                        FrmMain.ToolStripProgressBar1.Value = 0
                        ' IndataConfig keeps a copy of the values just read, independent of
                        ' InData, which the next ReadWriteData call overwrites.
                        InData.CopyTo(IndataConfig, 0)
                        ' Hiding and reshowing fr raises its visibility events while ReadWriteFlag
                        ' (true = read), PageSyncFlag and ReadWriteOneOnly are set. Code reacting
                        ' to those events can tell that it should load the values just read. The
                        ' flags are put back right after.
                        ReadWriteFlag = True
                        PageSyncFlag = True
                        fr.Enabled = False
                        ReadWriteOneOnly = True
                        fr.Visible = False
                        fr.Visible = True
                        fr.Enabled = True
                        PageSyncFlag = False
                        ReadWriteOneOnly = False
                        ' InitValue(1) equal to 1.0 selects the English label text, and any other
                        ' value selects the Chinese text. The same test picks the Cancel button
                        ' text in step 7.
                        FrmMain.ToolStripLabel4.Text = IIf(InitValue(1) = 1.0, "Current Module:", "当前模块：")
                        FrmMain.ToolStripLabel4.Visible = True
                        FrmMain.ToolStripTextBox4.Text = InitValue(0)
                        FrmMain.ToolStripTextBox4.Visible = True
                        MsgBox(Info(info_Text.读取配置完成), MsgBoxStyle.Information, Info(info_Text.提示))
                    Else
                        FrmMain.ToolStripProgressBar1.Visible = False
                        FrmMain.ToolStripProgressBar1.Value = 0
                        MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    End If
                    ComCmd.RConfig = False
                End If
                Exit Sub
            Case 7
                If ComCmd.ReadUcode = True Then
                    Exit Sub
                Else
                    If ComCmd.WConfig = False Then
                        Exit Sub
                    End If

                    ' The password dialog is modal. Access is decided by re-checking OperatePower
                    ' after it closes, so the dialog grants access only by changing OperatePower.
                    ' Writing settings accepts levels 1, 2, 4 and 5 (level 3 is prompted again),
                    ' while clearing the log (step 9) and writing calibration (step 11) accept
                    ' different sets.
                    If OperatePower = 0 Or OperatePower = 3 Then
                        InPW.ShowDialog()
                    End If

                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then
                        FrmMain.ToolStripProgressBar1.Value = 0
                        FrmMain.ToolStripProgressBar1.Visible = True
                        FrmMain.Button1.Text = IIf(InitValue(1) = 1.0, "Cancel", "取消")
                        FrmMain.Button1.Visible = True
                        ' While a settings read is still pending the write is put off without
                        ' clearing WConfig. Step 3 clears RModeConfig, so step 7 tries again on a
                        ' later round.
                        If (ComCmd.RModeConfig = True) Then
                            Exit Sub
                        End If
                        ' ReadWriteFlag False marks the write direction. Toggling Enabled on fr
                        ' raises its enabled events with PageSyncFlag set, which lets the form
                        ' push its values before Config_string_Conversion_A and the write.
                        ReadWriteFlag = False
                        PageSyncFlag = True
                        fr.Enabled = False
                        fr.Enabled = True
                        PageSyncFlag = False
                        Config_string_Conversion_A()
                        If PD_ZK_NewMethod() = True Then
                            WriteZiKuFlag = False

                            ' Over a non-USB link, pending new characters (ReWriteZK) block the
                            ' write completely. WConfig is cleared, so the request is dropped, not
                            ' retried.
                            If (USB_Com = False) And (ZK_Info.ReWriteZK = True) Then
                                MsgBox(Info(info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), vbCritical)
                                CancelFlag = 1
                                ComCmd.WConfig = False
                                Exit Sub
                            Else
                                ' When the pending characters outnumber the device's maximum (for
                                ' example 130 against 120), ClearZK asks to clear the table. On
                                ' its success the routine returns with WConfig still set, so step
                                ' 7 runs again next round with the refreshed table.
                                If Len(ZK_Info.NewZK_Str) > ZK_Info.NewZk_MaxNum Then
                                    If ClearZK() = False Then
                                        WorkNum = 0
                                        CancelFlag = 1
                                        ComCmd.WConfig = False
                                        Exit Sub
                                    End If
                                    Exit Sub
                                End If
                            End If

                        Else
                            ' These two conditions are exact opposites. Old-method character data
                            ' is written only when ByteNum is non-empty and WriteZiKuFlag is true,
                            ' and that case arms steps 12 and 13 with three attempts.
                            If (Len(ByteNum) = 0 Or WriteZiKuFlag = False) Then

                            ElseIf ((Len(ByteNum) = 0) = False) And (WriteZiKuFlag = True) Then
                                WriteZK_RetryNum = 3
                                ComCmd.WriteFlag = True
                                ComCmd.WriteChars = True
                            End If

                            ' Returning here leaves WConfig set. Steps 12 and 13 erase and write
                            ' the characters, and step 13 clears WriteChars, so the settings write
                            ' goes ahead on a later round.
                            If ComCmd.WriteChars = True Then
                                Exit Sub
                            End If
                        End If
                        ' RModeConfig is held true only while ReadModConfig runs and is cleared on
                        ' both outcomes. On success the whole InData buffer replaces ModConfig
                        ' before WriteConfig uses it.
                        ComCmd.RModeConfig = True

                        If ReadModConfig() = False Then
                            ComCmd.RModeConfig = False
                            WorkNum = 0
                            Exit Sub
                        Else
                            ComCmd.RModeConfig = False
                            InData.CopyTo(ModConfig, 0)
                            If WriteConfig() = True Then

                                If PD_ZK_NewMethod() = True Then
                                    ' With an empty ByteNum the table is written only if ReWriteZK
                                    ' is set, and with a non-empty ByteNum it is always written. A
                                    ' failed table write sets ReWriteZK, so the next settings
                                    ' write retries it.
                                    If Len(ByteNum) = 0 Then '尚未写过字库，不用升级
                                        If ZK_Info.ReWriteZK = False Then
                                            MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                                        Else
                                            FrmMain.ToolStripProgressBar1.Visible = True
                                            FrmMain.ToolStripProgressBar1.Value = 10
                                            If NewZK_Write() = True Then
                                                FrmMain.ToolStripProgressBar1.Visible = False
                                                MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                                            Else
                                                FrmMain.ToolStripProgressBar1.Visible = False
                                                ZK_Info.ReWriteZK = True
                                                MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                            End If
                                        End If

                                    Else
                                        FrmMain.ToolStripProgressBar1.Visible = True
                                        FrmMain.ToolStripProgressBar1.Value = 10
                                        If NewZK_Write() = True Then
                                            FrmMain.ToolStripProgressBar1.Visible = False
                                            MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                                        Else
                                            FrmMain.ToolStripProgressBar1.Visible = False
                                            ZK_Info.ReWriteZK = True
                                            MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                        End If
                                    End If

                                Else
                                    MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                                End If
                            Else
                                FrmMain.ToolStripProgressBar1.Visible = False
                                FrmMain.Button1.Visible = False
                                FrmMain.ToolStripProgressBar1.Value = 0
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            End If
                        End If

                    Else
                        FrmMain.ToolStripProgressBar1.Visible = False
                        FrmMain.Button1.Visible = False
                        FrmMain.ToolStripProgressBar1.Value = 0
                        MsgBox(Info(info_Text.密码错误或无权操作), MsgBoxStyle.Information, Info(info_Text.提示))
                    End If

                    ' Every path that gets past the permission checks, including a refused
                    ' password, ends here. The request is cleared and CancelFlag set, so a failed
                    ' write is reported once, not repeated.
                    CancelFlag = 1
                    ComCmd.WConfig = False
                    Exit Sub
                End If
            Case 8
                If ComCmd.ReadUcode = True Then
                    Exit Sub
                Else
                    ' The log is read once per request and ReadEventLog is cleared whatever the
                    ' result. A failure only shows a message and does not reset the cycle.
                    If ComCmd.ReadEventLog = False Then
                        Exit Sub
                    End If

                    If ReadEventlog_More() = True Then
                        FrmMain.ToolStripProgressBar1.Visible = False
                        FrmMain.ToolStripProgressBar1.Value = 0
                        MsgBox(Info(info_Text.读历史记录成功), MsgBoxStyle.Information, Info(info_Text.提示))
                    Else
                        FrmMain.ToolStripProgressBar1.Visible = False
                        FrmMain.ToolStripProgressBar1.Value = 0
                        MsgBox(Info(info_Text.读历史记录失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    End If
                    ComCmd.ReadEventLog = False
                End If
            Case 9
                ' This step does not wait on ReadUcode. It prompts only at level 0 and accepts
                ' levels 1 to 5.
                If ComCmd.ClrEventLog = False Then
                    Exit Sub
                Else
                    If OperatePower = 0 Then
                        InPW.ShowDialog()
                    End If

                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                        ' Two function-6 writes of 0 to 10000 and 10001 on device address 0. The
                        ' second is skipped if the first fails, and the grids are cleared only
                        ' when both succeed.
                        If ReadWriteData(0, 6, 10000, 0, 0) = False Then
                            MsgBox(Info(info_Text.清除历史记录失败))
                        ElseIf ReadWriteData(0, 6, 10001, 0, 0) = False Then
                            MsgBox(Info(info_Text.清除历史记录失败))
                        Else
                            Frm_Event.DataGridView1.Rows.Clear()
                            Frm_Event.DataGridView1.Refresh()
                            ' Which detailed event grid is cleared depends on the model string in
                            ' InitValue(0). Two model strings use the alternate event form, and
                            ' every other string uses Frm_Event_More.
                            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                                Frm_Event_More9560.DataGridView1.Rows.Clear()
                                Frm_Event_More9560.DataGridView1.Refresh()

                            Else
                                Frm_Event_More.DataGridView1.Rows.Clear()
                                Frm_Event_More.DataGridView1.Refresh()
                            End If

                            MsgBox(Info(info_Text.清除历史记录成功))
                        End If

                    End If
                    ComCmd.ClrEventLog = False
                End If

            Case 10
                ' Re-reads calibration data every round while ReadJZData is set, since the flag is
                ' not cleared here. JZSJData gets a fresh 57-element array each time.
                If ComCmd.ReadJZData = False Then
                    Exit Sub
                Else
                    If ReadWriteData(ModAddr, &H3, CompanyJZAddr, 57, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    Else
                        JZSJData = New UInt16(56) {}
                        For i As Integer = 0 To 56
                            JZSJData(i) = InData(i)
                        Next

                        '增加从8130ZH3发送增加的校准数据
                        If RealTimeData(JianKongVerAddr) = 8111 Or RealTimeData(JianKongVerAddr) = 8131 Or RealTimeData(JianKongVerAddr) = 8331 Then
                            ' Codes 8111, 8131 and 8331 add 6 values from CompanyJZAddr_DC and a
                            ' 230-value block from 2000. flexType_1 and flexType_2 come from
                            ' InData(142) and (185) of that block, which are registers 2142 and
                            ' 2185.
                            JZSJData_DC = New UInt16(5) {}
                            If ReadWriteData(ModAddr, 3, CompanyJZAddr_DC, 6, 0) = False Then
                                WorkNum = 0
                                Exit Sub
                            Else
                                For i As Integer = 0 To 5
                                    JZSJData_DC(i) = InData(i)
                                Next

                                If ReadWriteData(ModAddr, 3, 2000, 230, 0) = False Then
                                    WorkNum = 0
                                    Exit Sub
                                Else
                                    flexType_1 = InData(142)
                                    flexType_2 = InData(185)
                                End If
                            End If
                        ElseIf Frm_Calibrate_VoltCurrent.RadioButton1.Checked = False And _
                            Frm_Calibrate_VoltCurrent.RadioButton2.Checked = False Then
                            ' When neither option is chosen, JZSJData(0) decides: 0 selects
                            ' RadioButton2 and 1 selects RadioButton1. Any other value leaves both
                            ' unchecked.
                            If JZSJData(0) = 0 Then
                                Frm_Calibrate_VoltCurrent.RadioButton2.Checked = True
                            ElseIf JZSJData(0) = 1 Then
                                Frm_Calibrate_VoltCurrent.RadioButton1.Checked = True
                            End If

                        ElseIf Frm_Calibrate_VoltCurrent.RadioButton1.Checked = True Or _
                            Frm_Calibrate_VoltCurrent.RadioButton2.Checked = True Then
                            ' Once an option is chosen, the device value overrides it only when no
                            ' calibration write is pending and ControlTypeFlag is false. This
                            ' keeps a pending user choice from being replaced by stale device
                            ' data.
                            If JZSJData(0) = 0 And ComCmd.WriteJZData = 0 And ControlTypeFlag = False Then
                                Frm_Calibrate_VoltCurrent.RadioButton2.Checked = True
                            ElseIf JZSJData(0) = 1 And ComCmd.WriteJZData = 0 And ControlTypeFlag = False Then
                                Frm_Calibrate_VoltCurrent.RadioButton1.Checked = True
                            End If

                        End If
                    End If
                End If


            Case 11
                ' WriteJZData packs the device address in its upper 16 bits and the first register
                ' in its lower 16. For example, &H00010100 writes to device 1 starting at register
                ' &H100, and element i goes to &H100 + i.
                If ComCmd.WriteJZData = 0 Then
                    Exit Sub
                Else
                    ' Writing calibration prompts at levels 0 and 2 and accepts levels 1, 3, 4 and
                    ' 5. A refused write falls through to the lines below, which drop the request
                    ' without a message.
                    If OperatePower = 0 Or OperatePower = 2 Then
                        InPW.ShowDialog()
                    End If
                    If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then


                        For i As Integer = 0 To JZDataBuf.Length - 1
                            ' An entry of &HFFFF is skipped and leaves that register unchanged, so
                            ' callers mark positions not to write with &HFFFF.
                            If JZDataBuf(i) <> &HFFFF Then
                                ' The first failed write stops the loop. Registers already written
                                ' keep their new values, and the whole request is dropped along
                                ' with ControlTypeFlag.
                                If ReadWriteData(ComCmd.WriteJZData >> 16, &H6, (ComCmd.WriteJZData And &HFFFF) + i, JZDataBuf(i), 0) = False Then
                                    WorkNum = 0
                                    ComCmd.WriteJZData = 0
                                    ControlTypeFlag = False
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If

                    ComCmd.WriteJZData = 0
                    ControlTypeFlag = False
                    Exit Sub
                End If

            Case 12
                ' Step 12 erases the old-method character table. It runs only when WriteFlag is
                ' armed, by step 7 or by a retry from step 13.
                If ComCmd.ReadUcode = True Then
                    Exit Sub
                End If
                If ComCmd.WriteFlag = False Then
                    Exit Sub
                Else
                    If ClrFlashZK() = False Then
                        ' WorkNum 11 makes the next call run step 12 again. With WriteZK_RetryNum
                        ' starting at 3, the erase is tried at most three times: 3 to 2, 2 to 1,
                        ' then a third failure resets the cycle.
                        If WriteZK_RetryNum > 1 Then
                            WriteZK_RetryNum = WriteZK_RetryNum - 1
                            WorkNum = 11
                            Exit Sub
                        Else
                            WorkNum = 0
                        End If

                    End If
                    ' Clearing WriteFlag after a successful erase lets step 13, on the next call,
                    ' see WriteFlag false and write the characters.
                    ComCmd.WriteFlag = False '会进入下一步 ，所以false

                End If


            Case 13
                If ComCmd.ReadUcode = True Then
                    Exit Sub
                End If
                If ComCmd.WriteChars = False Then
                    Exit Sub
                Else
                    ' The characters are written only after the erase has finished (WriteFlag
                    ' false). The progress value is 20 when this is part of a settings write and
                    ' 40 otherwise.
                    If ComCmd.WriteFlag = False Then
                        If ComCmd.WConfig = True Then
                            FrmMain.ToolStripProgressBar1.Value = 20
                        Else
                            FrmMain.ToolStripProgressBar1.Value = 40
                        End If

                        If WriteFlashZK() = False Then
                            If WriteZK_RetryNum > 1 Then
                                WriteZK_RetryNum = WriteZK_RetryNum - 1
                                ' A failed character write re-arms WriteFlag and goes back to step
                                ' 12, so the table is erased again before the next attempt. Steps
                                ' 12 and 13 share one retry counter.
                                ComCmd.WriteFlag = True
                                WorkNum = 11
                                Exit Sub
                            Else
                                WorkNum = 0
                            End If
                        ElseIf WriteUcode() = False Then
                            ' WriteUcode runs only after WriteFlashZK has succeeded, and its
                            ' failure resets the cycle without a retry.
                            WorkNum = 0
                        End If
                        ' Reached after success or after the retries run out. WriteChars clears so
                        ' that step 7's pending settings write can proceed.
                        ComCmd.WriteChars = False
                        WriteZiKuFlag = False
                    End If
                End If


            Case 14
                If ComCmd.ReadUcode = True Then
                    Exit Sub
                End If
                If ComCmd.WriteLangString = False Then
                    Exit Sub
                Else
                    ' Language strings wait until any old-method erase or write from steps 12 and
                    ' 13 has finished. WriteLangString stays set, so this step retries on later
                    ' rounds.
                    If ComCmd.WriteFlag = True Then
                        Exit Sub
                    End If
                    If ComCmd.WriteChars = True Then
                        Exit Sub
                    End If
                    ' The new method writes the strings and, if LangString_WriteZk asks for it,
                    ' the character table. The old method calls HGM9500_WriteFlashString, whose
                    ' result is not checked.
                    If PD_ZK_NewMethod() = True Then
                        If HGM9500_WriteFlashString_New() = False Then
                            ComCmd.WriteLangString = False
                            Frm_Translate.Button2.Enabled = True
                            WorkNum = 0
                            FrmMain.ToolStripProgressBar1.Visible = False
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                            Exit Sub
                        Else
                            If ZK_Info.LangString_WriteZk = True Then
                                ' Too many pending characters means clearing the table through
                                ' ClearZK. After a successful clear the routine returns with
                                ' WriteLangString still set, so the strings are written again next
                                ' round against the refreshed table. The Button2 state is left as
                                ' it is until then.
                                If Len(ZK_Info.NewZK_Str) > ZK_Info.NewZk_MaxNum Then
                                    If ClearZK() = False Then
                                        WorkNum = 0
                                        ComCmd.WriteLangString = False
                                        FrmMain.ToolStripProgressBar1.Visible = False
                                        Frm_Translate.Button2.Enabled = True
                                        Exit Sub
                                    End If
                                    Exit Sub

                                Else
                                    If NewZK_Write() = False Then

                                        WorkNum = 0
                                        ComCmd.WriteLangString = False
                                        FrmMain.ToolStripProgressBar1.Visible = False
                                        Frm_Translate.Button2.Enabled = True
                                        MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                        Exit Sub
                                    End If
                                End If
                            End If

                            ' Button2 is enabled again on every path that finishes the request,
                            ' whether it succeeds or fails.
                            Frm_Translate.Button2.Enabled = True

                            FrmMain.ToolStripProgressBar1.Visible = False
                            MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                        End If
                    Else
                        HGM9500_WriteFlashString()
                    End If
                    ComCmd.WriteLangString = False

                End If


            Case 15
                ' Runs only while ReadUcode is set. Step 1 sets it on every reset, and steps 2 and
                ' 14 set it again after a character restore.
                If ComCmd.ReadUcode = True Then
                    ' Refreshes the device code first. The method choice below then uses the
                    ' current device and not the value from the last poll.
                    If ReadConVer() = False Then
                        WorkNum = 0
                    Else
                        Dim bz As String
                        If PD_ZK_NewMethod() = True Then
                            ' Checking the table against the pending characters (CheckZK) happens
                            ' only over USB and only when new characters exist. CheckZK returning
                            ' 1 clears ReWriteZK, 0 resets the cycle, and any other value asks the
                            ' user whether to rewrite.
                            If ReadUnicode() = False Then
                                WorkNum = 0
                                Exit Sub
                            ElseIf USB_Com = True Then
                                If ZK_Info.NewZK_Num > 0 Then
                                    Select Case CheckZK()
                                        Case 1
                                            ZK_Info.ReWriteZK = False
                                            Exit Select
                                        Case 0
                                            WorkNum = 0
                                            Exit Sub
                                        Case Else
                                            Dim result As MsgBoxResult
                                            result = MsgBox(Info(info_Text.字库不正确是否重写字库), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Info(info_Text.提示))
                                            If result = MsgBoxResult.Ok Then
                                                FrmMain.ToolStripProgressBar1.Visible = True
                                                FrmMain.ToolStripProgressBar1.Value = 10
                                                If NewZK_Write() = True Then
                                                    FrmMain.ToolStripProgressBar1.Visible = False
                                                    ZK_Info.ReWriteZK = False
                                                    MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                                                Else
                                                    FrmMain.ToolStripProgressBar1.Visible = False
                                                    ZK_Info.ReWriteZK = True
                                                    MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
                                                End If

                                            ElseIf result = MsgBoxResult.Cancel Then
                                                ' Cancel keeps ReWriteZK set, and step 7 then uses
                                                ' it to refuse settings writes over non-USB links.
                                                ZK_Info.ReWriteZK = True
                                            End If
                                    End Select

                                End If


                            End If
                        Else
                            ' Old method: four counts at ZKUcode_Addr give the sizes of four
                            ' consecutive lists that follow from ZKUcode_Addr+4.
                            If ReadWriteData(ModAddr, &H3, ZKUcode_Addr, 4, 0) = False Then
                                WorkNum = 0
                                Exit Sub
                            Else
                                ' A first count above 1000 is treated as an invalid header.
                                ' WStrWordUcodeFlag is set and ReadUcode is cleared.
                                If InData(0) > 1000 Then
                                    WStrWordUcodeFlag = True
                                    ComCmd.ReadUcode = False
                                    Exit Sub
                                Else
                                    ' For example, counts 3, 2, 1 and 0 read 6 values.
                                    ' InData(0..2) form the first string, (3..4) the second, (5)
                                    ' the third, and the fourth stays empty.
                                    ZK_Num_HZ = InData(0)
                                    ZK_Num_OHZ = InData(1)
                                    ZK_Num_OASC = InData(2)
                                    ZK_Num_Label = InData(3)
                                    If ReadWriteData(ModAddr, &H3, (ZKUcode_Addr + 4), (ZK_Num_HZ + ZK_Num_OHZ + ZK_Num_OASC + ZK_Num_Label), 0) = False Then
                                        WorkNum = 0
                                        Exit Sub
                                    Else
                                        StrWordUcode = ""
                                        StrWord = ""
                                        OtherStrWordUcode = ""
                                        OtherStrWord = ""
                                        OtherStrAscUcode = ""
                                        OtherStrAsc = ""
                                        LabelStrWordUcode = ""
                                        LabelStrWord = ""
                                        For i As Integer = 0 To ZK_Num_HZ - 1
                                            ' Adding &H10000 before Hex and taking four characters
                                            ' from position 2 pads to four hex digits. For
                                            ' example, 78 + 65536 = 65614 gives "1004E", and Mid
                                            ' returns "004E". The "&H" string is converted back to
                                            ' the same integer for Chr_New.
                                            bz = Mid(Hex(InData(i) + &H10000), &H2, 4)
                                            StrWordUcode = StrWordUcode + bz
                                            StrWord = StrWord + Chr_New(CType(("&H" & bz), Integer))
                                        Next

                                        For i As Integer = 0 To ZK_Num_OHZ - 1
                                            bz = Mid(Hex(InData(i + ZK_Num_HZ) + &H10000), &H2, 4)
                                            OtherStrWordUcode = OtherStrWordUcode + bz
                                            OtherStrWord = OtherStrWord + Chr_New(CType(("&H" & bz), Integer))
                                        Next

                                        For i As Integer = 0 To ZK_Num_OASC - 1
                                            bz = Mid(Hex(InData(i + ZK_Num_HZ + ZK_Num_OHZ) + &H10000), &H2, 4)
                                            OtherStrAscUcode = OtherStrAscUcode + bz
                                            OtherStrAsc = OtherStrAsc + Chr_New(CType(("&H" & bz), Integer))
                                        Next

                                        For i As Integer = 0 To ZK_Num_Label - 1
                                            bz = Mid(Hex(InData(i + ZK_Num_HZ + ZK_Num_OHZ + ZK_Num_OASC) + &H10000), &H2, 4)
                                            LabelStrWordUcode = LabelStrWordUcode + bz
                                            LabelStrWord = LabelStrWord + Chr_New(CType(("&H" & bz), Integer))
                                        Next

                                    End If
                                End If
                            End If
                        End If


                        ' The early returns on read errors above skip this line. ReadUcode then
                        ' stays set and the read is tried again.
                        ComCmd.ReadUcode = False
                    End If
                End If
            Case Else
                ' WorkNum is 16 or more, or below 0, only here. Setting 1 restarts the cycle at
                ' step 2 on the next call, skipping the reset in step 1.
                WorkNum = 1
        End Select

    End Sub
    ''' <summary>
    ''' Only the new character-table method reads anything. For other devices it returns True at
    ''' once and leaves ZK_Info unchanged. A False return means a read failed (WorkNum is then 0) or
    ''' the header was not valid.
    ''' </summary>
    Public Function ReadUnicode() As Boolean
        Dim bz As String
        Dim bool1, bool2 As Boolean
        If PD_ZK_NewMethod() = True Then '（1）先读取修正字符
            If FrmMain.ToolStripProgressBar1.Visible = True Then
                ' The progress bar advances by 10 and wraps with Mod 100, for example 90 to 0. It
                ' moves only when another step has made it visible.
                FrmMain.ToolStripProgressBar1.Value = (FrmMain.ToolStripProgressBar1.Value + 10) Mod 100
            End If
            ' The value at 14000 is a count of fixed characters stored from 14001. When it is 0,
            ' FixZk_Str is not cleared and keeps its previous contents.
            If ReadWriteData(ModAddr, &H3, 14000, 1, 0) = False Then
                WorkNum = 0
                Return False
            End If
            If FrmMain.ToolStripProgressBar1.Visible = True Then
                FrmMain.ToolStripProgressBar1.Value = (FrmMain.ToolStripProgressBar1.Value + 10) Mod 100
            End If
            If InData(0) > 0 Then
                ZK_Info.FixZK_Num = InData(0)
                If ReadWriteData(ModAddr, &H3, 14001, ZK_Info.FixZK_Num, 0) = False Then
                    WorkNum = 0
                    Return False
                End If
                ZK_Info.FixZk_Str = ""
                For i As Integer = 0 To ZK_Info.FixZK_Num - 1
                    ZK_Info.FixZk_Str = ZK_Info.FixZk_Str & Chr_New(InData(i))
                Next
            End If
            If FrmMain.ToolStripProgressBar1.Visible = True Then
                FrmMain.ToolStripProgressBar1.Value = (FrmMain.ToolStripProgressBar1.Value + 10) Mod 100
            End If

            If ReadWriteData(ModAddr, &H3, ZKUcode_Addr, 4, 0) = False Then
                WorkNum = 0
                Return False
            Else
                ' The header's InData(1) is the number of pending characters and InData(3) the
                ' maximum. A count above the maximum marks the header as not valid: the pending
                ' data is cleared, WStrWordUcodeFlag is set and False is returned.
                If InData(1) > InData(3) Then
                    ZK_Info.NewZK_Num = 0
                    ZK_Info.NewZK_Str = ""
                    ZK_Info.NewZK_Unicode = ""
                    WStrWordUcodeFlag = True
                    Return False
                Else
                    ZK_Info.NewZK_Num = InData(1)
                    ZK_Info.NewZk_MaxNum = InData(3)
                    ZK_Info.NewZK_Str = ""
                    ZK_Info.NewZK_Unicode = ""
                    If FrmMain.ToolStripProgressBar1.Visible = True Then
                        FrmMain.ToolStripProgressBar1.Value = (FrmMain.ToolStripProgressBar1.Value + 10) Mod 100
                    End If

                    If ZK_Info.NewZK_Num > 0 Then
                        If ReadWriteData(ModAddr, &H3, (ZKUcode_Addr + 4), ZK_Info.NewZK_Num, 0) = False Then
                            WorkNum = 0
                            Return False
                        Else
                            For i As Integer = 0 To ZK_Info.NewZK_Num - 1
                                ' bool1 records any value other than 0 and bool2 any value other
                                ' than &HFFFF. Both start False as locals.
                                If InData(i) <> 0 Then
                                    bool1 = True
                                End If
                                If InData(i) <> &HFFFF Then
                                    bool2 = True
                                End If
                                bz = Mid(Hex(InData(i) + &H10000), &H2, 4)
                                ZK_Info.NewZK_Unicode = ZK_Info.NewZK_Unicode + bz
                                ZK_Info.NewZK_Str = ZK_Info.NewZK_Str + Chr_New(InData(i))
                            Next
                            ' A list that is all 0 or all &HFFFF counts as empty. For example,
                            ' three entries of &HFFFF leave bool2 False, so the count and strings
                            ' are reset.
                            If Not (bool1 And bool2) Then
                                ZK_Info.NewZK_Num = 0
                                ZK_Info.NewZK_Str = ""
                                ZK_Info.NewZK_Unicode = ""
                            End If

                        End If
                    End If

                End If
            End If
        End If
        ' Also reached when the count is 0. NewZK_Str and NewZK_Unicode are then empty and
        ' NewZk_MaxNum is refreshed.
        Return True
    End Function

    ''' <summary>
    ''' Maps the device code in RealTimeData to a model string in InitValue(0). It changes the
    ''' selection only when the string differs, so calling it repeatedly does nothing after the
    ''' first match. Codes not listed leave the current selection as it is.
    ''' </summary>
    Public Sub SetControlUI()
        If RealTimeData(JianKongVerAddr) = 8110 Then
            If InitValue(0) <> "HGM8110V/L/CAN" Then
                InitValue(0) = "HGM8110V/L/CAN"
                FrmMain.Display_MenuTypeName(InitValue(0))
                ' PerformClick raises the menu item's Click event as if the user had chosen the
                ' model, so whatever that handler sets up runs too.
                FrmMain.HGM8110NToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8120 Then
            If InitValue(0) <> "HGM8120V/L/CAN" Then
                InitValue(0) = "HGM8120V/L/CAN"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8120NToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8151 Then
            If InitValue(0) <> "HGM8151" Then
                InitValue(0) = "HGM8151"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8151NToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8152 Then
            If InitValue(0) <> "HGM8152" Then
                InitValue(0) = "HGM8152"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8152NToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8651 Then
            If InitValue(0) <> "HGM8151Z" Then
                InitValue(0) = "HGM8151Z"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8151ZNToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8652 Then
            If InitValue(0) <> "HGM8152Z" Then
                InitValue(0) = "HGM8152Z"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8152ZNToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8156 Then
            If InitValue(0) <> "HGM8156" Then
                InitValue(0) = "HGM8156"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8156ToolStripMenuItem2.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8656 Then
            If InitValue(0) <> "HGM8156Z" Then
                InitValue(0) = "HGM8156Z"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8156ZToolStripMenuItem2.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8111 Then
            If InitValue(0) <> "HGM8110DC" Then
                InitValue(0) = "HGM8110DC"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8110DCToolStripMenuItem2.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8131 Then
            If InitValue(0) <> "HGM8110DC-1" Then
                InitValue(0) = "HGM8110DC-1"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8110DC_1TSM2.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8331 Then
            If InitValue(0) <> "HGM8110ZDC" Then
                InitValue(0) = "HGM8110ZDC"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8110ZDCToolStripMenuItem2.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8310 Then
            If InitValue(0) <> "HGM8110LT" Then
                InitValue(0) = "HGM8110LT"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8110LTToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8320 Then
            If InitValue(0) <> "HGM8120LT" Then
                InitValue(0) = "HGM8120LT"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8120LTToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8410 Then
            If InitValue(0) <> "HGM8110Z" Then
                InitValue(0) = "HGM8110Z"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8110ZToolStripMenuItem1.PerformClick()
            End If
        ElseIf RealTimeData(JianKongVerAddr) = 8420 Then
            If InitValue(0) <> "HGM8120Z" Then
                InitValue(0) = "HGM8120Z"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.HGM8120ZToolStripMenuItem1.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the new character-table method only for device codes 8110 and 8120 with a
    ''' JianKongVerVerAddr value of 52 or more. For example, 8120 with 51 gives False. The answer is
    ''' only as current as the last read of RealTimeData.
    ''' </summary>
    Public Function PD_ZK_NewMethod() As Boolean
        If (RealTimeData(JianKongVerAddr) = 8110 Or RealTimeData(JianKongVerAddr) = 8120) And RealTimeData(JianKongVerVerAddr) >= 52 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Only an OK answer clears anything. Whatever the answer, ReadUnicode then refreshes ZK_Info,
    ''' so callers can retry against the current table.
    ''' </summary>
    Public Function ClearZK() As Boolean
        Dim result As MsgBoxResult = MsgBox(Info(info_Text.字库超限), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Info(info_Text.提示))
        If result = MsgBoxResult.Ok Then
            ' Zeros the pending-character count in the header (the same ZKUcode_Addr+1 write as
            ' the restore in step 2) before erasing the stored characters.
            If ReadWriteData(0, 6, ZKUcode_Addr + 1, 0, 0) = False Then
                MsgBox(Info(info_Text.清空字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
                Return False
            End If
            Dim success As Boolean = False
            ' Up to three erase attempts (i = 0, 1, 2). If all three fail, a message is shown, but
            ' the function still returns True when the re-read below succeeds.
            For i As Integer = 0 To 2
                If ClrFlashZK_New() = True Then
                    success = True
                    Exit For
                End If
            Next
            If success = False Then
                MsgBox(Info(info_Text.清空字库失败), MsgBoxStyle.Information, Info(info_Text.提示))
            Else
                MsgBox(Info(info_Text.清空字库成功), MsgBoxStyle.Information, Info(info_Text.提示))
            End If
        End If
        If ReadUnicode() = False Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Refreshes only the device code and the value after it, using the same register mapping as
    ''' the 294-value poll (register JianKongAddr + index). Step 15 and any later method choice then
    ''' see current values.
    ''' </summary>
    Public Function ReadConVer() As Boolean
        If ReadWriteData(ModAddr, 3, JianKongAddr + JianKongVerAddr, 2, 0) = False Then
            WorkNum = 0
            Return False
        End If
        RealTimeData(JianKongVerAddr) = InData(0)
        RealTimeData(JianKongVerAddr + 1) = InData(1)
        Return True
    End Function

End Module
