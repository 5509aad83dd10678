' Moves controller configuration, label text, font data, pictures and event logs between this
' program and a controller, through calls to ReadWriteData and ReadWriteZiKu. Labels are packed
' into byte codes by string_Conversion_A and String_Conversion_Postion_PLC. They are unpacked by
' string_Conversion_B, Position_Conversion_String_PLC and GetSensorName, so encoders and decoders
' must agree on slot offsets and on the character strings StrWord, OtherStrWord, LabelStrWord and
' the ZK_Info strings. Works gives IndataConfig and ModConfig the same defaults, and WriteConfig
' sends only the entries where they differ. The font, picture and menu writers all overwrite the
' shared ByteNum buffer, so their calls cannot be interleaved.
Imports System.IO.Ports

Module HGM7200MainF
    ''' <summary>
    ''' Sets up the shared arrays, the default configuration, the display buffer and the serial
    ''' settings, then starts the main timer. The encoders, decoders and WriteConfig index the
    ''' arrays sized here, so this must run before any of them.
    ''' </summary>
    Public Sub Works()
        ' The three configuration tables get 3447 entries, 0 to 3446. WriteConfig walks
        ' IndataConfig to its full length, and its last address block ends at index 3446, so these
        ' sizes and those blocks have to change together.
        ReDim IndataConfig(3446)         '注意每次修改数据后，请手工修改
        ReDim ModConfig(3446)
        ReDim BitData(50)
        ReDim RealTimeData(293)
        ReDim JZSJData(56)
        ReDim GetName(898)
        ReDim InitConfig(3446)

        ' These initialisers run before the copy below, so any values they leave in IndataConfig
        ' are replaced by InitConfig.
        Call IndataConfig_Init()
        Call AlarmName(False)
        Call InitPLCAlarmStr()

        ' IndataConfig and ModConfig both start from InitConfig. WriteConfig sends only entries
        ' where the two differ, so it has nothing to send until one of them changes. CopyTo needs
        ' each target to be at least as long as InitConfig, which the ReDim lines above provide.
        InitConfig.CopyTo(IndataConfig, 0)        '初始化时,启用6号或8号出厂值
        InitConfig.CopyTo(ModConfig, 0)

        ' Entries 0 to 87 of LCD_Buffer are filled with 32, the ASCII code for a space.
        For I As Integer = 0 To 87
            LCD_Buffer(I) = 32
        Next

        ' Only baud rate, data bits and stop bits are set here: 9600 baud, 8 data bits and 2 stop
        ' bits. All other port settings keep whatever values they already have.
        With COM
            .BaudRate = 9600 ' 设置波特率
            .DataBits = 8 ' 设置数据位
            .StopBits = StopBits.Two ' 停止位
        End With

        ReadWords()

        Call getCharDZ()

        ' The timer is enabled last, so its ticks begin only after the arrays, defaults and port
        ' settings above exist.
        FrmMain.TmrMain.Enabled = True              '开启定时器
    End Sub
    '**************************************************************************************************************
    '函数功能:以ASCII方式写入字符串  显示1定制字符
    '函数参数:
    '说    明: 1、直接程序赋值，赋初始值：VB里面的ASC(),首先把字符转换成ASCII，然后赋值
    '
    '**************************************************************************************************************
    Public Sub String_Conversion_Postion_PLC(tempStr As String, Index As UShort)
        ' Encodes tempStr into the 20-byte slot of PLC_Function_Data that starts at Index. Each
        ' character first becomes hex text in TempStr3, two hex digits per byte, and the text is
        ' then cut into bytes. Position_Conversion_String_PLC reverses this, so both must use the
        ' same thresholds, bases and character strings.
        Dim I As Integer
        Dim n As Integer
        Dim Inpos As String
        Dim AllStr As String
        Dim TempStr3 As String
        I = 0
        Inpos = ""
        n = 0
        ' AllStr joins the three character strings in the same order the old-scheme decoders use
        ' for their index ranges. A position found here therefore points back to the same
        ' character when the slot is read.
        AllStr = StrWord + OtherStrWord + LabelStrWord   '组合成一个 
        TempStr3 = ""
        If Len(tempStr) > 0 Then
            ' PD_ZK_NewMethod picks the scheme. The new one looks characters up in
            ' ZK_Info.FixZk_Str and ZK_Info.NewZK_Str and escapes codes from 240 up; the old one
            ' looks them up in AllStr and escapes codes from 250 up.
            If PD_ZK_NewMethod() Then
                For I = 1 To Len(tempStr)
                    Inpos = Mid(tempStr, I, 1)
                    ' A code of 240 or more, or a negative one, cannot go out as a single byte, so
                    ' the character is looked up and sent as a two-byte index. FixZk_Str is tried
                    ' first: its third character gives &HFA00 + 2 = &HFA02, written as the text
                    ' FA02.
                    If ASC_New(Inpos) >= 240 Or ASC_New(Inpos) < 0 Then      '定制字库首字节范围 特殊字符或者汉字，查字库。第一个汉字241 、242...
                        n = InStr(ZK_Info.FixZk_Str, Inpos)                     ' 查询索引码
                        If n = 0 Then
                            ' A match in NewZK_Str uses the &HF000 base instead. The decoder tells
                            ' the two tables apart by the first byte: 250 and up means FixZk_Str,
                            ' 240 to 249 means NewZK_Str.
                            n = InStr(ZK_Info.NewZK_Str, Inpos)                     ' 新增中文的查询
                            If n = 0 Then                                  '查询定制字库中是否存在 反查询字符对应的序号
                                ' Only one byte, 20, is added for a missing character, while a
                                ' found character adds two bytes.
                                TempStr3 = TempStr3 & "20"                  '定制字库无该字符用空格代替
                            Else
                                TempStr3 = TempStr3 & Microsoft.VisualBasic.Right(("00" & Hex(Val("&HF000") + n - 1)), 4)       '获取的序号为字符对应的索引，加上固定的头&HF000
                            End If

                        Else
                            TempStr3 = TempStr3 & Microsoft.VisualBasic.Right(("00" & Hex(Val("&HFA00") + n - 1)), 4)       '获取的序号为字符对应的索引，加上固定的头&HFA00

                        End If
                    Else
                        ' Plain characters take one byte. Prefixing 00 and keeping the last two
                        ' hex digits pads small codes, so 9 becomes 09 and the text stays at two
                        ' digits per byte.
                        TempStr3 = TempStr3 & Microsoft.VisualBasic.Right(("00" & Hex(ASC_New(Inpos))), 2)
                    End If
                Next
            Else
                For I = 1 To Len(tempStr)
                    Inpos = Mid(tempStr, I, 1)
                    ' The old scheme escapes only from 250 up and indexes the joined AllStr. A
                    ' character at position n of AllStr becomes &HFA00 + n - 1, so the first
                    ' character of StrWord gives FA00.
                    If ASC_New(Inpos) >= 250 Or ASC_New(Inpos) < 0 Then      '定制字库首字节范围 特殊字符或者汉字，查字库。第一个汉字251、252...
                        n = InStr(AllStr, Inpos)
                        If n = 0 Then                                  '查询定制字库中是否存在 反查询字符对应的序号
                            TempStr3 = TempStr3 & "20"                  '定制字库无该字符用空格代替
                        Else
                            TempStr3 = TempStr3 & Microsoft.VisualBasic.Right(("00" & Hex(Val("&HFA00") + n - 1)), 4)       '获取的序号为字符对应的索引，加上固定的头&HFA00
                        End If
                    Else
                        TempStr3 = TempStr3 & Microsoft.VisualBasic.Right(("00" & Hex(ASC_New(Inpos))), 2)
                    End If
                Next
            End If
            ' TempStr3 always has an even length, so half its length is the number of bytes
            ' produced. For example, A followed by a FixZk_Str hit gives the text 41FA02, which
            ' becomes the bytes 65, 250 and 2 at Index, Index+1 and Index+2.
            For I = 0 To Len(TempStr3) / 2 - 1
                PLC_Function_Data(Index + I) = Val("&H" & Mid(TempStr3, I * 2 + 1, 2))
            Next
            ' The rest of the 20-byte slot is set to 32, in that example Index+3 to Index+19, so
            ' no bytes from an earlier label remain.
            For I = Len(TempStr3) / 2 To 19
                PLC_Function_Data(Index + I) = 32
            Next
        Else
            ' An empty string sets the whole 20-byte slot to spaces.
            For I = 0 To 19
                PLC_Function_Data(Index + I) = 32
            Next
        End If
    End Sub
    ''' <summary>
    ''' Encodes inString into the ten configuration words IndataConfig(N) to IndataConfig(N+9), 20
    ''' bytes in all, with each word's first byte in its low half. string_Conversion_B and
    ''' GetSensorName read this layout back, so any change to the packing here must be made there as
    ''' well. Bytes beyond the twentieth are dropped.
    ''' </summary>
    Public Sub string_Conversion_A(ByVal inString As String, ByVal N As UShort) ''''''在下一代控制器中屏蔽      注意：在ASCII方式设置时，字库一定要同步
        Dim i As Short, I1 As UShort
        Dim j As Short
        Dim ch As String
        Dim TypeOrder As UShort
        Dim back8 As UShort
        Dim WordNum As Short
        Dim Inpos As UShort     '开关量取值方式
        ' 511 lies outside the byte range 0 to 255. The old-scheme packing below uses it to mark a
        ' byte holder as empty; the new scheme does not use it.
        TypeOrder = 511
        Inpos = 511
        I1 = 511
        If Len(inString) > 0 Then
            If PD_ZK_NewMethod() Then
                ' The new scheme first collects every byte in order, with each two-byte code high
                ' byte first, and only then packs the bytes into words.
                Dim list_Byte As New List(Of Byte)
                For i = 1 To Len(inString)
                    ch = Mid(inString, i, 1)  '源字符
                    ' Codes 0 to 239 pass through as one byte, so CByte below cannot overflow. Any
                    ' other code is looked up and takes two bytes, high byte first. For example,
                    ' the third character of FixZk_Str becomes &HFA, &H02.
                    If ASC_New(ch) >= 240 Or ASC_New(ch) < 0 Then      '定制字库首字节范围
                        TypeOrder = InStr(ZK_Info.FixZk_Str, ch)    '定制字库
                        If TypeOrder > 0 Then
                            Inpos = &HFA00 + TypeOrder - 1
                            list_Byte.Add(CByte(Inpos >> 8))
                            list_Byte.Add(CByte(Inpos And &HFF))
                        Else
                            ' A NewZK_Str hit uses the &HF000 base, so the fifth character there
                            ' gives &HF004, which is added as the bytes F0 and 04.
                            TypeOrder = InStr(ZK_Info.NewZK_Str, ch)
                            If TypeOrder > 0 Then
                                Inpos = &HF000 + TypeOrder - 1
                                list_Byte.Add(CByte(Inpos >> 8))
                                list_Byte.Add(CByte(Inpos And &HFF))
                            Else
                                ' A character found in neither table still adds two bytes, both
                                ' spaces.
                                list_Byte.Add(&H20)
                                list_Byte.Add(&H20)
                            End If
                        End If  '查不到的情况，要加空格代替
                    Else
                        list_Byte.Add(CByte(ASC_New(ch)))
                    End If
                Next
                If list_Byte.Count = 0 Then
                    For j = 0 To 9
                        IndataConfig(N + j) = &H2020
                    Next
                Else
                    ' Short labels are padded with spaces to exactly 20 bytes, so the pairing loop
                    ' below can always read bytes 0 to 19.
                    If list_Byte.Count < 20 Then
                        For i = list_Byte.Count To 19
                            list_Byte.Add(&H20)
                        Next
                    End If
                    ' Byte 2j goes to the low half of each word and byte 2j+1 to the high half. A
                    ' two-byte code can straddle two words. For example, A followed by &HFA02
                    ' gives the bytes 41, FA, 02, so word 0 is &HFA41 and word 1 starts with 02.
                    ' The decoders carry the FA over to rebuild the index.
                    For j = 0 To 9
                        IndataConfig(N + j) = list_Byte(2 * j) + list_Byte(2 * j + 1) * 256
                    Next
                End If
            Else
                ' The old scheme packs bytes into words as it goes. TypeOrder holds the byte
                ' waiting for the next word's low half, Inpos the byte for the high half, and I1 a
                ' second byte still to be placed. back8 counts the words already written, and
                ' WordNum counts escaped characters, each of which takes two bytes.
                For i = 1 To Len(inString)
                    ch = Mid(inString, i, 1)  '源字符
                    If ASC_New(ch) >= 250 Or ASC_New(ch) < 0 Then      '定制字库首字节范围
                        WordNum = WordNum + 1
                        ' StrWord is searched first, then OtherStrWord, then LabelStrWord. The
                        ' lengths of the earlier strings are added, so the result is a position in
                        ' their joined text, the order the decoders also use.
                        Inpos = InStr(StrWord, ch)    '先查询汉字
                        If Inpos = 0 Then
                            ' When OtherStrWord has no match, InStr gives 0 and Inpos equals
                            ' Len(StrWord) exactly; that equality is the not-found test before
                            ' LabelStrWord is tried.
                            Inpos = InStr(OtherStrWord, ch) + Len(StrWord)
                            If Inpos = Len(StrWord) Then
                                Inpos = InStr(LabelStrWord, ch)
                                If Inpos > 0 Then Inpos = Inpos + Len(StrWord) + Len(OtherStrWord)
                            End If '中文查不到
                        End If '英文查不到
                        ' A character missing from all three strings becomes two spaces, which
                        ' still count as two bytes through WordNum.
                        If Inpos = 0 Then
                            Inpos = &H20
                            I1 = &H20
                        Else
                            ' A found position is split into a first byte of 250 plus the high
                            ' part and a second byte holding the low part. For example, position
                            ' 300 becomes 299, so I1 = 299 Mod 256 = 43 and Inpos = 250 + 1 = 251.
                            Inpos = Inpos - 1
                            I1 = Inpos Mod 256
                            Inpos = 250 + Inpos \ 256
                        End If
                    Else
                        ' A plain character gives one byte, and I1 is set to 511 to show that no
                        ' second byte follows.
                        Inpos = ASC_New(ch)
                        I1 = 511
                    End If
                    ' With no byte waiting, the first byte becomes the next word's low half. Any
                    ' second byte moves into Inpos for the high half.
                    If TypeOrder = 511 Then    '第一个字节
                        TypeOrder = Inpos
                        Inpos = I1
                        I1 = 511
                    End If
                    ' Once a high-half byte is ready, the word is written. In the tenth word
                    ' (back8 = 9), a first byte of 250 or more would lose its partner, so a space
                    ' is written instead. A leftover second byte becomes the next word's low half,
                    ' and the sub ends after the tenth word.
                    If Inpos <> 511 Then    '第二个字节
                        If (back8 = 9) And Inpos >= 250 Then Inpos = &H20
                        IndataConfig(N + back8) = (Inpos << 8) + TypeOrder
                        If back8 >= 9 Then Exit Sub  '指定参数有效个数
                        TypeOrder = I1
                        Inpos = 511
                        I1 = 511
                        back8 = back8 + 1
                    End If
                Next
                ' After the loop, i is Len(inString) + 1, and each escaped character added one
                ' extra byte, so i + WordNum is one more than the number of bytes produced. Each
                ' even j writes one word with a space in the high half and the waiting byte, or a
                ' space, in the low half. With 3 bytes, words 1 to 9 come from j = 4, 6 and so on
                ' up to 20; with 4 bytes, words 2 to 9 come from j = 6 to 20.
                If TypeOrder = 511 Then TypeOrder = &H20
                Inpos = &H20
                I1 = &H20
                For j = i + WordNum To 20
                    If (j - 1) Mod 2 = 1 Then
                        IndataConfig(N + back8) = (Inpos << 8) + TypeOrder
                        back8 = back8 + 1
                        TypeOrder = &H20
                    End If
                Next
            End If
        Else
            '进行空格
            For j = 0 To 9
                ' An empty string leaves the slot as ten words of &H2020, two spaces each.
                IndataConfig(N + j) = &H2020
            Next
        End If
    End Sub
    '**************************************************************************************************************
    '函数功能:扩展端口传感器配置  以ASCII方式写入有限制的自定标签
    '函数参数:
    '说    明: 符号整理前
    '
    '**************************************************************************************************************
    Public Sub Config_string_Conversion_A()
        ' Encodes every user label into its configuration slot. ByteNum is emptied first, so the
        ' check at the end sees only what this run's WriteZiKu calls leave in it. Each WriteZiKu
        ' call runs before the matching encode, so whatever it changes is in place when
        ' string_Conversion_A looks up the characters.
        ByteNum = ""
        WriteZiKu(Config_string.传感器1字符串, True)
        ' These start indices must match those in Config_string_Conversion_B exactly. Each label
        ' takes ten words; the sensor labels 1 to 5 are spaced unevenly, at 336, 387, 430, 477 and
        ' 520.
        string_Conversion_A(Config_string.传感器1字符串, 336)
        WriteZiKu(Config_string.传感器2字符串, True)
        string_Conversion_A(Config_string.传感器2字符串, 387)
        WriteZiKu(Config_string.传感器3字符串, True)
        string_Conversion_A(Config_string.传感器3字符串, 430)
        WriteZiKu(Config_string.传感器4字符串, True)
        string_Conversion_A(Config_string.传感器4字符串, 477)
        WriteZiKu(Config_string.传感器5字符串, True)
        string_Conversion_A(Config_string.传感器5字符串, 520)
        WriteZiKu(Config_string.开关量输入口1显示字符串, True)
        ' Input labels 1 to 12 start at 538 and step by 15, ending at 703.
        string_Conversion_A(Config_string.开关量输入口1显示字符串, 538)
        WriteZiKu(Config_string.开关量输入口2显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口2显示字符串, 553)
        WriteZiKu(Config_string.开关量输入口3显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口3显示字符串, 568)
        WriteZiKu(Config_string.开关量输入口4显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口4显示字符串, 583)
        WriteZiKu(Config_string.开关量输入口5显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口5显示字符串, 598)
        WriteZiKu(Config_string.开关量输入口6显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口6显示字符串, 613)
        WriteZiKu(Config_string.开关量输入口7显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口7显示字符串, 628)
        WriteZiKu(Config_string.开关量输入口8显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口8显示字符串, 643)
        WriteZiKu(Config_string.开关量输入口9显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口9显示字符串, 658)
        WriteZiKu(Config_string.开关量输入口10显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口10显示字符串, 673)
        WriteZiKu(Config_string.开关量输入口11显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口11显示字符串, 688)
        WriteZiKu(Config_string.开关量输入口12显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口12显示字符串, 703)
        WriteZiKu(Config_string.扩展输入口1显示字符串, True)
        ' Expansion input labels 1 to 16 step by 15, from 1345 to 1570.
        string_Conversion_A(Config_string.扩展输入口1显示字符串, 1345)
        WriteZiKu(Config_string.扩展输入口2显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口2显示字符串, 1360)
        WriteZiKu(Config_string.扩展输入口3显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口3显示字符串, 1375)
        WriteZiKu(Config_string.扩展输入口4显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口4显示字符串, 1390)
        WriteZiKu(Config_string.扩展输入口5显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口5显示字符串, 1405)
        WriteZiKu(Config_string.扩展输入口6显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口6显示字符串, 1420)
        WriteZiKu(Config_string.扩展输入口7显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口7显示字符串, 1435)
        WriteZiKu(Config_string.扩展输入口8显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口8显示字符串, 1450)
        WriteZiKu(Config_string.扩展输入口9显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口9显示字符串, 1465)
        WriteZiKu(Config_string.扩展输入口10显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口10显示字符串, 1480)
        WriteZiKu(Config_string.扩展输入口11显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口11显示字符串, 1495)
        WriteZiKu(Config_string.扩展输入口12显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口12显示字符串, 1510)
        WriteZiKu(Config_string.扩展输入口13显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口13显示字符串, 1525)
        WriteZiKu(Config_string.扩展输入口14显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口14显示字符串, 1540)
        WriteZiKu(Config_string.扩展输入口15显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口15显示字符串, 1555)
        WriteZiKu(Config_string.扩展输入口16显示字符串, True)
        string_Conversion_A(Config_string.扩展输入口16显示字符串, 1570)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器15显示字符串, True)
        ' AIN24 module 1 sensor labels 15 to 24 step by 43, from 1655 to 2042. Module 2 repeats
        ' the pattern from 2093 to 2480.
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器15显示字符串, 1655)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器16显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器16显示字符串, 1698)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器17显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器17显示字符串, 1741)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器18显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器18显示字符串, 1784)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器19显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器19显示字符串, 1827)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器20显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器20显示字符串, 1870)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器21显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器21显示字符串, 1913)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器22显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器22显示字符串, 1956)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器23显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器23显示字符串, 1999)
        WriteZiKu(Config_string.扩展AIN24模块1可编程传感器24显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器24显示字符串, 2042)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器15显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器15显示字符串, 2093)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器16显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器16显示字符串, 2136)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器17显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器17显示字符串, 2179)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器18显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器18显示字符串, 2222)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器19显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器19显示字符串, 2265)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器20显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器20显示字符串, 2308)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器21显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器21显示字符串, 2351)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器22显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器22显示字符串, 2394)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器23显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器23显示字符串, 2437)
        WriteZiKu(Config_string.扩展AIN24模块2可编程传感器24显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器24显示字符串, 2480)
        WriteZiKu(Config_string.扩展AIN8模块可编程传感器1显示字符串, True)
        ' The AIN8 labels sit back to back, ten words each, from 2770 to 2840.
        string_Conversion_A(Config_string.扩展AIN8模块可编程传感器1显示字符串, 2770)
        WriteZiKu(Config_string.扩展AIN8模块可编程传感器2显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN8模块可编程传感器2显示字符串, 2780)
        WriteZiKu(Config_string.扩展AIN8模块可编程传感器3显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN8模块可编程传感器3显示字符串, 2790)
        WriteZiKu(Config_string.扩展AIN8模块可编程传感器4显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN8模块可编程传感器4显示字符串, 2800)
        WriteZiKu(Config_string.扩展AIN8模块可编程传感器5显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN8模块可编程传感器5显示字符串, 2810)
        WriteZiKu(Config_string.扩展AIN8模块可编程传感器6显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN8模块可编程传感器6显示字符串, 2820)
        WriteZiKu(Config_string.扩展AIN8模块可编程传感器7显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN8模块可编程传感器7显示字符串, 2830)
        WriteZiKu(Config_string.扩展AIN8模块可编程传感器8显示字符串, True)
        string_Conversion_A(Config_string.扩展AIN8模块可编程传感器8显示字符串, 2840)

        WriteZiKu(Config_string.扩展MIO19模块1可编程传感器1字符串, True)
        ' In each MIO19 module the three sensor labels step by 43 and the eight input labels by
        ' 15. Module 1 starts at 2948 and module 2 at 3215, and module 2's last input label ends
        ' at 3430, inside the 3447-entry table.
        string_Conversion_A(Config_string.扩展MIO19模块1可编程传感器1字符串, 2948)
        WriteZiKu(Config_string.扩展MIO19模块1可编程传感器2字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1可编程传感器2字符串, 2991)
        WriteZiKu(Config_string.扩展MIO19模块1可编程传感器3字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1可编程传感器3字符串, 3034)
        WriteZiKu(Config_string.扩展MIO19模块1输入口1字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1输入口1字符串, 3049)
        WriteZiKu(Config_string.扩展MIO19模块1输入口2字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1输入口2字符串, 3064)
        WriteZiKu(Config_string.扩展MIO19模块1输入口3字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1输入口3字符串, 3079)
        WriteZiKu(Config_string.扩展MIO19模块1输入口4字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1输入口4字符串, 3094)
        WriteZiKu(Config_string.扩展MIO19模块1输入口5字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1输入口5字符串, 3109)
        WriteZiKu(Config_string.扩展MIO19模块1输入口6字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1输入口6字符串, 3124)
        WriteZiKu(Config_string.扩展MIO19模块1输入口7字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1输入口7字符串, 3139)
        WriteZiKu(Config_string.扩展MIO19模块1输入口8字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块1输入口8字符串, 3154)

        WriteZiKu(Config_string.扩展MIO19模块2可编程传感器1字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2可编程传感器1字符串, 3215)
        WriteZiKu(Config_string.扩展MIO19模块2可编程传感器2字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2可编程传感器2字符串, 3258)
        WriteZiKu(Config_string.扩展MIO19模块2可编程传感器3字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2可编程传感器3字符串, 3301)
        WriteZiKu(Config_string.扩展MIO19模块2输入口1字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2输入口1字符串, 3316)
        WriteZiKu(Config_string.扩展MIO19模块2输入口2字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2输入口2字符串, 3331)
        WriteZiKu(Config_string.扩展MIO19模块2输入口3字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2输入口3字符串, 3346)
        WriteZiKu(Config_string.扩展MIO19模块2输入口4字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2输入口4字符串, 3361)
        WriteZiKu(Config_string.扩展MIO19模块2输入口5字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2输入口5字符串, 3376)
        WriteZiKu(Config_string.扩展MIO19模块2输入口6字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2输入口6字符串, 3391)
        WriteZiKu(Config_string.扩展MIO19模块2输入口7字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2输入口7字符串, 3406)
        WriteZiKu(Config_string.扩展MIO19模块2输入口8字符串, True)
        string_Conversion_A(Config_string.扩展MIO19模块2输入口8字符串, 3421)


        ' Function labels go to PLC_Function_Data, not to IndataConfig, and only when a PLC write
        ' is pending. Their 20-byte slots start every 30 entries, from 10 to 580.
        If ComCmd.WritePLC Then
            WriteZiKu(Config_string.函数1显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数1显示字符串, 10)
            WriteZiKu(Config_string.函数2显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数2显示字符串, 40)
            WriteZiKu(Config_string.函数3显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数3显示字符串, 70)
            WriteZiKu(Config_string.函数4显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数4显示字符串, 100)
            WriteZiKu(Config_string.函数5显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数5显示字符串, 130)
            WriteZiKu(Config_string.函数6显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数6显示字符串, 160)
            WriteZiKu(Config_string.函数7显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数7显示字符串, 190)
            WriteZiKu(Config_string.函数8显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数8显示字符串, 220)
            WriteZiKu(Config_string.函数9显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数9显示字符串, 250)
            WriteZiKu(Config_string.函数10显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数10显示字符串, 280)
            WriteZiKu(Config_string.函数11显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数11显示字符串, 310)
            WriteZiKu(Config_string.函数12显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数12显示字符串, 340)
            WriteZiKu(Config_string.函数13显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数13显示字符串, 370)
            WriteZiKu(Config_string.函数14显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数14显示字符串, 400)
            WriteZiKu(Config_string.函数15显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数15显示字符串, 430)
            WriteZiKu(Config_string.函数16显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数16显示字符串, 460)
            WriteZiKu(Config_string.函数17显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数17显示字符串, 490)
            WriteZiKu(Config_string.函数18显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数18显示字符串, 520)
            WriteZiKu(Config_string.函数19显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数19显示字符串, 550)
            WriteZiKu(Config_string.函数20显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数20显示字符串, 580)
        End If

        ' Without a USB link, any text that the WriteZiKu calls left in ByteNum hides the progress
        ' widgets and shows the message about new label characters.
        If Not USB_Com And Len(ByteNum) > 0 Then                                        'USB未连接情况下，有新的字符未写入
            FrmMain.ToolStripProgressBar1.Visible = False
            FrmMain.Button1.Visible = False
            MsgBox(Info(ParaSet.info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), vbCritical + vbOKOnly)
        End If

    End Sub
    '**************************************************************************************************************
    '函数功能:位置转换成字符串内容
    '函数参数: 
    '说    明: 
    '
    '**************************************************************************************************************
    Public Function Position_Conversion_String_PLC(N As Integer) As String
        ' Decodes the 20-byte slot at PLC_Function_Data(N) back into text, reversing
        ' String_Conversion_Postion_PLC. A lead byte also consumes the byte after it. Trim removes
        ' the padding spaces at both ends.
        Dim I As Integer
        Dim conString As String
        Dim Inpos As String
        Inpos = StrWord + OtherStrWord + LabelStrWord
        conString = ""
        If PD_ZK_NewMethod() Then
            For I = 0 To 19
                ' In the new scheme, FA 02 gives position (250 - 250) * 256 + 2 + 1 = 3, the third
                ' character of FixZk_Str, which matches the encoder. Because 250 and up is tested
                ' first, only lead bytes 240 to 249 reach the NewZK_Str branch.
                If PLC_Function_Data(N + I) >= 250 Then        '自定义字库      000-249
                    conString = conString & Mid(ZK_Info.FixZk_Str, (PLC_Function_Data(N + I) - 250) * 256 + PLC_Function_Data(N + I + 1) + 1, 1)
                    ' Changing the loop variable inside the For skips the second byte of the pair,
                    ' and Next then moves on to the byte after it.
                    I = I + 1
                ElseIf PLC_Function_Data(N + I) >= 240 Then        '自定义字库      000-240
                    conString = conString & Mid(ZK_Info.NewZK_Str, (PLC_Function_Data(N + I) - 240) * 256 + PLC_Function_Data(N + I + 1) + 1, 1)
                    I = I + 1
                ElseIf PLC_Function_Data(N + I) = 0 Then     '空格
                Else
                    ' In the new scheme, zero bytes add nothing, while the old scheme below passes
                    ' them to Chr_New like any other code.
                    conString = conString & (Chr_New(PLC_Function_Data(N + I)))
                End If
            Next
        Else
            For I = 0 To 19
                If PLC_Function_Data(N + I) >= 250 Then        '自定义字库      000-249
                    ' The old scheme has only the range from 250 up, and it indexes Inpos, which
                    ' joins the same three strings in the same order as the encoder's AllStr.
                    conString = conString & Mid(Inpos, (PLC_Function_Data(N + I) - 250) * 256 + PLC_Function_Data(N + I + 1) + 1, 1)
                    I = I + 1
                Else
                    conString = conString & (Chr_New(PLC_Function_Data(N + I)))
                End If
            Next
        End If

        Position_Conversion_String_PLC = Trim(conString)
    End Function
    '**************************************************************************************************************
    '函数功能:字符位置对应的值 字符串显示    自定义字库序号       查找字库
    '函数参数:
    '说    明: 控制器结构对应：先位置，后字节 低位在前
    '
    '**************************************************************************************************************
    Public Function string_Conversion_B(ByVal N As Short) As String
        ' Decodes the ten words of InData starting at N into text, reversing string_Conversion_A.
        ' Each word is byte-swapped into I1, so its first byte, stored in the low half, becomes
        ' I1's high byte. back8 carries a lead byte found in a word's second half over to the next
        ' word, and zero means none is pending.
        Dim i As Byte, I1 As UInt16
        Dim back8 As UInt16                         '连接上一字节拆分的字符
        Dim Inpos As UInt16                          '开关量取值方式
        Dim TempString As String                    '返回的显示字符
        Dim KK As UInt16
        Inpos = 0
        TempString = ""
        If PD_ZK_NewMethod() Then
            For i = 0 To 9
                KK = InData(N + i)
                ' Example: the word &HFA41, written for A followed by FA02, becomes I1 = &H41FA.
                ' 41 is below &HF0, so A is output and FA is kept in back8.
                I1 = (KK And 255) * 256 + (KK >> 8)
                If back8 = 0 Then
                    ' An I1 of &HF000 or more means the word holds a whole two-byte code starting
                    ' in its low half. &HFA00 and up selects FixZk_Str, and &HF000 to &HF9FF
                    ' selects NewZK_Str.
                    If I1 >= &HF000 Then
                        If I1 >= &HFA00 Then
                            Inpos = ((I1 >> 8) - 250) * 256 + (I1 And &HFF)
                            ' An index beyond the end of the table gives two spaces instead of a
                            ' character.
                            If Inpos >= Len(ZK_Info.FixZk_Str) Then      '超出自定义字编号
                                TempString = TempString & "  "
                            Else
                                TempString = TempString & Mid(ZK_Info.FixZk_Str, Inpos + 1, 1) '汉字 ZK_Info.FixZk(Inpos)
                            End If
                        Else
                            Inpos = ((I1 >> 8) - 240) * 256 + (I1 And &HFF)
                            If Inpos >= Len(ZK_Info.NewZK_Str) Then      '超出自定义字编号
                                TempString = TempString & "  "
                            Else
                                TempString = TempString & Mid(ZK_Info.NewZK_Str, Inpos + 1, 1) '汉字 ZK_Info.NewZK(Inpos)
                            End If
                        End If
                    Else
                        TempString = TempString & (Chr_New(I1 >> 8))
                        ' A second byte of &HF0 or more is a lead byte whose partner is in the
                        ' next word, so it is held in back8 instead of being output.
                        If (I1 And &HFF) >= &HF0 Then
                            back8 = I1 And &HFF
                        Else
                            TempString = TempString & Chr_New(I1 And &HFF)
                            back8 = 0
                        End If
                    End If
                Else
                    ' The pending lead byte joins the next word's first byte. back8 = &HFA and a
                    ' first byte of 02 give index 2, which is the third character of FixZk_Str.
                    If back8 >= &HFA Then
                        Inpos = (back8 - 250) * 256 + (I1 >> 8)
                        If Inpos >= Len(ZK_Info.FixZk_Str) Then      '超出自定义字编号
                            TempString = TempString & "  "
                        Else
                            TempString = TempString & Mid(ZK_Info.FixZk_Str, Inpos + 1, 1) '汉字 ZK_Info.FixZk(Inpos)
                        End If

                    Else
                        Inpos = (back8 - 240) * 256 + (I1 >> 8)
                        If Inpos >= Len(ZK_Info.NewZK_Str) Then      '超出自定义字编号
                            TempString = TempString & "  "
                        Else
                            TempString = TempString & Mid(ZK_Info.NewZK_Str, Inpos + 1, 1) '汉字 ZK_Info.NewZK(Inpos)
                        End If

                    End If
                    ' The second half of the same word is then handled as in the no-pending case:
                    ' either held as a new lead byte or output, in which case back8 returns to 0.
                    If (I1 And &HFF) >= &HF0 Then
                        back8 = I1 And &HFF
                    Else
                        TempString = TempString & (Chr_New(I1 And &HFF))
                        back8 = 0
                    End If
                End If
            Next
            string_Conversion_B = Trim(TempString)
        Else
            ' The old scheme uses &HFA as its only escape. It maps the index onto StrWord,
            ' OtherStrWord and LabelStrWord in that order, subtracting the lengths of the strings
            ' before each one. With StrWord at 100 and OtherStrWord at 20 characters, index 110 is
            ' OtherStrWord position 11, and index 125 is LabelStrWord position 6.
            For i = 0 To 9
                KK = InData(N + i)
                I1 = (KK And 255) * 256 + (KK >> 8)
                If back8 = 0 Then
                    If I1 >= &HFA00 Then
                        Inpos = ((I1 >> 8) - 250) * 256 + (I1 And &HFF)
                        If Inpos >= Len(StrWord) + Len(OtherStrWord) + Len(LabelStrWord) Then      '超出自定义字编号
                            TempString = TempString & "  "
                        ElseIf Inpos >= Len(StrWord) + Len(OtherStrWord) Then           '自定义内容
                            Inpos = Inpos - Len(StrWord) - Len(OtherStrWord)
                            TempString = TempString & Mid(LabelStrWord, Inpos + 1, 1) '自定义标签
                        ElseIf Inpos >= Len(StrWord) Then            '自定义内容
                            Inpos = Inpos - Len(StrWord)
                            TempString = TempString & Mid(OtherStrWord, Inpos + 1, 1) '自定义标签
                        Else
                            TempString = TempString & Mid(StrWord, Inpos + 1, 1) '自动获取的汉字
                        End If
                    Else
                        TempString = TempString & (Chr_New(I1 >> 8))
                        If (I1 And &HFF) >= &HFA Then
                            back8 = I1 And &HFF
                        Else
                            TempString = TempString & Chr_New(I1 And &HFF)
                            back8 = 0
                        End If
                    End If
                Else
                    ' A carried lead byte and the next word's first byte form the index in the
                    ' same way as the whole-word case above.
                    Inpos = (back8 - 250) * 256 + (I1 >> 8)
                    If Inpos >= Len(StrWord) + Len(OtherStrWord) Then           '自定义内容
                        Inpos = Inpos - Len(StrWord) - Len(OtherStrWord)
                        TempString = TempString & Mid(LabelStrWord, Inpos + 1, 1) '自定义标签
                    ElseIf Inpos >= Len(StrWord) Then            '自定义内容
                        Inpos = Inpos - Len(StrWord)
                        TempString = TempString & Mid(OtherStrWord, Inpos + 1, 1) '自定义标签
                    Else
                        TempString = TempString & Mid(StrWord, Inpos + 1, 1) '自动获取的汉字
                    End If
                    If (I1 And &HFF) >= &HFA Then
                        back8 = I1 And &HFF
                    Else
                        TempString = TempString & (Chr_New(I1 And &HFF))
                        back8 = 0
                    End If
                End If
            Next
            string_Conversion_B = Trim(TempString)
        End If
    End Function
    '**************************************************************************************************************
    '函数功能:扩展端口传感器配置 以ASCII方式写入有限制的自定标签
    '函数参数:
    '说    明: 从系统配置参数中获取汉字的代码
    '
    '**************************************************************************************************************
    Public Sub Config_string_Conversion_B()

        ' Fills every label from the configuration words at the same start indices that
        ' Config_string_Conversion_A writes to, so an offset change must be made in both.
        Config_string.传感器1字符串 = string_Conversion_B(336)
        Config_string.传感器2字符串 = string_Conversion_B(387)
        Config_string.传感器3字符串 = string_Conversion_B(430)
        Config_string.传感器4字符串 = string_Conversion_B(477)
        Config_string.传感器5字符串 = string_Conversion_B(520)
        Config_string.开关量输入口1显示字符串 = string_Conversion_B(538)
        Config_string.开关量输入口2显示字符串 = string_Conversion_B(553)
        Config_string.开关量输入口3显示字符串 = string_Conversion_B(568)
        Config_string.开关量输入口4显示字符串 = string_Conversion_B(583)
        Config_string.开关量输入口5显示字符串 = string_Conversion_B(598)
        Config_string.开关量输入口6显示字符串 = string_Conversion_B(613)
        Config_string.开关量输入口7显示字符串 = string_Conversion_B(628)
        Config_string.开关量输入口8显示字符串 = string_Conversion_B(643)
        Config_string.开关量输入口9显示字符串 = string_Conversion_B(658)
        Config_string.开关量输入口10显示字符串 = string_Conversion_B(673)
        Config_string.开关量输入口11显示字符串 = string_Conversion_B(688)
        Config_string.开关量输入口12显示字符串 = string_Conversion_B(703)
        Config_string.扩展输入口1显示字符串 = string_Conversion_B(1345)
        Config_string.扩展输入口2显示字符串 = string_Conversion_B(1360)
        Config_string.扩展输入口3显示字符串 = string_Conversion_B(1375)
        Config_string.扩展输入口4显示字符串 = string_Conversion_B(1390)
        Config_string.扩展输入口5显示字符串 = string_Conversion_B(1405)
        Config_string.扩展输入口6显示字符串 = string_Conversion_B(1420)
        Config_string.扩展输入口7显示字符串 = string_Conversion_B(1435)
        Config_string.扩展输入口8显示字符串 = string_Conversion_B(1450)
        Config_string.扩展输入口9显示字符串 = string_Conversion_B(1465)
        Config_string.扩展输入口10显示字符串 = string_Conversion_B(1480)
        Config_string.扩展输入口11显示字符串 = string_Conversion_B(1495)
        Config_string.扩展输入口12显示字符串 = string_Conversion_B(1510)
        Config_string.扩展输入口13显示字符串 = string_Conversion_B(1525)
        Config_string.扩展输入口14显示字符串 = string_Conversion_B(1540)
        Config_string.扩展输入口15显示字符串 = string_Conversion_B(1555)
        Config_string.扩展输入口16显示字符串 = string_Conversion_B(1570)
        Config_string.扩展AIN24模块1可编程传感器15显示字符串 = string_Conversion_B(1655)
        Config_string.扩展AIN24模块1可编程传感器16显示字符串 = string_Conversion_B(1698)
        Config_string.扩展AIN24模块1可编程传感器17显示字符串 = string_Conversion_B(1741)
        Config_string.扩展AIN24模块1可编程传感器18显示字符串 = string_Conversion_B(1784)
        Config_string.扩展AIN24模块1可编程传感器19显示字符串 = string_Conversion_B(1827)
        Config_string.扩展AIN24模块1可编程传感器20显示字符串 = string_Conversion_B(1870)
        Config_string.扩展AIN24模块1可编程传感器21显示字符串 = string_Conversion_B(1913)
        Config_string.扩展AIN24模块1可编程传感器22显示字符串 = string_Conversion_B(1956)
        Config_string.扩展AIN24模块1可编程传感器23显示字符串 = string_Conversion_B(1999)
        Config_string.扩展AIN24模块1可编程传感器24显示字符串 = string_Conversion_B(2042)
        Config_string.扩展AIN24模块2可编程传感器15显示字符串 = string_Conversion_B(2093)
        Config_string.扩展AIN24模块2可编程传感器16显示字符串 = string_Conversion_B(2136)
        Config_string.扩展AIN24模块2可编程传感器17显示字符串 = string_Conversion_B(2179)
        Config_string.扩展AIN24模块2可编程传感器18显示字符串 = string_Conversion_B(2222)
        Config_string.扩展AIN24模块2可编程传感器19显示字符串 = string_Conversion_B(2265)
        Config_string.扩展AIN24模块2可编程传感器20显示字符串 = string_Conversion_B(2308)
        Config_string.扩展AIN24模块2可编程传感器21显示字符串 = string_Conversion_B(2351)
        Config_string.扩展AIN24模块2可编程传感器22显示字符串 = string_Conversion_B(2394)
        Config_string.扩展AIN24模块2可编程传感器23显示字符串 = string_Conversion_B(2437)
        Config_string.扩展AIN24模块2可编程传感器24显示字符串 = string_Conversion_B(2480)
        Config_string.扩展AIN8模块可编程传感器1显示字符串 = string_Conversion_B(2770)
        Config_string.扩展AIN8模块可编程传感器2显示字符串 = string_Conversion_B(2780)
        Config_string.扩展AIN8模块可编程传感器3显示字符串 = string_Conversion_B(2790)
        Config_string.扩展AIN8模块可编程传感器4显示字符串 = string_Conversion_B(2800)
        Config_string.扩展AIN8模块可编程传感器5显示字符串 = string_Conversion_B(2810)
        Config_string.扩展AIN8模块可编程传感器6显示字符串 = string_Conversion_B(2820)
        Config_string.扩展AIN8模块可编程传感器7显示字符串 = string_Conversion_B(2830)
        Config_string.扩展AIN8模块可编程传感器8显示字符串 = string_Conversion_B(2840)

        Config_string.扩展MIO19模块1可编程传感器1字符串 = string_Conversion_B(2948)
        Config_string.扩展MIO19模块1可编程传感器2字符串 = string_Conversion_B(2991)
        Config_string.扩展MIO19模块1可编程传感器3字符串 = string_Conversion_B(3034)
        Config_string.扩展MIO19模块1输入口1字符串 = string_Conversion_B(3049)
        Config_string.扩展MIO19模块1输入口2字符串 = string_Conversion_B(3064)
        Config_string.扩展MIO19模块1输入口3字符串 = string_Conversion_B(3079)
        Config_string.扩展MIO19模块1输入口4字符串 = string_Conversion_B(3094)
        Config_string.扩展MIO19模块1输入口5字符串 = string_Conversion_B(3109)
        Config_string.扩展MIO19模块1输入口6字符串 = string_Conversion_B(3124)
        Config_string.扩展MIO19模块1输入口7字符串 = string_Conversion_B(3139)
        Config_string.扩展MIO19模块1输入口8字符串 = string_Conversion_B(3154)
        Config_string.扩展MIO19模块2可编程传感器1字符串 = string_Conversion_B(3215)
        Config_string.扩展MIO19模块2可编程传感器2字符串 = string_Conversion_B(3258)
        Config_string.扩展MIO19模块2可编程传感器3字符串 = string_Conversion_B(3301)
        Config_string.扩展MIO19模块2输入口1字符串 = string_Conversion_B(3316)
        Config_string.扩展MIO19模块2输入口2字符串 = string_Conversion_B(3331)
        Config_string.扩展MIO19模块2输入口3字符串 = string_Conversion_B(3346)
        Config_string.扩展MIO19模块2输入口4字符串 = string_Conversion_B(3361)
        Config_string.扩展MIO19模块2输入口5字符串 = string_Conversion_B(3376)
        Config_string.扩展MIO19模块2输入口6字符串 = string_Conversion_B(3391)
        Config_string.扩展MIO19模块2输入口7字符串 = string_Conversion_B(3406)
        Config_string.扩展MIO19模块2输入口8字符串 = string_Conversion_B(3421)

        ' Function labels are read from PLC_Function_Data at the same 30-entry steps used when
        ' they were written.
        Config_string.函数1显示字符串 = Position_Conversion_String_PLC(10)
        Config_string.函数2显示字符串 = Position_Conversion_String_PLC(40)
        Config_string.函数3显示字符串 = Position_Conversion_String_PLC(70)
        Config_string.函数4显示字符串 = Position_Conversion_String_PLC(100)
        Config_string.函数5显示字符串 = Position_Conversion_String_PLC(130)
        Config_string.函数6显示字符串 = Position_Conversion_String_PLC(160)
        Config_string.函数7显示字符串 = Position_Conversion_String_PLC(190)
        Config_string.函数8显示字符串 = Position_Conversion_String_PLC(220)
        Config_string.函数9显示字符串 = Position_Conversion_String_PLC(250)
        Config_string.函数10显示字符串 = Position_Conversion_String_PLC(280)
        Config_string.函数11显示字符串 = Position_Conversion_String_PLC(310)
        Config_string.函数12显示字符串 = Position_Conversion_String_PLC(340)
        Config_string.函数13显示字符串 = Position_Conversion_String_PLC(370)
        Config_string.函数14显示字符串 = Position_Conversion_String_PLC(400)
        Config_string.函数15显示字符串 = Position_Conversion_String_PLC(430)
        Config_string.函数16显示字符串 = Position_Conversion_String_PLC(460)
        Config_string.函数17显示字符串 = Position_Conversion_String_PLC(490)
        Config_string.函数18显示字符串 = Position_Conversion_String_PLC(520)
        Config_string.函数19显示字符串 = Position_Conversion_String_PLC(550)
        Config_string.函数20显示字符串 = Position_Conversion_String_PLC(580)

    End Sub
    '读取控制器配置 ************
    Public Function ReadConfig() As Boolean
        ' Returns False, the Boolean default, when Com_Hold is set or ReadModConfig fails; only a
        ' full run reaches the True at the end. The labels are decoded only after ReadModConfig
        ' has returned True.
        If Com_Hold = True Then Exit Function
        ReadWriteFlag = False
        '读取并显示信息
        If ReadModConfig() = False Then Exit Function
        Config_string_Conversion_B()

        AlarmName_MIO19(False)            '暂时加入，为了使用函数1 创建的自造标签，如果无，需注释掉

        ReadConfig = True
    End Function
    '写入修改过的控制器配置 包括自定字库 ************
    Public Function WriteConfig() As Boolean
        ' Sends each configuration entry where IndataConfig differs from ModConfig, one register
        ' at a time. The range tests below map index P to a register address, AddNum. WriteEnd
        ' starts True for each changed entry and only a matching range clears it, so an entry
        ' outside every range is not sent. Many ranges apply only for given values of
        ' RealTimeData(170) and minimum values of RealTimeData(171).
        Dim AddNum As UShort
        Dim WriteEnd As Boolean
        Dim P As Integer
        Dim ITMax As Short
        AddNum = 0
        WriteEnd = True
        WriteConfig = False
        If Com_Hold = True Then Exit Function
        For P = 0 To IndataConfig.GetLongLength(0) - 1        '标准配置寄存器数量
            ' CancelFlag is checked on every pass. A nonzero value allows writing, and zero aborts
            ' through the ElseIf below, returning False.
            If ModConfig(P) <> IndataConfig(P) And CancelFlag <> 0 Then         '配置不同的则写入
                WriteEnd = True                                                 '默认需要进行写入
                '开关量输入
                If P < 26 Then                      '前开关量26路
                    ' Indices 0 to 25 map directly onto registers 1000 to 1025.
                    AddNum = 1000 + P
                    WriteEnd = False
                End If
                If P >= 26 And P < 39 Then
                    ' Example: P = 30 falls in 26 to 38, so it goes to 1100 + 30 - 26 = 1104.
                    AddNum = 1100 + P - 26
                    WriteEnd = False
                End If
                '开出1-12
                If RealTimeData(171) >= 41 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) And P >= 39 And P < 40 Then
                    AddNum = 1100 + P - 26
                    WriteEnd = False
                End If
                If RealTimeData(171) >= 49 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) And P >= 40 And P < 43 Then
                    AddNum = 1100 + P - 26
                    WriteEnd = False
                End If
                '定时充电
                If P >= 43 And P < 81 Then
                    ' Indices 43 to 80 give 1200 to 1237. The conditional tests after this one
                    ' extend the block to 81 to 87 for some types.
                    AddNum = 1200 + P - 43
                    WriteEnd = False
                End If
                ' Indices 81 to 83 are sent for 8110 or 8120 from 39, for 8151 or 8152 from 37,
                ' and for 8651 or 8652 at any value.
                If ((RealTimeData(171) >= 39 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120)) Or (RealTimeData(171) >= 37 And (RealTimeData(170) = 8151 Or RealTimeData(170) = 8152)) Or ((RealTimeData(170) = 8651) Or (RealTimeData(170) = 8652))) And P >= 81 And P < 84 Then
                    AddNum = 1200 + P - 43
                    WriteEnd = False
                End If
                If RealTimeData(171) >= 46 And (RealTimeData(170) = 8151 Or RealTimeData(170) = 8152) And P >= 84 And P < 85 Then
                    AddNum = 1200 + P - 43
                    WriteEnd = False
                End If
                If ((RealTimeData(170) = 8651) Or (RealTimeData(170) = 8652)) And P >= 84 And P < 85 Then
                    AddNum = 1200 + P - 43
                    WriteEnd = False
                End If
                If RealTimeData(171) >= 47 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) And P >= 84 And P < 88 Then
                    AddNum = 1200 + P - 43
                    WriteEnd = False
                End If

                ' &H58 is 88, so for types 8410 and 8420 with RealTimeData(171) of &HE or more
                ' this one test covers indices 43 to 87.
                If RealTimeData(171) >= &HE And (RealTimeData(170) = 8410 Or RealTimeData(170) = 8420) And P >= 43 And P < &H58 Then
                    AddNum = 1200 + P - 43
                    WriteEnd = False
                End If

                '有的控制器型号128和134是用不到的，不需要写
                If P >= 88 And P < 127 Then
                    ' Indices 88 to 126 give 1300 to 1338 for every type. Indices 127 to 138
                    ' follow the type checks below, and types 8111, 8131 and 8331 send none of
                    ' them.
                    AddNum = 1300 + P - 88
                    WriteEnd = False
                End If
                If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Then
                    If RealTimeData(171) >= &H2B And P >= 127 And P < 133 Then
                        AddNum = 1300 + P - 88
                        WriteEnd = False
                    End If
                    If RealTimeData(171) >= &H2C Then
                        If P >= 133 And P < 139 Then
                            AddNum = 1300 + P - 88
                            WriteEnd = False
                        End If
                    End If
                Else
                    If RealTimeData(170) = 8151 Or RealTimeData(170) = 8152 Then
                        If P >= 127 And P < 133 Then
                            AddNum = 1300 + P - 88
                            WriteEnd = False
                        End If
                        If RealTimeData(171) >= &H32 Then
                            If P >= 133 And P < 139 Then
                                AddNum = 1300 + P - 88
                                WriteEnd = False
                            End If
                        End If
                    Else
                        If RealTimeData(170) = 8111 Or RealTimeData(170) = 8131 Or RealTimeData(170) = 8331 Then
                        Else
                            If P >= 127 And P < 133 Then
                                AddNum = 1300 + P - 88
                                WriteEnd = False
                            End If
                        End If
                    End If
                End If

                ' &H9E is 158, so indices 139 to 157 give 1400 to 1418.
                If P >= 139 And P < &H9E Then
                    AddNum = 1400 + P - 139
                    WriteEnd = False
                End If

                ' Indices 158 to 163 give 1500 to 1505. &HA4 is 164, and indices 164 to 167 are
                ' added below only for types 8310 and 8320.
                If P >= &H9E And P < &HA4 Then
                    AddNum = 1500 + P - 158
                    WriteEnd = False
                End If
                If (RealTimeData(170) = 8310 Or RealTimeData(170) = 8320) And RealTimeData(171) >= &HE Then
                    If P >= &HA4 And P < &HA8 Then
                        AddNum = 1500 + P - 158
                        WriteEnd = False
                    End If
                End If
                ' &HA8 to &HB1 are 168 to 177, which give 1600 to 1609.
                If P >= &HA8 And P < &HB2 Then
                    AddNum = 1600 + P - 168
                    WriteEnd = False
                End If

                '扩展模拟量输入8
                If P >= &HB2 And P < 285 Then
                    ' &HB2 is 178, so indices 178 to 284 give 1700 to 1806.
                    AddNum = 1700 + P - 178
                    WriteEnd = False
                End If

                If P >= 285 And P < 303 Then  '扩展输出
                    AddNum = 1900 + P - 285
                    WriteEnd = False
                End If

                If P >= 303 And P < 530 Then
                    AddNum = 2000 + P - 303
                    WriteEnd = False
                End If

                ' Indices 530 to 532 get an address, but WriteEnd stays True, so they are not sent
                ' from here.
                If P > 529 And P < 533 Then
                    AddNum = 2000 + P - 303
                End If

                '高级报警
                ITMax = 60
                ' With ITMax = 60 this block covers 533 to 652, giving 2500 to 2619. Indices 653
                ' to 712 are skipped by Continue For, which also skips the progress update for
                ' them.
                If P >= 533 And P < 713 - ITMax Then
                    AddNum = 2500 + P - 533                '3-7停机、报警、跳机、事件记录、立即跳闸
                    WriteEnd = False
                End If
                If P >= 713 - ITMax And P < 713 Then
                    '自定义送审功能（暂时另外处理，因动态变化)
                    Continue For
                End If

                ' 自定标签
                If P >= 713 And P < 899 Then
                    ' Indices 713 to 898 go to registers 3000 to 3185.
                    AddNum = 3000 + P - 713
                    WriteEnd = False
                End If

                '传感器ABCD所有输入量的自定名称
                If P >= 899 And P < 909 Then                                 'name是只写寄存器
                    ' Indices 899 to 928 form three ten-entry blocks, at 4000, 4100 and 4200.
                    AddNum = 4000 + P - 899
                    WriteEnd = False
                End If
                If P >= 909 And P < 919 Then
                    AddNum = 4100 + P - 909
                    WriteEnd = False
                End If
                If P >= 919 And P < 929 Then
                    AddNum = 4200 + P - 919
                    WriteEnd = False
                End If
                ' Indices 929 to 948 go to 1026 to 1045. Index 949 extends this block to 1046 only
                ' for the type and threshold pairs tested below.
                If P >= 929 And P < 949 Then
                    AddNum = 1026 + P - 929                   '功能字
                    WriteEnd = False
                End If
                ' 可逆直流输出校准
                If RealTimeData(171) >= 11 And RealTimeData(170) = 8156 And P >= 949 And P < 950 Then
                    AddNum = 1026 + P - 929
                    WriteEnd = False
                End If
                If RealTimeData(171) >= 11 And RealTimeData(170) = 8656 And P >= 949 And P < 950 Then
                    AddNum = 1026 + P - 929
                    WriteEnd = False
                End If

                ' 出水控制  出水压力校准
                If (RealTimeData(171) >= 39 And (RealTimeData(170) = 8151 Or RealTimeData(170) = 8152)) And P >= 949 And P < 950 Then
                    AddNum = 1026 + P - 929
                    WriteEnd = False
                End If
                ' 可逆直流目标电压校准
                If ((RealTimeData(170) = 8651) Or (RealTimeData(170) = 8652)) And P >= 949 And P < 950 Then
                    AddNum = 1026 + P - 929
                    WriteEnd = False
                End If
                '喷油压力校准
                If RealTimeData(171) >= 45 And (RealTimeData(170) = 8110 Or RealTimeData(170) = 8120) And P >= 949 And P < 950 Then
                    AddNum = 1026 + P - 929
                    WriteEnd = False
                End If
                '8410 油位校准
                If RealTimeData(171) >= &H10 And (RealTimeData(170) = 8410 Or RealTimeData(170) = 8420) And P >= 949 And P < 950 Then
                    AddNum = 1026 + P - 929
                    WriteEnd = False
                End If
                ' From here the blocks are: 950 to 964 to 1419, 965 to 988 to 1610, 989 to 1092 to
                ' 4300, 1099 to 1100 to 2227, and 1189 to 1213 to 1634. Indices 1093 to 1098 and
                ' 1101 to 1188 match no range and are not sent.
                If P >= 950 And P < 965 Then
                    AddNum = 1419 + P - 950
                    WriteEnd = False
                End If
                If P >= 965 And P < 989 Then
                    AddNum = 1610 + P - 965
                    WriteEnd = False
                End If
                If P >= 989 And P < 1093 Then
                    AddNum = 4300 + P - 989
                    WriteEnd = False
                End If
                If P >= 1099 And P < 1101 Then
                    AddNum = 2227 + P - 1099
                    WriteEnd = False
                End If

                If P >= 1189 And P < 1214 Then
                    AddNum = 1634 + P - 1189                   '固定报警射灯和蜂鸣器
                    WriteEnd = False
                End If
                '方程与继电器输出
                If P >= 1338 And P < 1580 Then
                    ' 1338 to 1579 go to 5000 upward and 1580 to 1613 to 6000 upward. 1614 to 2489
                    ' form one run from 7000: index 2052 maps to 7438, directly after 2051's 7437.
                    AddNum = 5000 + P - 1338
                    WriteEnd = False
                End If
                If P >= 1580 And P < 1614 Then
                    AddNum = 6000 + P - 1580
                    WriteEnd = False
                End If
                If P >= 1614 And P < 2052 Then                                  'PLC
                    AddNum = 7000 + P - 1614
                    WriteEnd = False
                End If

                If P >= 2052 And P < 2490 Then
                    AddNum = 7438 + P - 2052
                    WriteEnd = False
                End If


                ' Indices 2490 to 2849 go to 32768 upward only for the listed types: 8110 or 8120
                ' from 22, 8151 or 8152 from &H1D, and 8310, 8320, 8410, 8420, 8651 and 8652 at
                ' any value. For example, P = 2500 gives 32778.
                If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Then
                    If RealTimeData(171) >= 22 Then

                        If P >= 2490 And P < 2850 Then
                            AddNum = 32768 + P - 2490
                            WriteEnd = False
                        End If
                    End If
                Else
                    If RealTimeData(170) = 8151 Or RealTimeData(170) = 8152 Then
                        If RealTimeData(171) >= &H1D Then
                            If P >= 2490 And P < 2850 Then
                                AddNum = 32768 + P - 2490
                                WriteEnd = False
                            End If
                        End If
                    Else
                        If RealTimeData(170) = 8310 Or RealTimeData(170) = 8320 Then
                            If P >= 2490 And P < 2850 Then
                                AddNum = 32768 + P - 2490
                                WriteEnd = False
                            End If
                        Else
                            If RealTimeData(170) = 8410 Or RealTimeData(170) = 8420 Then
                                If P >= 2490 And P < 2850 Then
                                    AddNum = 32768 + P - 2490
                                    WriteEnd = False
                                End If
                            Else
                                If RealTimeData(170) = 8651 Or RealTimeData(170) = 8652 Then
                                    If P >= 2490 And P < 2850 Then
                                        AddNum = 32768 + P - 2490
                                        WriteEnd = False
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
                '4到20mA信号输出配置
                If P >= 2850 And P < 2870 Then
                    ' This continues the 7000 run, since 2850 maps to 7876, right after 2489's
                    ' 7875.
                    AddNum = 7876 + P - 2850
                    WriteEnd = False
                End If
                ' For types 8410 and 8420, indices 2870 to 2882 go to 1530 upward from &H10, and
                ' indices 2883 to 2912 go to 2400 upward from &H13.
                If RealTimeData(170) = 8410 Or RealTimeData(170) = 8420 Then
                    If RealTimeData(171) >= &H10 Then
                        If P >= 2870 And P < 2883 Then
                            AddNum = 1530 + P - 2870
                            WriteEnd = False
                        End If
                    End If

                End If
                If RealTimeData(170) = 8410 Or RealTimeData(170) = 8420 Then
                    If RealTimeData(171) >= &H13 Then
                        If P >= 2883 And P < 2913 Then
                            AddNum = 2400 + P - 2883
                            WriteEnd = False
                        End If
                    End If
                End If

                ' Only types 8651 and 8652 with RealTimeData(171) of &H19 or more send 2913 to
                ' 3446. 3179 maps to 34314 and 3180 to 34315, so the two halves form one run.
                If RealTimeData(170) = 8651 Or RealTimeData(170) = 8652 Then
                    If RealTimeData(171) >= &H19 Then
                        If P >= 2913 And P < 3180 Then
                            AddNum = 34048 + P - 2913
                            WriteEnd = False
                        End If
                        If P >= 3180 And P < 3447 Then
                            AddNum = 34315 + P - 3180
                            WriteEnd = False
                        End If
                    End If


                End If

                ' When WriteSync is off, some entries of the 4300 block are held back even if
                ' changed: offsets 5, 7, 8, 10 to 13, 15, 16, 18 to 37, 40, 51 to 54, 59 and 60
                ' from 989. For example, P = 1000 is offset 11, register 4311, and is not sent.
                If Not WriteSync Then
                    If P >= 989 And P < 1093 Then
                        Select Case P - 989
                            Case 5
                                WriteEnd = True
                            Case 7, 8
                                WriteEnd = True
                            Case 10 To 13, 15, 16
                                WriteEnd = True
                            Case 18 To 37, 40
                                WriteEnd = True
                            Case 51 To 54, 59, 60 '自动并车参数和同步逆变参数不写
                                WriteEnd = True
                        End Select
                    End If
                End If

                If Not WriteEnd Then
                    ' Each changed entry goes out as its own code-6 request, with its value taken
                    ' from IndataConfig.
                    If Not ReadWriteData(0, 6, AddNum, IndataConfig(P), 0) Then                '连值为零是用06写入的，不为零组合
                        If MsgBox(Info(ParaSet.info_Text.写入数据失败) _
                                  , MsgBoxStyle.RetryCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question) = MsgBoxResult.Retry Then
                            ' Retry steps P back by one, so Next returns to the same index. Cancel
                            ' leaves the loop before this index's progress update.
                            P = P - 1
                        Else
                            Exit For
                        End If
                    End If
                End If
            ElseIf CancelFlag = 0 Then
                WriteConfig = False
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.Button1.Visible = False
                Exit Function                                               '设定中途取消
            End If
            ' Progress runs from 15 to 100. P = 0 gives 15, and the last index, 3446 with the
            ' sizes set in Works, gives 15 + 85 = 100. The end of the function counts exactly 100
            ' as success.
            FrmMain.ToolStripProgressBar1.Value = 15 + P * 85 \ (IndataConfig.GetLongLength(0) - 1)
        Next
        ' The PLC data and picture writes follow the register loop, even when the loop was left by
        ' Cancel, and each clears its own command flag.
        If ComCmd.WritePLC Then
            ComCmd.WritePLC = False
            WritePLCData()
        End If
        If ComCmd.WritePicture Then
            WritePicture()
            ComCmd.WritePicture = False
        End If
        ' Success is judged by the progress bar value alone. WritePicture sets it to 100 itself
        ' when it completes.
        If FrmMain.ToolStripProgressBar1.Value = 100 Then
            WriteConfig = True
        End If
        FrmMain.ToolStripProgressBar1.Visible = False
        FrmMain.Button1.Visible = False
    End Function
    '写入自定字库
    Public Function WriteUcode() As Boolean
        ' Sends the code tables for the character strings: first a header of three 4-digit hex
        ' lengths at ZKUcode_Addr + 2, then the code text. Mid(Hex(length + 65536), 2, 4)
        ' zero-pads to four digits: 5 gives Hex(65541) = 10005, then 0005. This works for lengths
        ' below 65536.
        Dim i As UShort
        ByteNum = Mid(Hex(Len(OtherStrWord) + 65536), 2, 4)
        ByteNum = ByteNum & Mid(Hex(Len(OtherStrAsc) + 65536), 2, 4)
        ByteNum = ByteNum & Mid(Hex(Len(LabelStrWord) + 65536), 2, 4)
        ' WStrWordUcodeFlag means the StrWord part must be sent as well. In that case its length
        ' goes to ZKUcode_Addr and its codes are included from offset 8.
        If WStrWordUcodeFlag Then
            i = 2
            ' A failure writing the StrWord length returns False before anything else is sent.
            If Not ReadWriteData(0, 6, ZKUcode_Addr, Len(StrWord), 0) Then Exit Function '写入中文行数
        Else
            i = 2
        End If
        ' I1 runs 3, 2, 1, 0, but a failure with I1 = 1 returns False, so there are at most three
        ' passes.
        For I1 As Integer = 3 To 0 Step -1  '因读取字符内容和字库号一时间读出会导致出错，所以分两步进行
            If (ReadWriteZiKu(0, 10, ZKUcode_Addr + i, Len(ByteNum), ByteNum)) Then

                If WStrWordUcodeFlag Then
                    ByteNum = StrWordUcode & OtherStrWordUcode & LabelStrWordUcode
                    i = 8
                Else
                    ' Without the flag, only the OtherStrWord and LabelStrWord codes are sent,
                    ' starting past StrWord's share at Len(StrWord) * 2 + 8.
                    ByteNum = OtherStrWordUcode & LabelStrWordUcode
                    i = Len(StrWord) * 2 + 8
                End If

                ' If there is nothing to send after the header, the loop ends as a success.
                If Len(ByteNum) > 0 Then
                    If (ReadWriteZiKu(0, 10, ZKUcode_Addr + i, Len(ByteNum), ByteNum)) Then
                        Exit For
                    Else
                        If I1 > 1 Then                  '写入失败重写，最后一次还失败就返回False
                        Else
                            Exit Function
                        End If
                    End If
                Else
                    Exit For
                End If
            Else
                If I1 > 1 Then
                Else
                    Exit Function
                End If
            End If
        Next
        ' The flag is cleared so the StrWord codes are not sent again next time, and
        ' ComCmd.ReadUcode is raised.
        WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
        WriteUcode = True
    End Function
    '操作过程描述：先写英文，再写中文加新写字符
    '写入FLASH字符 comcmd.wconfig=true 表示是应用系统配置功能
    Public Sub WriteFlashString()               '主功能码部分字库数据写入
        ' Writes MenuString to the controller in slices of 4096 characters. Each slice's area is
        ' first prepared with two code-9 calls, argument 0 then 1, and every area is prepared
        ' before any slice is written. Slice k goes to mainotherString_Addr + k * &H800, so the
        ' address moves by 2048 for each 4096 characters.
        Dim I As Integer
        Dim J As Integer
        Dim Ks As Integer
        ByteNum = MenuString     '放入要写入到控制器的数据
        ' Ks counts only full slices. For example, 9000 characters give Ks = 2, with slices at
        ' offsets 0 and &H800 and a last slice of 808 characters at &H1000.
        Ks = Len(ByteNum) \ 4096        '注意实际字库一般过1000，实际可以写到30000
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 30
        Else
            FrmMain.ToolStripProgressBar1.Value = 50
        End If

        If Len(ByteNum) Mod 4096 = 0 Then   '被4096整除表示可能每个都是整数
            For J = 0 To Ks - 1
                If ReadWriteZiKu(0, 9, mainotherString_Addr + J * &H800, 0, "0") Then
                Else
                    ' A failed preparation ends the sub without a message: WorkNum is reset to 0
                    ' and the Frm_Translate button is enabled again. A failed data write below
                    ' does the same after showing a message.
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
                ' This progress line appears only in the evenly divided branch, and for small J it
                ' stays at 0; J = 2 gives 200 \ 3446 = 0.
                FrmMain.ToolStripProgressBar1.Value = J * 100 \ (IndataConfig.GetLongLength(0) - 1)
                If ReadWriteZiKu(0, 9, mainotherString_Addr + J * &H800, 1, "0") Then
                Else
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
            Next
        Else                                        '否则最后一个是不足的部分
            For J = 0 To Ks - 1
                If ReadWriteZiKu(0, 9, mainotherString_Addr + J * &H800, 0, "0") Then
                Else
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
                If ReadWriteZiKu(0, 9, mainotherString_Addr + J * &H800, 1, "0") Then
                Else
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
            Next

            ' Ks - 0 is simply Ks, the index of the partial slice that follows the full ones.
            If ReadWriteZiKu(0, 9, mainotherString_Addr + (Ks - 0) * &H800, 0, "0") Then
            Else
                WorkNum = 0
                Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If
            If ReadWriteZiKu(0, 9, mainotherString_Addr + (Ks - 0) * &H800, 1, "0") Then
            Else
                WorkNum = 0
                Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If

        End If

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 40
        Else
            FrmMain.ToolStripProgressBar1.Value = 70
        End If                                                  '分段发送可以，
        If Len(ByteNum) Mod 4096 = 0 Then
            For I = 0 To Ks - 1
                If ReadWriteZiKu(0, 10, mainotherString_Addr + I * &H800, 4096, ByteNum.Substring(I * 4096, 4096)) Then
                Else
                    MsgBox(Info(ParaSet.info_Text.写入数据失败))
                    Frm_Translate.Button2.Enabled = True
                    WorkNum = 0
                    Exit Sub
                End If
            Next
        Else                                        '数据长度为4096整数，否则按照4096字节处理
            For I = 0 To Ks - 1
                If ReadWriteZiKu(0, 10, mainotherString_Addr + I * &H800, 4096, ByteNum.Substring(I * 4096, 4096)) Then
                Else
                    MsgBox(Info(ParaSet.info_Text.写入数据失败))
                    Frm_Translate.Button2.Enabled = True
                    WorkNum = 0
                    Exit Sub
                End If
            Next

            ' The last slice is the remainder: Len(ByteNum) Mod 4096 characters starting at Ks *
            ' 4096.
            If ReadWriteZiKu(0, 10, mainotherString_Addr + (Ks - 0) * &H800, Len(ByteNum) Mod 4096, ByteNum.Substring((Ks - 0) * 4096, Len(ByteNum) - (Ks - 0) * 4096)) Then
            Else
                MsgBox(Info(ParaSet.info_Text.写入数据失败))
                Frm_Translate.Button2.Enabled = True
                WorkNum = 0
                Exit Sub
            End If

        End If

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 70
        Else
            FrmMain.ToolStripProgressBar1.Value = 100
            FrmMain.ToolStripProgressBar1.Visible = False
        End If

        ' ReturnFlag requests the completion message, and clearing it here means the message
        ' appears once.
        If ReturnFlag Then
            MsgBox(Info(ParaSet.info_Text.模块配置写入完成))
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Visible = False
            End If
            ReturnFlag = False
            Frm_Translate.Button2.Enabled = True
        End If
        ' ByteNum is shared with the other font writers, so it is emptied when this write is done.
        ByteNum = ""
    End Sub

    '操作过程描述：先写英文，再写中文加新写字符
    '写入FLASH字符 comcmd.wconfig=true 表示是应用系统配置功能
    Public Sub HGM9500_WriteFlashString()               '主功能码部分字库数据写入
        ' Writes all of MenuString as one block, with up to three attempts counted by ErrorNum.
        ' Each failure jumps back to Rewrite, which reloads ByteNum and repeats the whole
        ' sequence: code 9 with 0, code 9 with 1, the data write, then code 9 with 2.
        Dim HGM9500_string_Addr_new As ULong
        Dim ErrorNum As Integer
        ErrorNum = 3
Rewrite:
        ByteNum = MenuString     '放入要写入到控制器的数据
        ' The V19 address is used only for HGM8110Z or HGM8120Z with RealTimeData(171) of &H13 or
        ' more. Every other case uses HGM9500_mainotherString_Addr.
        If (InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z") And RealTimeData(171) >= &H13 Then
            HGM9500_string_Addr_new = HGM9500_mainotherString_Addr_V19
        Else
            HGM9500_string_Addr_new = HGM9500_mainotherString_Addr
        End If
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 30
        Else
            FrmMain.ToolStripProgressBar1.Value = 50
        End If
        If (ReadWriteZiKu(0, 9, HGM9500_string_Addr_new, 0, "0")) Then     '地址减半字
        Else
            ' ErrorNum values of 3 and 2 allow a retry. The third failure, at ErrorNum 1, gives
            ' up.
            If ErrorNum > 1 Then
                ErrorNum = ErrorNum - 1
                GoTo Rewrite
            Else
                WorkNum = 0
                Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If
        End If


        ' With the 3447-entry IndataConfig set up in Works, this is 300 \ 3446 = 0.
        FrmMain.ToolStripProgressBar1.Value = 300 \ (IndataConfig.GetLongLength(0) - 1)

        If (ReadWriteZiKu(0, 9, HGM9500_string_Addr_new, 1, "0")) Then
        Else
            If ErrorNum > 1 Then
                ErrorNum = ErrorNum - 1
                GoTo Rewrite
            Else
                WorkNum = 0
                Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If
        End If

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 40
        Else
            FrmMain.ToolStripProgressBar1.Value = 70
        End If

        ' NowWriteZK is raised just before the data write and lowered at the end of the sub.
        NowWriteZK = True

        If (ReadWriteZiKu(0, 10, HGM9500_string_Addr_new, Len(ByteNum), ByteNum)) Then
        Else
            If ErrorNum > 1 Then
                ErrorNum = ErrorNum - 1
                GoTo Rewrite
            Else
                MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Nothing)
                Frm_Translate.Button2.Enabled = True
                WorkNum = 0
                Exit Sub
            End If
        End If

        ' The code-9 call with argument 2 follows the data write here, just as it does in
        ' WriteFlashZK and WritePicture.
        If (ReadWriteZiKu(0, 9, HGM9500_string_Addr_new, 2, "0")) Then
        Else
            If ErrorNum > 1 Then
                ErrorNum = ErrorNum - 1
                GoTo Rewrite
            Else
                WorkNum = 0
                Exit Sub
            End If
        End If

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 70
        Else
            FrmMain.ToolStripProgressBar1.Value = 100
            FrmMain.ToolStripProgressBar1.Visible = False
        End If


        If ReturnFlag Then
            MsgBox(Info(ParaSet.info_Text.模块配置写入完成), MsgBoxStyle.OkOnly, Nothing)
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Visible = False
            End If
            ReturnFlag = False
            Frm_Translate.Button2.Enabled = True
        End If
        ByteNum = ""
        NowWriteZK = False
    End Sub
    '写入FLASH汉字
    Public Function WriteFlashZK() As Boolean
        ' Writes font data to HGM9500_Chinese_Addr. With WriteChinese, the data is built here from
        ' GetZiku for every character of StrWord, OtherStrWord and LabelStrWord, the same order
        ' whose positions the encoders use as indices. With WriteOther, whatever ByteNum already
        ' holds is sent. With neither flag set, nothing is sent and the result is still True.
        Dim A1 As UShort
        NowWriteZK = True           '写汉字库的时候容易和其他读写串口的操作冲突
        If WriteChinese Then
            ByteNum = ""
            For A1 = 1 To Len(StrWord)
                ByteNum = ByteNum & GetZiku(ASC_New(Mid(StrWord, A1, 1)))
            Next
            For A1 = 1 To Len(OtherStrWord)
                ' Characters found in RussianStr get 48 '0' characters instead of GetZiku data, so
                ' they still take their place in the sequence.
                If RussianStr.IndexOf(Mid(OtherStrWord, A1, 1)) >= 0 Then
                    ByteNum = ByteNum & "000000000000000000000000000000000000000000000000"       '俄文屏蔽 两行
                Else
                    ByteNum = ByteNum & GetZiku(ASC_New(Mid(OtherStrWord, A1, 1)))
                End If
            Next

            For A1 = 1 To Len(LabelStrWord)

                If RussianStr.IndexOf(Mid(LabelStrWord, A1, 1)) >= 0 Then
                    ByteNum = ByteNum & "000000000000000000000000000000000000000000000000"       '俄文屏蔽 两行
                Else
                    ByteNum = ByteNum & GetZiku(ASC_New(Mid(LabelStrWord, A1, 1)))
                End If

            Next
            ' Each failed call returns False immediately. The trailing code-9 call with argument 2
            ' follows the data, as in the other flash writers.
            If Not ReadWriteZiKu(0, 10, HGM9500_Chinese_Addr, Len(ByteNum), ByteNum) Then Return False
            If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 2, "0") Then Return False
        ElseIf WriteOther Then

            If Not ReadWriteZiKu(0, 10, HGM9500_Chinese_Addr, Len(ByteNum), ByteNum) Then Return False
            If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 2, "0") Then Return False
        End If
        ByteNum = ""
        NowWriteZK = False
        Return True
    End Function
    '擦除扇区先写中文扇区 修改USB擦除功能
    Public Function ClrFlashZK() As Boolean
        ' Prepares a flash area with code-9 calls, argument 0 then 1: the HGM9500_Chinese_Addr
        ' area when WriteChinese is set, otherwise the HGM9500_Other_Addr area when WriteOther is
        ' set. With neither flag set it makes no call and returns True.
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 10
        Else
            FrmMain.ToolStripProgressBar1.Value = 35
        End If

        If WriteChinese Then

            If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 0, "0") Then Return False
            If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 1, "0") Then Return False
        ElseIf WriteOther Then
            If Not ReadWriteZiKu(0, 9, HGM9500_Other_Addr, 0, "0") Then Return False
            If Not ReadWriteZiKu(0, 9, HGM9500_Other_Addr, 1, "0") Then Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Reads the file at LanguagePath line by line and appends two characters from each of the
    ''' first 22 comma-separated fields of every line to ByteNum. Substring(2, 2) takes the
    ''' characters at zero-based positions 2 and 3, so a field such as 0x3F adds 3F. A line with
    ''' fewer than 22 fields, or a field shorter than four characters, throws; the Catch shows the
    ''' exception and closes the file, and ByteNum keeps what was appended before the error.
    ''' </summary>
    Private Sub GetOtherLine()
        Dim ProgramPath As String
        Dim I As Integer
        Dim FileNum As Integer
        Dim ValueSplit As String
        ValueSplit = ""
        Dim tempStr2(25) As String
        ByteNum = ""
        ProgramPath = LanguagePath
        Try
            FileNum = FreeFile()                                            '返回可用的文件编号，不同的文件其文件编号不同
            FileOpen(FileNum, ProgramPath, OpenMode.Input)
            Dim LineSum As Integer = 0
            While Not EOF(FileNum)                                          '没有到文件尾
                ValueSplit = LineInput(FileNum)                             '获取行
                tempStr2 = Split(ValueSplit, ",")
                ' &H16 is 22, so fields 0 to 21 are used and any later fields are ignored.
                For I = 0 To &H16 - 1
                    ByteNum = ByteNum & tempStr2(I).Substring(2, 2)  '取值的前两位   用于初始化
                Next
                LineSum = LineSum + 1
            End While
            FileClose(FileNum)
        Catch ex As Exception
            Call MsgBox(ex.ToString)
            FileClose(FileNum)
        End Try
    End Sub
    '读取事件记录
    Public Function ReadEventlog() As Boolean

        ' Reads the event log into EventLog, one row of four texts per record: type, event name,
        ' date and time. The two registers at 10000 hold the record count and the last written
        ' position. Records follow from 10002, four registers each, so record k starts at 10000 +
        ' 4k - 2. Rows come out newest first, and a failed read returns False, the Boolean
        ' default.
        Dim Text As Byte, FaultStr As String
        Dim Event_I, Event_J, Event_Start, Event_Over As Byte
        If Not ReadWriteData(ModAddr, 3, 10000, 2, 0) Then Exit Function
        FrmMain.ToolStripProgressBar1.Value = 2
        FrmMain.ToolStripProgressBar1.Visible = True
        ' Event_Over and Event_Start are Byte variables, so the values in InData(0) and InData(1)
        ' must lie in 0 to 255.
        Event_Over = InData(0)
        Event_Start = InData(1)
        ' With no records, EventLog becomes a one-element array and the function returns True
        ' without calling Frm_Event.ReadLog.
        If Event_Over = 0 Then
            EventLog = New String(0, 0) {}
            Return True
        Else
            EventLog = New String(Event_Over - 1, 3) {}
            Event_J = 0
            ' Fewer than 99 records, and 99 or more with Event_Start 0, both read record
            ' Event_Over first and record 1 last. For 3 records the reads are at 10010, 10006 and
            ' 10002.
            If Event_Over < 99 Then                         '时间最近的在最上面
                For Event_I = 1 To Event_Over

                    If Not ReadWriteData(ModAddr, 3, 10000 + 4 * (Event_Over - Event_I + 1) - 2, 4, 0) Then Exit Function

                    FrmMain.ToolStripProgressBar1.Value = Event_I * 100 \ Event_Over
                    ' The record's first register holds the event type in its high byte and the
                    ' event number in its low byte. EventLogName turns the pair into a name; an
                    ' empty name ends the loop and leaves the remaining rows empty.
                    Text = InData(0) >> 8            '类型
                    Select Case Text
                        Case 0
                            ' Only this branch gives HGM9580 a different text for type 0.
                            If InitValue(0) = "HGM9580" Then
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.模块状态事件) '停机，跳闸两种报警
                            Else
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.开停机事件) '开停机事件
                            End If

                        Case 1
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.停机报警事件)        '停机报警事件
                        Case 2
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸停机报警)     '跳闸停机报警事件
                        Case 3
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸报警2)     '跳闸报警2
                        Case Else
                            EventLog(Event_J, 0) = " "
                    End Select
                    FaultStr = EventLogName(Text, InData(0) Mod &H100)    '具体报警事件
                    If Len(FaultStr) = 0 Then Exit For
                    EventLog(Event_J, 1) = FaultStr
                    ' The date is "20" followed by the high and low bytes of register 1 and the
                    ' high byte of register 2. The time is the low byte of register 2, then both
                    ' bytes of register 3; register 3 = &H0A1E ends the time with 10:30. Each part
                    ' is two digits.
                    EventLog(Event_J, 2) = "20" & Microsoft.VisualBasic.Right(Format(InData(1) >> 8, "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Format(InData(2) >> 8, "00")
                    EventLog(Event_J, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                    Event_J = Event_J + 1
                Next
            ElseIf Event_Start = 0 Then                     '大于99条事件最大索引为99或者未循环
                For Event_I = 1 To Event_Over
                    If Not ReadWriteData(ModAddr, 3, 10000 + 4 * (Event_Over - Event_I) + 2, 4, 0) Then Exit Function
                    FrmMain.ToolStripProgressBar1.Value = Event_I * 100 \ Event_Over
                    Text = InData(0) >> 8            '类型
                    Select Case Text
                        Case 0
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.开停机事件) '开停机事件
                        Case 1
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.停机报警事件)        '停机报警事件
                        Case 2
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸停机报警)     '跳闸停机报警事件
                        Case 3
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸报警2)     '跳闸报警2
                        Case Else
                            EventLog(Event_J, 0) = " "
                    End Select
                    FaultStr = EventLogName(Text, InData(0) Mod &H100)    '具体报警事件
                    If Len(FaultStr) = 0 Then Exit For
                    EventLog(Event_J, 1) = FaultStr
                    EventLog(Event_J, 2) = "20" & Microsoft.VisualBasic.Right(Format(InData(1) >> 8, "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Format(InData(2) >> 8, "00")
                    EventLog(Event_J, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                    Event_J = Event_J + 1
                Next
            Else
                ' Here the log has wrapped, and Event_Start holds the newest record. Records
                ' Event_Start down to 1 are read first, then Event_Over down to Event_Start + 1.
                ' For 99 records with Event_Start 5, the order is 5, 4, 3, 2, 1, 99, 98 and so on
                ' down to 6.
                For Event_I = 1 To Event_Start
                    If Not ReadWriteData(ModAddr, 3, 10000 + 4 * (Event_Start - Event_I + 1) - 2, 4, 0) Then Exit Function
                    FrmMain.ToolStripProgressBar1.Value = (Event_I * 100) \ Event_Over
                    Text = InData(0) >> 8            '类型
                    Select Case Text
                        Case 0
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.开停机事件) '开停机事件
                        Case 1
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.停机报警事件)        '停机报警事件
                        Case 2
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸停机报警)     '跳闸停机报警事件
                        Case 3
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸报警2)     '跳闸报警2
                        Case Else
                            EventLog(Event_J, 0) = " "
                    End Select
                    FaultStr = EventLogName(Text, InData(0) Mod &H100)    '具体报警事件
                    If Len(FaultStr) = 0 Then Exit For
                    EventLog(Event_J, 1) = FaultStr
                    EventLog(Event_J, 2) = "20" & Microsoft.VisualBasic.Right(Format(InData(1) >> 8, "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Format(InData(2) >> 8, "00")
                    EventLog(Event_J, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                    Event_J = Event_J + 1
                Next
                For Event_I = (Event_Start + 1) To Event_Over
                    ' Event_I = Event_Start + 1 reads record Event_Over, and Event_I = Event_Over
                    ' reads record Event_Start + 1.
                    If Not ReadWriteData(ModAddr, 3, 10000 + 4 * (Event_Over - Event_I + Event_Start + 1) - 2, 4, 0) Then Exit Function
                    FrmMain.ToolStripProgressBar1.Value = Event_I * 100 \ Event_Over
                    Text = InData(0) >> 8            '类型
                    Select Case Text
                        Case 0
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.开停机事件) '开停机事件
                        Case 1
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.停机报警事件)        '停机报警事件
                        Case 2
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸停机报警)     '跳闸停机报警事件
                        Case 3
                            EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸报警2)     '跳闸报警2
                        Case Else
                            EventLog(Event_J, 0) = " "
                    End Select
                    FaultStr = EventLogName(Text, InData(0) Mod &H100)    '具体报警事件
                    If Len(FaultStr) = 0 Then Exit For
                    EventLog(Event_J, 1) = FaultStr
                    EventLog(Event_J, 2) = "20" & Microsoft.VisualBasic.Right(Format(InData(1) >> 8, "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Format(InData(2) >> 8, "00")
                    EventLog(Event_J, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                    Event_J = Event_J + 1
                Next

            End If
            ' The form's ReadLog runs only after a branch has finished filling EventLog.
            Call Frm_Event.ReadLog()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the longer event records, 30 registers each, into EventLog rows of 30 columns, of
    ''' which columns 0 to 25 are filled. The header at 10000 and the newest-first order work as in
    ''' ReadEventlog. Record k starts at 10000 + 30 * (k - 1) + 2, so record 1 is at 10002 and
    ''' record 3 at 10062. A failed read returns False; an exception shows Event_I and the error
    ''' text and also ends with False.
    ''' </summary>
    Public Function ReadEventlog_More() As Boolean

        Dim Text As Byte, FaultStr As String
        Dim Event_I, Event_J, Event_Start, Event_Over As Byte
        Try
            If Not ReadWriteData(ModAddr, 3, 10000, 2, 0) Then Return False

            FrmMain.ToolStripProgressBar1.Value = 2
            FrmMain.ToolStripProgressBar1.Visible = True
            Event_Over = InData(0)
            Event_Start = InData(1)
            If Event_Over = 0 Then
                EventLog = New String(0, 0) {}
                Return True
            Else
                EventLog = New String(Event_Over - 1, 29) {}
                Event_J = 0
                If Event_Over < 99 Then                         '时间最近的在最上面
                    For Event_I = 1 To Event_Over

                        If Not ReadWriteData(ModAddr, 3, 10000 + 30 * (Event_Over - Event_I) + 2, 30, 0) Then Return False


                        FrmMain.ToolStripProgressBar1.Value = Event_I * 100 \ Event_Over
                        ' Only types 0, 1 and 2 get a text here. Type 3, which ReadEventlog names,
                        ' gets a blank.
                        Text = InData(0) >> 8            '类型
                        Select Case Text
                            Case 0
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.开停机事件) '开停机事件
                            Case 1
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.停机报警事件)        '停机报警事件
                            Case 2
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸停机报警)     '跳闸停机报警事件
                            Case Else
                                EventLog(Event_J, 0) = " "
                        End Select
                        FaultStr = EventLogName(Text, InData(0) Mod &H100)    '具体报警事件
                        If Len(FaultStr) = 0 Then Exit For
                        EventLog(Event_J, 1) = FaultStr
                        ' Unlike ReadEventlog, the year and month are not cut to two digits here,
                        ' so a byte value above 99 prints as three digits.
                        EventLog(Event_J, 2) = "20" & Format(InData(1) >> 8, "00") & "-" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(2) >> 8, "00")
                        EventLog(Event_J, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                        EventLog(Event_J, 4) = CStr(InData(4))
                        EventLog(Event_J, 5) = CStr(InData(5))
                        EventLog(Event_J, 6) = CStr(InData(6))
                        EventLog(Event_J, 7) = CStr(InData(7))
                        ' For type 8331, register 10 is shown in tenths, with one decimal below
                        ' 1000 and none from 1000 up: 995 gives 99.5 and 1234 gives 123. Other
                        ' types show it in hundredths, so 1234 gives 12.34.
                        If RealTimeData(170) = 8331 Then
                            EventLog(Event_J, 8) = CStr(InData(8))
                            EventLog(Event_J, 9) = CStr(InData(9))
                            If InData(10) < 1000 Then
                                EventLog(Event_J, 10) = Format(InData(10) / 10, "0.0")
                            Else
                                EventLog(Event_J, 10) = Format(InData(10) / 10, "0")
                            End If
                        Else
                            EventLog(Event_J, 8) = CStr(InData(8))
                            EventLog(Event_J, 9) = CStr(InData(9))
                            EventLog(Event_J, 10) = Format(InData(10) / 100, "0.00")
                        End If
                        EventLog(Event_J, 11) = CStr(InData(11))
                        EventLog(Event_J, 12) = CStr(InData(12))
                        EventLog(Event_J, 13) = CStr(InData(13))
                        EventLog(Event_J, 14) = CStr(InData(14))
                        EventLog(Event_J, 15) = CStr(InData(15))
                        EventLog(Event_J, 16) = CStr(InData(16))
                        EventLog(Event_J, 17) = Format(InData(17) / 100, "0.00")

                        ' For types 8156 and 8656, the three values are scaled by RealTimeData(47)
                        ' / 10, so with RealTimeData(47) = 20 a raw 150 gives 300. Other types
                        ' simply divide by 10.
                        If RealTimeData(170) = 8156 Or RealTimeData(170) = 8656 Then  '可逆直流无功电量倍数
                            EventLog(Event_J, 18) = InData(18) * 1 * RealTimeData(47) / 10
                            EventLog(Event_J, 19) = InData(19) * 1 * RealTimeData(47) / 10
                            EventLog(Event_J, 20) = InData(20) * 1 * RealTimeData(47) / 10
                        Else
                            EventLog(Event_J, 18) = InData(18) / 10
                            EventLog(Event_J, 19) = InData(19) / 10
                            EventLog(Event_J, 20) = InData(20) / 10
                        End If
                        ' Register 22 is the high word and register 21 the low word of one 32-bit
                        ' value, which goes through Cint32 and is shown in tenths.
                        EventLog(Event_J, 21) = Format(Cint32((CUInt(InData(22)) << 16) + InData(21)) / 10, "0.0")

                        ' The values 32767 and 32766 are shown as ++++ and #### instead of a
                        ' number. The same rule applies to registers 23 to 26, and only register
                        ' 26 is divided by 10 in the other case.
                        If InData(23) = 32767 Then
                            EventLog(Event_J, 22) = "++++"
                        ElseIf InData(23) = 32766 Then
                            EventLog(Event_J, 22) = "####"
                        Else
                            EventLog(Event_J, 22) = CStr(InData(23))
                        End If

                        If InData(24) = 32767 Then
                            EventLog(Event_J, 23) = "++++"
                        ElseIf InData(24) = 32766 Then
                            EventLog(Event_J, 23) = "####"
                        Else
                            EventLog(Event_J, 23) = CStr(InData(24))
                        End If

                        If InData(25) = 32767 Then
                            EventLog(Event_J, 24) = "++++"
                        ElseIf InData(25) = 32766 Then
                            EventLog(Event_J, 24) = "####"
                        Else
                            EventLog(Event_J, 24) = CStr(InData(25))
                        End If

                        If InData(26) = 32767 Then
                            EventLog(Event_J, 25) = "++++"
                        ElseIf InData(26) = 32766 Then
                            EventLog(Event_J, 25) = "####"
                        Else
                            EventLog(Event_J, 25) = CStr(InData(26) / 10)
                        End If


                        Event_J = Event_J + 1
                    Next
                ElseIf Event_Start = 0 Then                     '大于99条事件最大索引为99或者未循环
                    For Event_I = 1 To Event_Over
                        If Not ReadWriteData(ModAddr, 3, 10000 + 30 * (Event_Over - Event_I) + 2, 30, 0) Then Return False

                        FrmMain.ToolStripProgressBar1.Value = Event_I * 100 \ Event_Over
                        Text = InData(0) >> 8            '类型
                        Select Case Text
                            Case 0
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.开停机事件) '开停机事件
                            Case 1
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.停机报警事件)        '停机报警事件
                            Case 2
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸停机报警)     '跳闸停机报警事件
                            Case Else
                                EventLog(Event_J, 0) = " "
                        End Select
                        FaultStr = EventLogName(Text, InData(0) Mod &H100)    '具体报警事件
                        If Len(FaultStr) = 0 Then Exit For
                        EventLog(Event_J, 1) = FaultStr
                        EventLog(Event_J, 2) = "20" & Format(InData(1) >> 8, "00") & "-" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(2) >> 8, "00")
                        EventLog(Event_J, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                        EventLog(Event_J, 4) = CStr(InData(4))
                        EventLog(Event_J, 5) = CStr(InData(5))
                        EventLog(Event_J, 6) = CStr(InData(6))
                        EventLog(Event_J, 7) = CStr(InData(7))
                        If RealTimeData(170) = 8331 Then
                            EventLog(Event_J, 8) = CStr(InData(8))
                            EventLog(Event_J, 9) = CStr(InData(9))
                            If InData(10) < 1000 Then
                                EventLog(Event_J, 10) = Format(InData(10) / 10, "0.0")
                            Else
                                EventLog(Event_J, 10) = Format(InData(10) / 10, "0")
                            End If
                        Else
                            EventLog(Event_J, 8) = CStr(InData(8))
                            EventLog(Event_J, 9) = CStr(InData(9))
                            EventLog(Event_J, 10) = Format(InData(10) / 100, "0.00")
                        End If
                        EventLog(Event_J, 11) = CStr(InData(11))
                        EventLog(Event_J, 12) = CStr(InData(12))
                        EventLog(Event_J, 13) = CStr(InData(13))
                        EventLog(Event_J, 14) = CStr(InData(14))
                        EventLog(Event_J, 15) = CStr(InData(15))
                        EventLog(Event_J, 16) = CStr(InData(16))
                        EventLog(Event_J, 17) = Format(InData(17) / 100, "0.00")

                        If RealTimeData(170) = 8156 Or RealTimeData(170) = 8656 Then  '可逆直流无功电量倍数
                            EventLog(Event_J, 18) = InData(18) * 1 * RealTimeData(47) / 10
                            EventLog(Event_J, 19) = InData(19) * 1 * RealTimeData(47) / 10
                            EventLog(Event_J, 20) = InData(20) * 1 * RealTimeData(47) / 10
                        Else
                            EventLog(Event_J, 18) = InData(18) / 10
                            EventLog(Event_J, 19) = InData(19) / 10
                            EventLog(Event_J, 20) = InData(20) / 10
                        End If
                        EventLog(Event_J, 21) = Format(Cint32((CUInt(InData(22)) << 16) + InData(21)) / 10, "0.0")

                        If InData(23) = 32767 Then
                            EventLog(Event_J, 22) = "++++"
                        ElseIf InData(23) = 32766 Then
                            EventLog(Event_J, 22) = "####"
                        Else
                            EventLog(Event_J, 22) = CStr(InData(23))
                        End If

                        If InData(24) = 32767 Then
                            EventLog(Event_J, 23) = "++++"
                        ElseIf InData(24) = 32766 Then
                            EventLog(Event_J, 23) = "####"
                        Else
                            EventLog(Event_J, 23) = CStr(InData(24))
                        End If

                        If InData(25) = 32767 Then
                            EventLog(Event_J, 24) = "++++"
                        ElseIf InData(25) = 32766 Then
                            EventLog(Event_J, 24) = "####"
                        Else
                            EventLog(Event_J, 24) = CStr(InData(25))
                        End If

                        If InData(26) = 32767 Then
                            EventLog(Event_J, 25) = "++++"
                        ElseIf InData(26) = 32766 Then
                            EventLog(Event_J, 25) = "####"
                        Else
                            EventLog(Event_J, 25) = CStr(InData(26) / 10)
                        End If

                        Event_J = Event_J + 1
                    Next
                Else
                    For Event_I = 1 To Event_Start
                        ' Record k is read at 10000 + 30 * (k - 1) + 2, the same layout as in the
                        ' branches without wrap-around.
                        If Not ReadWriteData(ModAddr, 3, 10000 + 30 * (Event_Start - Event_I) + 2, 30, 0) Then Return False

                        FrmMain.ToolStripProgressBar1.Value = Event_I * 100 \ Event_Over
                        Text = InData(0) >> 8            '类型
                        Select Case Text
                            Case 0
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.开停机事件) '开停机事件
                            Case 1
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.停机报警事件)        '停机报警事件
                            Case 2
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸停机报警)     '跳闸停机报警事件
                            Case Else
                                EventLog(Event_J, 0) = " "
                        End Select
                        FaultStr = EventLogName(Text, InData(0) Mod &H100)    '具体报警事件
                        If Len(FaultStr) = 0 Then Exit For
                        EventLog(Event_J, 1) = FaultStr
                        EventLog(Event_J, 2) = "20" & Format(InData(1) >> 8, "00") & "-" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(2) >> 8, "00")
                        EventLog(Event_J, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                        EventLog(Event_J, 4) = CStr(InData(4))
                        EventLog(Event_J, 5) = CStr(InData(5))
                        EventLog(Event_J, 6) = CStr(InData(6))
                        EventLog(Event_J, 7) = CStr(InData(7))
                        If RealTimeData(170) = 8331 Then
                            EventLog(Event_J, 8) = CStr(InData(8))
                            EventLog(Event_J, 9) = CStr(InData(9))
                            If InData(10) < 1000 Then
                                EventLog(Event_J, 10) = Format(InData(10) / 10, "0.0")
                            Else
                                EventLog(Event_J, 10) = Format(InData(10) / 10, "0")
                            End If
                        Else
                            EventLog(Event_J, 8) = CStr(InData(8))
                            EventLog(Event_J, 9) = CStr(InData(9))
                            EventLog(Event_J, 10) = Format(InData(10) / 100, "0.00")
                        End If
                        EventLog(Event_J, 11) = CStr(InData(11))
                        EventLog(Event_J, 12) = CStr(InData(12))
                        EventLog(Event_J, 13) = CStr(InData(13))
                        EventLog(Event_J, 14) = CStr(InData(14))
                        EventLog(Event_J, 15) = CStr(InData(15))
                        EventLog(Event_J, 16) = CStr(InData(16))
                        EventLog(Event_J, 17) = Format(InData(17) / 100, "0.00")

                        If RealTimeData(170) = 8156 Or RealTimeData(170) = 8656 Then  '可逆直流无功电量倍数
                            EventLog(Event_J, 18) = InData(18) * 1 * RealTimeData(47) / 10
                            EventLog(Event_J, 19) = InData(19) * 1 * RealTimeData(47) / 10
                            EventLog(Event_J, 20) = InData(20) * 1 * RealTimeData(47) / 10
                        Else
                            EventLog(Event_J, 18) = InData(18) / 10
                            EventLog(Event_J, 19) = InData(19) / 10
                            EventLog(Event_J, 20) = InData(20) / 10
                        End If
                        EventLog(Event_J, 21) = Format(Cint32((CUInt(InData(22)) << 16) + InData(21)) / 10, "0.0")

                        If InData(23) = 32767 Then
                            EventLog(Event_J, 22) = "++++"
                        ElseIf InData(23) = 32766 Then
                            EventLog(Event_J, 22) = "####"
                        Else
                            EventLog(Event_J, 22) = CStr(InData(23))
                        End If

                        If InData(24) = 32767 Then
                            EventLog(Event_J, 23) = "++++"
                        ElseIf InData(24) = 32766 Then
                            EventLog(Event_J, 23) = "####"
                        Else
                            EventLog(Event_J, 23) = CStr(InData(24))
                        End If

                        If InData(25) = 32767 Then
                            EventLog(Event_J, 24) = "++++"
                        ElseIf InData(25) = 32766 Then
                            EventLog(Event_J, 24) = "####"
                        Else
                            EventLog(Event_J, 24) = CStr(InData(25))
                        End If

                        If InData(26) = 32767 Then
                            EventLog(Event_J, 25) = "++++"
                        ElseIf InData(26) = 32766 Then
                            EventLog(Event_J, 25) = "####"
                        Else
                            EventLog(Event_J, 25) = CStr(InData(26) / 10)
                        End If

                        Event_J = Event_J + 1
                    Next
                    For Event_I = (Event_Start + 1) To Event_Over
                        ' Event_I = Event_Start + 1 reads record Event_Over, and Event_I =
                        ' Event_Over reads record Event_Start + 1, which completes the wrapped
                        ' order.
                        If Not ReadWriteData(ModAddr, 3, 10000 + 30 * (Event_Over - Event_I + Event_Start) + 2, 30, 0) Then Return False

                        FrmMain.ToolStripProgressBar1.Value = Event_I * 100 \ Event_Over
                        Text = InData(0) >> 8            '类型
                        Select Case Text
                            Case 0
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.开停机事件) '开停机事件
                            Case 1
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.停机报警事件)        '停机报警事件
                            Case 2
                                EventLog(Event_J, 0) = Info(ParaSet.info_Text.跳闸停机报警)     '跳闸停机报警事件
                            Case Else
                                EventLog(Event_J, 0) = " "
                        End Select
                        FaultStr = EventLogName(Text, InData(0) Mod &H100)    '具体报警事件
                        If Len(FaultStr) = 0 Then Exit For
                        EventLog(Event_J, 1) = FaultStr
                        EventLog(Event_J, 2) = "20" & Format(InData(1) >> 8, "00") & "-" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(2) >> 8, "00")
                        EventLog(Event_J, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                        EventLog(Event_J, 4) = CStr(InData(4))
                        EventLog(Event_J, 5) = CStr(InData(5))
                        EventLog(Event_J, 6) = CStr(InData(6))
                        EventLog(Event_J, 7) = CStr(InData(7))
                        If RealTimeData(170) = 8331 Then
                            EventLog(Event_J, 8) = CStr(InData(8))
                            EventLog(Event_J, 9) = CStr(InData(9))
                            If InData(10) < 1000 Then
                                EventLog(Event_J, 10) = Format(InData(10) / 10, "0.0")
                            Else
                                EventLog(Event_J, 10) = Format(InData(10) / 10, "0")
                            End If
                        Else
                            EventLog(Event_J, 8) = CStr(InData(8))
                            EventLog(Event_J, 9) = CStr(InData(9))
                            EventLog(Event_J, 10) = Format(InData(10) / 100, "0.00")
                        End If
                        EventLog(Event_J, 11) = CStr(InData(11))
                        EventLog(Event_J, 12) = CStr(InData(12))
                        EventLog(Event_J, 13) = CStr(InData(13))
                        EventLog(Event_J, 14) = CStr(InData(14))
                        EventLog(Event_J, 15) = CStr(InData(15))
                        EventLog(Event_J, 16) = CStr(InData(16))
                        EventLog(Event_J, 17) = Format(InData(17) / 100, "0.00")

                        If RealTimeData(170) = 8156 Or RealTimeData(170) = 8656 Then  '可逆直流无功电量倍数
                            EventLog(Event_J, 18) = InData(18) * 1 * RealTimeData(47) / 10
                            EventLog(Event_J, 19) = InData(19) * 1 * RealTimeData(47) / 10
                            EventLog(Event_J, 20) = InData(20) * 1 * RealTimeData(47) / 10
                        Else
                            EventLog(Event_J, 18) = InData(18) / 10
                            EventLog(Event_J, 19) = InData(19) / 10
                            EventLog(Event_J, 20) = InData(20) / 10
                        End If
                        EventLog(Event_J, 21) = Format(Cint32((CUInt(InData(22)) << 16) + InData(21)) / 10, "0.0")

                        If InData(23) = 32767 Then
                            EventLog(Event_J, 22) = "++++"
                        ElseIf InData(23) = 32766 Then
                            EventLog(Event_J, 22) = "####"
                        Else
                            EventLog(Event_J, 22) = CStr(InData(23))
                        End If

                        If InData(24) = 32767 Then
                            EventLog(Event_J, 23) = "++++"
                        ElseIf InData(24) = 32766 Then
                            EventLog(Event_J, 23) = "####"
                        Else
                            EventLog(Event_J, 23) = CStr(InData(24))
                        End If

                        If InData(25) = 32767 Then
                            EventLog(Event_J, 24) = "++++"
                        ElseIf InData(25) = 32766 Then
                            EventLog(Event_J, 24) = "####"
                        Else
                            EventLog(Event_J, 24) = CStr(InData(25))
                        End If

                        If InData(26) = 32767 Then
                            EventLog(Event_J, 25) = "++++"
                        ElseIf InData(26) = 32766 Then
                            EventLog(Event_J, 25) = "####"
                        Else
                            EventLog(Event_J, 25) = CStr(InData(26) / 10)
                        End If

                        Event_J = Event_J + 1
                    Next
                End If
                ' HGM8156 and HGM8156Z show the log on Frm_Event_More9560, and every other type
                ' shows it on Frm_Event_More.
                If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                    Call Frm_Event_More9560.ReadLog()
                Else
                    Call Frm_Event_More.ReadLog()
                End If
                Return True

            End If
        Catch ex As Exception
            Call MsgBox(Event_I)
            Call MsgBox(ex.ToString)
        End Try

    End Function
    '循环方式写入图片数据
    Public Sub WritePicture()
        ' Sends PicData as one block to WritePic_Addr, using the same sequence as the font
        ' writers: code 9 with 0 and 1, the data with code 10, then code 9 with 2. Any failure
        ' sets WorkNum to 0 and stops, leaving the progress bar at its last value.
        Dim m1 As Integer
        Dim m2 As Integer
        Dim C2 As String

        FrmMain.ToolStripProgressBar1.Value = 0
        If Not ReadWriteZiKu(0, 9, WritePic_Addr, 0, "0") Then
            WorkNum = 0
            Exit Sub
        End If
        If Not ReadWriteZiKu(0, 9, WritePic_Addr, 1, "0") Then
            WorkNum = 0
            Exit Sub
        End If
        FrmMain.ToolStripProgressBar1.Value = 2
        C2 = ""
        ' PicData is read row by row, each element as two hex digits, so 10 becomes 0A and a 3 by
        ' 4 array gives 24 characters.
        For m1 = 0 To PicData.GetLength(0) - 1
            For m2 = 0 To PicData.GetLength(1) - 1
                C2 = C2 + Microsoft.VisualBasic.Right("0" & Hex(PicData(m1, m2)), 2)
            Next
        Next
        If Not ReadWriteZiKu(0, 10, WritePic_Addr, Len(C2), C2) Then
            WorkNum = 0
            Exit Sub
        End If
        FrmMain.ToolStripProgressBar1.Value = 90
        If Not ReadWriteZiKu(0, 9, WritePic_Addr, 2, "0") Then
            WorkNum = 0
            Exit Sub
        End If
        ' WriteConfig counts a progress value of exactly 100 as success, and this line sets it
        ' when the picture write completes.
        FrmMain.ToolStripProgressBar1.Value = 100
    End Sub
    '擦除扇区先写中文扇区 20190705修改USB擦除功能
    Public Function ClrFlashZK_New() As Boolean
        ' Prepares the font area with code-9 calls 0 and 1 before WriteFlashZK_New runs. Types
        ' 8110 and 8120 use the single HGM9500_Chinese_Addr area. Other types prepare four areas
        ' at Chinese_Addr + 6144, 8192, 10240 and 12288, 2048 apart, and return False at the first
        ' failure.
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 10
        Else
            FrmMain.ToolStripProgressBar1.Value = 35
        End If
        If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Then
            If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 0, "0") Then Return False
            If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 1, "0") Then Return False
        Else
            For I As Integer = 0 To 3
                If Not ReadWriteZiKu(0, 9, Chinese_Addr + 6144 + 2048 * I, 0, "0") Then Return False
                If Not ReadWriteZiKu(0, 9, Chinese_Addr + 6144 + 2048 * I, 1, "0") Then Return False
            Next
        End If
        Return True
    End Function
    '写入FLASH汉字  20190705修改USB写功能
    Public Function WriteFlashZK_New() As Boolean
        ' Writes font data for ZK_Info.NewZK_Str, built with GetZiku one character at a time.
        ' Types 8110 and 8120 get every character at HGM9500_Chinese_Addr. Other types get
        ' characters 257 onward at Chinese_Addr + 6144, where the areas prepared by ClrFlashZK_New
        ' begin; on those types a NewZK_Str of 256 characters or fewer sends an empty block.
        Dim I As UShort
        NowWriteZK = True           '写汉字库的时候容易和其他读写串口的操作冲突
        If RealTimeData(170) = 8110 Or RealTimeData(170) = 8120 Then
            ByteNum = ""
            For I = 1 To Len(ZK_Info.NewZK_Str)
                ByteNum = ByteNum & GetZiku(ASC_New(Mid(ZK_Info.NewZK_Str, I, 1)))
            Next
            If Not ReadWriteZiKu(0, 10, HGM9500_Chinese_Addr, Len(ByteNum), ByteNum) Then Return False
            If Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 2, "0") Then Return False
        Else
            ByteNum = ""
            For I = 257 To Len(ZK_Info.NewZK_Str)
                ByteNum = ByteNum & GetZiku(ASC_New(Mid(ZK_Info.NewZK_Str, I, 1)))
            Next
            If Not ReadWriteZiKu(0, 10, Chinese_Addr + 6144, Len(ByteNum), ByteNum) Then Return False
            If Not ReadWriteZiKu(0, 9, Chinese_Addr + 6144, 2, "0") Then Return False
        End If

        ByteNum = ""
        NowWriteZK = False
        Return True
    End Function
    ''' <summary>
    ''' Writes the NewZK_Str code text to ZKUcode_Addr + 8, then the character count of NewZK_Str to
    ''' ZKUcode_Addr + 1 with code 6. The count is written only after the codes succeed, and either
    ''' failure returns False.
    ''' </summary>
    Public Function WriteUcode_New() As Boolean
        '自定字库写入
        If Not ReadWriteZiKu(0, 10, ZKUcode_Addr + 8, Len(ZK_Info.NewZK_Unicode), ZK_Info.NewZK_Unicode) Then Return False
        If Not ReadWriteData(0, 6, ZKUcode_Addr + 1, Len(ZK_Info.NewZK_Str), 0) Then Return False
        Return True
    End Function
    '写入FLASH字符 comcmd.wconfig=true 表示是应用系统配置功能  20190705修改USB写功能
    Public Function HGM9500_WriteFlashString_New() As Boolean               '主功能码部分字库数据写入
        ' Works like HGM9500_WriteFlashString, but uses a For loop of three passes instead of
        ' GoTo. Any failing step moves to the next pass with Continue For, which restarts from the
        ' first code-9 call. The result is True only when a pass completes and stays False after
        ' three failures. ByteNum and NowWriteZK are reset at the single exit.
        Dim HGM9500_string_Addr_new As ULong
        ByteNum = MenuString     '放入要写入到控制器的数据
        If (InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z") And RealTimeData(171) >= &H13 Then
            HGM9500_string_Addr_new = HGM9500_mainotherString_Addr_V19
        Else
            HGM9500_string_Addr_new = HGM9500_mainotherString_Addr
        End If

        For I As Integer = 0 To 2
            If (ReadWriteZiKu(0, 9, HGM9500_string_Addr_new, 0, "0")) Then     '地址减半字
            Else
                Continue For
            End If

            If (ReadWriteZiKu(0, 9, HGM9500_string_Addr_new, 1, "0")) Then
            Else
                Continue For
            End If

            NowWriteZK = True
            If (ReadWriteZiKu(0, 10, HGM9500_string_Addr_new, Len(ByteNum), ByteNum)) Then
            Else
                Continue For
            End If

            If (ReadWriteZiKu(0, 9, HGM9500_string_Addr_new, 2, "0")) Then
            Else
                Continue For
            End If
            HGM9500_WriteFlashString_New = True
            Exit For
        Next

        ByteNum = ""
        NowWriteZK = False
    End Function
    ''' <summary>
    ''' Decodes ten words of ModConfig starting at WordIndex, using the same byte order and escape
    ''' rules as string_Conversion_B, which reads InData instead. Unlike that function, the result
    ''' is not trimmed, so padding spaces remain in it. HH holds a lead byte from a word's second
    ''' half until the next word supplies its partner.
    ''' </summary>
    Public Function GetSensorName(WordIndex As UInt16) As String         '获取传感器量程 依据是控制器配置的自定字库
        Dim J As Byte
        Dim HH As UInt16
        Dim TmpString As String
        Dim I As UInt16         '开关量取值方式
        Dim KK As UInt16
        TmpString = ""
        I = 0
        HH = 0
        If PD_ZK_NewMethod() Then
            For J = 0 To 9
                KK = ModConfig(WordIndex + J)
                ' The swap moves the word's low byte, the first character byte, into I's high
                ' byte. A word &H2041, holding A and then a space, gives I = &H4120.
                I = ((KK And 255) * 256) + (KK >> 8)
                If HH = 0 Then
                    If I >= &HF000 Then
                        If I >= &HFA00 Then
                            KK = ((I >> 8) - 250) * 256 + (I And &HFF)
                            If KK >= Len(ZK_Info.FixZk_Str) Then      '超出自定义字编号
                                TmpString = TmpString & "  "
                            Else
                                TmpString = TmpString & Mid(ZK_Info.FixZk_Str, KK + 1, 1)
                            End If
                        Else
                            KK = ((I >> 8) - 240) * 256 + (I And &HFF)
                            If KK >= Len(ZK_Info.NewZK_Str) Then      '超出自定义字编号
                                TmpString = TmpString & "  "
                            Else
                                TmpString = TmpString & Mid(ZK_Info.NewZK_Str, KK + 1, 1)
                            End If
                        End If

                    Else
                        TmpString = TmpString & (Chr_New(I >> 8))
                        If (I And &HFF) >= &HF0 Then
                            HH = I And &HFF
                        Else
                            TmpString = TmpString & Chr_New(I And &HFF)
                            HH = 0
                        End If
                    End If


                Else
                    If HH >= &HFA Then
                        KK = (HH - 250) * 256 + (I >> 8)
                        If KK >= Len(ZK_Info.FixZk_Str) Then      '超出自定义字编号
                            TmpString = TmpString & "  "
                        Else
                            TmpString = TmpString & Mid(ZK_Info.FixZk_Str, KK + 1, 1) '汉字 ZK_Info.FixZk(Inpos)
                        End If
                    Else
                        ' HH and the next word's first byte form the index: HH = &HF0 with a first
                        ' byte of 05 selects index 5, the sixth character of NewZK_Str.
                        KK = (HH - 240) * 256 + (I >> 8)
                        If KK >= Len(ZK_Info.NewZK_Str) Then      '超出自定义字编号
                            TmpString = TmpString & "  "
                        Else
                            TmpString = TmpString & Mid(ZK_Info.NewZK_Str, KK + 1, 1) 'ZK_Info.NewZK(Inpos)
                        End If
                    End If

                    If (I And &HFF) >= &HF0 Then
                        HH = I And &HFF
                    Else
                        TmpString = TmpString & (Chr_New(I And &HFF))
                        HH = 0
                    End If
                End If
            Next
        Else
            For J = 0 To 9
                KK = ModConfig(WordIndex + J)
                I = ((KK And 255) * 256) + (KK >> 8)
                If HH = 0 Then
                    If I >= &HFA00 Then
                        KK = ((I >> 8) - 250) * 256 + (I And &HFF)
                        ' In the old scheme, with StrWord at 100 and OtherStrWord at 20
                        ' characters, index 125 gives LabelStrWord's sixth character. An index
                        ' past the end of all three strings gives two spaces.
                        If KK >= Len(StrWord) + Len(OtherStrWord) + Len(LabelStrWord) Then      '超出自定义字编号
                            TmpString = TmpString & "  "
                        ElseIf KK >= Len(StrWord) + Len(OtherStrWord) Then           '自定义内容
                            KK = KK - Len(StrWord) - Len(OtherStrWord)
                            TmpString = TmpString & Mid(LabelStrWord, KK + 1, 1) '自定义标签
                        ElseIf KK >= Len(StrWord) Then           '自定义内容
                            KK = KK - Len(StrWord)
                            TmpString = TmpString & Mid(OtherStrWord, KK + 1, 1) '自定义标签
                        Else
                            TmpString = TmpString & Mid(StrWord, KK + 1, 1) '自动获取的汉字
                        End If
                    Else
                        TmpString = TmpString & (Chr_New(I >> 8))
                        If (I And &HFF) >= &HFA Then
                            HH = I And &HFF
                        Else
                            TmpString = TmpString & (Chr_New(I And &HFF))
                            HH = 0
                        End If
                    End If
                Else
                    KK = (HH - 250) * 256 + (I >> 8)
                    If KK >= Len(StrWord) + Len(OtherStrWord) Then           '自定义内容
                        KK = KK - Len(StrWord) - Len(OtherStrWord)
                        TmpString = TmpString & Mid(LabelStrWord, KK + 1, 1) '自定义标签
                    ElseIf KK >= Len(StrWord) Then           '自定义内容
                        KK = KK - Len(StrWord)
                        TmpString = TmpString & Mid(OtherStrWord, KK + 1, 1) '自定义标签
                    Else
                        TmpString = TmpString & Mid(StrWord, KK + 1, 1) '自动获取的汉字
                    End If

                    If (I And &HFF) >= &HFA Then
                        HH = I And &HFF
                    Else
                        TmpString = TmpString & (Chr_New(I And &HFF))
                        HH = 0
                    End If
                End If
            Next
        End If
        GetSensorName = TmpString
    End Function
End Module
