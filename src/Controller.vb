''' <summary>
''' Holds a controller name and read-only string arrays for inputs, outputs, PLC outputs, ATS
''' states, pressure, temperature and PLC alarm text, each in _C, _E and _TW variants. Two shared
''' helpers turn a UInt16 character code into a hex string of dot-matrix glyph bytes, read from font
''' files in the application's startup folder. When no glyph is found or a font file fails to load,
''' they show the missing-font message and return a zero string of the glyph's length. ContrType
''' pairs numeric controller codes with display strings.
''' </summary>
Public Class Controller
    Private _name As String
    Private _Input_C As String()
    Private _Input_E As String()
    Private _Input_TW As String()
    Private _Output_C As String()
    Private _Output_E As String()
    Private _Output_TW As String()
    Private _PLCOutput_C As String()
    Private _PLCOutput_E As String()
    Private _PLCOutput_TW As String()
    Private _ATSState_C As String()
    Private _ATSState_E As String()
    Private _ATSState_TW As String()
    Private _Pressure_C As String()
    Private _Pressure_E As String()
    Private _Pressure_TW As String()
    Private _Temperature_C As String()
    Private _Temperature_E As String()
    Private _Temperature_TW As String()
    Private _PLCAlarmStr_C As String()
    Private _PLCAlarmStr_TW As String()
    Private _PLCAlarmStr_E As String()

    ''' <summary>
    ''' Builds a 12×12 glyph as 48 hex characters from 24 bytes of the 12-dot font file. Codes below
    ''' &amp;H3000 are answered from Define.specialchar instead of the file. The whole file is read
    ''' again on every call.
    ''' </summary>
    Public Shared Function GetZiku12_12(ByVal StrUcode As UInt16) As String
        Dim OneZiku As Byte()
        Dim tmpStr As New System.Text.StringBuilder
        Try
            If StrUcode < &H3000 Then '如果unicode码小于汉字，只判断到 3000-300F为标点符号，3040-309F仮名,30A0-30FF仮名 ,4E00为汉字,0020-0080位ASCII,FF00-FF60仮名，无假名字库，合起来30FF
                '不知道是不是汉字

                If Define.specialchar.ContainsKey(StrUcode) Then
                    Return Define.specialchar.Item(StrUcode)
                Else
                    ' An unmapped low code shows the missing-font message and falls back to a
                    ' blank glyph of 48 zeros.
                    MsgBox(Info(ParaSet.info_Text.缺少字库文件_请与厂家联系))

                    Return "000000000000000000000000000000000000000000000000"
                End If
            End If
            ' Glyphs are stored back to back, 24 bytes each, starting at code &H3000. Example:
            ' code &H4E00 gives (&H4E00 - &H3000) * 24 = 7680 * 24 = 184320, so bytes 184320 to
            ' 184343 are converted.
            Dim Addr As UInt32 = (StrUcode - &H3000) * 24
            Dim Filepath As String = System.Windows.Forms.Application.StartupPath & "\hzk12f_8100N.dat"
            OneZiku = My.Computer.FileSystem.ReadAllBytes(Filepath)
            ' An offset at or past the end of the file gives the blank glyph instead of reading
            ' outside the array.
            If Addr >= OneZiku.Length Then
                Return "000000000000000000000000000000000000000000000000"
            End If

            Dim n As Byte = 0
            For n = 0 To 23
                ' Right("00" & Hex(b), 2) pads each byte to two uppercase digits: byte 10 gives
                ' "A", then "00A", then "0A".
                tmpStr.Append(Right("00" & Hex(OneZiku(Addr + n)), 2))
            Next

            Return tmpStr.ToString
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.缺少字库文件_请与厂家联系))

            Return "000000000000000000000000000000000000000000000000"
        End Try
    End Function

    ''' <summary>
    ''' 24×24 counterpart of GetZiku12_12: each glyph takes &amp;H48 (72) bytes of the 24-dot font
    ''' file and is returned as 144 hex characters. There is no special-character lookup here.
    ''' Example: code &amp;H3001 gives offset 72, so bytes 72 to 143 are converted.
    ''' </summary>
    Public Shared Function GetZiku24_24(ByVal StrUcode As UInt16) As String
        Dim OneZiku() As Byte
        Dim tmpStr As New System.Text.StringBuilder
        Dim Addr As UInt32
        Try
            Addr = (StrUcode - &H3000) * &H48
            Dim Filepath As String = System.Windows.Forms.Application.StartupPath & "\hzk24f.dat"
            OneZiku = My.Computer.FileSystem.ReadAllBytes(Filepath)
            If Addr >= OneZiku.Length Then
                Return "000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000"
            End If
        Catch ex As Exception
            MsgBox(Info(ParaSet.info_Text.缺少字库文件_请与厂家联系))

            Return "000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000"
        End Try


        Dim n As Byte = 0
        For n = 0 To &H47
            tmpStr.Append(Right("00" & Hex(OneZiku(Addr + n)), 2))
        Next

        Return tmpStr.ToString


    End Function

    ''' <summary>
    ''' Overridable, so a subclass can replace how the name is stored or returned.
    ''' </summary>
    Public Overridable Property ConName() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property
#Region "InPut 输入，光字相关"
    ''' <summary>
    ''' Each getter returns a reference to the stored array, not a copy, so a caller that changes
    ''' elements changes what later callers see. Overridable lets a subclass supply its own arrays.
    ''' </summary>
    Public Overridable ReadOnly Property Input_C() As String()
        Get
            Return _Input_C
        End Get
    End Property
    Public Overridable ReadOnly Property Input_E() As String()
        Get
            Return _Input_E
        End Get
    End Property
    Public Overridable ReadOnly Property Input_TW() As String()
        Get
            Return _Input_TW
        End Get
    End Property

    Public Overridable ReadOnly Property Output_C() As String()
        Get
            Return _Output_C
        End Get
    End Property
    Public Overridable ReadOnly Property Output_E() As String()
        Get
            Return _Output_E
        End Get
    End Property
    Public Overridable ReadOnly Property Output_TW() As String()
        Get
            Return _Output_TW
        End Get
    End Property

    Public Overridable ReadOnly Property PLCOutput_C() As String()
        Get
            Return _PLCOutput_C
        End Get
    End Property
    Public Overridable ReadOnly Property PLCOutput_E() As String()
        Get
            Return _PLCOutput_E
        End Get
    End Property
    Public Overridable ReadOnly Property PLCOutput_TW() As String()
        Get
            Return _PLCOutput_TW
        End Get
    End Property
#End Region
#Region "ATSPara  ATS 相关"
    Public Overridable ReadOnly Property ATSState_C() As String()
        Get
            Return _ATSState_C
        End Get
    End Property
    Public Overridable ReadOnly Property ATSState_E() As String()
        Get
            Return _ATSState_E
        End Get
    End Property
    Public Overridable ReadOnly Property ATSState_TW() As String()
        Get
            Return _ATSState_TW
        End Get
    End Property
#End Region
#Region "压力 气压"
    Public Overridable ReadOnly Property Pressure_C() As String()
        Get
            Return _Pressure_C
        End Get
    End Property
    Public Overridable ReadOnly Property Pressure_E() As String()
        Get
            Return _Pressure_E
        End Get
    End Property
    Public Overridable ReadOnly Property Pressure_TW() As String()
        Get
            Return _Pressure_TW
        End Get
    End Property
#End Region
#Region "温度"
    Public Overridable ReadOnly Property Temperature_C() As String()
        Get
            Return _Temperature_C
        End Get
    End Property
    Public Overridable ReadOnly Property Temperature_E() As String()
        Get
            Return _Temperature_E
        End Get
    End Property
    Public Overridable ReadOnly Property Temperature_TW() As String()
        Get
            Return _Temperature_TW
        End Get
    End Property
#End Region

    Public Overridable ReadOnly Property PLCAlarmStr_C() As String()
        Get
            Return _PLCAlarmStr_C
        End Get
    End Property
    Public Overridable ReadOnly Property PLCAlarmStr_TW() As String()
        Get
            Return _PLCAlarmStr_TW
        End Get
    End Property
    Public Overridable ReadOnly Property PLCAlarmStr_E() As String()
        Get
            Return _PLCAlarmStr_E
        End Get
    End Property

End Class
''' <summary>
''' Each numeric code has a matching display string. The Z variants of 8151, 8152 and 8156 add 500
''' to the plain code (8151 becomes 8651). The LT variants use 8310 and 8320, and the Z variants of
''' 8110 and 8120 use 8410 and 8420.
''' </summary>
Public Class ContrType
    '控制器类型,作为ini文件中使用的语言类型，或者为数据库表名
    Public Const HGM8110N As UInt16 = 8110
    Public Const HGM8110N_Str As String = "HGM8110V/L/CAN"
    Public Const HGM8120N As UInt16 = 8120
    Public Const HGM8120N_Str As String = "HGM8120V/L/CAN"


    Public Const HGM8151 As UInt16 = 8151
    Public Const HGM8151_Str As String = "HGM8151"
    Public Const HGM8151Z As UInt16 = 8651
    Public Const HGM8151Z_Str As String = "HGM8151Z"


    Public Const HGM8152 As UInt16 = 8152
    Public Const HGM8152_Str As String = "HGM8152"
    Public Const HGM8152Z As UInt16 = 8652
    Public Const HGM8152Z_Str As String = "HGM8152Z"

    Public Const HGM8156 As UInt16 = 8156
    Public Const HGM8156_Str As String = "HGM8156"
    Public Const HGM8156Z As UInt16 = 8656
    Public Const HGM8156Z_Str As String = "HGM8156Z"


    Public Const HGM8110LT As UInt16 = 8310
    Public Const HGM8110LT_Str As String = "HGM8110LT"
    Public Const HGM8120LT As UInt16 = 8320
    Public Const HGM8120LT_Str As String = "HGM8120LT"

    Public Const HGM8110Z As UInt16 = 8410
    Public Const HGM8110Z_Str As String = "HGM8110Z"
    Public Const HGM8120Z As UInt16 = 8420
    Public Const HGM8120Z_Str As String = "HGM8120Z"


    ''' <summary>
    ''' The DC codes 8111 and 8131 sit next to the plain codes, and 8331 falls among the LT codes,
    ''' so the range alone doesn't identify the family. All codes in this class are distinct, so
    ''' each code maps back to one string.
    ''' </summary>
    Public Const HGM8110DC As UInt16 = 8111
    Public Const HGM8110DC_Str As String = "HGM8110DC"
    Public Const HGM8110DC_1 As UInt16 = 8131
    Public Const HGM8110DC_1_Str As String = "HGM8110DC-1"

    Public Const HGM8110ZDC As UInt16 = 8331
    Public Const HGM8110ZDC_Str As String = "HGM8110ZDC"
End Class
