Imports HGM8100N.ZhiKuDataType
Imports System.Text
Module Common
    ''' <summary>
    ''' Single receive-timeout timer shared by ReadWriteData and ReadWriteZiKu: each wait resets
    ''' Tmr_Rxd_Flag, enables the timer and polls with DoEvents until either a reply arrives or
    ''' Tmr_Rxd_Tick raises the flag.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New System.Windows.Forms.Timer

    ''' <summary>
    ''' Bytes read back by ReadWriteZiKu function 11 under the new method; CheckZK clears it before
    ''' a check and compares it with bzzkList.
    ''' </summary>
    Public readzkList As New List(Of Byte)
    Public zkFlag As Boolean
    ''' <summary>
    ''' Expected bytes that CheckZK builds from GetZiku for the same characters, compared one by one
    ''' with readzkList.
    ''' </summary>
    Public bzzkList As New List(Of Byte)
    ''' <summary>
    ''' Selects and opens the link named by InitValue(2): "USB", "TCP/IP", or otherwise a serial
    ''' port name. Returns True when the link is ready or a TCP connect has been started, and False
    ''' while a TCP connect is still pending, after an earlier failure on the same closed serial
    ''' port, or when opening throws, in which case the message is shown and Com_Err is set.
    ''' </summary>
    Public Function OpenCom() As Boolean
        Try
            ' USB mode closes the serial port and drops any TCP client, so ComStyle 2 is the only
            ' path ReadWriteData and ReadWriteZiKu will use; USB_Com is the flag ReadWriteZiKu
            ' checks before any transfer.
            If InitValue(2) = "USB" Then
                If COM.IsOpen Then COM.Close()
                ComStyle = 2
                USB_Com = True
                If Not TCPClient Is Nothing Then
                    If TCPClient.Connected Then TCPClient.DisConnect()
                    TCPClient = Nothing
                End If
            ElseIf InitValue(2) = "TCP/IP" Then
                If COM.IsOpen Then COM.Close()
                ComStyle = 3
                USB_Com = False
                ' An existing connected client is reused as is; if its asynchronous connect is
                ' still running the call returns False without starting another, and otherwise the
                ' old client is disconnected and replaced by a new one.
                If Not TCPClient Is Nothing Then
                    If TCPClient.Connected Then
                        Com_Err = False
                        Return True
                    End If
                    If TCPClient.AsynConnecting Then
                        Return False
                    End If
                    TCPClient.DisConnect()
                    TCPClient = Nothing

                End If
                ' The address comes from the main form's IP control, and 502 is the standard
                ' Modbus TCP port; the result is True as soon as Connect has been called.
                Dim str As String = FrmMain.IpAddr1.IpAddress
                TCPClient = New ModbusTCP(str, 502)
                TCPClient.Connect()
            Else
                ' Any other setting is taken as a serial port name, so the TCP client is released
                ' first and ComStyle 1 makes ReadWriteData write raw frames to COM.
                If Not TCPClient Is Nothing Then
                    If TCPClient.Connected Then TCPClient.DisConnect()
                    TCPClient = Nothing
                End If
                ComStyle = 1
                USB_Com = False
                ' An open port with the same name is kept and reported ready; an open port with a
                ' different name is closed so that PortName can be changed below.
                If COM.IsOpen Then
                    If COM.PortName <> InitValue(2) Then
                        COM.Close()
                    Else
                        Com_Err = False
                        Return True
                    End If
                Else
                    ' A closed port whose last open failed is not retried while Com_Err is still
                    ' set and the name is unchanged; choosing another port or link clears the way
                    ' again.
                    If Com_Err And COM.PortName = InitValue(2) Then Return False
                End If
                COM.PortName = InitValue(2)
                COM.Open()
            End If
            Com_Err = False

            Return True
        Catch ex As Exception
            ' Err.Description holds the message of the caught exception; setting Com_Err makes
            ' every later ReadWriteData and ReadWriteZiKu attempt end at once.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
            Com_Err = True
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Reads a 16-bit register as two's complement: 65535 gives -1, 32768 gives -32768, and 0 to
    ''' 32767 pass through unchanged.
    ''' </summary>
    Public Function Cint16(ByVal Data As UInt16) As Int16
        If Data >= 32768 Then
            Return Data - 65536
        Else
            Return Data
        End If
    End Function

    ''' <summary>
    ''' Inverse of Cint16: -1 gives 65535, -32768 gives 32768, and non-negative values pass through.
    ''' </summary>
    Public Function Cuint16(ByVal Data As Int16) As UInt16
        If Data < 0 Then
            Return 65536 + Data
        Else
            Return Data
        End If
    End Function
    '=============================================================================
    Public Function CUint32(ByVal Data As Int32) As UInt32
        ' Adds 2^32 to negative values, so -1 gives 4294967295 and -2147483648 gives 2147483648;
        ' non-negative input is returned unchanged.
        If Data < 0 Then
            Return 4294967296 + Data
        Else
            Return Data
        End If
    End Function


    ''' <summary>
    ''' Values at or above 2^31 are taken as negative: 4294967295 gives -1 and 2147483648 gives
    ''' -2147483648.
    ''' </summary>
    Public Function Cint32(ByVal Data As UInt32) As Int32
        If Data >= 2147483648 Then
            Return Data - 4294967296
        Else
            Return Data
        End If
    End Function
    ''' <summary>
    ''' Joins a high and a low register into one signed 32-bit value; the UInt32 product cannot
    ''' overflow, since the largest case is 65535*65536+65535 = 4294967295. Example: H16 =
    ''' &amp;HFFFF, L16 = &amp;HFFFE gives 4294967294, which Cint32 turns into -2.
    ''' </summary>
    Public Function CU16toInt32(ByVal H16 As UInt16, ByVal L16 As UInt16) As Int32
        Return Cint32(H16 * Convert.ToUInt32(65536) + L16)
    End Function


    '读控制器配置
    Public Function ReadModConfig() As Boolean

        ' Reads the full configuration as a fixed sequence of function-3 block reads from ModAddr,
        ' each landing in InData at the slot CalcPYAdr assigns to its start address. The result
        ' stays False unless the read at 7876 succeeds; most earlier reads only move the progress
        ' bar on success and go on when they fail, while failures at 1000, 7000, 7438, the &H8000
        ' block and the later blocks inside the 7876 branch end the function at once.
        ReadModConfig = False
        If OpenCom() = False Then
            Exit Function
        End If
        '读外部输入功能
        '读外部输出功能

        If ReadWriteData(ModAddr, 3, &H3E8, &H1A) Then
            ' ComCmd.WConfig selects between two progress series: when False the bar climbs from
            ' 10 to 98 across this sequence, and when True only some steps set small values from 1
            ' to 15.
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 10 Else FrmMain.ToolStripProgressBar1.Value = 1 '1000
        Else
            Exit Function
        End If

        '读续航设置
        If RealTimeData(171) >= &H31 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) Then
            If ReadWriteData(ModAddr, 3, &H44C, &H11) Then '1100
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 15
            End If
        ElseIf RealTimeData(171) >= &H29 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) Then
            If ReadWriteData(ModAddr, 3, &H44C, &HE) Then '1100
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 15
            End If
        Else
            If ReadWriteData(ModAddr, 3, &H44C, &HD) Then '1100
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 15
            End If
        End If

        '读自动起机设置
        If RealTimeData(171) >= &H2F And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) Then
            If ReadWriteData(ModAddr, 3, &H4B0, &H2D) Then '1200
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 20
            End If
        ElseIf RealTimeData(171) >= &H2E And (RealTimeData(170) = 8151 Or RealTimeData(170) = 8152) Then
            If ReadWriteData(ModAddr, 3, &H4B0, &H2A) Then '1200
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 20
            End If
        ElseIf RealTimeData(171) >= &H27 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) Or RealTimeData(171) >= &H25 And (RealTimeData(170) = 8151 Or RealTimeData(170) = 8152) Then
            If ReadWriteData(ModAddr, 3, &H4B0, &H29) Then '1200
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 20
            End If
        Else
            If RealTimeData(170) = 8651 Or RealTimeData(170) = 8652 Then
                If ReadWriteData(ModAddr, 3, &H4B0, &H2D) Then '1200
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 20
                End If
            ElseIf RealTimeData(171) >= 14 And (RealTimeData(170) = 8420 Or RealTimeData(170) = 8410) Then
                If ReadWriteData(ModAddr, 3, &H4B0, &H2D) Then '1200
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 20
                End If
            Else
                If ReadWriteData(ModAddr, 3, &H4B0, &H26) Then '1200
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 20
                End If
            End If
        End If
        '读计时器设置
        If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Then
            If RealTimeData(171) >= &H2C Then '1300
                If ReadWriteData(ModAddr, 3, &H514, &H33) Then '1300
                    If ComCmd.WConfig = False Then
                        FrmMain.ToolStripProgressBar1.Value = 25
                    Else
                        FrmMain.ToolStripProgressBar1.Value = 2
                    End If
                End If
            ElseIf RealTimeData(171) >= &H2B Then
                If ReadWriteData(ModAddr, 3, &H514, &H2D) Then '1300
                    If ComCmd.WConfig = False Then
                        FrmMain.ToolStripProgressBar1.Value = 25

                    Else
                        FrmMain.ToolStripProgressBar1.Value = 2
                    End If
                End If
            Else
                If ReadWriteData(ModAddr, 3, &H514, &H27) Then '1300
                    If ComCmd.WConfig = False Then
                        FrmMain.ToolStripProgressBar1.Value = 25

                    Else
                        FrmMain.ToolStripProgressBar1.Value = 2
                    End If
                End If
            End If
        ElseIf RealTimeData(170) = 8111 Or RealTimeData(170) = 8131 Or RealTimeData(170) = 8331 Then
            If ReadWriteData(ModAddr, 3, &H514, &H27) Then '1300
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 25
                Else
                    FrmMain.ToolStripProgressBar1.Value = 2
                End If
            End If
        ElseIf RealTimeData(170) = 8151 Or RealTimeData(170) = 8152 Then
            If RealTimeData(171) >= &H32 Then '1300
                If ReadWriteData(ModAddr, 3, &H514, &H33) Then '1300
                    If ComCmd.WConfig = False Then
                        FrmMain.ToolStripProgressBar1.Value = 25

                    Else
                        FrmMain.ToolStripProgressBar1.Value = 2
                    End If
                End If
            Else
                If ReadWriteData(ModAddr, 3, &H514, &H2D) Then '1300
                    If ComCmd.WConfig = False Then
                        FrmMain.ToolStripProgressBar1.Value = 25

                    Else
                        FrmMain.ToolStripProgressBar1.Value = 2
                    End If
                End If
            End If

        Else
            If ReadWriteData(ModAddr, 3, &H514, &H2D) Then '1300
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 25

                Else
                    FrmMain.ToolStripProgressBar1.Value = 2
                End If
            End If
        End If
        '读各路保护设置
        If ReadWriteData(ModAddr, 3, &H578, &H13) Then '1400
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 30
        End If

        '读额定参数配置
        If RealTimeData(170) = 8310 Or RealTimeData(170) = 8320 Then
            If RealTimeData(171) >= &HE Then
                If ReadWriteData(ModAddr, 3, &H5DC, &HA) Then '1500
                    If ComCmd.WConfig = False Then
                        FrmMain.ToolStripProgressBar1.Value = 35
                    Else
                        FrmMain.ToolStripProgressBar1.Value = 3
                    End If
                End If
            Else
                If ReadWriteData(ModAddr, 3, &H5DC, 7) Then '1500
                    If ComCmd.WConfig = False Then
                        FrmMain.ToolStripProgressBar1.Value = 35
                    Else
                        FrmMain.ToolStripProgressBar1.Value = 3
                    End If
                End If
            End If
        Else
            If ReadWriteData(ModAddr, 3, &H5DC, 7) Then '1500
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 35
                Else
                    FrmMain.ToolStripProgressBar1.Value = 3
                End If
            End If
        End If


        '读同步设置
        If ReadWriteData(ModAddr, 3, &H640, &HA) Then '1600
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 40
        End If

        '读辅助功能

        If ReadWriteData(ModAddr, 3, &H6A4, &H6B) Then '1700
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 50
            Else
                FrmMain.ToolStripProgressBar1.Value = 4
            End If
        End If
        '读历史记录

        If ReadWriteData(ModAddr, 3, &H76C, &H12) Then '1900
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 55
        End If

        '读实时数据
        If ReadWriteData(ModAddr, 3, &H7D0, &HE3) Then '2000
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 65
            Else
                FrmMain.ToolStripProgressBar1.Value = 5
            End If

        End If

        ' intPtrLen shortens the 2500 block: the listed codes read 180 - 60 = 120 registers and
        ' any other code reads 180 - 75 = 105.
        Dim intPtrLen As Int16 = 0
        If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Or RealTimeData(170) = 8151 _
            Or RealTimeData(170) = 8111 Or RealTimeData(170) = 8131 Or RealTimeData(170) = 8331 Or RealTimeData(170) = 8152 Or RealTimeData(170) = 8156 Or RealTimeData(170) = 8656 _
            Or RealTimeData(170) = 8651 Or RealTimeData(170) = 8652 Or RealTimeData(170) = 8310 Or RealTimeData(170) = 8320 Or RealTimeData(170) = 8410 Or RealTimeData(170) = 8420 Then
            intPtrLen = 60
        Else
            intPtrLen = 75
        End If

        If ReadWriteData(ModAddr, 3, 2500, 180 - intPtrLen) Then '2500
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 70 Else FrmMain.ToolStripProgressBar1.Value = 6
        End If
        If ReadWriteData(ModAddr, 3, 3000, &HBA) Then '3000
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 75 Else FrmMain.ToolStripProgressBar1.Value = 7
        End If
        If ReadWriteData(ModAddr, 3, 4000, 10) Then '4000
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 76
        End If
        If ReadWriteData(ModAddr, 3, 4100, 10) Then '4100
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 77
        End If
        If ReadWriteData(ModAddr, 3, 4200, 10) Then '4200
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 78 Else FrmMain.ToolStripProgressBar1.Value = 8
        End If
        ' Block 1026 is 21 registers (&H15) for each listed code and threshold pair and 20 (&H14)
        ' for every other case; the first four branches all read the same length.
        If RealTimeData(171) >= &HB And RealTimeData(170) = 8156 Then
            If ReadWriteData(ModAddr, 3, 1026, &H15) Then '1026
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 80
            End If
        ElseIf RealTimeData(171) >= &HB And RealTimeData(170) = 8656 Then
            If ReadWriteData(ModAddr, 3, 1026, &H15) Then '1026
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 80
            End If
        ElseIf RealTimeData(171) >= &H27 And (RealTimeData(170) = 8151 Or RealTimeData(170) = 8152) Then
            If ReadWriteData(ModAddr, 3, 1026, &H15) Then '1026
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 80
            End If
        ElseIf RealTimeData(171) >= &H2D And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) Then
            If ReadWriteData(ModAddr, 3, 1026, &H15) Then '1026
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 80
            End If
        Else
            If RealTimeData(170) = 8651 Or RealTimeData(170) = 8652 Then
                If ReadWriteData(ModAddr, 3, 1026, &H15) Then '1026
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 80
                End If
            ElseIf RealTimeData(171) >= &H10 And (RealTimeData(170) = 8410 Or RealTimeData(170) = 8420) Then
                If ReadWriteData(ModAddr, 3, 1026, &H15) Then '1026
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 80
                End If
            Else
                If ReadWriteData(ModAddr, 3, 1026, &H14) Then '1026
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 80
                End If
            End If
        End If
        If ReadWriteData(ModAddr, 3, 1419, &HF) Then '1419
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 81 Else FrmMain.ToolStripProgressBar1.Value = 9
        End If
        If ReadWriteData(ModAddr, 3, 1610, 24) Then '1610
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 82
        End If
        If ReadWriteData(ModAddr, 3, 4300, &H68) Then '4300
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 84 Else FrmMain.ToolStripProgressBar1.Value = 10
        End If
        ' The 2227 read sets no progress value in either mode.
        If ReadWriteData(ModAddr, 3, 2227, 2) Then '2227
            If ComCmd.WConfig = False Then
            Else
            End If
        End If
        If ReadWriteData(ModAddr, 3, 1634, 25) Then '1634
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 87 Else FrmMain.ToolStripProgressBar1.Value = 12
        End If
        ' ReadWriteData splits this 242-register read into 120, 120 and 2 on serial or TCP, and
        ' into 93, 93 and 56 over USB.
        If ReadWriteData(ModAddr, 3, 5000, 242) Then '5000
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 90
            Else
            End If
        End If
        '读遥控开关
        If ReadWriteData(ModAddr, 3, 6000, 34) Then '6000
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 92
        End If
        '扩展HGM7400
        If ReadWriteData(ModAddr, 3, 7000, 438) Then '7000
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 93
        Else
            Exit Function
        End If

        If ReadWriteData(ModAddr, 3, 7438, 438) Then '7438
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 94 Else FrmMain.ToolStripProgressBar1.Value = 14
        Else
            Exit Function
        End If

        Dim SDR4flag As UInt16 = RealTimeData(170)
        ' The 360-register (&H168) block at &H8000 is read only for the listed codes, with a
        ' RealTimeData(171) threshold for 8110/8120 and 8151/8152; other codes skip it, and a
        ' failed read ends the function with False.
        If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Then
            If RealTimeData(171) >= &H16 Then
                If ReadWriteData(ModAddr, 3, &H8000, &H168) Then '8000
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 95 Else FrmMain.ToolStripProgressBar1.Value = 15
                Else
                    Exit Function
                End If
            End If
        ElseIf RealTimeData(170) = 8151 Or RealTimeData(170) = 8152 Then
            If RealTimeData(171) >= &H1D Then
                If ReadWriteData(ModAddr, 3, &H8000, &H168) Then '8000
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 95 Else FrmMain.ToolStripProgressBar1.Value = 15
                Else
                    Exit Function
                End If
            End If
        ElseIf RealTimeData(170) = 8310 Or RealTimeData(170) = 8320 Then
            If ReadWriteData(ModAddr, 3, &H8000, &H168) Then '8000
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 95 Else FrmMain.ToolStripProgressBar1.Value = 15
            Else
                Exit Function
            End If

        ElseIf RealTimeData(170) = 8410 Or RealTimeData(170) = 8420 Then
            If ReadWriteData(ModAddr, 3, &H8000, &H168) Then '8000
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 95 Else FrmMain.ToolStripProgressBar1.Value = 15
            Else
                Exit Function
            End If
        ElseIf RealTimeData(170) = 8651 Or RealTimeData(170) = 8652 Then
            If ReadWriteData(ModAddr, 3, &H8000, &H168) Then '8000
                If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 95 Else FrmMain.ToolStripProgressBar1.Value = 15
            Else
                Exit Function
            End If
        End If
        ' Only this branch can return True: everything after it, including the optional blocks and
        ' the PLC read, runs only when the 20-register read at 7876 succeeds, and falling past it
        ' leaves the result False.
        If ReadWriteData(ModAddr, 3, 7876, &H14) Then '7876
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 96 Else FrmMain.ToolStripProgressBar1.Value = 15

            ' AndAlso checks RealTimeData(171) only once the code matches; &H5FA is 1530, whose 13
            ' registers CalcPYAdr places at offset 2870, right after the 20 from 7876 at 2850.
            If (RealTimeData(170) = 8410 Or RealTimeData(170) = 8420) AndAlso RealTimeData(171) >= &H10 Then
                If ReadWriteData(ModAddr, 3, &H5FA, &HD) Then '1530
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 97 Else FrmMain.ToolStripProgressBar1.Value = 15
                Else
                    Exit Function
                End If
            End If

            ' &H960 is 2400; its 30 registers go to offset 2883, which is 2870 plus the 13
            ' registers of the 1530 block.
            If (RealTimeData(170) = 8410 Or RealTimeData(170) = 8420) AndAlso RealTimeData(171) >= &H13 Then
                If ReadWriteData(ModAddr, 3, &H960, &H1E) Then '2400
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 98 Else FrmMain.ToolStripProgressBar1.Value = 15
                Else
                    Exit Function
                End If
            End If

            ' &H8500 (34048) and &H860B (34315) are two 267-register (&H10B) blocks: 34315 = 34048
            ' + 267, and their InData offsets 2913 and 3180 are also 267 apart.
            If (RealTimeData(170) = 8651 Or RealTimeData(170) = 8652) AndAlso RealTimeData(171) >= &H19 Then
                If ReadWriteData(ModAddr, 3, &H8500, &H10B) Then
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 98 Else FrmMain.ToolStripProgressBar1.Value = 15
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, &H860B, &H10B) Then
                    If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Value = 98 Else FrmMain.ToolStripProgressBar1.Value = 15
                Else
                    Exit Function
                End If
            End If

            ' With ComCmd.RConfig set, codes other than 8156 and 8656 also need ReadPLCData to
            ' succeed before True is returned.
            If ComCmd.RConfig Then '2023.1.28
                If RealTimeData(170) = 8156 Or RealTimeData(170) = 8656 Then
                    '不读板载PLC一次数据
                Else
                    If Not ReadPLCData() Then Return False
                End If
            End If

            Return True
        End If

    End Function
    ''' <summary>
    ''' Shorter read covering 2500, 3000, 1000, 1300, 1200 and 2000 with the same length rules as
    ''' ReadModConfig; unlike it, any failed read returns False at once, True comes only when all
    ''' six succeed, and no progress bar is touched.
    ''' </summary>
    Public Function ReadModConfig1() As Boolean
        Dim intPtrLen As Int16
        ReadModConfig1 = False
        If OpenCom() = False Then
            Exit Function
        End If
        intPtrLen = 0

        ' Same length rule as ReadModConfig: the listed codes read 120 registers at 2500 and any
        ' other code reads 105.
        If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Or RealTimeData(170) = 8151 _
            Or RealTimeData(170) = 8111 Or RealTimeData(170) = 8131 Or RealTimeData(170) = 8331 Or RealTimeData(170) = 8152 Or RealTimeData(170) = 8156 Or RealTimeData(170) = 8656 _
            Or RealTimeData(170) = 8651 Or RealTimeData(170) = 8652 Or RealTimeData(170) = 8310 Or RealTimeData(170) = 8320 Or RealTimeData(170) = 8410 Or RealTimeData(170) = 8420 Then
            intPtrLen = 60
        Else
            intPtrLen = 75
        End If
        '读ALARMSTR
        If ReadWriteData(ModAddr, 3, 2500, 180 - intPtrLen) Then '2500
        Else
            ReadModConfig1 = False
            Exit Function
        End If
        '读开关输入
        If ReadWriteData(ModAddr, 3, 3000, &HBA) Then '3000
        Else
            ReadModConfig1 = False
            Exit Function
        End If

        '读外部输入功能
        '读外部输出功能
        If ReadWriteData(ModAddr, 3, &H3E8, &H1A) Then '1000
        Else
            ReadModConfig1 = False
            Exit Function
        End If
        '读计时器设置
        If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Then
            If RealTimeData(171) >= &H2C Then '1300
                If ReadWriteData(ModAddr, 3, &H514, &H33) Then '1300
                Else
                    ReadModConfig1 = False
                    Exit Function
                End If
            ElseIf RealTimeData(171) >= &H2B Then
                If ReadWriteData(ModAddr, 3, &H514, &H2D) Then '1300
                Else
                    ReadModConfig1 = False
                    Exit Function
                End If
            Else
                If ReadWriteData(ModAddr, 3, &H514, &H27) Then
                Else
                    ReadModConfig1 = False
                    Exit Function
                End If
            End If
        Else
            If RealTimeData(170) = 8111 Or RealTimeData(170) = 8131 Or RealTimeData(170) = 8331 Then
                If ReadWriteData(ModAddr, 3, &H514, &H27) Then '1300
                Else
                    ReadModConfig1 = False
                    Exit Function
                End If
            ElseIf RealTimeData(170) = 8151 Or RealTimeData(170) = 8152 Then
                If RealTimeData(171) >= &H32 Then '1300
                    If ReadWriteData(ModAddr, 3, &H514, &H33) Then '1300
                    Else
                        ReadModConfig1 = False
                        Exit Function
                    End If
                Else
                    If ReadWriteData(ModAddr, 3, &H514, &H2D) Then '1300
                    Else
                        ReadModConfig1 = False
                        Exit Function
                    End If
                End If

            Else
                If ReadWriteData(ModAddr, 3, &H514, &H2D) Then '1300
                Else
                    ReadModConfig1 = False
                    Exit Function
                End If
            End If

        End If
        '读自动起机设置
        If RealTimeData(171) >= &H2F And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) Then
            If ReadWriteData(ModAddr, 3, &H4B0, &H2D) Then '1200
            Else
                ReadModConfig1 = False
                Exit Function
            End If
        ElseIf RealTimeData(171) >= &H2E And (RealTimeData(170) = 8151 Or RealTimeData(170) = 8152) Then
            If ReadWriteData(ModAddr, 3, &H4B0, &H2A) Then '1200
            Else
                ReadModConfig1 = False
                Exit Function
            End If
        ElseIf RealTimeData(171) >= &H27 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) Or RealTimeData(171) >= &H25 And (RealTimeData(170) = 8151 Or RealTimeData(170) = 8152) Then
            If ReadWriteData(ModAddr, 3, &H4B0, &H29) Then '1200
            Else
                ReadModConfig1 = False
                Exit Function
            End If
        Else
            If RealTimeData(170) = 8651 Or RealTimeData(170) = 8652 Then
                If ReadWriteData(ModAddr, 3, &H4B0, &H2D) Then '1200
                Else
                    ReadModConfig1 = False
                    Exit Function
                End If
            ElseIf RealTimeData(171) >= 14 And (RealTimeData(170) = 8420 Or RealTimeData(170) = 8410) Then
                If ReadWriteData(ModAddr, 3, &H4B0, &H2D) Then '1200
                Else
                    ReadModConfig1 = False
                    Exit Function
                End If
            Else
                If ReadWriteData(ModAddr, 3, &H4B0, &H26) Then '1200
                Else
                    ReadModConfig1 = False
                    Exit Function
                End If
            End If

        End If
        If ReadWriteData(ModAddr, 3, &H7D0, &HE3) Then '2000
        Else
            ReadModConfig1 = False
            Exit Function
        End If
        ReadModConfig1 = True
    End Function
    '读写数据 输入参数：器件地址 功能码 数据地址 数据长度
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt32, ByVal DataLeng As UInt16, Optional ByVal ByteNum As UInt16 = 0) As Boolean
        ' Sends one register request and waits for its reply, splitting a long function-3 read
        ' into consecutive chunks whose words are stored one after another in InData. With ByteNum
        ' 0 the reply size comes from the function code; a function code other than 3, 5 or 6 with
        ' ByteNum 0 is only sent, and False is returned without reading. Com_Hold is set while the
        ' call runs and ComData_Err mirrors the result at the end.
        Dim CentData(0 To 7) As Byte
        Dim i, h, k As UInt16
        Dim j As UInt16 = 0
        Dim res As Boolean
        ' tryNum gives each chunk three attempts and is reset at the top of every outer pass, so a
        ' retry on one chunk does not use up the next chunk's attempts.
        Dim tryNum As Byte = 3
        Dim startpos As Byte = 3
        ' m counts the registers already stored; it offsets both the request address and the
        ' InData index of every later chunk.
        Dim m As Int16 = 0
        ' Any runtime error jumps to Err1, which records the result reached so far and releases
        ' Com_Hold.
        On Error GoTo Err1

        Com_Hold = True
        Do
            tryNum = 3
            ' USB replaces the device address with the rolling counter YzCode, which runs 1 to 255
            ' and wraps back to 1, and caps a chunk at 93 registers; serial and TCP cap it at 120.
            If ComStyle = 2 Then
                k = 93
                If YzCode = 255 Then YzCode = 0
                YzCode += 1
                Addr = YzCode
            Else
                k = 120
            End If

            ' Only function 3 is split: a serial read of 250 registers goes out as 120, 120 and
            ' 10; other function codes put DataLeng into the frame unchanged.
            If DataLeng > k And FunNum = 3 Then h = k Else h = DataLeng
            '读写数据的时候 每步都要检查CommStatus的状态 决定延时时间长短和自动重发
            Do
                res = False
                ' A link already flagged as failed, or a missing or unconnected TCP client, ends
                ' the attempt with res False and skips the remaining chunks.
                If Com_Err Then Exit Do
                If ComStyle = 3 Then
                    If TCPClient Is Nothing Then Exit Do
                    If TCPClient.Connected = False Then Exit Do
                End If

                ' Reply size for function 3 is 5 bytes of header and CRC plus 2 per register: h =
                ' 10 gives 25 bytes, with j = 20 data bytes starting at index 3. Functions 5 and 6
                ' expect an 8-byte echo with 2 data bytes at index 4 or 3. A caller-supplied
                ' ByteNum is kept, with data starting at index 3, or at index 2 for function 12.
                If ByteNum = 0 Then
                    If FunNum = 3 Then '3号功能
                        ByteNum = h * 2 + 5 '字节总数5
                        j = ByteNum - 5
                        startpos = 3 '3号功能
                    ElseIf FunNum = 5 Then '5号功能
                        ByteNum = 8
                        j = ByteNum - 6
                        startpos = 4
                    ElseIf FunNum = 6 Then '6号功能
                        ByteNum = 8
                        j = ByteNum - 6
                        startpos = 3
                    End If
                Else
                    If Not FunNum = 12 Then
                        j = ByteNum - 5
                        startpos = 3
                    Else
                        j = ByteNum - 4
                        startpos = 2
                    End If
                End If
                ' Serial and USB frames are built here as address, function code, register address
                ' of this chunk and h, each 16-bit field high byte first, then the CRC low byte
                ' first; for TCP the request is built inside TCPClient instead.
                If Not ComStyle = 3 Then
                    ReDim CentData(7)

                    CentData(0) = Addr
                    CentData(1) = FunNum
                    CentData(2) = (StartAddr + m) >> 8
                    CentData(3) = (StartAddr + m) And &HFF
                    CentData(4) = (h) >> 8
                    CentData(5) = h And &HFF
                    ' CRCH and CRCL are module-wide state shared with ReadWriteZiKu; both must be
                    ' &HFF before each run of Calc_CRC calls, or the checksum starts from the
                    ' previous frame's value.
                    CRCH = &HFF
                    CRCL = &HFF
                    Calc_CRC(CentData(0))
                    Calc_CRC(CentData(1))
                    Calc_CRC(CentData(2))
                    Calc_CRC(CentData(3))
                    Calc_CRC(CentData(4))
                    Calc_CRC(CentData(5))

                    CentData(6) = CRCL
                    CentData(7) = CRCH
                End If
WriteCom:
                Select Case ComStyle
                    Case 2
                        ' A USB report that fails to write is retried once after 5 ms; a second
                        ' failure ends the attempt with res False.
                        If USB_HID.WriteReport(CentData) = 0 Then
                            System.Threading.Thread.Sleep(5)
                            If USB_HID.WriteReport(CentData) = 0 Then
                                Exit Do
                            End If
                        End If

                    Case 1
                        ' Both buffers are cleared before writing so that the read below sees only
                        ' the reply to this frame.
                        COM.WriteTimeout = 1000
                        COM.ReadTimeout = 1000
                        COM.DiscardOutBuffer()
                        COM.DiscardInBuffer()
                        COM.Write(CentData, 0, 8)
                End Select
                '无需返回数据则继续下步
                If ByteNum = 0 Then
                    ' Reached only for function codes other than 3, 5 and 6 called without
                    ' ByteNum, since those three always set ByteNum above.
                    Return res
                Else
                    ' The receive buffer is resized to exactly the expected reply length, which
                    ' the CRC loop and the data copy below both index.
                    ReDim CentData(0 To ByteNum - 1)
                End If
                ' Tmr_Rxd_Tick raises Tmr_Rxd_Flag after the interval, which ends each polling
                ' loop below; the DoEvents calls let that tick run while the thread waits.
                Tmr_Rxd_Flag = False
                Tmr_Rxd.Interval = 1000
                Tmr_Rxd.Enabled = True
Loop1:
                Select Case ComStyle
                    Case 2 ' USB----------------------------------------
                        ' USB polls ReadReport until a report arrives or 1 s passes; either way
                        ' the buffer then goes through the CRC check, which decides whether its
                        ' data is stored.
                        Do Until Tmr_Rxd_Flag
                            If USB_HID.ReadReport(CentData) Then Exit Do
                            Application.DoEvents()
                        Loop
                        Tmr_Rxd.Enabled = False 'Stop
                    Case 3

                        If TCPClient Is Nothing Then
                            Exit Do
                        End If
                        ' TCP waits up to 5 s and passes the absolute register address of this
                        ' chunk; ReadData is copied as is and stored from index 0 with no CRC
                        ' check, so it must hold only the data bytes.
                        Tmr_Rxd.Interval = 5000
                        TCPClient.WriteAsyncData(StartAddr + m, h, FunNum)
                        Do Until Tmr_Rxd_Flag
                            If Not TCPClient Is Nothing Then
                                If TCPClient.ReadSuccess Then

                                    CentData = TCPClient.ReadData
                                    Exit Do
                                End If
                            End If
                            Application.DoEvents()
                        Loop

                        ' A TCP timeout uses one of the three tries, and Continue Do restarts the
                        ' inner loop, which sends the request again.
                        If Tmr_Rxd_Flag Then
                            tryNum -= 1
                            If tryNum <= 0 Then Exit Do
                            Continue Do
                        Else
                            Tmr_Rxd.Enabled = False
                        End If

                    Case 1 '串口--------------------------------------------------

                        ' Serial waits until exactly ByteNum bytes are buffered or the timer
                        ' fires; whatever arrived is read and the input buffer is emptied so
                        ' leftovers cannot mix with the next reply.
                        Do Until Tmr_Rxd_Flag '超时
                            If COM.BytesToRead = ByteNum Then Exit Do
                            Application.DoEvents()
                        Loop
                        Tmr_Rxd.Enabled = False 'Stop
                        If COM.BytesToRead <> 0 Then COM.Read(CentData, 0, ByteNum) '0到ByteNum
                        COM.DiscardInBuffer() '取走后该缓冲区增加了一个空间 不清空一下会占用

                End Select
                If ComStyle <> 3 Then
                    CRCH = &HFF
                    CRCL = &HFF

                    ' The CRC runs over every byte except the last two; k is reused as the loop
                    ' index and is set again at the top of the outer loop before the next chunk
                    ' size is chosen.
                    For k = 0 To ByteNum - 3

                        Calc_CRC(CentData(k))
                        Application.DoEvents()
                    Next
                End If
                i = 0
                ' InData is kept at 3447 words (0 to 3446), which is exactly where the last mapped
                ' block ends: 267 registers at offset 3180.
                ReDim Preserve InData(3446)

                If ComStyle = 3 Then
                    ' CalcPYAdr turns the block's start address, not the chunk address, into the
                    ' base offset i, and m is added separately; for an address it does not list,
                    ' or when none of its flags is set, i stays 0.
                    CalcPYAdr(StartAddr, i)
                    For k = 0 To j - 1 Step 2
                        ' Words are assembled high byte first: bytes &H12 then &H34 give &H1234 at
                        ' InData(i + k \ 2 + m).
                        InData(i + k \ 2 + m) = CentData(k)
                        InData(i + k \ 2 + m) = (InData(i + k \ 2 + m) << 8) + CentData(k + 1)
                    Next
                    res = True
                Else
                    ' Serial and USB data is stored only when the trailing CRC matches; otherwise
                    ' the attempt counts as failed and the same chunk is sent again while tries
                    ' remain.
                    If CentData(ByteNum - 2) = CRCL And CentData(ByteNum - 1) = CRCH Then
                        '计算数据存放在内存中的位置 2015.2.6
                        CalcPYAdr(StartAddr, i)
                        For k = 0 To j - 1 Step 2
                            InData(i + k \ 2 + m) = CentData(k + startpos)
                            InData(i + k \ 2 + m) = (InData(i + k \ 2 + m) << 8) + CentData(k + startpos + 1)
                        Next
                        res = True
                    End If
                End If
                If res Then Exit Do
                tryNum -= 1
                If tryNum <= 0 Then Exit Do
            Loop
            If Not res Then Exit Do
            ' Another chunk follows only when registers remain and the function code is not 1, 5
            ' or 6: m advances by h, DataLeng shrinks by h, and ByteNum is cleared so the reply
            ' size is worked out again for the new h.
            If DataLeng > h And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then
                m = m + h
                DataLeng = DataLeng - h
                ByteNum = 0
            Else
                Exit Do
            End If

        Loop
' Reached after success, after a failed chunk or from a runtime error; ComData_Err is set from the
' final result and Com_Hold is released.
Err1:
        If res = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False

        Return res
    End Function

    ''' <summary>
    ''' Maps a block start address to its fixed base index in InData, so each block read by
    ''' ReadWriteData lands in its own slot; the mapping applies only while one of the listed read
    ''' flags is set, and otherwise HGM7200_PY keeps the value passed in (0 from ReadWriteData).
    ''' Many slots follow one another by block length: 1000 at 0 with 26 registers puts 1100 at 26,
    ''' 1100 with 17 puts 1200 at 43, and 1200 with 45 puts 1300 at 88.
    ''' </summary>
    Public Sub CalcPYAdr(ByRef StartAddr As UInt16, ByRef HGM7200_PY As UInt16)

        If ComCmd.RConfig Or ComCmd.RModeConfig Or ReadSyncFlag Or _
           ReadAIN24Flag Or ReadAIN8Flag Or ReadEXPFlag Or ReadMIO19Flag Then
            Select Case StartAddr
                ' Address 0, JianKongAddr and 1000 share offset 0, so reads from these addresses
                ' are stored over one another.
                Case 0, Mod_ComProtocol.JianKongAddr, 1000
                    HGM7200_PY = 0
                Case 1100
                    HGM7200_PY = 26
                Case 1200
                    HGM7200_PY = 43
                Case 1300
                    HGM7200_PY = 88
                Case 1400
                    HGM7200_PY = 139
                Case 1500
                    HGM7200_PY = 158
                Case 1600
                    HGM7200_PY = 168
                Case 1700
                    HGM7200_PY = 178
                Case 1900
                    HGM7200_PY = 285
                Case 2000
                    HGM7200_PY = 303
                Case 2500
                    HGM7200_PY = 533
                Case 3000
                    HGM7200_PY = 713
                Case 4000
                    HGM7200_PY = 899
                Case 4100
                    HGM7200_PY = 909
                Case 4200
                    HGM7200_PY = 919
                Case 1026
                    HGM7200_PY = 929
                Case 1419
                    HGM7200_PY = 950
                Case 1610
                    HGM7200_PY = 965
                Case 4300
                    HGM7200_PY = 989
                Case 2227
                    HGM7200_PY = 1099
                Case 1634
                    HGM7200_PY = 1189
                Case 1918
                    HGM7200_PY = 1214
                Case 4600
                    HGM7200_PY = 1278
                Case 5000
                    HGM7200_PY = 1338
                Case 6000
                    HGM7200_PY = 1580
                Case 7000
                    HGM7200_PY = 1614
                Case 7438
                    HGM7200_PY = 2052
                ' &H8000 (32768) gets offset 2490, and 2490 + 360 = 2850 is where the 7876 block
                ' starts; 34048 and 34315 are the &H8500 and &H860B reads.
                Case &H8000
                    HGM7200_PY = 2490
                Case 7876
                    HGM7200_PY = 2850
                Case 1530
                    HGM7200_PY = 2870
                Case 2400
                    HGM7200_PY = 2883
                Case 34048
                    HGM7200_PY = 2913
                Case 34315
                    HGM7200_PY = 3180
            End Select
        End If
    End Sub
    '写数据 输入参数：器件地址 功能码 数据地址 数据长度
    Public Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, ByVal DataLeng As Integer, Optional ByVal ByteNum As String = "0") As Boolean
        ' Moves per-character pattern data over USB only, returning False at once on any other
        ' link, using function 9 (a 10-byte command with a 32-bit address and a 16-bit value),
        ' function 10 (writes bytes parsed from the hex text in ByteNum) and function 11 (reads
        ' bytes back into readzkList). DataLeng and the chunk size count hex characters, two per
        ' byte, and each chunk waits up to 1 s for its reply.
        Dim res As Boolean
        Dim CentData(0) As Byte
        Dim i, h, k, m As UInt16
        Dim j As UInt16 = 0
        Dim j3 As UInt16 = 0
        Dim j2 As UInt16 = 0
        Dim CentData1(9) As Byte
        Dim tryNum As Byte = 3
        Dim startpos As Byte = 3
        Dim u As Integer
        j3 = 0
        m = 0
        u = DataLeng
        If Not USB_Com Then Exit Function
        On Error GoTo Err1

        Com_Hold = True
        Do
            tryNum = 3
            If ComCmd.WritePicture = True Then
                If FrmMain.ToolStripProgressBar1.Value < 97 Then FrmMain.ToolStripProgressBar1.Value += 1 Else FrmMain.ToolStripProgressBar1.Value = 2
            End If

            ' As in ReadWriteData's USB path, the address byte is the rolling counter YzCode,
            ' which runs 1 to 255.
            If YzCode = 255 Then YzCode = 0
            YzCode += 1
            Addr = YzCode
            ' k is the chunk size in hex characters: 320 under the new method (160 bytes per
            ' frame) and 104 otherwise (52 bytes).
            If PD_ZK_NewMethod() Then
                k = 320 '写字库新方式 320
            Else
                k = 104
            End If

            If DataLeng > k Then
                h = k
            Else
                h = DataLeng
            End If

            Do
                res = False
                ' Jumping to Err1 skips the final res = True, so every such path returns False.
                If Com_Err Then
                    GoTo Err1
                End If

                ' Function 9 frame: address, 9, the 32-bit StartAddr high byte first, h as 16
                ' bits, then the CRC; RestoreStandardCharDB passes DataLeng 0, 1 and 2 here, so h
                ' carries that small value. m is reused as the CRC loop index.
                If FunNum = 9 Then
                    ReDim CentData(9)
                    CentData(0) = Addr
                    CentData(1) = FunNum
                    CentData(2) = StartAddr >> 24
                    CentData(3) = (StartAddr >> 16) And &HFF
                    CentData(4) = (StartAddr >> 8) And &HFF
                    CentData(5) = StartAddr And &HFF
                    CentData(6) = (h) >> 8
                    CentData(7) = h And &HFF

                    CRCH = &HFF
                    CRCL = &HFF
                    For m = 0 To 7
                        Calc_CRC(CentData(m))
                    Next m
                    CentData(8) = CRCL
                    CentData(9) = CRCH


                ElseIf FunNum = 10 Then

                    ' Function 10 frame: the device address advances by j3 / 2 bytes already sent,
                    ' byte 6 holds the byte count h / 2, bytes from index 7 are parsed two hex
                    ' characters at a time from ByteNum, and the CRC follows. Example: with k =
                    ' 320 the second chunk has j3 = 320 and starts 160 bytes past StartAddr,
                    ' reading hex characters from position 320.
                    ReDim CentData(7 + h / 2 + 1)
                    CentData(0) = Addr
                    CentData(1) = FunNum
                    CentData(2) = (StartAddr + j3 / 2) >> 24
                    CentData(3) = ((StartAddr + j3 / 2) >> 16) And &HFF
                    CentData(4) = ((StartAddr + j3 / 2) >> 8) And &HFF
                    CentData(5) = (StartAddr + j3 / 2) And &HFF
                    CentData(6) = h / 2

                    If h = 0 Then
                        CentData(7) = CByte("&h" & ByteNum.Substring(2 * j3, 2))
                    ElseIf h / 2 >= 1 Then
                        For m = 0 To h / 2 - 1
                            CentData(7 + m) = CByte("&h" & ByteNum.Substring(2 * m + j3, 2))
                        Next
                    End If

                    CRCH = &HFF
                    CRCL = &HFF
                    For m = 0 To 6 + h / 2

                        Calc_CRC(CentData(m))
                    Next
                    CentData(7 + h / 2) = CRCL
                    CentData(8 + h / 2) = CRCH
                ElseIf FunNum = 11 Then
                    ' Function 11 asks for h / 2 bytes from the same advancing address; the frame
                    ' carries no data, only the 7-byte header and CRC.
                    ReDim CentData(8)
                    CentData(0) = Addr
                    CentData(1) = FunNum
                    CentData(2) = ((StartAddr + j3 / 2) >> 24)
                    CentData(3) = ((StartAddr + j3 / 2) >> 16) And &HFF
                    CentData(4) = ((StartAddr + j3 / 2) >> 8) And &HFF
                    CentData(5) = (StartAddr + j3 / 2) And &HFF
                    CentData(6) = h / 2

                    CRCH = &HFF
                    CRCL = &HFF
                    For m = 0 To 6

                        Calc_CRC(CentData(m))
                    Next
                    CentData(7) = CRCL
                    CentData(8) = CRCH
                End If
WriteCom:
                ' A failed HID write ends the call with False at once; unlike ReadWriteData there
                ' is no second try here.
                If USB_Com Then
                    If USB_HID.WriteReport(CentData) = 0 Then
                        GoTo Err1
                    End If
                End If
                ReDim CentData(9)

                ' For functions 10 and 11 the reply buffer is sized like a function-10 frame, 7
                ' header bytes plus h / 2 data bytes plus 2 CRC bytes; function 9 gets 10 bytes.
                If FunNum = 10 Or FunNum = 11 Then
                    ReDim CentData1(7 + h / 2 + 1)
                Else
                    ReDim CentData1(9)
                End If
                Tmr_Rxd_Flag = False
                Tmr_Rxd.Interval = 1000
                Tmr_Rxd.Enabled = True
Loop1:
                ' Polls for a reply for up to 1 s; DoEvents runs before and after each read so
                ' Tmr_Rxd_Tick can raise the flag.
                Do Until Tmr_Rxd_Flag '超时
                    Application.DoEvents()
                    If USB_HID.ReadReport(CentData1) Then Exit Do
                    If Tmr_Rxd_Flag Then Exit Do
                    Application.DoEvents()
                Loop
                Tmr_Rxd.Enabled = False

                If PD_ZK_NewMethod() Then


                    ' Under the new method a function-11 reply is CRC-checked over all but its
                    ' last two bytes, and its data bytes, from index 7 up to the CRC, are appended
                    ' to readzkList. A bad CRC repeats the same chunk; since tryNum is tested
                    ' before it is decremented, a chunk gets up to four attempts before the call
                    ' fails.
                    If FunNum = 11 Then
                        CRCH = &HFF
                        CRCL = &HFF

                        For m = 0 To CentData1.Length - 3
                            Calc_CRC(CentData1(m))
                        Next

                        If CentData1(CentData1.Length - 2) = CRCL And CentData1(CentData1.Length - 1) = CRCH Then
                            For m = 7 To CentData1.Length - 3
                                readzkList.Add(CentData1(m))
                            Next
                            Exit Do
                        Else
                            If tryNum <= 0 Then
                                GoTo Err1
                            End If
                            tryNum -= 1
                        End If

                    Else
                        ' Every other function under the new method must receive an
                        ' acknowledgement with byte 6 = 2 and bytes 7 and 8 = &H55, &HAA; anything
                        ' else fails the call at once.
                        If (CentData1(6) = 2 And CentData1(7) = &H55 And CentData1(8) = &HAA) Then
                            Exit Do
                        Else
                            GoTo Err1
                        End If
                    End If
                Else
                    ' Under the old method only a reply whose function byte is &H8A (10 with the
                    ' high bit set) fails; any other reply, including an empty buffer after a
                    ' timeout, is accepted.
                    If CentData1(1) = &H8A Then
                        GoTo Err1
                    End If
                    Exit Do
                End If

Loop2:
            Loop

            If NowWriteZK = True Then '如果卡死，则控制器读到的Unicode是上一次的 导致控制器显示乱码
                If FrmMain.ToolStripProgressBar1.Value < 97 Then FrmMain.ToolStripProgressBar1.Value += 5 Else FrmMain.ToolStripProgressBar1.Value = 2
            End If
            ' j3 advances by a full chunk and DataLeng shrinks by the same amount, with a 2 ms
            ' pause between chunks; DataLeng 700 with k = 320 goes out as 320, 320 and 60 hex
            ' characters.
            If DataLeng > k Then
                j3 = j3 + k
                DataLeng = DataLeng - k
                System.Threading.Thread.Sleep(2) '18.6.29
            Else
                Exit Do
            End If
        Loop

        '写字库
        res = True
' All paths end here: ComData_Err follows the result, Com_Hold is released and NowWriteZK is
' cleared, so a caller's NowWriteZK setting lasts for one call only.
Err1:
        If res = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If

        Com_Hold = False
        NowWriteZK = False
        Return res

    End Function

    ''' <summary>
    ''' One-shot: raises the timeout flag and stops the timer, so every wait has to enable it again
    ''' before polling.
    ''' </summary>
    Public Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr_Rxd.Tick
        Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub
    '计算CRC校验
    Public Sub Calc_CRC(ByVal Va As Byte)
        ' Feeds one byte into the Modbus CRC-16 (reflected polynomial &HA001) held across
        ' CRCH:CRCL, processing bits from the lowest one up. Callers set both halves to &HFF first
        ' and, after the last byte, send CRCL followed by CRCH.
        CRCL = CRCL Xor Va
        For j As Integer = 0 To 7
            If (CRCL And 1) = 1 Then
                ShiftR(CRCH, CRCL)
                CRCH = CRCH Xor &HA0
                CRCL = CRCL Xor &H1
            Else
                ShiftR(CRCH, CRCL)
            End If
        Next j

    End Sub

    '高低位右移
    Public Sub ShiftR(ByRef VH As Byte, ByRef VL As Byte)
        ' Shifts the 16-bit pair VH:VL right by one: bit 0 of VH moves into bit 7 of VL and the
        ' top bit of VH becomes 0, so VH = &H01, VL = &H00 becomes &H00, &H80.
        VL = VL \ &H2
        If (VH And &H1) = 1 Then
            VL = VL Or &H80
        End If
        VH = VH \ &H2
    End Sub
    '取语言提示
    Public Function Info(ByVal inftxt As ParaSet.info_Text) As String
        ' Picks the text table by InitValue(1): simplified Chinese, traditional Chinese, or the
        ' English table for any other value.
        If InitValue(1) = ModuleLanguage.Chinese_S Then
            Return ParaSet.info_Text_C(inftxt)
        ElseIf InitValue(1) = ModuleLanguage.Chinese_t Then
            Return ParaSet.info_Text_TW(inftxt)
        Else
            Return ParaSet.info_Text_E(inftxt)
        End If
    End Function
    ''' <summary>
    ''' Replaces the 4-bit field that starts at bit c of a with b and keeps the bits below c.
    ''' Example: a = &amp;H1234, b = 5, c = 4 gives ((&amp;H123 And &amp;HFFF0) + 5) &lt;&lt; 4 =
    ''' &amp;H1250, plus &amp;H1234 Mod 16 = 4, so &amp;H1254. Because + binds tighter than
    ''' &lt;&lt;, b is added before the shift.
    ''' </summary>
    Public Function ValueSet(ByVal a As UInt16, ByVal b As UInt16, ByVal c As UInt16) As UInt16
        'ValueSet(本数值,功能码,字节位置(0~3)),返回运算后数值
        Dim d As UInt16 = 15
        d = Not d
        Return (((a >> (c And 15)) And d) + b << (c And 15)) + a Mod (2 ^ (c))
    End Function


    Public Function BitSet(ByVal Checked As Boolean, ByVal a As UInt16, ByVal b As UInt16) As UInt16
        ' Sets or clears bit (b And 15) of a: BitSet(True, &H0001, 3) gives &H0009, and
        ' BitSet(False, &H000F, 0) gives &H000E.
        Return IIf(Checked, a Or CUInt(1 << (b And 15)), a And Not CUInt(1 << (b And 15)))
    End Function


    ''' <summary>
    ''' Shows the closed or open switch image for bit bit1 of BitData(Bit); the overload at the end
    ''' takes the words from a caller-supplied array instead.
    ''' </summary>
    Public Sub DigitalDisplayN(ByRef Pbox As PictureBox, ByVal Bit As UInt16, ByVal bit1 As UInt16)
        If BitDataN(Bit, bit1) Then
            Pbox.Image = My.Resources.开关_合
        Else
            Pbox.Image = My.Resources.开关_断
        End If
    End Sub
    Public Sub LedDisplay(ByRef Pbox As PictureBox, ByVal Bit As UInt16)
        If BitState(Bit) Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.ULight
        End If
    End Sub
    ''' <summary>
    ''' Returns bit D of BitData with the two bytes of each word swapped: positions 0 to 7 come from
    ''' the high byte and 8 to 15 from the low byte. For D = 3 word 0 is shifted right by 11; for D
    ''' = 26 word 1 is shifted right by 2.
    ''' </summary>
    Public Function BitState(ByVal D As UInt16) As Boolean
        If (D Mod 16) < 8 Then
            Return IIf(((BitData(D \ 16) >> ((D Mod 16) + 8) And 1) = 1), True, False)
        Else
            Return IIf(((BitData(D \ 16) >> ((D Mod 16) - 8) And 1) = 1), True, False)
        End If
    End Function

    Public Sub LedDisplayN(ByRef Pbox As PictureBox, ByVal Bit As UInt16, ByVal bit1 As UInt16)
        If BitDataN(Bit, bit1) Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.Green_Ulight
        End If
    End Sub
    Public Sub LedDisplayN2(ByRef Pbox As PictureBox, ByVal Bit As UInt16, ByVal bit1 As UInt16)
        If BitDataN(Bit, bit1) Then
            Pbox.Image = My.Resources.BlackL
        Else
            Pbox.Image = My.Resources.ULightBlack
        End If
    End Sub

    Public Sub LedDisplayN1(ByRef Pbox As PictureBox, ByVal Bit As UInt16, ByVal bit1 As UInt16)
        If BitDataN(Bit, bit1) Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.ULight
        End If
    End Sub
    ''' <summary>
    ''' Plain bit test on BitData(D) with no byte swap, unlike BitState; only the low 4 bits of d1
    ''' are used, so d1 = 17 tests bit 1.
    ''' </summary>
    Public Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        Return IIf(((BitData(D) >> (d1 And 15)) And 1) = 1, True, False)
    End Function
    ''' <summary>
    ''' Same bit test on a word of the array passed in.
    ''' </summary>
    Public Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16, ByVal DataArr() As UInt16) As Boolean
        Return IIf(((DataArr(D) >> (d1 And 15)) And 1) = 1, True, False)
    End Function

    Public Sub LedDisplayN1(ByRef Pbox As PictureBox, ByVal Bit As UInt16, ByVal bit1 As UInt16, ByVal DataArr() As UInt16)
        If BitDataN(Bit, bit1, DataArr) Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.ULight
        End If
    End Sub
    Public Sub DigitalDisplayN(ByRef Pbox As PictureBox, ByVal Bit As UInt16, ByVal bit1 As UInt16, ByVal DataArr() As UInt16)
        If BitDataN(Bit, bit1, DataArr) Then
            Pbox.Image = My.Resources.开关_合
        Else
            Pbox.Image = My.Resources.开关_断
        End If
    End Sub
    ''' <summary>
    ''' Turns a log entry's kind num and index Num1 into text: kind 0 uses a fixed list per
    ''' language, kinds 1 to 3 map Num1 onto index ranges of GetActionName and GetActionNameMIO19,
    ''' and any other kind gives a single space.
    ''' </summary>
    Public Function EventLogName(ByVal num As Byte, ByVal Num1 As Byte) As String

        Dim s As String = ""
        If num = 0 Then
            ' A Num1 with no matching case, or an InitValue(1) matching none of the three language
            ' branches, returns an empty string.
            If InitValue(1) = 0 Then
                Select Case Num1

                    Case SMSGSM_LogNr.手动开机
                        s = "手动开机"
                    Case SMSGSM_LogNr.手动停机
                        s = "手动停机"
                    Case SMSGSM_LogNr.自动停机
                        s = "自动停机"
                    Case SMSGSM_LogNr.远端不带载开机
                        s = "远端不带载开机"
                    Case SMSGSM_LogNr.远端带载开机
                        s = "远端带载开机"
                    Case SMSGSM_LogNr.输入口市电异常开机
                        s = "输入口市电异常开机"
                    Case SMSGSM_LogNr.市电异常开机
                        s = "市电异常开机"
                    Case SMSGSM_LogNr.调度不带载开机
                        s = "调度不带载开机"
                    Case SMSGSM_LogNr.调度带载开机
                        s = "调度带载开机"
                    Case SMSGSM_LogNr.需求开机
                        s = "需求开机"
                    Case SMSGSM_LogNr.孤岛开机
                        s = "孤岛开机"
                    Case SMSGSM_LogNr.模块停止
                    Case SMSGSM_LogNr.模块上电
                        s = "模块上电"
                    Case SMSGSM_LogNr.母排合闸
                        s = "母排合闸"
                    Case SMSGSM_LogNr.母排分闸
                        s = "母排分闸"
                End Select
            ElseIf InitValue(1) = ModuleLanguage.Chinese_t Then
                Select Case Num1
                    Case SMSGSM_LogNr.手动开机
                        s = "手動開機"
                    Case SMSGSM_LogNr.手动停机
                        s = "手動停機"
                    Case SMSGSM_LogNr.自动停机
                        s = "自動停機"
                    Case SMSGSM_LogNr.远端不带载开机
                        s = "遠端不帶載開機"
                    Case SMSGSM_LogNr.远端带载开机
                        s = "遠端帶載開機"
                    Case SMSGSM_LogNr.输入口市电异常开机
                        s = "輸入口市電异常開機"
                    Case SMSGSM_LogNr.市电异常开机
                        s = "市電异常開機"
                    Case SMSGSM_LogNr.调度不带载开机
                        s = "調度不帶載開機"
                    Case SMSGSM_LogNr.调度带载开机
                        s = "調度帶載開機"
                    Case SMSGSM_LogNr.需求开机
                        s = "需求開機"
                    Case SMSGSM_LogNr.孤岛开机
                        s = "孤島開機"
                    Case SMSGSM_LogNr.模块停止
                    Case SMSGSM_LogNr.模块上电
                        s = "模塊上電"
                    Case SMSGSM_LogNr.母排合闸
                        s = "母排合閘"
                    Case SMSGSM_LogNr.母排分闸
                        s = "母排分閘"
                End Select
            ElseIf InitValue(1) = ModuleLanguage.English Then
                Select Case Num1
                    Case SMSGSM_LogNr.手动开机
                        s = "Manual Start"
                    Case SMSGSM_LogNr.手动停机
                        s = "Manual Stop"
                    Case SMSGSM_LogNr.自动停机
                        s = "Auto Stop"
                    Case SMSGSM_LogNr.远端不带载开机
                        s = "Remote Start(Off Load)"
                    Case SMSGSM_LogNr.远端带载开机
                        s = "Remote Start(On Load)"
                    Case SMSGSM_LogNr.输入口市电异常开机
                        s = "Aux Mains Fail Start"
                    Case SMSGSM_LogNr.市电异常开机
                        s = "Mains Fail Start"
                    Case SMSGSM_LogNr.调度不带载开机
                        s = "Scheduled Run Off Load"
                    Case SMSGSM_LogNr.调度带载开机
                        s = "Scheduled Run On Load"
                    Case SMSGSM_LogNr.需求开机
                        s = "Demand Start"
                    Case SMSGSM_LogNr.孤岛开机
                        s = "Island Start"
                    Case SMSGSM_LogNr.模块上电
                        s = "Module Power Up"
                    Case SMSGSM_LogNr.母排合闸
                        s = "Bus on Load"
                    Case SMSGSM_LogNr.母排分闸
                        s = "Bus off Load"
                End Select
            End If
            Return s
        ElseIf num = 1 Then

            ' Kind 1: Num1 216 and up go to GetActionNameMIO19 from 0 (216 gives 0), 200 to 215 go
            ' to GetActionName from &H310 (205 gives &H315), and lower values add 16 (10 gives
            ' 26).
            If Num1 >= 216 Then
                Return GetActionNameMIO19(Num1 - 216)
            ElseIf Num1 >= &HC8 Then
                Return GetActionName(&H310 + (Num1 - 200))
            Else
                Return GetActionName(16 + Num1)
            End If

        ElseIf num = 2 Then
            ' Kind 2: Num1 64 and up map to GetActionNameMIO19 from &H80 (70 gives &H86), lower
            ' values to GetActionName from 192; kind 3 adds 256.
            If Num1 >= 64 Then
                Return GetActionNameMIO19(&H80 + (Num1 - 64))
            Else
                Return GetActionName(192 + Num1)
            End If
        ElseIf num = 3 Then
            Return GetActionName(256 + Num1)
        Else
            Return " "
        End If

    End Function

    Public Sub getCharDZ()
        ' Registers three fixed hex pattern strings in specialchar, keyed by character code.
        specialchar.Add(&H2103, "020502F804020202040E8000000000000102020202010000")
        specialchar.Add(&H2109, "0609090601FF212173070000000000000407040000000000")
        specialchar.Add(&HB0, "000C12120C00000000000000000000000000000000000000")
    End Sub
    '================读字库===============
    Public Sub ReadWords()
        Dim filepath As String
        Dim FNum, P1, DataNum As Int16
        Dim a As String
        Dim TypeNo As Byte
        Dim blnDataString, iFound As Boolean
        P1 = 0
        DataNum = 0
        blnDataString = False
        Dim str(0 To 12) As String
        a = ""
        Try
            filepath = System.Windows.Forms.Application.StartupPath & "\fonts.h"

            FNum = FreeFile()
            FileOpen(FNum, filepath, OpenMode.Input, OpenAccess.Default)
            StrWord = ""
            Do While (Not EOF(FNum))

                My.Application.DoEvents()
                ' Input reads one comma- or line-delimited item at a time, so each byte of an
                ' entry usually arrives as its own item.
                Input(FNum, a)
                If iFound = False Then
                    If InStr(a, "/*") > 0 Then '开始寻找字符
                        blnDataString = True
                    ElseIf blnDataString Then
                        If InStr(a, "*/") > 0 Then
                            blnDataString = False
                            iFound = True
                            For P1 = 1 To Len(StrWord)
                                StrWordUcode &= Hex(ASC_New(Mid(StrWord, P1, 1))) '汉字
                            Next
                        Else
                            StrWord &= Trim(a) '组合将要查的汉字
                        End If
                    End If
                Else '已经找到
                    ' A "//N" marker, with N the current Wi, opens a 24-byte entry in Hzk; Wi is
                    ' advanced first, so the bytes go to row Wi - 1.
                    If InStr(a, "//" & LTrim(Microsoft.VisualBasic.Str(Wi))) > 0 Then
                        TypeNo = 0
                        blnDataString = True
                        Wi += 1
                        DataNum = 0
                    ElseIf blnDataString And TypeNo = 0 Then
                        a = LTrim(a)
                        If a.Length > 3 Then
                            Hzk(Wi - 1, DataNum) = CByte("&h" & Mid(a, 3, 2))
                            DataNum += 1
                        End If


                        If DataNum >= 24 Then '每个字有24个数据组成
                            blnDataString = False
                        End If
                    ElseIf InStr(a, "--" & Hex(Si \ 16) & Hex(Si Mod 16) & "H") > 0 Then
                        TypeNo = 1
                        blnDataString = True
                        Si += 1
                        DataNum = 0
                    ElseIf blnDataString And TypeNo = 1 Then
                        a = LTrim(a)
                        If a.Length > 3 Then
                            Ezk(Si - 1, DataNum) = CByte("&h" & Mid(a, 3, 2))
                            DataNum += 1
                        End If

                        If DataNum >= 12 Then '每个字有12个数据组成
                            blnDataString = False
                        End If

                    ElseIf InStr(a, "Tzk") > 0 Then
                        TypeNo = 2
                    ElseIf TypeNo = 2 And InStr(a, "//") > 0 Then
                        blnDataString = True
                        Oi += 1
                        DataNum = 0
                    ElseIf blnDataString And TypeNo = 2 Then
                        a = LTrim(a)
                        If a.Length > 3 Then
                            Tzk(Oi - 1, DataNum) = CByte("&h" & Mid(a, 3, 2))
                            DataNum += 1
                        End If
                        If DataNum >= 24 Then '每个字有24个数据组成
                            blnDataString = False
                        End If
                    End If
                End If

            Loop
            FileClose(FNum)

        Catch ex As Exception
            ' Any failure while opening or parsing shows the font error message and closes the
            ' file number.
            P1 = Err.LastDllError
            MsgBox(Info(ParaSet.info_Text.字库不正确_请与厂家联系), MsgBoxStyle.Critical)
            FileClose(FNum)
        End Try

    End Sub

    ''' <summary>
    ''' Returns byte Num of the word run starting at IndataConfig(InDataStart), high byte first: Num
    ''' 0 is the high byte of the first word, Num 1 its low byte, and Num 2 the high byte of the
    ''' next word.
    ''' </summary>
    Public Function ByteData(ByVal InDataStart As HGM7200_Config_GSM, ByVal Num As Byte) As Byte
        If Num Mod 2 = 0 Then
            Return IndataConfig(InDataStart + (Num \ 2)) >> 8 And &HFF
        Else
            Return IndataConfig(InDataStart + (Num \ 2)) And &HFF
        End If
    End Function

    ''' <summary>
    ''' Low byte first: Num 0 is the low byte of the first word and Num 1 its high byte.
    ''' </summary>
    Public Function ByteDataG(ByVal InDataStart As HGM7200_Config_GSM, ByVal Num As Byte) As Byte
        If Num Mod 2 = 0 Then
            Return IndataConfig(InDataStart + (Num \ 2)) And &HFF
        Else
            Return IndataConfig(InDataStart + (Num \ 2)) >> 8 And &HFF
        End If
    End Function

    ''' <summary>
    ''' Same high-byte-first order as ByteData, with a base taken from the sensor enum.
    ''' </summary>
    Public Function ByteDataN(ByVal InDataStart As HGM7200_Config_Sensor, ByVal Num As Byte) As Byte
        If Num Mod 2 = 0 Then
            Return IndataConfig(InDataStart + (Num \ 2)) >> 8 And &HFF
        Else
            Return IndataConfig(InDataStart + (Num \ 2)) And &HFF
        End If
    End Function

    ''' <summary>
    ''' Drops the first 4 characters of the output name in the current language; DInItemStr below
    ''' drops 3 from the input name.
    ''' </summary>
    Public Function OutItemStr(ByVal data As UInt16) As String
        If InitValue(1) = ModuleLanguage.Chinese_S Then
            Return MonitoringControl.Output_C(data).Substring(4)
        ElseIf InitValue(1) = ModuleLanguage.Chinese_t Then
            Return MonitoringControl.Output_TW(data).Substring(4)
        Else
            Return MonitoringControl.Output_E(data).Substring(4)
        End If
    End Function

    Public Function DInItemStr(ByVal data As UInt16) As String
        ' Any exception, such as an index outside the table, falls back to entry 0 of the same
        ' language's table.
        Try


            If InitValue(1) = ModuleLanguage.Chinese_S Then
                Return MonitoringControl.Input_C(data).Substring(3)
            ElseIf InitValue(1) = ModuleLanguage.Chinese_t Then
                Return MonitoringControl.Input_TW(data).Substring(3)
            Else
                Return MonitoringControl.Input_E(data).Substring(3)
            End If
        Catch ex As Exception
            If InitValue(1) = ModuleLanguage.Chinese_S Then
                Return MonitoringControl.Input_C(0).Substring(3)
            ElseIf InitValue(1) = ModuleLanguage.Chinese_t Then
                Return MonitoringControl.Input_TW(0).Substring(3)
            Else
                Return MonitoringControl.Input_E(0).Substring(3)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Formats Sec * multiple as seconds, minutes, hours or days, leaving out zero trailing parts
    ''' below one day: 59 gives "59s", 120 gives "2min ", 3605 gives "1h 5s", and 90061 gives "1d 1h
    ''' 1min 1s". From one day up every part is printed, including zeros, and a fractional result
    ''' such as 5 * 0.1 prints as "0.5s".
    ''' </summary>
    Public Function DisTime(ByVal Sec As UInt32, Optional ByVal multiple As Decimal = 1) As String
        Dim a, b As String
        Dim s As Decimal = Decimal.Multiply(multiple, Sec)
        If s < 60 Then
            b = s & "s"
            Return b
        End If
        If s < 3600 Then
            a = CLng(Int(s)) \ 60
            If Decimal.Remainder(s, 60) = 0 Then
                b = a & "min "
            Else
                b = a & "min " & Decimal.Remainder(s, 60) & "s"
            End If
            Return b
        End If
        If s < &H15180 Then
            If CLng(Int((Decimal.Remainder(s, 3600)))) \ 60 = 0 Then
                If Decimal.Remainder(Decimal.Remainder(s, 3600), 60) = 0 Then
                    b = CLng(Int(s)) \ 3600 & "h "
                Else
                    b = CLng(Int(s)) \ 3600 & "h " & Decimal.Remainder(Decimal.Remainder(s, 3600), 60) & "s"
                End If
            Else
                If Decimal.Remainder(Decimal.Remainder(s, 3600), 60) = 0 Then
                    b = CLng(Int(s)) \ 3600 & "h " & CLng(Int((Decimal.Remainder(s, 3600)))) \ 60 & "min "
                Else
                    b = CLng(Int(s)) \ 3600 & "h " & CLng(Int((Decimal.Remainder(s, 3600)))) \ 60 & "min " & Decimal.Remainder(Decimal.Remainder(s, 3600), 60) & "s"
                End If
            End If
            Return b
        End If
        b = CLng(Int(s)) \ 86400 & "d " & CLng(Int((Decimal.Remainder(s, 86400)))) \ 3600 & "h " & CLng(Int(Decimal.Remainder(Decimal.Remainder(s, 86400), 3600))) \ 60 & "min " & Decimal.Remainder(Decimal.Remainder(Decimal.Remainder(s, 86400), 3600), 60) & "s"
        Return b
    End Function

    ''' <summary>
    ''' Applies the language to the form and to each of its MDI children; any exception is passed
    ''' back to the caller.
    ''' </summary>
    Public Sub changeLanguage(ByVal languageName As String, ByVal frm As Form)
        Dim subform As Form
        Try
            LanguageHelper.SetLanguage(languageName, frm)
            For Each subform In frm.MdiChildren
                LanguageHelper.SetLanguage(languageName, subform)
            Next subform
        Catch er As Exception
            Throw er
        End Try
    End Sub
    '读初始参数
    Public Sub ReadInitValue()
        ' Loads the saved settings into InitValue slots 0 to 6 and the IP box, builds
        ' ConfigControl from InitValue(0) through SetCurrentControl, then copies slots 3 to 5 into
        ' OperatePW; SaveConfig does the reverse copy before saving.
        InitValue(0) = My.Settings.ModName
        InitValue(1) = My.Settings.Languange
        InitValue(2) = My.Settings.COM
        InitValue(3) = My.Settings.Technician1
        InitValue(4) = My.Settings.Technician2
        InitValue(5) = My.Settings.Engineer
        InitValue(6) = My.Settings.Update
        FrmMain.IpAddr1.IpAddress = My.Settings.IpAddress
        SetCurrentControl()
        OperatePW(0, 0) = InitValue(3)
        OperatePW(0, 1) = InitValue(4)
        OperatePW(1, 0) = InitValue(5)

    End Sub
    Public Sub SaveConfig()
        InitValue(3) = OperatePW(0, 0)
        InitValue(4) = OperatePW(0, 1)
        InitValue(5) = OperatePW(1, 0)
        ' An empty slot 6 is stored as 0.
        If InitValue(6) = "" Then InitValue(6) = 0
        My.Settings.ModName = InitValue(0)
        My.Settings.Languange = InitValue(1)
        My.Settings.COM = InitValue(2)
        My.Settings.Technician1 = InitValue(3)
        My.Settings.Technician2 = InitValue(4)
        My.Settings.Engineer = InitValue(5)
        My.Settings.Update = InitValue(6)
        My.Settings.IpAddress = FrmMain.IpAddr1.IpAddress
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Encodes DataGridstr into 22 display columns, padding with spaces, and appends one hex code
    ''' per character to MenuString; characters not yet in the font tables are collected for
    ''' download, added to ByteNum and counted in Wi and ZK_Num_OHZ or ZK_Num_Label. Codes below
    ''' 128, and from 128 up to 239 (new method) or 246 (old method), take one column, so Cyrillic
    ''' letters, coded 130 to 195 by ASC_New, count as one column.
    ''' </summary>
    Public Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        Dim P1 As Integer = 1
        Dim PP2 As Integer = 0
        Dim strOneChar As String
        Dim P2 As Integer

        ' In the new method PP2 counts the columns used; P2 is also advanced inside the loop for a
        ' wide character, so it uses two of the 22 iterations.
        If PD_ZK_NewMethod() Then

            For P2 = 1 To 22
                If Len(DataGridstr) < P1 Then
                    strOneChar = " "
                Else
                    strOneChar = Mid(DataGridstr, P1, 1)
                    P1 += 1
                End If

                ' Once 22 columns are used the sub stops, so a short string still gets space
                ' padding up to that limit.
                If PP2 >= 22 Then Exit Sub
                If (ASC_New(strOneChar) < 0) Or (ASC_New(strOneChar) >= 128) Then
                    If (ASC_New(strOneChar) = 128) Or (ASC_New(strOneChar) < 240) Then
                        PP2 += 1
                    Else
                        ' A wide character arriving at column 21 would not fit in the single
                        ' column left, so it is replaced by a space.
                        P2 += 1

                        If PP2 = 21 Then
                            strOneChar = " "
                            PP2 += 1
                        Else
                            PP2 += 2
                            ' Characters found neither in the fixed nor in the new table are
                            ' appended to ZK_Info.NewZK_Str with a 4-digit code in NewZK_Unicode;
                            ' adding 65536 before Hex and taking 4 digits from position 2 pads
                            ' with zeros, so &H41 gives "0041".
                            If InStr(ZK_Info.FixZk_Str, strOneChar) = 0 And InStr(ZK_Info.NewZK_Str, strOneChar) = 0 Then
                                ZK_Info.NewZK_Str &= strOneChar
                                ZK_Info.NewZK_Unicode &= Mid(Hex(ASC_New(strOneChar) + 65536), 2, 4)
                                ByteNum &= strOneChar
                                ZK_Num_OHZ += 1
                                Wi += 1
                            End If

                            WriteChinese = True
                        End If
                    End If
                Else
                    PP2 += 1
                End If
                ' For labels nothing is added to MenuString; only the character collection above
                ' runs.
                If LabelStr Then

                Else
                    ' A character at 1-based position p of FixZk_Str is coded &HFA00 + p - 1 and
                    ' one in NewZK_Str &HF000 + p - 1; anything else keeps its own code, so the
                    ' third fixed character gives "FA02".
                    If (InStr(ZK_Info.FixZk_Str, strOneChar)) > 0 Then
                        MenuString &= Hex(InStr(ZK_Info.FixZk_Str, strOneChar) + &HFA00 - 1)
                    ElseIf InStr(ZK_Info.NewZK_Str, strOneChar) > 0 Then
                        MenuString &= Hex(InStr(ZK_Info.NewZK_Str, strOneChar) + &HF000 - 1)
                    Else
                        MenuString &= Hex(ASC_New(strOneChar))
                    End If
                End If
            Next

        Else

            ' Old method: only codes 247 and up count as wide; one in the last column becomes a
            ' space, and characters missing from StrWord and OtherStrWord are collected into
            ' OtherStrWord, or for labels into LabelStrWord when not already there.
            For P2 = 1 To 22
                If Len(DataGridstr) < P1 Then
                    strOneChar = " "
                Else
                    strOneChar = Mid(DataGridstr, P1, 1)
                    P1 += 1
                End If
                If (ASC_New(strOneChar) < 0) Or (ASC_New(strOneChar) >= 128) Then
                    If (ASC_New(strOneChar) = 128) Or (ASC_New(strOneChar) < 247) Then
                        GoTo JumAlphabet
                    Else
                        If P2 = 22 Then
                            strOneChar = " "
                        End If
                        P2 += 1
                        If strOneChar <> " " And InStr(StrWord, strOneChar) = 0 And InStr(OtherStrWord, strOneChar) = 0 Then
                            If LabelStr = False Then
                                OtherStrWord &= strOneChar
                                OtherStrWordUcode &= Mid(Hex(ASC_New(strOneChar) + 65536), 2, 4)
                                ByteNum &= strOneChar
                                ZK_Num_OHZ += 1
                                Wi += 1
                            Else
                                If InStr(LabelStrWord, strOneChar) = 0 Then
                                    LabelStrWord &= strOneChar
                                    LabelStrWordUcode &= Mid(Hex(ASC_New(strOneChar) + 65536), 2, 4)
                                    ByteNum &= strOneChar
                                    ZK_Num_Label += 1
                                    Wi += 1
                                End If
                            End If
                        End If
                        WriteChinese = True
                    End If
                End If
JumAlphabet:
                'ASCII一个字节
                If LabelStr = False Then
                    If (InStr(StrWord, strOneChar)) > 0 Then
                        MenuString &= Hex(InStr(StrWord, strOneChar) + &HFA00 - 1)
                    ElseIf InStr(OtherStrWord, strOneChar) > 0 Then
                        ' Characters of OtherStrWord are numbered after those of StrWord: with 100
                        ' characters in StrWord, the first extra one gives &HFA00 + 100 = &HFA64.
                        MenuString &= Hex(InStr(OtherStrWord, strOneChar) + &HFA00 + Len(StrWord) - 1)
                    Else
                        MenuString &= Hex(ASC_New(strOneChar))

                    End If
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Cuts sender.Text so its byte length in the system default encoding does not exceed MaxByte.
    ''' Prefixes are measured from MaxByte / 2 characters upward, and a prefix that overshoots means
    ''' a double-byte character crossed the limit, so the cut is one character earlier. When text is
    ''' cut the sub exits without moving the caret; otherwise the caret goes to the end.
    ''' </summary>
    Public Sub ChkTxtMaxByte(ByVal sender As Object, Optional ByVal MaxByte As Int32 = 20)
        Dim m As Int32
        Dim i As Int32
        Dim aa As Encoding = Encoding.Default
        Dim bb As Object = aa.GetBytes(sender.Text)
        If bb.Length > MaxByte Then
            ' Example: MaxByte 20 and twelve double-byte characters (24 bytes): the 10-character
            ' prefix is exactly 20 bytes, so the text is cut to 10 characters.
            For i = Int(MaxByte / 2) To MaxByte
                m = System.Text.Encoding.Default.GetBytes(Left(sender.Text, i)).Length
                If m = MaxByte Then
                    sender.Text = Left(sender.Text, i)
                    Exit Sub
                ElseIf m > MaxByte Then
                    sender.Text = Left(sender.Text, i - 1)
                    Exit Sub
                End If
            Next
        End If
        sender.SelectionStart = sender.Text.Length
    End Sub

    ''' <summary>
    ''' Inserts the mains node and its five children at the top of the first tree node, keyed by the
    ''' simplified Chinese names with display text in the current language; nothing happens if the
    ''' first child already shows one of the three mains texts.
    ''' </summary>
    Public Sub Mains_display_on()
        If FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "市电设置" Or FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "市電設置" Or FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "Mains" Then
            Exit Sub
        End If
        If InitValue(1) = ModuleLanguage.Chinese_S Then
            FrmMain.TreeView1.Nodes(0).Nodes.Insert(0, "市电设置", "市电设置")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(0, "市电选项", "市电选项")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(1, "市电电压", "市电电压")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(2, "市电频率", "市电频率")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(3, "电流/功率", "电流/功率")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(4, "市电解列", "市电解列")

        ElseIf InitValue(1) = ModuleLanguage.Chinese_t Then
            FrmMain.TreeView1.Nodes(0).Nodes.Insert(0, "市电设置", "市電設置")

            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(0, "市电选项", "市電選項")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(1, "市电电压", "市電電壓")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(2, "市电频率", "市電頻率")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(3, "电流/功率", "電流/功率")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(4, "市电解列", "市電解列")

        Else
            FrmMain.TreeView1.Nodes(0).Nodes.Insert(0, "市电设置", "Mains")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(0, "市电选项", "Mains Options")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(1, "市电电压", "Mains Voltage")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(2, "市电频率", "Mains Frequency")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(3, "电流/功率", "Current/Power")

            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(4, "市电解列", "Mains Decoupling")

        End If

    End Sub

    Public Sub Mains_display_off()
        ' The node is removed by its fixed key, whichever language its text is in.
        If FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "市电设置" Or FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "市電設置" Or FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "Mains" Then
            FrmMain.TreeView1.Nodes(0).Nodes("市电设置").Remove()
        End If
    End Sub

    Public Sub Mains_display_on1()
        ' Applies only to the two model names checked here; GetIfDisplayMains decides whether the
        ' mains node is shown or removed.
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8151Z" Then
            If GetIfDisplayMains() Then
                Mains_display_on()
            Else
                Mains_display_off()
            End If
        End If
    End Sub
    Public Sub SetCurrentControl()

        ' Creates ConfigControl for the model name in InitValue(0); an unknown name shows an error
        ' and leaves ConfigControl as it was, and the PLC alarm texts are initialised in every
        ' case.
        Select Case InitValue(0)
            Case "HGM8110V/L/CAN"
                ConfigControl = New HGM8110N(InitValue(0))
            Case "HGM8120V/L/CAN"
                ConfigControl = New HGM8120N(InitValue(0))
            Case "HGM8151"
                ConfigControl = New HGM8151(InitValue(0))
            Case "HGM8152"
                ConfigControl = New HGM8152(InitValue(0))
            Case "HGM8151Z"
                ConfigControl = New HGM8151Z(InitValue(0))
            Case "HGM8152Z"
                ConfigControl = New HGM8152Z(InitValue(0))
            Case "HGM8110DC"
                ConfigControl = New HGM8110DC(InitValue(0))
            Case "HGM8110DC-1"
                ConfigControl = New HGM8110DC_1(InitValue(0))
            Case "HGM8110ZDC"
                ConfigControl = New HGM8110ZDC(InitValue(0))
            Case "HGM8156"
                ConfigControl = New HGM8156(InitValue(0))

            Case "HGM8156Z"
                ConfigControl = New HGM8156Z(InitValue(0))
            Case "HGM8110LT"
                ConfigControl = New HGM8110LT(InitValue(0))
            Case "HGM8120LT"
                ConfigControl = New HGM8120LT(InitValue(0))
            Case "HGM8110Z"
                ConfigControl = New HGM8110Z(InitValue(0))
            Case "HGM8120Z"
                ConfigControl = New HGM8120Z(InitValue(0))
            Case Else
                MsgBox("InitValue(0) Error")
        End Select
        InitPLCAlarmStr()
    End Sub
    Public Sub SetMonitoringControl()
        ' Below 8000 the model name comes from InitValue(0), and an unknown name leaves
        ' MonitoringControl unchanged. From 8000 up the code in RealTimeData(170) picks the name,
        ' and an unknown code gets a name built from its number with the same class as code 8110.
        If RealTimeData(170) < 8000 Then
            Select Case InitValue(0)
                Case "HGM8110V/L/CAN"
                    MonitoringControl = New HGM8110N(InitValue(0))
                Case "HGM8120V/L/CAN"
                    MonitoringControl = New HGM8120N(InitValue(0))
                Case "HGM8151"
                    MonitoringControl = New HGM8151(InitValue(0))
                Case "HGM8152"
                    MonitoringControl = New HGM8152(InitValue(0))
                Case "HGM8151Z"
                    MonitoringControl = New HGM8151Z(InitValue(0))
                Case "HGM8152Z"
                    MonitoringControl = New HGM8152Z(InitValue(0))
                Case "HGM8156"
                    MonitoringControl = New HGM8156(InitValue(0))
                Case "HGM8156Z"
                    MonitoringControl = New HGM8156Z(InitValue(0))
                Case "HGM8110DC"
                    MonitoringControl = New HGM8110DC(InitValue(0))
                Case "HGM8110DC-1"
                    MonitoringControl = New HGM8110DC_1(InitValue(0))
                Case "HGM8110ZDC"
                    MonitoringControl = New HGM8110ZDC(InitValue(0))
                Case "HGM8110LT"
                    MonitoringControl = New HGM8110LT(InitValue(0))
                Case "HGM8120LT"
                    MonitoringControl = New HGM8120LT(InitValue(0))
                Case "HGM8110Z"
                    MonitoringControl = New HGM8110Z(InitValue(0))
                Case "HGM8120Z"
                    MonitoringControl = New HGM8120Z(InitValue(0))
            End Select
        Else
            Dim s As String

            If RealTimeData(170) = 8110 Then
                s = "HGM8110V/L/CAN"
            ElseIf RealTimeData(170) = 8120 Then
                s = "HGM8120V/L/CAN"
            ElseIf RealTimeData(170) = 8151 Then
                s = "HGM8151"
            ElseIf RealTimeData(170) = 8152 Then
                s = "HGM8152"
            ElseIf RealTimeData(170) = 8651 Then
                s = "HGM8151Z"
            ElseIf RealTimeData(170) = 8652 Then
                s = "HGM8152Z"
            ElseIf RealTimeData(170) = 8156 Then
                s = "HGM8156"
            ElseIf RealTimeData(170) = 8656 Then
                s = "HGM8156Z"
            ElseIf RealTimeData(170) = 8111 Then
                s = "HGM8110DC"
            ElseIf RealTimeData(170) = 8131 Then
                s = "HGM8110DC-1"
            ElseIf RealTimeData(170) = 8331 Then
                s = "HGM8110ZDC"
            ElseIf RealTimeData(170) = 8310 Then
                s = "HGM8110LT"
            ElseIf RealTimeData(170) = 8320 Then
                s = "HGM8120LT"
            ElseIf RealTimeData(170) = 8410 Then
                s = "HGM8110Z"
            ElseIf RealTimeData(170) = 8420 Then
                s = "HGM8120Z"
            Else
                s = "HGM" & RealTimeData(170)
            End If

            Select Case s
                Case "HGM8110V/L/CAN"
                    MonitoringControl = New HGM8110N(s)
                Case "HGM8120V/L/CAN"
                    MonitoringControl = New HGM8120N(s)
                Case "HGM8151"
                    MonitoringControl = New HGM8151(s)
                Case "HGM8152"
                    MonitoringControl = New HGM8152(s)
                Case "HGM8151Z"
                    MonitoringControl = New HGM8151Z(s)
                Case "HGM8152Z"
                    MonitoringControl = New HGM8152Z(s)
                Case "HGM8156"
                    MonitoringControl = New HGM8156(s)
                Case "HGM8156Z"
                    MonitoringControl = New HGM8156Z(s)
                Case "HGM8110DC"
                    MonitoringControl = New HGM8110DC(s)
                Case "HGM8110DC-1"
                    MonitoringControl = New HGM8110DC_1(s)
                Case "HGM8110ZDC"
                    MonitoringControl = New HGM8110ZDC(s)
                Case "HGM8110LT"
                    MonitoringControl = New HGM8110LT(s)
                Case "HGM8120LT"
                    MonitoringControl = New HGM8120LT(s)
                Case "HGM8110Z"
                    MonitoringControl = New HGM8110Z(s)
                Case "HGM8120Z"
                    MonitoringControl = New HGM8120Z(s)
                Case Else
                    MonitoringControl = New HGM8110N(s)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Widens the drop-down to the widest trimmed item text, adding a scrollbar width when there
    ''' are more items than MaxDropDownItems; it never narrows below the current DropDownWidth, and
    ''' if measuring throws the width found so far is still applied. The Graphics object is disposed
    ''' in Finally.
    ''' </summary>
    Public Sub SetCombobox_DroplistWidth(ByVal Com As ComboBox)
        Dim Width, ScreenWidth, Widthofcombox As Int16
        Dim VertScrollBarWidth As Integer
        Dim Font As Font
        Dim G As System.Drawing.Graphics
        Dim Item As String

        '设置下拉列表的宽度

        ScreenWidth = CType(Com.DropDownWidth, Int16)
        Width = 0
        Font = Com.Font
        G = Com.CreateGraphics

        VertScrollBarWidth = IIf(Com.Items.Count > Com.MaxDropDownItems, SystemInformation.VerticalScrollBarWidth, 0)
        Try
            For Each Item In Com.Items
                If Item IsNot Nothing Then
                    Widthofcombox = CInt(G.MeasureString(Item.ToString().Trim(), Font).Width + VertScrollBarWidth)
                    If ScreenWidth < Widthofcombox Then
                        ScreenWidth = Widthofcombox
                    End If
                End If
            Next
            Com.DropDownWidth = CType(ScreenWidth, Int32)
        Catch ex As Exception
            Com.DropDownWidth = CType(ScreenWidth, Int32)
            Exit Sub
        Finally
            G.Dispose()
        End Try

    End Sub
    Public Sub Check_MonitoringControl()
        ' With no controller yet, a base Controller is created and then replaced by
        ' SetMonitoringControl; otherwise the controller is rebuilt only when its ConName no
        ' longer matches the name for the current code, and unknown codes keep the existing one.
        If MonitoringControl Is Nothing Then
            MonitoringControl = New Controller
            SetMonitoringControl()
            Exit Sub
        End If
        If RealTimeData(170) = 8110 Then
            If MonitoringControl.ConName <> "HGM8110V/L/CAN" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8120 Then
            If MonitoringControl.ConName <> "HGM8120V/L/CAN" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8151 Then
            If MonitoringControl.ConName <> "HGM8151" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8152 Then
            If MonitoringControl.ConName <> "HGM8152" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8651 Then
            If MonitoringControl.ConName <> "HGM8151Z" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8652 Then
            If MonitoringControl.ConName <> "HGM8152Z" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8156 Then
            If MonitoringControl.ConName <> "HGM8156" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8656 Then
            If MonitoringControl.ConName <> "HGM8156Z" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8111 Then
            If MonitoringControl.ConName <> "HGM8110DC" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8131 Then
            If MonitoringControl.ConName <> "HGM8110DC-1" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8331 Then
            If MonitoringControl.ConName <> "HGM8110ZDC" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8310 Then
            If MonitoringControl.ConName <> "HGM8110LT" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8320 Then
            If MonitoringControl.ConName <> "HGM8120LT" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8410 Then
            If MonitoringControl.ConName <> "HGM8110Z" Then SetMonitoringControl()
        ElseIf RealTimeData(170) = 8420 Then
            If MonitoringControl.ConName <> "HGM8120Z" Then SetMonitoringControl()
        End If
    End Sub


    ''' <summary>
    ''' Waits num milliseconds (10,000 ticks each) in a busy loop that pumps messages, so UI events
    ''' and timers keep running during the delay.
    ''' </summary>
    Public Sub DelayTime(ByVal num As Long)
        Dim bb11 As System.DateTime = System.DateTime.Now
        Dim bb22 As System.DateTime
        Do
            My.Application.DoEvents()
            bb22 = System.DateTime.Now
        Loop While (bb22.Ticks - bb11.Ticks < num * 10000)

    End Sub
    Public Function GetIfDisplayMains() As Boolean
        ' True when any of eight IndataConfig words, 15 apart from 533 to 638, equals 43.
        If IndataConfig(533) = 43 _
         Or IndataConfig(548) = 43 _
         Or IndataConfig(563) = 43 _
         Or IndataConfig(578) = 43 _
         Or IndataConfig(593) = 43 _
         Or IndataConfig(608) = 43 _
         Or IndataConfig(623) = 43 _
         Or IndataConfig(638) = 43 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Rewrites the device's standard character table: reads the character count and codes from
    ''' ZKUcode_Addr, clears the extra and label tables, writes three zero counts back, then sends
    ''' function 9 with 0 and 1, the GetZiku data for every standard character, and function 9 with
    ''' 2. A failed write restarts the whole sequence, up to three attempts in all; a failed read,
    ''' or the third failed attempt, returns False.
    ''' </summary>
    Public Function RestoreStandardCharDB() As Boolean
        '1.读汉字实际有多少 2.汉字区域读多少 3将汉字和英文重新保存
        FrmMain.ToolStripProgressBar1.Visible = True '20.2.12 原进度条不能一次加到100，用于标示操作完成

        FrmMain.ToolStripProgressBar1.Value = 5
        Dim strChar As String
        Dim ReadZKErrNum As Integer = 3
        Dim i As Integer
JumpHere1:
        If Not ReadWriteData(ModAddr, 3, ZKUcode_Addr, 4) Then GoTo Err2
        ' The count is taken from InData(0) and the codes from InData(0) onward, so both reads
        ' rely on being stored at offset 0.
        ZK_Num_HZ = InData(0)
        ZK_Num_OHZ = 0
        ZK_Num_OASC = 0
        ZK_Num_Label = 0
        If Not ReadWriteData(ModAddr, 3, ZKUcode_Addr + 4, ZK_Num_HZ) Then GoTo Err2
        StrWordUcode = ""
        StrWord = ""
        OtherStrWordUcode = ""
        OtherStrWord = ""
        OtherStrAscUcode = ""
        OtherStrAsc = ""
        LabelStrWordUcode = ""
        LabelStrWord = ""
        For i = &H0 To ZK_Num_HZ - 1
            ' Each code is padded to four hex digits and also turned back into a character with
            ' Chr_New, so StrWord and StrWordUcode stay aligned position by position.
            strChar = Mid(Hex(InData(i) + 65536), 2, 4)
            StrWordUcode &= strChar
            StrWord &= Chr_New(CInt("&h" & strChar))
        Next i
        FrmMain.ToolStripProgressBar1.Value = 10
        ' ByteNum becomes 12 hex characters holding the lengths of OtherStrWord, OtherStrAsc and
        ' LabelStrWord as 16-bit counts, all "0000" here since those strings were just cleared;
        ' function 10 writes them as 6 bytes at ZKUcode_Addr + 2.
        ByteNum = Mid(Hex(Len(OtherStrWord) + 65536), 2, 4) & Mid(Hex(Len(OtherStrAsc) + 65536), 2, 4) & Mid(Hex(Len(LabelStrWord) + 65536), 2, 4)

        If Not ReadWriteZiKu(0, 10, ZKUcode_Addr + 2, Len(ByteNum), ByteNum) Then GoTo Err1
        FrmMain.ToolStripProgressBar1.Value = 12

        '写字库
        If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 0) Then GoTo Err1

        If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 1) Then GoTo Err1
        ByteNum = ""
        For i = 1 To Len(StrWord)
            ' The GetZiku text for every standard character is concatenated and written from
            ' HGM9500_Chinese_Addr in chunks; NowWriteZK makes ReadWriteZiKu step the progress bar
            ' by 5 per chunk.
            ByteNum &= GetZiku(CUShort(ASC_New(Mid(StrWord, i, 1))))
        Next i
        NowWriteZK = True
        If Not ReadWriteZiKu(0, 10, HGM9500_Chinese_Addr, Len(ByteNum), ByteNum) Then GoTo Err1
        If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 2) Then GoTo Err1
        ByteNum = ""
        NowWriteZK = False
        ComCmd.RestoreStandardCharDB = False
        FrmMain.ToolStripProgressBar1.Value = 0
        FrmMain.ToolStripProgressBar1.Visible = False
        Return True
Err1:
        ' Any write failure jumps back to re-read the table from the start, while a read failure
        ' goes straight to Err2.
        If ReadZKErrNum > 1 Then
            ReadZKErrNum -= 1
            GoTo JumpHere1
        End If

Err2:
        ComCmd.RestoreStandardCharDB = False
        RestoreStandardCharDB = False

    End Function

    Public Sub AddComboItem(ByRef Combo As ComboBox, ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String)
        ' Replaces the items with the list for the current language, English for any value other
        ' than the two Chinese ones.
        Combo.Items.Clear()
        If InitValue(1) = ModuleLanguage.Chinese_S Then
            Combo.Items.AddRange(Str_C)
        ElseIf InitValue(1) = ModuleLanguage.Chinese_t Then
            Combo.Items.AddRange(Str_TW)
        Else
            Combo.Items.AddRange(Str_E)
        End If
    End Sub

    ''' <summary>
    ''' Downloads newly collected characters. An empty NewZK_Str returns True at once; otherwise
    ''' ClrFlashZK_New followed by WriteFlashZK_New is tried up to three times, and only after that
    ''' succeeds is WriteUcode_New tried up to three times. ReadUnicode runs in Finally on every
    ''' exit, including the early True and any exception.
    ''' </summary>
    Public Function NewZK_Write() As Boolean
        Dim i As Integer
        Try

            Dim res1 As Boolean = False
            If Len(ZK_Info.NewZK_Str) = 0 Then
                Return True
            End If
            i = 0
            Do

                If ClrFlashZK_New() = False Then
                ElseIf WriteFlashZK_New = False Then
                Else
                    res1 = True
                    Exit Do
                End If
                i += 1
                If i > 2 Then
                    Exit Do
                End If
            Loop
            If res1 Then
                res1 = False
                i = 0
                Do
                    If WriteUcode_New = False Then

                    Else
                        res1 = True
                        Exit Do
                    End If

                    i += 1
                    If i > 2 Then
                        Exit Do
                    End If
                Loop
                Return res1
            Else
                Return False
            End If

        Catch ex As Exception

            Return False
        Finally
            ReadUnicode()
        End Try
    End Function
    ''' <summary>
    ''' Checks downloaded patterns by reading them back: returns 0 when the read fails, 2 when the
    ''' bytes differ from GetZiku's in count or value, and 1 when they match.
    ''' </summary>
    Public Function CheckZK() As Integer
        readzkList.Clear()
        bzzkList.Clear()
        Dim intI As Integer
        Dim strChar As String = ""
        Dim strChar11 As String
        ' Under 5 new characters all are read back from HGM9500_Chinese_Addr; otherwise only the
        ' last 5, starting (NewZK_Num - 5) * 24 bytes in, so 8 new characters start 72 bytes in
        ' and read 120. The read sizes assume 24 bytes per character, and DataLeng is in hex
        ' characters (twice the byte count).
        If ZK_Info.NewZK_Num < 5 Then
            For intI = 1 To ZK_Info.NewZK_Num
                strChar &= GetZiku(ASC_New(Mid(ZK_Info.NewZK_Str, intI, 1)))
            Next intI
            For intI = 1 To Len(strChar) / 2
                bzzkList.Add(CByte("&H" & Mid(strChar, (intI - 1) * 2 + 1, 2)))
            Next


            If Not ReadWriteZiKu(0, 11, HGM9500_Chinese_Addr, ZK_Info.NewZK_Num * 24 * 2, "0") Then Return 0
        Else
            strChar11 = Right(ZK_Info.NewZK_Str, 5)
            For intI = 1 To 5
                strChar &= GetZiku(ASC_New(Mid(strChar11, intI, 1)))
            Next
            For intI = 1 To Len(strChar) / 2
                bzzkList.Add(CByte("&H" & Mid(strChar, (intI - 1) * 2 + 1, 2)))
            Next


            If Not ReadWriteZiKu(0, 11, HGM9500_Chinese_Addr + (ZK_Info.NewZK_Num - 5) * 24, 12 * 10 * 2, "0") Then Return 0
        End If


        ' A count mismatch, such as a read that stored nothing in readzkList, counts as a
        ' difference.
        If readzkList.Count <> bzzkList.Count Then
            Return 2
        End If
        For intI = 0 To bzzkList.Count - 1
            If bzzkList(intI) <> readzkList(intI) Then
                Return 2
            End If
        Next

        Return 1
    End Function

    Public Function GetMonitorValue(ByVal monitorValue As UInt16, Optional ByVal Point As Integer = -1, Optional ByVal OnlyValue As Boolean = False) As String
        ' &H7FFF and &H7FFE are shown as "++++" and "####" unless OnlyValue is set; other values
        ' are read as signed and scaled by Point decimal places, so &HFF9C (-100) with Point 1
        ' gives "-10.0" and any other Point gives the plain integer.
        If monitorValue = &H7FFF And Not OnlyValue Then
            Return "++++"
        ElseIf monitorValue = &H7FFE And Not OnlyValue Then
            Return "####"
        Else
            If Point = 1 Then
                Return Format(Cint16(monitorValue) / 10, "0.0")
            ElseIf Point = 2 Then
                Return Format(Cint16(monitorValue) / 100, "0.00")
            ElseIf Point = 3 Then
                Return Format(Cint16(monitorValue) / 1000, "0.000")
            ElseIf Point = 4 Then
                Return Format(Cint16(monitorValue) / 10000, "0.0000")
            Else
                Return Cint16(monitorValue)
            End If
        End If
    End Function

    Public Function CU16toUInt32(ByVal H16 As UInt16, ByVal L16 As UInt16) As UInt32
        ' Unsigned counterpart of CU16toInt32: H16 = &H0001, L16 = &H0002 gives 65538.
        Return (CType(H16, UInt32) << 16) + L16
    End Function
    Public Function ASC_New(ByVal str As String) As Integer
        ' Codes the 66 Cyrillic letters in gb as 130 onward in string order, lower case first and
        ' then upper case, and any other character by AscW.
        Dim gb As String = "абвгдеёжзийклмнопрстуфхцчшщъыьэюяАБВГДЕЁЖЗИЙКЛМНОПРСТУФХЦЧШЩЪЫЬЭЮЯ"
        If gb.IndexOf(str) >= 0 Then
            Return 130 + gb.IndexOf(str)
        Else
            Return AscW(str)
        End If
    End Function
    ''' <summary>
    ''' Reverses ASC_New for 130 to 195 (130 + 65); every other value goes through ChrW.
    ''' </summary>
    Public Function Chr_New(ByVal int As Integer) As Char
        Dim gb As String = "абвгдеёжзийклмнопрстуфхцчшщъыьэюяАБВГДЕЁЖЗИЙКЛМНОПРСТУФХЦЧШЩЪЫЬЭЮЯ"
        If int >= 130 And int <= 195 Then
            Return Mid(gb, int - 130 + 1, 1)
        Else
            Return ChrW(int)
        End If

    End Function

End Module
