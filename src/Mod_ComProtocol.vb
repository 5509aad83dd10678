''' <summary>
''' The register map the communication code shares: configuration offsets, the name-to-offset
''' enums of the alarm tables, the live-data, calibration, glyph and PLC addresses, and the data
''' those reads fill. Each value says where in the code it comes from. Values the code does not give
''' are marked "not given by the code" and are a free choice, kept clear of every block the code
''' reads.
''' </summary>
Module Mod_ComProtocol

#Region "配置偏移"
    ''' <summary>
    ''' Offsets into IndataConfig for Frm_GSM. Word 178 is the master switch, and the five numbers
    ''' follow as one switch word and ten text words each (switches at 179, 190, 201, 212 and 223).
    ''' Frm_GSM adds 178 to the 电话号码 members, whose names carry the TelIndex it passes (11, 21,
    ''' 31, 41, 51), so number 1 starts at 178 + 2 = 180. 通讯转换器站点信息 is used as an
    ''' IndataConfig index as it stands: WriteValueDes keeps the length in word 234 and the text in
    ''' 235 to 253, which ReadValueDes reads from this member.
    ''' </summary>
    Public Enum HGM7200_Config_GSM
        电话号码11 = 2
        电话号码21 = 13
        电话号码31 = 24
        电话号码41 = 35
        电话号码51 = 46
        通讯转换器站点信息 = 235
    End Enum

    ''' <summary>
    ''' Start of a sensor label in IndataConfig for Common.ByteDataN. No caller names a member; an
    ''' enum needs one, and this is the first sensor label's slot that Config_string_Conversion_A
    ''' and _B use.
    ''' </summary>
    Public Enum HGM7200_Config_Sensor
        传感器1字符串 = 336
    End Enum
#End Region

#Region "报警位偏移"
    ' The JianKongN enums give the bit offset (0 to 15) of a named alarm or state inside word N - 1
    ' of the live bit data; Initial_Value.AlarmName adds it to the group start (N - 1) * 16 after
    ' Enum.Parse finds the name. Each range below fills the offsets that the fixed labels written
    ' around that loop leave free, and all three languages parse these same names.

    ''' <summary>Group 8: inputs 1 to 12 shut down at offsets 0 to 11; PLC labels take 12 to 15.</summary>
    Public Enum JianKong9
        输入口1停机 = 0
        输入口2停机
        输入口3停机
        输入口4停机
        输入口5停机
        输入口6停机
        输入口7停机
        输入口8停机
        输入口9停机
        输入口10停机
        输入口11停机
        输入口12停机
    End Enum

    ''' <summary>Group 10: offsets 0 to 3 are fixed labels, expansion inputs 1 to 12 take 4 to 15.</summary>
    Public Enum Jiankong11
        扩展开关输入1 = 4
        扩展开关输入2
        扩展开关输入3
        扩展开关输入4
        扩展开关输入5
        扩展开关输入6
        扩展开关输入7
        扩展开关输入8
        扩展开关输入9
        扩展开关输入10
        扩展开关输入11
        扩展开关输入12
    End Enum

    ''' <summary>
    ''' Group 11: expansion inputs 13 to 16 at offsets 0 to 3, the input-module labels fixed at 4 to
    ''' 7, and 保留6 to 保留13 at 8 to 15.
    ''' </summary>
    Public Enum Jiankong12
        扩展开关输入13 = 0
        扩展开关输入14
        扩展开关输入15
        扩展开关输入16
        保留6 = 8
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
    End Enum

    ''' <summary>Group 12: fixed trips at 0 to 3, inputs 1 to 10 at 4 to 13, fixed 14 and 15.</summary>
    Public Enum Jiankong13
        输入口1跳闸停机 = 4
        输入口2跳闸停机
        输入口3跳闸停机
        输入口4跳闸停机
        输入口5跳闸停机
        输入口6跳闸停机
        输入口7跳闸停机
        输入口8跳闸停机
        输入口9跳闸停机
        输入口10跳闸停机
    End Enum

    ''' <summary>Group 14: PLC 17 to 20 and two fixed labels at 0 to 5, expansion inputs 1 to 10 at 6 to 15.</summary>
    Public Enum JianKong15
        扩展开关输入1 = 6
        扩展开关输入2
        扩展开关输入3
        扩展开关输入4
        扩展开关输入5
        扩展开关输入6
        扩展开关输入7
        扩展开关输入8
        扩展开关输入9
        扩展开关输入10
    End Enum

    ''' <summary>Group 15: expansion inputs 11 to 16 at 0 to 5; the mains trips are fixed at 6 to 15.</summary>
    Public Enum Jiankong16
        扩展开关输入11 = 0
        扩展开关输入12
        扩展开关输入13
        扩展开关输入14
        扩展开关输入15
        扩展开关输入16
    End Enum

    ''' <summary>Group 16: fixed trips at 0 to 3, inputs 1 to 10 at 4 to 13, fixed 14 and 15.</summary>
    Public Enum JianKong17
        输入口1跳闸不停机 = 4
        输入口2跳闸不停机
        输入口3跳闸不停机
        输入口4跳闸不停机
        输入口5跳闸不停机
        输入口6跳闸不停机
        输入口7跳闸不停机
        输入口8跳闸不停机
        输入口9跳闸不停机
        输入口10跳闸不停机
    End Enum

    ''' <summary>Group 18: PLC 17 to 20 and two fixed labels at 0 to 5, expansion inputs 1 to 10 at 6 to 15.</summary>
    Public Enum Jiankong19
        扩展开关输入1 = 6
        扩展开关输入2
        扩展开关输入3
        扩展开关输入4
        扩展开关输入5
        扩展开关输入6
        扩展开关输入7
        扩展开关输入8
        扩展开关输入9
        扩展开关输入10
    End Enum

    ''' <summary>Group 19: expansion inputs 11 to 16 at 0 to 5; model labels are fixed at 6 to 15.</summary>
    Public Enum JianKong20
        扩展开关输入11 = 0
        扩展开关输入12
        扩展开关输入13
        扩展开关输入14
        扩展开关输入15
        扩展开关输入16
    End Enum

    ''' <summary>Group 27: fixed labels at 0 to 2, expansion inputs 1 to 13 at 3 to 15.</summary>
    Public Enum JianKong28
        扩展开关输入1 = 3
        扩展开关输入2
        扩展开关输入3
        扩展开关输入4
        扩展开关输入5
        扩展开关输入6
        扩展开关输入7
        扩展开关输入8
        扩展开关输入9
        扩展开关输入10
        扩展开关输入11
        扩展开关输入12
        扩展开关输入13
    End Enum

    ''' <summary>Group 28: expansion inputs 14 to 16 at 0 to 2; mains warnings are fixed at 3 to 15.</summary>
    Public Enum JianKong29
        扩展开关输入14 = 0
        扩展开关输入15
        扩展开关输入16
    End Enum

    ''' <summary>Group 29: input warnings 1 to 12 at 0 to 11; PLC 1 to 4 are fixed at 12 to 15.</summary>
    Public Enum JianKong30
        输入口1警告 = 0
        输入口2警告
        输入口3警告
        输入口4警告
        输入口5警告
        输入口6警告
        输入口7警告
        输入口8警告
        输入口9警告
        输入口10警告
        输入口11警告
        输入口12警告
    End Enum

    ''' <summary>Group 33: input indications 1 to 10 at 0 to 9; fixed labels at 10 to 15.</summary>
    Public Enum JianKong34
        输入口1指示 = 0
        输入口2指示
        输入口3指示
        输入口4指示
        输入口5指示
        输入口6指示
        输入口7指示
        输入口8指示
        输入口9指示
        输入口10指示
    End Enum

    ''' <summary>Group 34: expansion inputs 1 to 8 (or the GSM states) fixed at 0 to 7, inputs 9 to 16 at 8 to 15.</summary>
    Public Enum JianKong35
        扩展开关输入9 = 8
        扩展开关输入10
        扩展开关输入11
        扩展开关输入12
        扩展开关输入13
        扩展开关输入14
        扩展开关输入15
        扩展开关输入16
    End Enum

    ''' <summary>
    ''' Group 35 (word 35): the emergency stop at 0 and input n at offset n. AlarmName asks for
    ''' inputs 1 to 7; HGM9560_Monitor asks for 1 to 8, one per picture in its Panel2.
    ''' </summary>
    Public Enum JianKong36
        输入口1状态 = 1
        输入口2状态
        输入口3状态
        输入口4状态
        输入口5状态
        输入口6状态
        输入口7状态
        输入口8状态
    End Enum

    ''' <summary>Group 36: four expansion input modules of four inputs, module j input n at (j - 1) * 4 + n - 1.</summary>
    Public Enum JianKong37
        扩展输入模块1输入口1状态 = 0
        扩展输入模块1输入口2状态
        扩展输入模块1输入口3状态
        扩展输入模块1输入口4状态
        扩展输入模块2输入口1状态
        扩展输入模块2输入口2状态
        扩展输入模块2输入口3状态
        扩展输入模块2输入口4状态
        扩展输入模块3输入口1状态
        扩展输入模块3输入口2状态
        扩展输入模块3输入口3状态
        扩展输入模块3输入口4状态
        扩展输入模块4输入口1状态
        扩展输入模块4输入口2状态
        扩展输入模块4输入口3状态
        扩展输入模块4输入口4状态
    End Enum

    ''' <summary>
    ''' Group 37 (word 37): fuel and start relays at 0 and 1, programmable output n at n + 1.
    ''' AlarmName asks for outputs 1 to 6; HGM9560_Monitor asks for 1 to 8, one per picture in its
    ''' Panel3.
    ''' </summary>
    Public Enum JianKong38
        可编程输出口1状态 = 2
        可编程输出口2状态
        可编程输出口3状态
        可编程输出口4状态
        可编程输出口5状态
        可编程输出口6状态
        可编程输出口7状态
        可编程输出口8状态
    End Enum

    ''' <summary>Group 38: expansion output modules 1 and 2, eight outputs each, at 0 to 15.</summary>
    Public Enum JianKong39
        扩展输出模块1输出口1状态 = 0
        扩展输出模块1输出口2状态
        扩展输出模块1输出口3状态
        扩展输出模块1输出口4状态
        扩展输出模块1输出口5状态
        扩展输出模块1输出口6状态
        扩展输出模块1输出口7状态
        扩展输出模块1输出口8状态
        扩展输出模块2输出口1状态
        扩展输出模块2输出口2状态
        扩展输出模块2输出口3状态
        扩展输出模块2输出口4状态
        扩展输出模块2输出口5状态
        扩展输出模块2输出口6状态
        扩展输出模块2输出口7状态
        扩展输出模块2输出口8状态
    End Enum

    ''' <summary>Group 39: expansion output modules 3 and 4.</summary>
    Public Enum JianKong40
        扩展输出模块3输出口1状态 = 0
        扩展输出模块3输出口2状态
        扩展输出模块3输出口3状态
        扩展输出模块3输出口4状态
        扩展输出模块3输出口5状态
        扩展输出模块3输出口6状态
        扩展输出模块3输出口7状态
        扩展输出模块3输出口8状态
        扩展输出模块4输出口1状态
        扩展输出模块4输出口2状态
        扩展输出模块4输出口3状态
        扩展输出模块4输出口4状态
        扩展输出模块4输出口5状态
        扩展输出模块4输出口6状态
        扩展输出模块4输出口7状态
        扩展输出模块4输出口8状态
    End Enum

    ''' <summary>Group 40: expansion output modules 5 and 6.</summary>
    Public Enum JianKong41
        扩展输出模块5输出口1状态 = 0
        扩展输出模块5输出口2状态
        扩展输出模块5输出口3状态
        扩展输出模块5输出口4状态
        扩展输出模块5输出口5状态
        扩展输出模块5输出口6状态
        扩展输出模块5输出口7状态
        扩展输出模块5输出口8状态
        扩展输出模块6输出口1状态
        扩展输出模块6输出口2状态
        扩展输出模块6输出口3状态
        扩展输出模块6输出口4状态
        扩展输出模块6输出口5状态
        扩展输出模块6输出口6状态
        扩展输出模块6输出口7状态
        扩展输出模块6输出口8状态
    End Enum

    ''' <summary>Group 41: expansion output modules 7 and 8.</summary>
    Public Enum JianKong42
        扩展输出模块7输出口1状态 = 0
        扩展输出模块7输出口2状态
        扩展输出模块7输出口3状态
        扩展输出模块7输出口4状态
        扩展输出模块7输出口5状态
        扩展输出模块7输出口6状态
        扩展输出模块7输出口7状态
        扩展输出模块7输出口8状态
        扩展输出模块8输出口1状态
        扩展输出模块8输出口2状态
        扩展输出模块8输出口3状态
        扩展输出模块8输出口4状态
        扩展输出模块8输出口5状态
        扩展输出模块8输出口6状态
        扩展输出模块8输出口7状态
        扩展输出模块8输出口8状态
    End Enum

    ''' <summary>Group 42: expansion output modules 9 and 10.</summary>
    Public Enum JianKong43
        扩展输出模块9输出口1状态 = 0
        扩展输出模块9输出口2状态
        扩展输出模块9输出口3状态
        扩展输出模块9输出口4状态
        扩展输出模块9输出口5状态
        扩展输出模块9输出口6状态
        扩展输出模块9输出口7状态
        扩展输出模块9输出口8状态
        扩展输出模块10输出口1状态
        扩展输出模块10输出口2状态
        扩展输出模块10输出口3状态
        扩展输出模块10输出口4状态
        扩展输出模块10输出口5状态
        扩展输出模块10输出口6状态
        扩展输出模块10输出口7状态
        扩展输出模块10输出口8状态
    End Enum

    ''' <summary>Group 43: four lamps and four LEDs fixed at 0 to 7, 保留1 to 保留8 at 8 to 15.</summary>
    Public Enum JianKong44
        保留1 = 8
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
    End Enum

    ''' <summary>Group 44: seven mains states fixed at 0 to 6, 保留1 to 保留9 at 7 to 15.</summary>
    Public Enum JianKong45
        保留1 = 7
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
    End Enum
#End Region

#Region "事件代码"
    ''' <summary>
    ''' Codes of the start and stop events (event type 0, low byte of the record's first word) that
    ''' Common.EventLogName names, in the order it lists them. The numbers are not given by the
    ''' code: they are numbered from 0 in that order.
    ''' </summary>
    Public Enum SMSGSM_LogNr
        手动开机
        手动停机
        自动停机
        远端不带载开机
        远端带载开机
        输入口市电异常开机
        市电异常开机
        调度不带载开机
        调度带载开机
        需求开机
        孤岛开机
        模块停止
        模块上电
        母排合闸
        母排分闸
    End Enum
#End Region

#Region "监控地址"
    ''' <summary>
    ''' Start of the 294-word live block that WorkMain reads into RealTimeData (RealTimeData(k) is
    ''' register JianKongAddr + k). Not given by the code: 39 puts the block right before the 12 DC
    ''' words WorkMain reads from register 333 (39 + 294 = 333). CalcPYAdr lists it beside 0 and 1000,
    ''' so it is neither.
    ''' </summary>
    Public Const JianKongAddr As UInt16 = 39
    ''' <summary>
    ''' RealTimeData index of the model code (8110, 8120, ...), the word ReadModConfig tests as
    ''' RealTimeData(170); the version follows at 171.
    ''' </summary>
    Public Const JianKongVerAddr As UInt16 = 170
    ''' <summary>RealTimeData index of the version, RealTimeData(171) in ReadModConfig.</summary>
    Public Const JianKongVerVerAddr As UInt16 = 171
#End Region

#Region "校准地址"
    ' The calibration addresses are registers below 65536 (ReadWriteData sends them in two bytes),
    ' so the device address in the upper 16 bits of ComCmd.WriteJZData is 0 for these writes.

    ''' <summary>
    ''' 57 calibration words read into JZSJData(0) to JZSJData(56) (WorkMain step 10); the first
    ''' is the control type (step 2). Not given by the code.
    ''' </summary>
    Public Const CompanyJZAddr As UInt16 = 20000
    ''' <summary>Six DC ratio words read into JZSJData_DC(0) to (5). Not given by the code.</summary>
    Public Const CompanyJZAddr_DC As UInt16 = 20100
    ''' <summary>24 AIN24 readings into AIN24_RValue (WorkMain step 2). Not given by the code.</summary>
    Public Const AIN24_Value_Addr As UInt16 = 20200
    ''' <summary>25 AIN24 coefficients into AIN24_RXishu. Not given by the code.</summary>
    Public Const AIN24_Xishu_Addr As UInt16 = 20300
    ''' <summary>10 AIN24 words into AIN24_15_19. Not given by the code.</summary>
    Public Const AIN24_15_19_Addr As UInt16 = 20400

    ''' <summary>
    ''' One channel set of the voltage/current calibration page: GenVolt from RealTimeData 31 to 33
    ''' and 28 to 30, PFM 80 to 82, Current 48 to 51 (or 87), SensorD the seven sensors; RXishu holds
    ''' the matching JZSJData coefficients.
    ''' </summary>
    Public Class _JZData
        Public GenVolt(5) As UInt16
        Public PFM(2) As UInt16
        Public Current(3) As UInt16
        Public SensorD(6) As UInt16
    End Class
    Public RValue As New _JZData
    Public RXishu As New _JZData
    ''' <summary>The ModConfig(88) value the page last scaled the voltage references for.</summary>
    Public GensACSystem As UInt16
    ' The reference values entered on the page, kept between openings by LoadXSValue/SaveXSValue.
    Public Gen_U1 As Decimal
    Public Gen_U2 As Decimal
    Public Gen_U3 As Decimal
    Public Gen_U12 As Decimal
    Public Gen_U23 As Decimal
    Public Gen_U31 As Decimal
    Public Load_I1 As Decimal
    Public Load_I2 As Decimal
    Public Load_I3 As Decimal
    Public Load_IN As Decimal
    Public Voltage_B As Decimal
    Public Voltage_D As Decimal
    Public Voltage_DC_U As Decimal
    Public Voltage_DC_I As Decimal
    Public Sensor_Temp As Decimal
    Public Sensor_Pressure As Decimal
    Public Sensor_Level As Decimal
    Public Sensor_Flexible1 As Decimal
    Public Sensor_Flexible2 As Decimal
#End Region

#Region "字库地址"
    ''' <summary>
    ''' Header of the character table: four words (the counts, or in the newer layout word 1 the
    ''' entries in use and word 3 the maximum) and the entries from ZKUcode_Addr + 4. Read as
    ''' registers; ReadWriteZiKu writes the same table at byte offsets from it (+2 the counts, +8
    ''' the entries). Not given by the code.
    ''' </summary>
    Public Const ZKUcode_Addr As UInt16 = 21000
    ' The flash areas ReadWriteZiKu addresses with 32 bits. None is given by the code; each is put
    ' on its own 64 KB boundary here.
    ''' <summary>Glyph table of the models other than 8110/8120: glyph n at n * 24 (glyphs 257 on at + 6144).</summary>
    Public Const Chinese_Addr As UInt32 = &H10000UI
    ''' <summary>Glyph table of 8110/8120: glyph n at n * 24.</summary>
    Public Const HGM9500_Chinese_Addr As UInt32 = &H20000UI
    ''' <summary>Area ClrFlashZK clears when WriteOther is set.</summary>
    Public Const HGM9500_Other_Addr As UInt32 = &H30000UI
    ''' <summary>Menu strings, written in &amp;H800-byte blocks by WriteFlashString.</summary>
    Public Const mainotherString_Addr As UInt32 = &H40000UI
    ''' <summary>Menu strings of HGM9500_WriteFlashString.</summary>
    Public Const HGM9500_mainotherString_Addr As UInt32 = &H50000UI
    ''' <summary>The same for HGM8110Z/HGM8120Z from version &amp;H13.</summary>
    Public Const HGM9500_mainotherString_Addr_V19 As UInt32 = &H60000UI
    ''' <summary>The 272 x 60-byte picture of WritePicture.</summary>
    Public Const WritePic_Addr As UInt32 = &H70000UI

    ''' <summary>
    ''' The 12 x 12 glyph of one character as 48 hex digits (24 bytes): every caller sends or
    ''' compares 24 bytes a character (CheckZK reads NewZK_Num * 24).
    ''' </summary>
    Public Function GetZiku(ByVal StrUcode As UInt16) As String
        Return Controller.GetZiku12_12(StrUcode)
    End Function
#End Region

#Region "曲线"
    ''' <summary>The eight points Frm_curve8 and Frm_curve8_8100Z draw and edit.</summary>
    Public Structure _DisCurve
        Dim Points() As Point
    End Structure
    Public DisCurve As _DisCurve
#End Region

#Region "PLC"
    ' Twenty timers and twenty counters, as PLC_DebugData (Define.Enums.vb) names them.
    Public PLC_Timer_Data(19) As UInt16
    Public PLC_Counter_Data(19) As UInt16
    ''' <summary>
    ''' Twenty functions of 30 bytes: String_Conversion_Postion_PLC puts the 20-byte label of
    ''' function n at 10 + 30 * (n - 1), the last at 580.
    ''' </summary>
    Public PLC_Function_Data(599) As Byte
    ''' <summary>Rows of PLC_Logic_Data in use; a new configuration sets it to 0.</summary>
    Public PLC_Count As UInt16
    ''' <summary>The logic program, one row per word: its high byte, then its low byte.</summary>
    Public PLC_Logic_Data(,) As Byte
    ''' <summary>Read from register 50000 (WorkMain step 2), one word per PLC_DebugData member.</summary>
    Public PLC_Debug_Data(PLC_DebugData.Var1H) As UInt16

    ''' <summary>
    ''' Start of the PLC program registers: 20 timers, 20 counters, the 600 function bytes two to a
    ''' word (high byte first), the count, then the logic words. Not given by the code.
    ''' </summary>
    Public Const PLC_Addr As UInt16 = 51000

    ''' <summary>
    ''' Reads the PLC program. The reads land in InData from 0 (no CalcPYAdr slot), where
    ''' ReadModConfig has just put the configuration, so InData is put back afterwards.
    ''' </summary>
    Public Function ReadPLCData() As Boolean
        Dim Keep() As UInt16 = CType(InData.Clone(), UInt16())
        ReadPLCData = False
        If ReadWriteData(ModAddr, 3, PLC_Addr, 341, 0) Then
            For i As Integer = 0 To 19
                PLC_Timer_Data(i) = InData(i)
                PLC_Counter_Data(i) = InData(20 + i)
            Next
            For i As Integer = 0 To 299
                PLC_Function_Data(2 * i) = InData(40 + i) >> 8
                PLC_Function_Data(2 * i + 1) = InData(40 + i) And &HFF
            Next
            PLC_Count = InData(340)
            If PLC_Count = 0 Then
                ReadPLCData = True
            ElseIf ReadWriteData(ModAddr, 3, PLC_Addr + 341, PLC_Count, 0) Then
                ReDim PLC_Logic_Data(PLC_Count - 1, 1)
                For i As Integer = 0 To PLC_Count - 1
                    PLC_Logic_Data(i, 0) = InData(i) >> 8
                    PLC_Logic_Data(i, 1) = InData(i) And &HFF
                Next
                ReadPLCData = True
            End If
        End If
        InData = Keep
    End Function

    ''' <summary>
    ''' Writes the PLC program word by word with function 6, as WriteConfig writes the
    ''' configuration. A failure stops it and sets WorkNum = 0, as WritePicture does.
    ''' </summary>
    Public Function WritePLCData() As Boolean
        Dim Words As New List(Of UInt16)
        Words.AddRange(PLC_Timer_Data)
        Words.AddRange(PLC_Counter_Data)
        For i As Integer = 0 To 299
            Words.Add(PLC_Function_Data(2 * i) * 256 + PLC_Function_Data(2 * i + 1))
        Next
        Words.Add(PLC_Count)
        For i As Integer = 0 To PLC_Count - 1
            Words.Add(PLC_Logic_Data(i, 0) * 256 + PLC_Logic_Data(i, 1))
        Next
        For i As Integer = 0 To Words.Count - 1
            If Not ReadWriteData(0, 6, PLC_Addr + i, Words(i), 0) Then
                WorkNum = 0
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>The first Rows rows of a two-dimensional array, laid end to end.</summary>
    Public Function TwoToOneArray(ByVal Data(,) As Byte, ByVal Rows As Integer) As Byte()
        Dim Width As Integer = Data.GetLength(1)
        Dim Result(Rows * Width - 1) As Byte
        For i As Integer = 0 To Rows - 1
            For j As Integer = 0 To Width - 1
                Result(i * Width + j) = Data(i, j)
            Next
        Next
        Return Result
    End Function
#End Region

#Region "端口"
    ''' <summary>
    ''' Lists the ports InitValue(2) can name (the serial ports found, USB and TCP/IP) in the port
    ''' menu and the toolbar port box and marks the one in use. Choosing a menu item makes it the
    ''' port; OpenCom opens it on the next connection step.
    ''' </summary>
    Public Sub ComCheck()
        Dim Ports As New List(Of String)(IO.Ports.SerialPort.GetPortNames())
        Ports.Add("USB")
        Ports.Add("TCP/IP")
        ' A saved port that the machine does not list (a pseudo-terminal, say) stays choosable.
        If InitValue(2) <> "" AndAlso Not Ports.Contains(InitValue(2)) Then Ports.Add(InitValue(2))
        FrmMain.端口UToolStripMenuItem.DropDownItems.Clear()
        FrmMain.ToolStripSplitButton1.Items.Clear()
        For Each Port As String In Ports
            Dim Item As New ToolStripMenuItem(Port)
            Item.Checked = (Port = InitValue(2))
            AddHandler Item.Click, AddressOf PortItem_Click
            FrmMain.端口UToolStripMenuItem.DropDownItems.Add(Item)
            FrmMain.ToolStripSplitButton1.Items.Add(Port)
        Next
        FrmMain.ToolStripSplitButton1.SelectedItem = InitValue(2)
    End Sub

    Private Sub PortItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        FrmMain.ToolStripSplitButton1.SelectedItem = CType(sender, ToolStripMenuItem).Text
    End Sub
#End Region

End Module
