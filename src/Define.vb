' Holds the program's shared state in modules: flags, buffers, the serial port, shared brushes,
' value structures, enums and fixed tables that any form reaches by member name without an
' instance. Apart from one mouse handler it has no logic, so the order of reads and writes is set
' entirely by the code that uses these members. The fixed-size arrays exist from module start.
' Arrays declared without bounds, and `TCPClient` and `MonitoringControl`, stay Nothing until
' other code assigns them.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Bitmap
Imports System.Drawing
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports System.Data.OleDb

Module Define
    ''' <summary>
    ''' Because `fr` is `WithEvents`, the `Handles` clause below is bound to whatever form `fr`
    ''' holds. Assigning a new form to `fr` moves the handler to that form and detaches it from the
    ''' old one.
    ''' </summary>
    Public WithEvents fr As Form = New Form
    ''' <summary>
    ''' Hides `FrmMain.Panel1` only when `SplitState` is False and the panel is showing. In every
    ''' other case nothing changes. Both conditions are always evaluated because the test uses `And`
    ''' rather than `AndAlso`.
    ''' </summary>
    Public Sub fr_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr.MouseEnter
        If FrmMain.SplitState = False And FrmMain.Panel1.Visible = True Then
            FrmMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Starts at 3 but is a plain public field, so other code may change it at run time.
    ''' </summary>
    Public WriteZK_RetryNum As Integer = 3
    Public ZK_Num_HZ As Integer
    Public ZK_Num_OHZ As Integer
    Public ZK_Num_OASC As Integer
    Public ZK_Num_Label As Integer
    ''' <summary>
    ''' This is a value type, and `ZK_Info` below is its only shared instance. Copying `ZK_Info`
    ''' into a local gives an independent copy, so changes meant to be shared must be written to
    ''' `ZK_Info` itself.
    ''' </summary>
    Public Structure _ZK_Info
        Dim NewZK_Num As Integer
        Dim NewZk_MaxNum As Integer
        Dim NewZK_Str As String
        Dim NewZK_Unicode As String
        Dim FixZK_Num As Integer
        Dim FixZk_Str As String
        Dim ReWriteZK As Boolean
        Dim LangString_WriteZk As Boolean
        Dim Restore_ZK As Boolean
        Dim Restore_BZZK As Boolean
    End Structure
    Public ZK_Info As _ZK_Info


    ''' <summary>
    ''' Numbering starts at 1, so an unset `ComType` variable, which holds 0, matches none of the
    ''' named members.
    ''' </summary>
    Public Enum ComType
        Com = 1
        USB = 2
        TCP_IP = 3
    End Enum

    ''' <summary>
    ''' Stored as a Byte with members numbered from 0. The last member therefore equals 5, the count
    ''' of the members before it.
    ''' </summary>
    Public Enum Action As Byte
        报警停机 = 0
        跳闸停机
        不停机
        警告
        指示
        总数
    End Enum

    ''' <summary>
    ''' Most members are on/off flags, but `RemoteControl` and `RData` are Bytes and `WriteJZData`
    ''' is a UInt32, so those three carry a value rather than a simple switch. `ComCmd` is the
    ''' single shared instance, and it has the same value-copy behaviour as `ZK_Info`.
    ''' </summary>
    Public Structure Cmd
        Public RConfig As Boolean '读配置
        Public WConfig As Boolean '写配置

        Public RemoteControl As Byte '远程控制
        Public RData As Byte
        Public RModeConfig As Boolean
        Public RLCDDisPlay As Boolean '读显示数据
        Public ClrEventLog As Boolean
        Public ReadEventLog As Boolean
        Public ReadJZData As Boolean
        Public WriteJZData As UInt32
        Public WriteFlag As Boolean
        Public WriteChars As Boolean
        Public WriteLangString As Boolean
        Public ReadUcode As Boolean '读取字符串

        Public WritePLC As Boolean
        Public ReadPLC As Boolean
        Public ReadPLCDebugData As Boolean
        Public WritePicture As Boolean
        Public RestoreStandardCharDB As Boolean
    End Structure
    ''' <summary>
    ''' Arrays declared with empty parentheses are Nothing until something assigns or `ReDim`s them,
    ''' so indexing them before that throws.
    ''' </summary>
    Public EventLog(,) As String
    Public ComCmd As Cmd
    Public GetName() As String
    Public GetActionName() As String
    Public GetActionNameMIO19() As String
    Public GetValue() As String
    Public RealTimeData() As UInt16
    ''' <summary>
    ''' VB array bounds are inclusive upper bounds, so `(11)` gives 12 elements. Likewise the arrays
    ''' below hold 2, 8, 24 and 26 elements.
    ''' </summary>
    Public RealTimeDataDC(11) As UInt16
    Public RealTimeData8100Z(1) As UInt16
    Public RealTimeData_AIN8(7) As UInt16
    Public RealTimeData815XZ(23) As UInt16
    Public RealTimeDataMIO19(25) As UInt16
    Public BitData() As UInt16
    ''' <summary>
    ''' `(103)` gives 104 elements.
    ''' </summary>
    Public RealTimeSync(103) As UInt16
    Public ReadSyncFlag As Boolean = False
    ''' <summary>
    ''' Each brush is created once when the module starts, and every user of it shares that same
    ''' object.
    ''' </summary>
    Public LcdBackColor As SolidBrush = New SolidBrush(Color.GreenYellow)
    Public LcdFontColor As SolidBrush = New SolidBrush(Color.Black)

    Public Curve_Type As Byte
    Public Curve_Caption As String
    Public Curve_CommBox As ComboBox
    Public Curve_Pro_BaseX As Int32
    Public Curve_Pro_BaseY As Int32
    Public JZSJData() As UInt16
    Public JZDataBuf() As UInt16
    Public JZSJData_DC() As UInt16
    ''' <summary>
    ''' The values rise strictly from 26 to 3447.
    ''' </summary>
    Public Const HGM7200_PY1 As Integer = 26
    Public Const HGM7200_PY2 As Integer = 43
    Public Const HGM7200_PY3 As Integer = 88
    Public Const HGM7200_PY4 As Integer = 139
    Public Const HGM7200_PY5 As Integer = 158
    Public Const HGM7200_PY6 As Integer = 168
    Public Const HGM7200_PY7 As Integer = 178
    Public Const HGM7200_PY8 As Integer = 285
    Public Const HGM7200_PY9 As Integer = 303
    Public Const HGM7200_PY10 As Integer = 533
    Public Const HGM7200_PY11 As Integer = 713
    Public Const HGM7200_PY12 As Integer = 899
    Public Const HGM7200_PY13 As Integer = 909
    Public Const HGM7200_PY14 As Integer = 919
    Public Const HGM7200_PY15 As Integer = 929
    Public Const HGM7200_PY16 As Integer = 950
    Public Const HGM7200_PY17 As Integer = 965
    Public Const HGM7200_PY18 As Integer = 989
    Public Const HGM7200_PY19 As Integer = 1093
    Public Const HGM7200_PY20 As Integer = 1099
    Public Const HGM7200_PY21 As Integer = 1189
    Public Const HGM7200_PY22 As Integer = 1214
    Public Const HGM7200_PY23 As Integer = 1278
    Public Const HGM7200_PY24 As Integer = 1338
    Public Const HGM7200_PY25 As Integer = 1580
    Public Const HGM7200_PY26 As Integer = 1614
    Public Const HGM7200_PY27 As Integer = 2052
    Public Const HGM7200_PY28 As Integer = 2490
    Public Const HGM7200_PY29 As Integer = 2850
    Public Const HGM7200_PY30 As Integer = 2870
    Public Const HGM7200_PY31 As Integer = 2883
    Public Const HGM7200_PY32 As Integer = 2913
    Public Const HGM7200_PY33 As Integer = 3180
    Public Const HGM7200_PY34 As Integer = 3447
    ''' <summary>
    ''' Set separately to 3447, the same value as `HGM7200_PY34`. The two do not track each other,
    ''' so changing one leaves the other unchanged.
    ''' </summary>
    Public Const PY_SUM As Integer = 3447
    Public ReadWriteFlag As Boolean
    ''' <summary>
    ''' Set by the program just before it toggles the open page's Enabled to have it reload or
    ''' save its values. A page's EnabledChanged handler acts only while it is set and clears it,
    ''' so it acts once a toggle and not for a message box it shows meanwhile: Mono's modal
    ''' boxes (MsgBox, ShowDialog) set Enabled on every open form, the page included.
    ''' </summary>
    Public PageSyncFlag As Boolean
    Public CRCL As Byte
    Public CRCH As Byte
    Public InData() As UInt16
    Public InitConfig() As UInt16
    Public IndataConfig() As UInt16
    Public ModConfig() As UInt16
    Public ModAddr As Byte
    Public Tmr_Rxd_Flag As Boolean
    Public Com_Hold As Boolean
    Public Com_Err As Boolean
    ''' <summary>
    ''' A single port object created when the module starts and shared by all code. Constructing it
    ''' does not open it.
    ''' </summary>
    Public COM As New SerialPort
    Public ComData_Err As Boolean

    ''' <summary>
    ''' Sized 88 bytes.
    ''' </summary>
    Public LCD_Buffer(87) As Byte
    ''' <summary>
    ''' These are fixed two-dimensional byte tables with inclusive bounds: 1024×24, 246×12, 512×24
    ''' and 512×12 entries.
    ''' </summary>
    Public Hzk(1023, 23) As Byte
    Public Ezk(245, 11) As Byte
    Public Tzk(511, 23) As Byte
    Public Qzk(511, 11) As Byte '16
    Public OtherStrWord As String 'other
    Public OtherStrAsc As String
    Public LabelStrWord As String 'label
    Public MenuString As String 'menu
    Public OtherStrWordUcode As String
    Public OtherStrAscUcode As String
    Public LabelStrWordUcode As String
    Public StrWordUcode As String '1-24列 鼠标指针字符串
    ''' <summary>
    ''' Fixed at 272×60 bytes.
    ''' </summary>
    Public PicData(271, 59) As Byte
    ''' <summary>
    ''' Contains the 33 lowercase Cyrillic letters in alphabet order, including ё, followed by the
    ''' 33 uppercase letters in the same order, 66 characters in all.
    ''' </summary>
    Public RussianStr As String = "абвгдеёжзийклмнопрстуфхцчшщъыьэюяАБВГДЕЁЖЗИЙКЛМНОПРСТУФХЦЧШЩЪЫЬЭЮЯ"
    Public StrWord As String
    Public WorkNum As Byte 'use for remote control
    Public InputIndex As Byte
    ''' <summary>
    ''' Has seven entries. `InitValue(6)` on the next line also has seven elements, so the two
    ''' arrays match in length.
    ''' </summary>
    Public InitStr() As String = {"模块", "语言", "端口", "技术员1", "技术员2", "工程师", "Update"}
    Public InitValue(6) As String
    Public DelayDisplayTime As Byte
    Public ReadWriteOneOnly As Boolean = False '有时只需要弹出窗口读写一个值
    ''' <summary>
    ''' A 2×2 array.
    ''' </summary>
    Public OperatePW(1, 1) As String
    Public OperatePower As Byte
    Public CloseForm As String
    Public USB_Com As Boolean
    Public YzCode As Byte
    Public KeyName As String
    ''' <summary>
    ''' Both flags start at 1 rather than at the Byte default of 0.
    ''' </summary>
    Public RemoteContorlFlag As Byte = 1
    Public CancelFlag As Byte = 1
    Public ContorlType As UInt16
    Public SpeedFlag As Boolean = True
    Public ActionType() As String
    Public ActionTypeMIO19() As String
    Public ComStyle As Byte
    Public ControlTypeFlag As Boolean = False
    Public SensorIndex As Byte
    Public ByteNum As String = ""
    Public Wi As Int16 = 0
    Public Si As Int16 = 0
    Public Oi As Int16 = 0
    Public Qi As Int16 = 0
    Public ReturnFlag As Boolean
    Public LanguageNameStr As String
    Public LanguagePath As String
    Public WriteChinese As Boolean
    Public WriteOther As Boolean
    Public WriteZiKuFlag As Boolean = True
    Public ConfigIndex As Byte
    ''' <summary>
    ''' All fields are Strings and hold Nothing until assigned. `Config_string` below is its only
    ''' shared instance.
    ''' </summary>
    Public Structure _Config_string '0817
        Dim 传感器1字符串 As String '0818
        Dim 传感器2字符串 As String
        Dim 传感器3字符串 As String
        Dim 传感器4字符串 As String
        Dim 传感器5字符串 As String
        Dim 开关量输入口1显示字符串 As String 'DI10
        Dim 开关量输入口2显示字符串 As String
        Dim 开关量输入口3显示字符串 As String
        Dim 开关量输入口4显示字符串 As String
        Dim 开关量输入口5显示字符串 As String
        Dim 开关量输入口6显示字符串 As String
        Dim 开关量输入口7显示字符串 As String
        Dim 开关量输入口8显示字符串 As String
        Dim 开关量输入口9显示字符串 As String
        Dim 开关量输入口10显示字符串 As String
        Dim 开关量输入口11显示字符串 As String
        Dim 开关量输入口12显示字符串 As String
        Dim 维护1报警显示字符串 As String 'DI6
        Dim 维护2报警显示字符串 As String 'DI6
        Dim 维护3报警显示字符串 As String 'DI6
        Dim 扩展输入口1显示字符串 As String 'EXPDI16
        Dim 扩展输入口2显示字符串 As String
        Dim 扩展输入口3显示字符串 As String
        Dim 扩展输入口4显示字符串 As String
        Dim 扩展输入口5显示字符串 As String
        Dim 扩展输入口6显示字符串 As String
        Dim 扩展输入口7显示字符串 As String
        Dim 扩展输入口8显示字符串 As String
        Dim 扩展输入口9显示字符串 As String
        Dim 扩展输入口10显示字符串 As String
        Dim 扩展输入口11显示字符串 As String
        Dim 扩展输入口12显示字符串 As String
        Dim 扩展输入口13显示字符串 As String
        Dim 扩展输入口14显示字符串 As String
        Dim 扩展输入口15显示字符串 As String
        Dim 扩展输入口16显示字符串 As String

        Dim 扩展AIN24模块1可编程传感器15显示字符串 As String 'E21010
        Dim 扩展AIN24模块1可编程传感器16显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器17显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器18显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器19显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器20显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器21显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器22显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器23显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器24显示字符串 As String

        Dim 扩展AIN24模块2可编程传感器15显示字符串 As String 'E21020
        Dim 扩展AIN24模块2可编程传感器16显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器17显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器18显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器19显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器20显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器21显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器22显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器23显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器24显示字符串 As String

        Dim 函数1显示字符串 As String 'E3020
        Dim 函数2显示字符串 As String 'E3030
        Dim 函数3显示字符串 As String 'E3040
        Dim 函数4显示字符串 As String 'E3050
        Dim 函数5显示字符串 As String 'E3060
        Dim 函数6显示字符串 As String 'E3070
        Dim 函数7显示字符串 As String 'E3080
        Dim 函数8显示字符串 As String 'E3090
        Dim 函数9显示字符串 As String 'E30100
        Dim 函数10显示字符串 As String 'E30110
        Dim 函数11显示字符串 As String 'E30120
        Dim 函数12显示字符串 As String 'E30130
        Dim 函数13显示字符串 As String 'E30140
        Dim 函数14显示字符串 As String 'E30150
        Dim 函数15显示字符串 As String 'E30160
        Dim 函数16显示字符串 As String 'E30170  
        Dim 函数17显示字符串 As String 'E30180
        Dim 函数18显示字符串 As String 'E30190
        Dim 函数19显示字符串 As String 'E30200
        Dim 函数20显示字符串 As String 'E30210

        Dim 扩展AIN8模块可编程传感器1显示字符串 As String 'E2110
        Dim 扩展AIN8模块可编程传感器2显示字符串 As String
        Dim 扩展AIN8模块可编程传感器3显示字符串 As String
        Dim 扩展AIN8模块可编程传感器4显示字符串 As String
        Dim 扩展AIN8模块可编程传感器5显示字符串 As String
        Dim 扩展AIN8模块可编程传感器6显示字符串 As String
        Dim 扩展AIN8模块可编程传感器7显示字符串 As String
        Dim 扩展AIN8模块可编程传感器8显示字符串 As String
        Dim 扩展MIO19模块1可编程传感器1字符串 As String
        Dim 扩展MIO19模块1可编程传感器2字符串 As String
        Dim 扩展MIO19模块1可编程传感器3字符串 As String
        Dim 扩展MIO19模块1输入口1字符串 As String
        Dim 扩展MIO19模块1输入口2字符串 As String
        Dim 扩展MIO19模块1输入口3字符串 As String
        Dim 扩展MIO19模块1输入口4字符串 As String
        Dim 扩展MIO19模块1输入口5字符串 As String
        Dim 扩展MIO19模块1输入口6字符串 As String
        Dim 扩展MIO19模块1输入口7字符串 As String
        Dim 扩展MIO19模块1输入口8字符串 As String
        Dim 扩展MIO19模块2可编程传感器1字符串 As String
        Dim 扩展MIO19模块2可编程传感器2字符串 As String
        Dim 扩展MIO19模块2可编程传感器3字符串 As String
        Dim 扩展MIO19模块2输入口1字符串 As String
        Dim 扩展MIO19模块2输入口2字符串 As String
        Dim 扩展MIO19模块2输入口3字符串 As String
        Dim 扩展MIO19模块2输入口4字符串 As String
        Dim 扩展MIO19模块2输入口5字符串 As String
        Dim 扩展MIO19模块2输入口6字符串 As String
        Dim 扩展MIO19模块2输入口7字符串 As String
        Dim 扩展MIO19模块2输入口8字符串 As String
    End Structure
    Public Config_string As _Config_string
    Public WStrWordUcodeFlag As Boolean = False 'write string Ucode
    Public IfWriteConfig As Boolean
    Public WriteSync As Boolean = False
    ''' <summary>
    ''' Members are numbered from 0.
    ''' </summary>
    Public Enum Language
        简体中文
        英文
        繁体中文
    End Enum
    Public TCPClient As ModbusTCP
    ''' <summary>
    ''' `ConfigControl` is created when the module starts, but `MonitoringControl` is not and stays
    ''' Nothing until assigned.
    ''' </summary>
    Public ConfigControl As New Controller
    Public MonitoringControl As Controller
    Public NowWriteZK As Boolean = False
    Public Click_OnLineUpdate As Boolean = False
    ''' <summary>
    ''' The sensor members are numbered 0 to 19, so the last member equals 20, their count.
    ''' </summary>
    Public Enum FlexibleSensor_Num
        扩展AIN24模块1可编程传感器15 = 0
        扩展AIN24模块1可编程传感器16
        扩展AIN24模块1可编程传感器17
        扩展AIN24模块1可编程传感器18
        扩展AIN24模块1可编程传感器19
        扩展AIN24模块1可编程传感器20
        扩展AIN24模块1可编程传感器21
        扩展AIN24模块1可编程传感器22
        扩展AIN24模块1可编程传感器23
        扩展AIN24模块1可编程传感器24

        扩展AIN24模块2可编程传感器15
        扩展AIN24模块2可编程传感器16
        扩展AIN24模块2可编程传感器17
        扩展AIN24模块2可编程传感器18
        扩展AIN24模块2可编程传感器19
        扩展AIN24模块2可编程传感器20
        扩展AIN24模块2可编程传感器21
        扩展AIN24模块2可编程传感器22
        扩展AIN24模块2可编程传感器23
        扩展AIN24模块2可编程传感器24

        总数
    End Enum
    Public FlexSensor As FlexibleSensor_Num
    ''' <summary>
    ''' The sensor members are numbered 0 to 7, so the last member equals 8.
    ''' </summary>
    Public Enum FlexibleSensor_Num8
        扩展AIN8模块可编程传感器1 = 0
        扩展AIN8模块可编程传感器2
        扩展AIN8模块可编程传感器3
        扩展AIN8模块可编程传感器4
        扩展AIN8模块可编程传感器5
        扩展AIN8模块可编程传感器6
        扩展AIN8模块可编程传感器7
        扩展AIN8模块可编程传感器8

        总数
    End Enum
    Public FlexSensor8 As FlexibleSensor_Num8
    Public ReadAIN24Flag As Boolean = False
    Public ReadAIN8Flag As Boolean = False
    Public ReadEXPFlag As Boolean = False
    Public ReadMIO19Flag As Boolean = False
    ''' <summary>
    ''' With inclusive bounds these arrays hold 24, 25 and 10 elements respectively. `AIN24_RXishu`
    ''' is one element longer than `AIN24_RValue`.
    ''' </summary>
    Public AIN24_RValue(23) As UInt16
    Public AIN24_RXishu(24) As UInt16
    Public AIN24_15_19(9) As UInt16
    Public FirstConnect As Boolean
    Public isLoadPictrue As Boolean
    ''' <summary>
    ''' Both start at 65535, the UInt16 maximum, rather than at 0.
    ''' </summary>
    Public flexType_1 As UInt16 = 65535 '15-24
    Public flexType_2 As UInt16 = 65535 '传感器的种类
    Public Sensor_Frm_Num As Byte
    Public Sensor_Addr As UInt32
    Public Sensor_Addr1 As UInt32
    Public positionNum As UInt32
    ''' <summary>
    ''' Starts empty. Calling `Add` with a key already present throws, while assigning through the
    ''' indexer replaces the existing value.
    ''' </summary>
    Public specialchar As New Dictionary(Of UInt16, String)
End Module
