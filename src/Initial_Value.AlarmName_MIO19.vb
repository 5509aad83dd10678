Partial Module Initial_Value

    ''' <summary>
    ''' Fills the MIO19 name table for two modules in the language chosen by InitValue(1): 0 is
    ''' simplified Chinese, 2 is traditional Chinese, 1 is English. Any other value leaves all 240
    ''' slots Nothing. A slot index is row * 16 + bit. This method writes only rows 0–8, 11 and 14.
    ''' </summary>
    Public Sub AlarmName_MIO19(Optional ByVal isGSM As Boolean = False)
        ' i is the base index of the row being written and is always a multiple of 16 when a block
        ' starts.
        Dim i As Integer = 0
        ' A new array replaces the old one on every call, before the language check, so names from
        ' an earlier call never survive. New String(239) gives indices 0 to 239, which is 15 rows
        ' of 16. Rows 9, 10, 12 and 13 (indices 144–159, 160–175, 192–207 and 208–223) are not
        ' assigned below and stay Nothing, so a reader of the table meets Nothing there.
        Define.GetActionNameMIO19 = New String(239) {}

        ' Each configured name is compared with "". In VB a Nothing string compares equal to "",
        ' so an unset name also gets the default label. A name made only of spaces is not empty,
        ' so it is used as it stands, and sensor slots still add their suffix to it.
        If InitValue(1) = 0 Then          '中文
            ' Row 0 starts at index 0. Each later block sets i to its own row base.
            i = 0
            '显性
            '显性-可编程传感器1
            GetActionNameMIO19(0 + i) = "MIO19 1通信失败"
            ' A sensor takes three consecutive slots in the order open, high, low. Sensor slots
            ' start at bit 1 because bit 0 holds the communication failure. Worked example: module
            ' 1 sensor 2 high is 4 + 1 = bit 5, index 0 * 16 + 5 = 5.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1传感器1开路", Config_string.扩展MIO19模块1可编程传感器1字符串 & "开路")
            ' With a configured sensor name, the condition word is appended with no space in the
            ' Chinese branches, so a name "P1" gives "P1高". Without a name, the default label
            ' already carries the module and sensor numbers.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1传感器1高", Config_string.扩展MIO19模块1可编程传感器1字符串 & "高")
            ' Low is the third slot of each triplet. Sensor k of a module uses bits 3k − 2, 3k − 1
            ' and 3k for open, high and low, so sensor 1 low is bit 3, index 3, and sensor 3 low
            ' is bit 9, which closes the sensor range.
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1传感器1低", Config_string.扩展MIO19模块1可编程传感器1字符串 & "低")
            '显性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1传感器2开路", Config_string.扩展MIO19模块1可编程传感器2字符串 & "开路")
            ' Sensor 2 high is bit 3 × 2 − 1 = 5, index 5. One configured name feeds all three
            ' slots of a sensor, so a single setting renames its open, high and low labels
            ' together.
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1传感器2高", Config_string.扩展MIO19模块1可编程传感器2字符串 & "高")
            ' Sensor 2 low is bit 6. With the name "P2" this slot reads "P2低" and index 5 reads
            ' "P2高", both from the same Config_string field read at this call.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1传感器2低", Config_string.扩展MIO19模块1可编程传感器2字符串 & "低")
            '显性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1传感器3开路", Config_string.扩展MIO19模块1可编程传感器3字符串 & "开路")
            ' Sensor 3 high is bit 8, index 8. A module has three sensors in this table, so bits
            ' 1–9 are the only sensor bits and nothing from bit 10 on looks at configuration in a
            ' sensor row.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1传感器3高", Config_string.扩展MIO19模块1可编程传感器3字符串 & "高")
            ' Sensor 3 low at bit 9 ends the last triplet. That is why reserved labels start at
            ' bit 10 in sensor rows but at bit 8 in input rows.
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1传感器3低", Config_string.扩展MIO19模块1可编程传感器3字符串 & "低")
            '显性-保留
            GetActionNameMIO19(10 + i) = "保留10"
            ' Reserved labels repeat per row, so index 10 here and index 42 in row 2 carry the
            ' same text. Bits 10–15 are never filled from configuration.
            GetActionNameMIO19(11 + i) = "保留11"
            ' Reserved labels are literals that no configuration can rename. In this branch the
            ' same six labels appear in rows 0, 2, 4 and 6, so a wording change needs all four
            ' blocks edited.
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            ' "保留12" here is index 12. Each reserved label is numbered by its bit in the row, so
            ' the same text recurs at 44, 76 and 108 in the other sensor rows.
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 15 is the last slot of row 0. Row 0 now holds 1 fixed failure label, 9 sensor
            ' labels and 6 reserved labels, 16 in all.
            GetActionNameMIO19(15 + i) = "保留15"

            ' Every write in a block is relative to i, so i must be set before the block. A block
            ' copied without its i line would overwrite the 16 slots of the row before it.
            i = 16 '16个历史记录换行
            ' Input slots take the configured name unchanged, with no suffix, unlike sensor slots.
            ' Module 1 inputs 1–8 fill bits 0–7 of row 1, indices 16–23.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1输入口1", Config_string.扩展MIO19模块1输入口1字符串)
            ' Input 2 of module 1 is bit 1, index 17. Input n sits at bit n − 1, because input
            ' rows have no failure slot at bit 0, unlike sensor rows.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1输入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1输入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1输入口4", Config_string.扩展MIO19模块1输入口4字符串)
            ' Input 5 is bit 4, index 20. Each input name is tested on its own, so a blank input 5
            ' name gets its default label even when inputs 4 and 6 are configured.
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1输入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1输入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1输入口7", Config_string.扩展MIO19模块1输入口7字符串)
            ' Input 8 is bit 7, index 23, the highest bit of an input row that configuration can
            ' rename. Each module has eight input names in this table.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1输入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Bits 8–15 of an input row get fixed labels numbered by bit within the row, not by
            ' absolute index. Index 24 reads "保留8".
            GetActionNameMIO19(8 + i) = "保留8"
            ' Reserved numbering in input rows starts at 8, so "保留9" is bit 9, index 25. "保留10"
            ' through "保留15" appear in both kinds of row at the same bits.
            GetActionNameMIO19(9 + i) = "保留9"
            GetActionNameMIO19(10 + i) = "保留10"
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 31 ends row 1. Rows 0 and 1 together cover module 1: failure and sensors in
            ' row 0, inputs in row 1.
            GetActionNameMIO19(15 + i) = "保留15"


            ' Row 2 repeats the row 0 layout for module 2. Communication failure is at index 32,
            ' sensor 1 open/high/low at 33–35, and sensor 3 low at 32 + 9 = 41.
            i = 2 * 16 '16个历史记录换行
            ' This text is fixed and ignores configuration, like the module 1 failure at index 0.
            GetActionNameMIO19(0 + i) = "MIO19 2通信失败"
            '显性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2传感器1开路", Config_string.扩展MIO19模块2可编程传感器1字符串 & "开路")
            ' Module 2 sensor 1 high is 32 + 2 = 34. Module 2 reads its own Config_string fields,
            ' so the same sensor number on the two modules can carry different names.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2传感器1高", Config_string.扩展MIO19模块2可编程传感器1字符串 & "高")
            ' Module 2 sensor 1 low is 32 + 3 = 35, the same bit 3 as index 3 for module 1.
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2传感器1低", Config_string.扩展MIO19模块2可编程传感器1字符串 & "低")
            '显性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2传感器2开路", Config_string.扩展MIO19模块2可编程传感器2字符串 & "开路")
            ' Module 2 sensor 2 high is 32 + 5 = 37. Adding 32 to any module 1 sensor index in row
            ' 0 gives the module 2 index for the same sensor and condition.
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2传感器2高", Config_string.扩展MIO19模块2可编程传感器2字符串 & "高")
            ' Module 2 sensor 2 low is 32 + 6 = 38.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2传感器2低", Config_string.扩展MIO19模块2可编程传感器2字符串 & "低")
            '显性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2传感器3开路", Config_string.扩展MIO19模块2可编程传感器3字符串 & "开路")
            ' Module 2 sensor 3 high is 32 + 8 = 40.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2传感器3高", Config_string.扩展MIO19模块2可编程传感器3字符串 & "高")
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2传感器3低", Config_string.扩展MIO19模块2可编程传感器3字符串 & "低")
            '显性-保留
            GetActionNameMIO19(10 + i) = "保留10"
            ' "保留11" here is index 43. Rows 0 and 2 have identical reserved text at the same bits.
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 47 ends row 2. Rows 2 and 3 lay out module 2 in the same way as rows 0 and 1
            ' lay out module 1, offset by 32.
            GetActionNameMIO19(15 + i) = "保留15"

            ' Module 2 inputs 1–8 fill indices 48–55. Bits 8–15 of this row are reserved, in the
            ' same way as row 1.
            i = 3 * 16 '16个历史记录换行
            ' Module 2 input 1 is 3 × 16 + 0 = 48. In rows 0–7 a module's input row always comes
            ' right after its sensor row.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2输入口1", Config_string.扩展MIO19模块2输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2输入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2输入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2输入口4", Config_string.扩展MIO19模块2输入口4字符串)
            ' Module 2 input 5 is 48 + 4 = 52.
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2输入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2输入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2输入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 48 + 7 = 55, the last input bit of row 3.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2输入口8", Config_string.扩展MIO19模块2输入口8字符串)
            ' Reserved slots of row 3 are indices 56–63.
            GetActionNameMIO19(8 + i) = "保留8"
            GetActionNameMIO19(9 + i) = "保留9"
            GetActionNameMIO19(10 + i) = "保留10"
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 63 ends rows 0–3. The 隐性 copy that follows starts at 64 and mirrors these four
            ' rows one for one.
            GetActionNameMIO19(15 + i) = "保留15"

            '隐性
            '隐性1
            i = 4 * 16 '16个历史记录换行
            ' Rows 4–7 are the 隐性 copies of rows 0–3. They use the same bit layout and the same
            ' configured names, 64 slots further on. Module 1 communication failure is at index 64
            ' here, against index 0 above. A label changed in rows 0–3 needs the same change here,
            ' or the two copies of one event show different text.
            GetActionNameMIO19(0 + i) = "MIO19 1通信失败"
            '隐性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1传感器1开路", Config_string.扩展MIO19模块1可编程传感器1字符串 & "开路")
            ' Sensor triplets keep the open, high, low order at indices 65–73, matching 1–9.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1传感器1高", Config_string.扩展MIO19模块1可编程传感器1字符串 & "高")
            ' Module 1 sensor 1 low is 64 + 3 = 67, the twin of index 3. In rows 4–7 the twin of
            ' any index in rows 0–3 is always that index plus 64.
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1传感器1低", Config_string.扩展MIO19模块1可编程传感器1字符串 & "低")
            '隐性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1传感器2开路", Config_string.扩展MIO19模块1可编程传感器2字符串 & "开路")
            ' Module 1 sensor 2 high is 64 + 5 = 69, twin of 5.
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1传感器2高", Config_string.扩展MIO19模块1可编程传感器2字符串 & "高")
            ' Module 1 sensor 2 low is 64 + 6 = 70, twin of 6.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1传感器2低", Config_string.扩展MIO19模块1可编程传感器2字符串 & "低")
            '隐性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1传感器3开路", Config_string.扩展MIO19模块1可编程传感器3字符串 & "开路")
            ' Module 1 sensor 3 high is 64 + 8 = 72, twin of 8.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1传感器3高", Config_string.扩展MIO19模块1可编程传感器3字符串 & "高")
            ' Module 1 sensor 3 low is 64 + 9 = 73. Each sensor name now fills six slots in this
            ' call: three in row 0 and three in row 4.
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1传感器3低", Config_string.扩展MIO19模块1可编程传感器3字符串 & "低")
            '隐性-保留
            GetActionNameMIO19(10 + i) = "保留10"
            ' "保留11" here is 64 + 11 = 75.
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 79 ends row 4.
            GetActionNameMIO19(15 + i) = "保留15"

            '隐性2
            i = 5 * 16 '16个历史记录换行
            ' Row 5 mirrors row 1. Module 1 inputs 1–8 are at indices 80–87.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1输入口1", Config_string.扩展MIO19模块1输入口1字符串)
            ' Module 1 input 2 is 80 + 1 = 81, twin of 17.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1输入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1输入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1输入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1输入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1输入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1输入口7", Config_string.扩展MIO19模块1输入口7字符串)
            ' Module 1 input 8 is 80 + 7 = 87, twin of 23.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1输入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Reserved slots of row 5 are indices 88–95, matching 24–31 in row 1.
            GetActionNameMIO19(8 + i) = "保留8"
            GetActionNameMIO19(9 + i) = "保留9"
            GetActionNameMIO19(10 + i) = "保留10"
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 95 ends row 5.
            GetActionNameMIO19(15 + i) = "保留15"

            '隐性3
            i = 6 * 16 '16个历史记录换行
            ' Row 6 mirrors row 2. Index 96 is the module 2 communication failure, and module 2
            ' sensor 3 low is 96 + 9 = 105.
            GetActionNameMIO19(0 + i) = "MIO19 2通信失败"
            '隐性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2传感器1开路", Config_string.扩展MIO19模块2可编程传感器1字符串 & "开路")
            ' Module 2 sensor 1 high is at 96 + 2 = 98, matching index 34 in row 2.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2传感器1高", Config_string.扩展MIO19模块2可编程传感器1字符串 & "高")
            ' Module 2 sensor 1 low is 96 + 3 = 99, twin of 35.
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2传感器1低", Config_string.扩展MIO19模块2可编程传感器1字符串 & "低")
            '隐性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2传感器2开路", Config_string.扩展MIO19模块2可编程传感器2字符串 & "开路")
            ' Module 2 sensor 2 high is 96 + 5 = 101, twin of 37.
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2传感器2高", Config_string.扩展MIO19模块2可编程传感器2字符串 & "高")
            ' Module 2 sensor 2 low is 96 + 6 = 102, twin of 38.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2传感器2低", Config_string.扩展MIO19模块2可编程传感器2字符串 & "低")
            '隐性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2传感器3开路", Config_string.扩展MIO19模块2可编程传感器3字符串 & "开路")
            ' Module 2 sensor 3 high is 96 + 8 = 104, twin of 40.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2传感器3高", Config_string.扩展MIO19模块2可编程传感器3字符串 & "高")
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2传感器3低", Config_string.扩展MIO19模块2可编程传感器3字符串 & "低")
            '隐性-保留
            GetActionNameMIO19(10 + i) = "保留10"
            ' "保留11" here is 96 + 11 = 107.
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 111 ends row 6.
            GetActionNameMIO19(15 + i) = "保留15"

            '隐性4
            i = 7 * 16 '16个历史记录换行
            ' Row 7 mirrors row 3. Module 2 inputs 1–8 are at indices 112–119.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2输入口1", Config_string.扩展MIO19模块2输入口1字符串)
            ' Module 2 input 2 is 112 + 1 = 113, twin of 49.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2输入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2输入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2输入口4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2输入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2输入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2输入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 112 + 7 = 119, twin of 55.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2输入口8", Config_string.扩展MIO19模块2输入口8字符串)
            ' Reserved slots of row 7 are indices 120–127.
            GetActionNameMIO19(8 + i) = "保留8"
            GetActionNameMIO19(9 + i) = "保留9"
            GetActionNameMIO19(10 + i) = "保留10"
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 127 ends row 7 and the 隐性 copy. From 128 on, only input names are written and
            ' no row has reserved labels.
            GetActionNameMIO19(15 + i) = "保留15"

            '显隐性-两个MIO19所有数据除了MIO19通讯-
            i = 8 * 16 '16个历史记录换行
            ' Row 8 holds only inputs, for both modules, with no communication failure and no
            ' sensor slots. Module 1 inputs 1–8 use bits 0–7 and module 2 inputs 1–8 use bits
            ' 8–15. Worked example: module 2 input 3 is at 8 * 16 + 10 = 138.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1输入口1", Config_string.扩展MIO19模块1输入口1字符串)
            ' Module 1 input 2 is 128 + 1 = 129. Within row 8, module 1 inputs keep bit n − 1 as
            ' in rows 1 and 5, so 129 matches 17 and 81.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1输入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1输入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1输入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1输入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1输入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1输入口7", Config_string.扩展MIO19模块1输入口7字符串)
            ' Module 1 input 8 is 128 + 7 = 135, the last module 1 slot of this row.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1输入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' From bit 8 on, the module number changes. Input n of module 2 sits at bit 7 + n, so
            ' input 1 is index 136 and input 8 is index 143.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2输入口1", Config_string.扩展MIO19模块2输入口1字符串)
            ' Module 2 input 2 is 128 + 9 = 137.
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2输入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2输入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2输入口4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2输入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2输入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2输入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is bit 7 + 8 = 15, index 143, the last slot of row 8. All 16 bits
            ' of this row come from configuration or its defaults.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2输入口8", Config_string.扩展MIO19模块2输入口8字符串)

            ' Row 11 (indices 176–191) repeats the layout of row 8 exactly. The rows between them
            ' are skipped, so any lookup in rows 9 and 10 gets Nothing from this table.
            i = 11 * 16 '16个历史记录换行
            ' Module 1 input 1 is 176. Subtracting 176 gives the same bit as in row 8, so 176 + 10
            ' = 186 is module 2 input 3.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1输入口1", Config_string.扩展MIO19模块1输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1输入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1输入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1输入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1输入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1输入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1输入口7", Config_string.扩展MIO19模块1输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1输入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Module 2 input 1 is 176 + 8 = 184.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2输入口1", Config_string.扩展MIO19模块2输入口1字符串)
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2输入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2输入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2输入口4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2输入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2输入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2输入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Index 191 ends row 11. Rows 12 and 13 (192–223) are not written.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2输入口8", Config_string.扩展MIO19模块2输入口8字符串)

            ' Row 14 (indices 224–239) is the last row the array can hold, and it repeats the
            ' layout of row 8. A block written with i = 15 * 16 would throw
            ' IndexOutOfRangeException unless the array bound is raised first.
            i = 14 * 16 '16个历史记录换行
            ' Module 1 input 1 is 224. Rows 8, 11 and 14 read the same configured names in the
            ' same call, so a given bit has the same text in all three rows.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1输入口1", Config_string.扩展MIO19模块1输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1输入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1输入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1输入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1输入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1输入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1输入口7", Config_string.扩展MIO19模块1输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1输入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Module 2 input 1 is 224 + 8 = 232. Each input name now fills five slots, for example
            ' module 1 input 1 at 16, 80, 128, 176 and 224.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2输入口1", Config_string.扩展MIO19模块2输入口1字符串)
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2输入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2输入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2输入口4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2输入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2输入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2输入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 224 + 15 = 239, the last element of the array. The branch has
            ' written 11 rows, 176 slots, and left 64 as Nothing.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2输入口8", Config_string.扩展MIO19模块2输入口8字符串)
        ElseIf InitValue(1) = 2 Then          '繁体
            ' Traditional layout starts at index 0, the same as the other branches.
            i = 0
            '显性
            '显性-可编程传感器1
            GetActionNameMIO19(0 + i) = "MIO19 1通信失敗"
            ' A configured sensor name is used as it is stored, with "開路", "高" or "低" appended
            ' directly. Only the default labels and the suffixes are in traditional characters.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1傳感器1開路", Config_string.扩展MIO19模块1可编程传感器1字符串 & "開路")
            ' Index 2 is sensor 1 high in every branch. Only the text changes between languages,
            ' so code that looks up an index needs no branch of its own.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1傳感器1高", Config_string.扩展MIO19模块1可编程传感器1字符串 & "高")
            ' Sensor 1 low is index 3. With a configured name, the stored name is joined to "低",
            ' which is the same character in both Chinese branches.
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1傳感器1低", Config_string.扩展MIO19模块1可编程传感器1字符串 & "低")
            '显性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1傳感器2開路", Config_string.扩展MIO19模块1可编程传感器2字符串 & "開路")
            ' Module 1 sensor 2 high is bit 5, index 5.
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1傳感器2高", Config_string.扩展MIO19模块1可编程传感器2字符串 & "高")
            ' Module 1 sensor 2 low is bit 6, index 6.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1傳感器2低", Config_string.扩展MIO19模块1可编程传感器2字符串 & "低")
            '显性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1傳感器3開路", Config_string.扩展MIO19模块1可编程传感器3字符串 & "開路")
            ' Module 1 sensor 3 high is bit 8, index 8.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1傳感器3高", Config_string.扩展MIO19模块1可编程传感器3字符串 & "高")
            ' Module 1 sensor 3 low is bit 9, index 9, and the reserved block follows at 10.
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1傳感器3低", Config_string.扩展MIO19模块1可编程传感器3字符串 & "低")
            '显性-保留
            GetActionNameMIO19(10 + i) = "保留10"
            ' "保留11" is at index 11 here, as in the simplified branch.
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 15 ends row 0 of the traditional layout.
            GetActionNameMIO19(15 + i) = "保留15"

            ' i is set from a literal, not incremented, so a block does not depend on the one
            ' before it. A block moved elsewhere keeps its row as long as its i line moves with
            ' it.
            i = 16 '16个历史记录换行
            ' With no configured name, module 1 input 1 reads "MIO19 1輸入口1" at index 16. A
            ' configured name replaces the whole label, module number included.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1輸入口1", Config_string.扩展MIO19模块1输入口1字符串)
            ' Module 1 input 2 is index 17.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1輸入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1輸入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1輸入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1輸入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1輸入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1輸入口7", Config_string.扩展MIO19模块1输入口7字符串)
            ' Module 1 input 8 is index 23.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1輸入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' The reserved labels in this branch use the same text as the simplified branch, so
            ' they match across both Chinese settings.
            GetActionNameMIO19(8 + i) = "保留8"
            ' "保留9" is index 25.
            GetActionNameMIO19(9 + i) = "保留9"
            GetActionNameMIO19(10 + i) = "保留10"
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 31 ends row 1.
            GetActionNameMIO19(15 + i) = "保留15"


            ' 2 × 16 = 32, the base of row 2. The product form shows the row number directly.
            i = 2 * 16 '16个历史记录换行
            ' Index 32 again holds the module 2 failure, with fixed text that ignores
            ' configuration.
            GetActionNameMIO19(0 + i) = "MIO19 2通信失敗"
            '显性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2傳感器1開路", Config_string.扩展MIO19模块2可编程传感器1字符串 & "開路")
            ' Module 2 sensor 1 high is 32 + 2 = 34.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2傳感器1高", Config_string.扩展MIO19模块2可编程传感器1字符串 & "高")
            ' Module 2 sensor 1 low is 32 + 3 = 35.
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2傳感器1低", Config_string.扩展MIO19模块2可编程传感器1字符串 & "低")
            '显性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2傳感器2開路", Config_string.扩展MIO19模块2可编程传感器2字符串 & "開路")
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2傳感器2高", Config_string.扩展MIO19模块2可编程传感器2字符串 & "高")
            ' Module 2 sensor 2 low is 32 + 6 = 38.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2傳感器2低", Config_string.扩展MIO19模块2可编程传感器2字符串 & "低")
            '显性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2傳感器3開路", Config_string.扩展MIO19模块2可编程传感器3字符串 & "開路")
            ' Module 2 sensor 3 high is 32 + 8 = 40.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2傳感器3高", Config_string.扩展MIO19模块2可编程传感器3字符串 & "高")
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2傳感器3低", Config_string.扩展MIO19模块2可编程传感器3字符串 & "低")
            '显性-保留
            GetActionNameMIO19(10 + i) = "保留10"
            ' "保留11" is 32 + 11 = 43.
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 47 ends row 2.
            GetActionNameMIO19(15 + i) = "保留15"

            ' 3 × 16 = 48 is the base of row 3.
            i = 3 * 16 '16个历史记录换行
            ' Module 2 inputs are at indices 48–55, as in the other branches.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2輸入口1", Config_string.扩展MIO19模块2输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2輸入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2輸入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2輸入口4", Config_string.扩展MIO19模块2输入口4字符串)
            ' Module 2 input 5 is 48 + 4 = 52.
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2輸入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2輸入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2輸入口7", Config_string.扩展MIO19模块2输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2輸入口8", Config_string.扩展MIO19模块2输入口8字符串)
            ' Reserved slots of row 3 start at 48 + 8 = 56.
            GetActionNameMIO19(8 + i) = "保留8"
            GetActionNameMIO19(9 + i) = "保留9"
            GetActionNameMIO19(10 + i) = "保留10"
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 63 ends the first four rows of this branch.
            GetActionNameMIO19(15 + i) = "保留15"

            '隐性
            '隐性1
            i = 4 * 16 '16个历史记录换行
            ' Start of the 隐性 copy for traditional Chinese. Index 64 matches index 0 in meaning
            ' and text.
            GetActionNameMIO19(0 + i) = "MIO19 1通信失敗"
            '隐性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1傳感器1開路", Config_string.扩展MIO19模块1可编程传感器1字符串 & "開路")
            ' Module 1 sensor 1 high is 64 + 2 = 66, twin of 2.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1傳感器1高", Config_string.扩展MIO19模块1可编程传感器1字符串 & "高")
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1傳感器1低", Config_string.扩展MIO19模块1可编程传感器1字符串 & "低")
            '隐性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1傳感器2開路", Config_string.扩展MIO19模块1可编程传感器2字符串 & "開路")
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1傳感器2高", Config_string.扩展MIO19模块1可编程传感器2字符串 & "高")
            ' Module 1 sensor 2 low is 64 + 6 = 70, twin of 6.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1傳感器2低", Config_string.扩展MIO19模块1可编程传感器2字符串 & "低")
            '隐性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1傳感器3開路", Config_string.扩展MIO19模块1可编程传感器3字符串 & "開路")
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1傳感器3高", Config_string.扩展MIO19模块1可编程传感器3字符串 & "高")
            ' Module 1 sensor 3 low is 64 + 9 = 73, twin of 9.
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1傳感器3低", Config_string.扩展MIO19模块1可编程传感器3字符串 & "低")
            '隐性-保留
            GetActionNameMIO19(10 + i) = "保留10"
            ' "保留11" is 64 + 11 = 75.
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 79 ends row 4.
            GetActionNameMIO19(15 + i) = "保留15"

            '隐性2
            i = 5 * 16 '16个历史记录换行
            ' Module 1 inputs again, at indices 80–87, with the same names as indices 16–23.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1輸入口1", Config_string.扩展MIO19模块1输入口1字符串)
            ' Module 1 input 2 is 80 + 1 = 81, twin of 17.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1輸入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1輸入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1輸入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1輸入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1輸入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1輸入口7", Config_string.扩展MIO19模块1输入口7字符串)
            ' Module 1 input 8 is 80 + 7 = 87, twin of 23.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1輸入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Reserved slots of row 5 are 88–95.
            GetActionNameMIO19(8 + i) = "保留8"
            GetActionNameMIO19(9 + i) = "保留9"
            GetActionNameMIO19(10 + i) = "保留10"
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 95 ends row 5.
            GetActionNameMIO19(15 + i) = "保留15"

            '隐性3
            i = 6 * 16 '16个历史记录换行
            ' Module 2 failure at index 96, followed by the same sensor triplets as indices 33–41.
            GetActionNameMIO19(0 + i) = "MIO19 2通信失敗"
            '隐性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2傳感器1開路", Config_string.扩展MIO19模块2可编程传感器1字符串 & "開路")
            ' Module 2 sensor 1 high is 96 + 2 = 98, twin of 34.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2傳感器1高", Config_string.扩展MIO19模块2可编程传感器1字符串 & "高")
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2傳感器1低", Config_string.扩展MIO19模块2可编程传感器1字符串 & "低")
            '隐性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2傳感器2開路", Config_string.扩展MIO19模块2可编程传感器2字符串 & "開路")
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2傳感器2高", Config_string.扩展MIO19模块2可编程传感器2字符串 & "高")
            ' Module 2 sensor 2 low is 96 + 6 = 102, twin of 38.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2傳感器2低", Config_string.扩展MIO19模块2可编程传感器2字符串 & "低")
            '隐性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2傳感器3開路", Config_string.扩展MIO19模块2可编程传感器3字符串 & "開路")
            ' Module 2 sensor 3 high is 96 + 8 = 104, twin of 40.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2傳感器3高", Config_string.扩展MIO19模块2可编程传感器3字符串 & "高")
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2傳感器3低", Config_string.扩展MIO19模块2可编程传感器3字符串 & "低")
            '隐性-保留
            GetActionNameMIO19(10 + i) = "保留10"
            ' "保留11" is 96 + 11 = 107.
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 111 ends row 6.
            GetActionNameMIO19(15 + i) = "保留15"

            '隐性4
            i = 7 * 16 '16个历史记录换行
            ' Module 2 inputs at indices 112–119, with the same names as indices 48–55.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2輸入口1", Config_string.扩展MIO19模块2输入口1字符串)
            ' Module 2 input 2 is 112 + 1 = 113, twin of 49.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2輸入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2輸入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2輸入口4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2輸入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2輸入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2輸入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 112 + 7 = 119, twin of 55.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2輸入口8", Config_string.扩展MIO19模块2输入口8字符串)
            ' Reserved slots of row 7 are 120–127.
            GetActionNameMIO19(8 + i) = "保留8"
            GetActionNameMIO19(9 + i) = "保留9"
            GetActionNameMIO19(10 + i) = "保留10"
            GetActionNameMIO19(11 + i) = "保留11"
            GetActionNameMIO19(12 + i) = "保留12"
            GetActionNameMIO19(13 + i) = "保留13"
            GetActionNameMIO19(14 + i) = "保留14"
            ' Index 127 ends the 隐性 copy in this branch.
            GetActionNameMIO19(15 + i) = "保留15"

            '显隐性-两个MIO19所有数据除了MIO19通讯-
            i = 8 * 16 '16个历史记录换行
            ' Both modules' inputs in one row, as in the simplified branch. Module 1 inputs are at
            ' 128–135 and module 2 inputs at 136–143.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1輸入口1", Config_string.扩展MIO19模块1输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1輸入口2", Config_string.扩展MIO19模块1输入口2字符串)
            ' Module 1 input 3 is 128 + 2 = 130.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1輸入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1輸入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1輸入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1輸入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1輸入口7", Config_string.扩展MIO19模块1输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1輸入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Module 2 input 1 begins at bit 8, index 136.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2輸入口1", Config_string.扩展MIO19模块2输入口1字符串)
            ' Module 2 input 2 is 128 + 9 = 137.
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2輸入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2輸入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2輸入口4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2輸入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2輸入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2輸入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 128 + 15 = 143, the last slot of row 8.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2輸入口8", Config_string.扩展MIO19模块2输入口8字符串)

            ' Indices 176–191 repeat row 8. Rows 9 and 10 stay Nothing.
            i = 11 * 16 '16个历史记录换行
            ' Module 1 input 1 is 11 × 16 = 176.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1輸入口1", Config_string.扩展MIO19模块1输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1輸入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1輸入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1輸入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1輸入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1輸入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1輸入口7", Config_string.扩展MIO19模块1输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1輸入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Module 2 input 1 is 176 + 8 = 184.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2輸入口1", Config_string.扩展MIO19模块2输入口1字符串)
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2輸入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2輸入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2輸入口4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2輸入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2輸入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2輸入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Index 191 ends row 11. Rows 12 and 13 stay Nothing here as well.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2輸入口8", Config_string.扩展MIO19模块2输入口8字符串)

            ' Indices 224–239 fill the top row of the array.
            i = 14 * 16 '16个历史记录换行
            ' Module 1 input 1 is 14 × 16 = 224.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1輸入口1", Config_string.扩展MIO19模块1输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1輸入口2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1輸入口3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1輸入口4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1輸入口5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1輸入口6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1輸入口7", Config_string.扩展MIO19模块1输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1輸入口8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Module 2 input 1 is 224 + 8 = 232.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2輸入口1", Config_string.扩展MIO19模块2输入口1字符串)
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2輸入口2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2輸入口3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2輸入口4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2輸入口5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2輸入口6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2輸入口7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 239, the last array element, which ends the traditional branch
            ' with the same 176 written slots as the simplified one.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2輸入口8", Config_string.扩展MIO19模块2输入口8字符串)
        ElseIf InitValue(1) = 1 Then          '英文
            ' The English branch keeps the same layout, so index arithmetic written for one
            ' language holds for all three.
            i = 0
            '显性
            '显性-可编程传感器1
            GetActionNameMIO19(0 + i) = "MIO19 1 Com Fail"
            ' The English suffix carries its own leading space, so a name "P1" gives "P1 Open".
            ' IIf evaluates both alternatives before choosing. Here both are plain strings, and &
            ' treats a Nothing name as "", so evaluating the unused side does no harm.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1 Sensor 1 Open", Config_string.扩展MIO19模块1可编程传感器1字符串 & " Open")
            ' With no name, index 2 reads "MIO19 1 Sensor 1 High". IIf returns Object, and the
            ' assignment turns the chosen value back into a String.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1 Sensor 1 High", Config_string.扩展MIO19模块1可编程传感器1字符串 & " High")
            ' Sensor 1 low is index 3. A name "P1" gives "P1 Low".
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1 Sensor 1 Low", Config_string.扩展MIO19模块1可编程传感器1字符串 & " Low")
            '显性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1 Sensor 2 Open", Config_string.扩展MIO19模块1可编程传感器2字符串 & " Open")
            ' Module 1 sensor 2 high is bit 5, index 5.
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1 Sensor 2 High", Config_string.扩展MIO19模块1可编程传感器2字符串 & " High")
            ' Module 1 sensor 2 low is bit 6, index 6.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1 Sensor 2 Low", Config_string.扩展MIO19模块1可编程传感器2字符串 & " Low")
            '显性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1 Sensor 3 Open", Config_string.扩展MIO19模块1可编程传感器3字符串 & " Open")
            ' Module 1 sensor 3 high is bit 8, index 8.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1 Sensor 3 High", Config_string.扩展MIO19模块1可编程传感器3字符串 & " High")
            ' Module 1 sensor 3 low is bit 9, index 9.
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1 Sensor 3 Low", Config_string.扩展MIO19模块1可编程传感器3字符串 & " Low")
            '显性-保留
            GetActionNameMIO19(10 + i) = "Reserved 10"
            ' English reserved labels put a space before the number, so index 11 reads "Reserved
            ' 11". Labels numbered by bit keep the same number in each language.
            GetActionNameMIO19(11 + i) = "Reserved 11"
            GetActionNameMIO19(12 + i) = "Reserved 12"
            GetActionNameMIO19(13 + i) = "Reserved 13"
            GetActionNameMIO19(14 + i) = "Reserved 14"
            ' Index 15 ends row 0 of the English layout.
            GetActionNameMIO19(15 + i) = "Reserved 15"

            ' Row 1 base is 16, so module 1 inputs fill 16–23 here as in both Chinese branches.
            i = 16 '16个历史记录换行
            ' As in the Chinese branches, a configured input name replaces the whole label. An
            ' unset name gives "MIO19 1 Input 1" at index 16.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1 Input 1", Config_string.扩展MIO19模块1输入口1字符串)
            ' Module 1 input 2 is index 17.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1 Input 2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1 Input 3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1 Input 4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1 Input 5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1 Input 6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1 Input 7", Config_string.扩展MIO19模块1输入口7字符串)
            ' Module 1 input 8 is index 23, the last configurable bit of row 1.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1 Input 8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Bits 8–15 of input rows are reserved, and "Reserved 8" here is index 24.
            GetActionNameMIO19(8 + i) = "Reserved 8"
            ' "Reserved 9" is index 25.
            GetActionNameMIO19(9 + i) = "Reserved 9"
            GetActionNameMIO19(10 + i) = "Reserved 10"
            GetActionNameMIO19(11 + i) = "Reserved 11"
            GetActionNameMIO19(12 + i) = "Reserved 12"
            GetActionNameMIO19(13 + i) = "Reserved 13"
            GetActionNameMIO19(14 + i) = "Reserved 14"
            ' Index 31 ends row 1.
            GetActionNameMIO19(15 + i) = "Reserved 15"


            ' 2 × 16 = 32 is the base of row 2.
            i = 2 * 16 '16个历史记录换行
            ' The module 2 failure text is fixed at index 32, matching the Chinese branches.
            GetActionNameMIO19(0 + i) = "MIO19 2 Com Fail"
            '显性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2 Sensor 1 Open", Config_string.扩展MIO19模块2可编程传感器1字符串 & " Open")
            ' Module 2 sensor 1 high is 32 + 2 = 34. A name "Tank" gives "Tank High".
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2 Sensor 1 High", Config_string.扩展MIO19模块2可编程传感器1字符串 & " High")
            ' Module 2 sensor 1 low is 32 + 3 = 35.
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2 Sensor 1 Low", Config_string.扩展MIO19模块2可编程传感器1字符串 & " Low")
            '显性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2 Sensor 2 Open", Config_string.扩展MIO19模块2可编程传感器2字符串 & " Open")
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2 Sensor 2 High", Config_string.扩展MIO19模块2可编程传感器2字符串 & " High")
            ' Module 2 sensor 2 low is 32 + 6 = 38.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2 Sensor 2 Low", Config_string.扩展MIO19模块2可编程传感器2字符串 & " Low")
            '显性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2 Sensor 3 Open", Config_string.扩展MIO19模块2可编程传感器3字符串 & " Open")
            ' Module 2 sensor 3 high is 32 + 8 = 40.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2 Sensor 3 High", Config_string.扩展MIO19模块2可编程传感器3字符串 & " High")
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2 Sensor 3 Low", Config_string.扩展MIO19模块2可编程传感器3字符串 & " Low")
            '显性-保留
            GetActionNameMIO19(10 + i) = "Reserved 10"
            ' "Reserved 11" is 32 + 11 = 43.
            GetActionNameMIO19(11 + i) = "Reserved 11"
            GetActionNameMIO19(12 + i) = "Reserved 12"
            GetActionNameMIO19(13 + i) = "Reserved 13"
            GetActionNameMIO19(14 + i) = "Reserved 14"
            ' Index 47 ends row 2.
            GetActionNameMIO19(15 + i) = "Reserved 15"


            ' 3 × 16 = 48 is the base of row 3.
            i = 3 * 16 '16个历史记录换行
            ' Module 2 inputs 1–8 are at indices 48–55.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2 Input 1", Config_string.扩展MIO19模块2输入口1字符串)
            ' Module 2 input 2 is 48 + 1 = 49.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2 Input 2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2 Input 3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2 Input 4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2 Input 5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2 Input 6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2 Input 7", Config_string.扩展MIO19模块2输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2 Input 8", Config_string.扩展MIO19模块2输入口8字符串)
            ' Reserved slots of row 3 start at 56.
            GetActionNameMIO19(8 + i) = "Reserved 8"
            GetActionNameMIO19(9 + i) = "Reserved 9"
            GetActionNameMIO19(10 + i) = "Reserved 10"
            GetActionNameMIO19(11 + i) = "Reserved 11"
            GetActionNameMIO19(12 + i) = "Reserved 12"
            GetActionNameMIO19(13 + i) = "Reserved 13"
            GetActionNameMIO19(14 + i) = "Reserved 14"
            ' Index 63 ends the first four rows of the English layout.
            GetActionNameMIO19(15 + i) = "Reserved 15"

            '隐性
            '隐性1
            i = 4 * 16 '16个历史记录换行
            ' Start of the 隐性 copy in English. Index 64 has the same meaning as index 0.
            GetActionNameMIO19(0 + i) = "MIO19 1 Com Fail"
            '隐性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1 Sensor 1 Open", Config_string.扩展MIO19模块1可编程传感器1字符串 & " Open")
            ' Module 1 sensor 1 high is 64 + 2 = 66, twin of 2.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1 Sensor 1 High", Config_string.扩展MIO19模块1可编程传感器1字符串 & " High")
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器1字符串 = "", "MIO19 1 Sensor 1 Low", Config_string.扩展MIO19模块1可编程传感器1字符串 & " Low")
            '隐性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1 Sensor 2 Open", Config_string.扩展MIO19模块1可编程传感器2字符串 & " Open")
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1 Sensor 2 High", Config_string.扩展MIO19模块1可编程传感器2字符串 & " High")
            ' Module 1 sensor 2 low is 64 + 6 = 70, twin of 6.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器2字符串 = "", "MIO19 1 Sensor 2 Low", Config_string.扩展MIO19模块1可编程传感器2字符串 & " Low")
            '隐性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1 Sensor 3 Open", Config_string.扩展MIO19模块1可编程传感器3字符串 & " Open")
            ' Module 1 sensor 3 high is 64 + 8 = 72, twin of 8.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1 Sensor 3 High", Config_string.扩展MIO19模块1可编程传感器3字符串 & " High")
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块1可编程传感器3字符串 = "", "MIO19 1 Sensor 3 Low", Config_string.扩展MIO19模块1可编程传感器3字符串 & " Low")
            '隐性-保留
            GetActionNameMIO19(10 + i) = "Reserved 10"
            ' "Reserved 11" is 64 + 11 = 75.
            GetActionNameMIO19(11 + i) = "Reserved 11"
            GetActionNameMIO19(12 + i) = "Reserved 12"
            GetActionNameMIO19(13 + i) = "Reserved 13"
            GetActionNameMIO19(14 + i) = "Reserved 14"
            ' Index 79 ends row 4.
            GetActionNameMIO19(15 + i) = "Reserved 15"

            '隐性2
            i = 5 * 16 '16个历史记录换行
            ' Module 1 inputs at indices 80–87.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1 Input 1", Config_string.扩展MIO19模块1输入口1字符串)
            ' Module 1 input 2 is 80 + 1 = 81, twin of 17.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1 Input 2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1 Input 3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1 Input 4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1 Input 5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1 Input 6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1 Input 7", Config_string.扩展MIO19模块1输入口7字符串)
            ' Module 1 input 8 is 80 + 7 = 87, twin of 23.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1 Input 8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Reserved slots of row 5 are 88–95.
            GetActionNameMIO19(8 + i) = "Reserved 8"
            GetActionNameMIO19(9 + i) = "Reserved 9"
            GetActionNameMIO19(10 + i) = "Reserved 10"
            GetActionNameMIO19(11 + i) = "Reserved 11"
            GetActionNameMIO19(12 + i) = "Reserved 12"
            GetActionNameMIO19(13 + i) = "Reserved 13"
            GetActionNameMIO19(14 + i) = "Reserved 14"
            ' Index 95 ends row 5.
            GetActionNameMIO19(15 + i) = "Reserved 15"

            '隐性3
            i = 6 * 16 '16个历史记录换行
            ' Module 2 failure at index 96. Sensor slots follow at 97–105.
            GetActionNameMIO19(0 + i) = "MIO19 2 Com Fail"
            '隐性-可编程传感器1
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2 Sensor 1 Open", Config_string.扩展MIO19模块2可编程传感器1字符串 & " Open")
            ' Module 2 sensor 1 high is 96 + 2 = 98, twin of 34.
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2 Sensor 1 High", Config_string.扩展MIO19模块2可编程传感器1字符串 & " High")
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器1字符串 = "", "MIO19 2 Sensor 1 Low", Config_string.扩展MIO19模块2可编程传感器1字符串 & " Low")
            '隐性-可编程传感器2
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2 Sensor 2 Open", Config_string.扩展MIO19模块2可编程传感器2字符串 & " Open")
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2 Sensor 2 High", Config_string.扩展MIO19模块2可编程传感器2字符串 & " High")
            ' Module 2 sensor 2 low is 96 + 6 = 102, twin of 38.
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器2字符串 = "", "MIO19 2 Sensor 2 Low", Config_string.扩展MIO19模块2可编程传感器2字符串 & " Low")
            '隐性-可编程传感器3
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2 Sensor 3 Open", Config_string.扩展MIO19模块2可编程传感器3字符串 & " Open")
            ' Module 2 sensor 3 high is 96 + 8 = 104, twin of 40.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2 Sensor 3 High", Config_string.扩展MIO19模块2可编程传感器3字符串 & " High")
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2可编程传感器3字符串 = "", "MIO19 2 Sensor 3 Low", Config_string.扩展MIO19模块2可编程传感器3字符串 & " Low")
            '隐性-保留
            GetActionNameMIO19(10 + i) = "Reserved 10"
            ' "Reserved 11" is 96 + 11 = 107.
            GetActionNameMIO19(11 + i) = "Reserved 11"
            GetActionNameMIO19(12 + i) = "Reserved 12"
            GetActionNameMIO19(13 + i) = "Reserved 13"
            GetActionNameMIO19(14 + i) = "Reserved 14"
            ' Index 111 ends row 6.
            GetActionNameMIO19(15 + i) = "Reserved 15"

            '隐性4
            i = 7 * 16 '16个历史记录换行
            ' Module 2 inputs at indices 112–119.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2 Input 1", Config_string.扩展MIO19模块2输入口1字符串)
            ' Module 2 input 2 is 112 + 1 = 113, twin of 49.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2 Input 2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2 Input 3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2 Input 4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2 Input 5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2 Input 6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2 Input 7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 112 + 7 = 119, twin of 55.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2 Input 8", Config_string.扩展MIO19模块2输入口8字符串)
            ' Reserved slots of row 7 are 120–127.
            GetActionNameMIO19(8 + i) = "Reserved 8"
            GetActionNameMIO19(9 + i) = "Reserved 9"
            GetActionNameMIO19(10 + i) = "Reserved 10"
            GetActionNameMIO19(11 + i) = "Reserved 11"
            GetActionNameMIO19(12 + i) = "Reserved 12"
            GetActionNameMIO19(13 + i) = "Reserved 13"
            GetActionNameMIO19(14 + i) = "Reserved 14"
            ' Index 127 ends the English 隐性 copy.
            GetActionNameMIO19(15 + i) = "Reserved 15"

            '显隐性-两个MIO19所有数据除了MIO19通讯-
            i = 8 * 16 '16个历史记录换行
            ' Both modules' inputs in one row, indices 128–143, with no failure slot.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1 Input 1", Config_string.扩展MIO19模块1输入口1字符串)
            ' Module 1 input 2 is 128 + 1 = 129.
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1 Input 2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1 Input 3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1 Input 4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1 Input 5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1 Input 6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1 Input 7", Config_string.扩展MIO19模块1输入口7字符串)
            ' Module 1 input 8 is 128 + 7 = 135.
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1 Input 8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Module 2 input n sits at bit 7 + n, so input 1 is index 136.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2 Input 1", Config_string.扩展MIO19模块2输入口1字符串)
            ' Module 2 input 2 is 128 + 9 = 137.
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2 Input 2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2 Input 3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2 Input 4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2 Input 5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2 Input 6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2 Input 7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 128 + 15 = 143, the last slot of row 8.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2 Input 8", Config_string.扩展MIO19模块2输入口8字符串)

            ' Indices 176–191 repeat row 8.
            i = 11 * 16 '16个历史记录换行
            ' Module 1 input 1 is 11 × 16 = 176. Rows 9 and 10 stay Nothing in this branch too.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1 Input 1", Config_string.扩展MIO19模块1输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1 Input 2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1 Input 3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1 Input 4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1 Input 5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1 Input 6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1 Input 7", Config_string.扩展MIO19模块1输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1 Input 8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Module 2 input 1 is 176 + 8 = 184.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2 Input 1", Config_string.扩展MIO19模块2输入口1字符串)
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2 Input 2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2 Input 3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2 Input 4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2 Input 5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2 Input 6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2 Input 7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Index 191 ends row 11. Rows 12 and 13 (192–223) are left as Nothing.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2 Input 8", Config_string.扩展MIO19模块2输入口8字符串)

            ' Indices 224–239 are the last slots of the array.
            i = 14 * 16 '16个历史记录换行
            ' Module 1 input 1 is 14 × 16 = 224, the base of the last row.
            GetActionNameMIO19(0 + i) = IIf(Config_string.扩展MIO19模块1输入口1字符串 = "", "MIO19 1 Input 1", Config_string.扩展MIO19模块1输入口1字符串)
            GetActionNameMIO19(1 + i) = IIf(Config_string.扩展MIO19模块1输入口2字符串 = "", "MIO19 1 Input 2", Config_string.扩展MIO19模块1输入口2字符串)
            GetActionNameMIO19(2 + i) = IIf(Config_string.扩展MIO19模块1输入口3字符串 = "", "MIO19 1 Input 3", Config_string.扩展MIO19模块1输入口3字符串)
            GetActionNameMIO19(3 + i) = IIf(Config_string.扩展MIO19模块1输入口4字符串 = "", "MIO19 1 Input 4", Config_string.扩展MIO19模块1输入口4字符串)
            GetActionNameMIO19(4 + i) = IIf(Config_string.扩展MIO19模块1输入口5字符串 = "", "MIO19 1 Input 5", Config_string.扩展MIO19模块1输入口5字符串)
            GetActionNameMIO19(5 + i) = IIf(Config_string.扩展MIO19模块1输入口6字符串 = "", "MIO19 1 Input 6", Config_string.扩展MIO19模块1输入口6字符串)
            GetActionNameMIO19(6 + i) = IIf(Config_string.扩展MIO19模块1输入口7字符串 = "", "MIO19 1 Input 7", Config_string.扩展MIO19模块1输入口7字符串)
            GetActionNameMIO19(7 + i) = IIf(Config_string.扩展MIO19模块1输入口8字符串 = "", "MIO19 1 Input 8", Config_string.扩展MIO19模块1输入口8字符串)
            ' Module 2 input 1 is 224 + 8 = 232.
            GetActionNameMIO19(8 + i) = IIf(Config_string.扩展MIO19模块2输入口1字符串 = "", "MIO19 2 Input 1", Config_string.扩展MIO19模块2输入口1字符串)
            GetActionNameMIO19(9 + i) = IIf(Config_string.扩展MIO19模块2输入口2字符串 = "", "MIO19 2 Input 2", Config_string.扩展MIO19模块2输入口2字符串)
            GetActionNameMIO19(10 + i) = IIf(Config_string.扩展MIO19模块2输入口3字符串 = "", "MIO19 2 Input 3", Config_string.扩展MIO19模块2输入口3字符串)
            GetActionNameMIO19(11 + i) = IIf(Config_string.扩展MIO19模块2输入口4字符串 = "", "MIO19 2 Input 4", Config_string.扩展MIO19模块2输入口4字符串)
            GetActionNameMIO19(12 + i) = IIf(Config_string.扩展MIO19模块2输入口5字符串 = "", "MIO19 2 Input 5", Config_string.扩展MIO19模块2输入口5字符串)
            GetActionNameMIO19(13 + i) = IIf(Config_string.扩展MIO19模块2输入口6字符串 = "", "MIO19 2 Input 6", Config_string.扩展MIO19模块2输入口6字符串)
            GetActionNameMIO19(14 + i) = IIf(Config_string.扩展MIO19模块2输入口7字符串 = "", "MIO19 2 Input 7", Config_string.扩展MIO19模块2输入口7字符串)
            ' Module 2 input 8 is 239, the last array element. The table keeps the strings built
            ' at this call, so a name changed in Config_string later shows only after
            ' AlarmName_MIO19 runs again.
            GetActionNameMIO19(15 + i) = IIf(Config_string.扩展MIO19模块2输入口8字符串 = "", "MIO19 2 Input 8", Config_string.扩展MIO19模块2输入口8字符串)
        End If
    End Sub

End Module
