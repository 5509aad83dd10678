Partial Module Initial_Value

    ''' <summary>
    ''' Rebuilds the label table GetActionName from scratch. The model comes from InitValue(0)
    ''' and the language from InitValue(1): 0 gives Simplified Chinese, 2 Traditional Chinese
    ''' and 1 English. The table is 51 groups of 16 consecutive labels, so offset k of group g
    ''' sits at index g * 16 + k; for example, group 20 offset 3 is index 323. Readers take each
    ''' label by its index, so all three language branches must put the same meaning at the same
    ''' index. For any other language value none of the three branches runs, and the table stays
    ''' all Nothing apart from the HGM8156 and HGM8156Z override near the end.
    ''' </summary>
    Public Sub AlarmName(Optional ByVal isGSM As Boolean = False)
        ' i holds the first index of the group being filled and moves by exactly 16 after each
        ' group. Dropping or doubling one of those steps shifts every later label onto the
        ' wrong index.
        Dim i As Integer = 0
        ' j is the counter for every enum and PLC loop and for the copy loop at the end. Each For
        ' statement sets it again from its own start value, so nothing carries over between loops.
        ' In the nested module loops, j holds the module number while n counts inside the module.
        Dim j As Integer
        ' n is only the inner counter of the expansion module blocks. It counts inputs 1 to 4 of
        ' an input module or outputs 1 to 8 of an output module. Together with j it builds the
        ' enum member name looked up for that slot.
        Dim n As Integer
        ' str holds the enum member name passed to Enum.Parse. In the Simplified branch the stored
        ' label often equals str. In the Traditional and English branches the label is built
        ' separately, and str keeps the Simplified spelling so the lookup still finds the member.
        Dim str As String
        ' ReDim without Preserve allocates a new array of 816 slots (0 to 815, 51 groups of
        ' 16). Labels from an earlier call, language or model are dropped, and any slot this
        ' routine does not write stays Nothing. Code that kept a reference to the previous
        ' array still sees the old labels. The bound must grow by 16 for each group added past
        ' index 815, or the last writes raise IndexOutOfRangeException.
        ReDim GetActionName(815)

        ' Group 0 (indices 0 to 15) uses fixed indices. The running offset i starts at 16 with
        ' group 1, and every later index in this branch is i plus a 0 to 15 offset.
        If InitValue(1) = 0 Then       '中文
            ' Group 0 holds the common alarm summaries at indices 0 to 5, reserved slots at 6 and
            ' 7, the four mode labels at 8 to 11 (test, auto, manual, stop) and reserved slots at
            ' 12 to 15. No model test touches this group. The HGM8156 override at the end starts
            ' at index 16, so these sixteen labels come only from the language branch.
            GetActionName(0) = "公共报警"
            GetActionName(1) = "公共停机报警"
            GetActionName(2) = "公共警告报警"
            GetActionName(3) = "公共跳闸停机报警"
            GetActionName(4) = "公共跳闸不停机"
            GetActionName(5) = "公共跳闸停机报警和公共停机报警"
            ' Indices 6 and 7 are written as reserved rather than left unset, so group 0 has no
            ' Nothing entries in any of the three languages.
            GetActionName(6) = "保留"
            GetActionName(7) = "保留"
            ' The mode labels keep the same order in all three branches: 8 test, 9 auto, 10
            ' manual, 11 stop. The English and Traditional branches write the same indices, so a
            ' reader indexing 9 gets the auto mode label in every language.
            GetActionName(8) = "系统在手动试机模式"
            GetActionName(9) = "系统在自动模式"
            GetActionName(10) = "系统在手动模式"
            GetActionName(11) = "系统在停机模式"
            GetActionName(12) = "保留"
            GetActionName(13) = "保留"
            GetActionName(14) = "保留"
            GetActionName(15) = "保留"
            ' Groups 1 to 11 (indices 16 to 191) hold the shutdown alarms. Model tests compare
            ' InitValue(0) against exact model names, and a model not named in a condition
            ' falls through to its Else wording.
            i = 16
            ' Offsets 0 to 3 of group 1 (indices 16 to 19) are emergency stop, overspeed,
            ' underspeed and speed signal loss. They are fixed for every model and written before
            ' the first model test.
            GetActionName(i + 0) = "紧急停机报警"
            GetActionName(i + 1) = "超速报警停机"
            GetActionName(i + 2) = "欠速报警停机"
            GetActionName(i + 3) = "速度信号丢失报警"
            ' The DC models HGM8110DC, HGM8110DC-1 and HGM8110ZDC get AC wording, HGM8156 and
            ' HGM8156Z get bus wording, and all other models get generator wording. Only
            ' offsets 4 to 7 and 9 change here; offset 8 is written after the If and is the
            ' same for every model.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 4) = "交流过频报警停机"
                GetActionName(i + 5) = "交流欠频停机"
                GetActionName(i + 6) = "交流过压停机"
                GetActionName(i + 7) = "交流欠压停机"
                GetActionName(i + 9) = "交流过流停机"
            ElseIf InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                ' For HGM8156 and HGM8156Z, every index from 16 to 517 is replaced later by the
                ' override at the end of the routine. These bus labels, and every other HGM8156
                ' case in that range, therefore hold only until that copy runs.
                GetActionName(i + 4) = "母排过频报警停机"
                GetActionName(i + 5) = "母排欠频停机"
                GetActionName(i + 6) = "母排过压停机"
                GetActionName(i + 7) = "母排欠压停机"
                GetActionName(i + 9) = "母排过流停机"
            Else
                ' The generator wording is what every model name not listed in the two tests above
                ' receives. That includes models such as HGM8151 or HGM8110Z, which have special
                ' cases elsewhere but not here.
                GetActionName(i + 4) = "发电过频停机"
                GetActionName(i + 5) = "发电欠频停机"
                GetActionName(i + 6) = "发电过压停机"
                GetActionName(i + 7) = "发电欠压停机"
                GetActionName(i + 9) = "发电过流停机"
            End If
            ' Offset 8 (index 24) sits between the model-dependent offsets 7 and 9 and does
            ' not depend on the model.
            GetActionName(i + 8) = "起动失败报警"
            ' Offsets 10 and 11 (indices 26 and 27) are the maintenance due and ECU shutdown
            ' labels and do not depend on the model.
            GetActionName(i + 10) = "维护时间到报警停机"
            GetActionName(i + 11) = "ECU报警停机"
            ' Offsets 12 and 13 (indices 28 and 29) use only the DC test. HGM8156 and HGM8156Z
            ' fall into the Else here and get the plain power wording, unlike the three-way test
            ' just above.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 12) = "交流逆功率报警停机"
                GetActionName(i + 13) = "交流过功率报警停机"
            Else
                GetActionName(i + 12) = "逆功率报警停机"
                GetActionName(i + 13) = "过功率报警停机"
            End If
            ' Offsets 14 and 15 (indices 30 and 31) are the high temperature input and low oil
            ' pressure input shutdowns, the same for every model. With them group 1 has all
            ' sixteen slots written for every model.
            GetActionName(i + 14) = "温度高输入报警停机"
            GetActionName(i + 15) = "油压低输入报警停机"
            ' Group 2 starts at index 32.
            i = i + 16
            ' Group 2 (index 32) opens with three fixed labels: ECU communication failure at 32,
            ' MSC ID error at 33 and voltage bus error at 34.
            GetActionName(i + 0) = "ECU通信失败报警停机"
            GetActionName(i + 1) = "MSC ID错误报警停机"
            GetActionName(i + 2) = "电压总线错误报警停机"
            ' Offset 3 (index 35) is the phase sequence error. It is worded for AC, bus or
            ' generator by the same three-way test as group 1.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 3) = "交流相序错误报警停机"
            ElseIf InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 3) = "母排相序错误报警停机"
            Else
                GetActionName(i + 3) = "发电相序错误报警停机"
            End If
            ' Offsets 4 to 10 (indices 36 to 42) are fixed for every model. They are bus phase
            ' sequence, current unbalance, earth fault, loss of excitation, then the temperature
            ' sensor open, high and low shutdowns.
            GetActionName(i + 4) = "电压总线相序错误停机"
            GetActionName(i + 5) = "电流不平衡报警停机"
            GetActionName(i + 6) = "接地故障报警停机"
            GetActionName(i + 7) = "失磁故障报警停机"
            GetActionName(i + 8) = "温度传感器开路停机"
            GetActionName(i + 9) = "温度高报警停机"
            GetActionName(i + 10) = "温度低报警停机"
            ' Offset 11 of group 2 (index 43) has three meanings. It is DC overvoltage for the
            ' DC models, louver opening failure for HGM8110Z and HGM8120Z, and MSC priority
            ' error for every other model.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 11) = "直流过压停机"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "百叶窗打开失败"
            Else
                GetActionName(i + 11) = "MSC优先级错误报警停机"
            End If
            ' Offsets 12 to 14 (indices 44 to 46) are the oil pressure sensor open, high and low
            ' shutdowns, in the same open, high, low order as the temperature labels at 40 to 42.
            GetActionName(i + 12) = "油压传感器开路停机"
            GetActionName(i + 13) = "油压高报警停机"
            GetActionName(i + 14) = "油压低报警停机"
            ' HGM8110Z and HGM8120Z reuse four slots for louver alarms: index 47 here and
            ' indices 51, 55 and 59 in group 3. Other models have DC undervoltage, DC
            ' overcurrent, DC overpower and a reserved label in those slots.
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 15) = "百叶窗关闭失败"
            Else
                GetActionName(i + 15) = "直流欠压停机"
            End If
            i = i + 16
            ' Group 3 (index 48) keeps the open, high, low pattern in blocks of four. The level
            ' sensor is at offsets 0 to 2, programmable sensor 1 at 4 to 6, sensor 2 at 8 to 10
            ' and sensor 3 at 12 to 14. The fourth slot of each block takes an extra label:
            ' offsets 3, 7 and 11 depend on the model, and offset 15 is fixed.
            GetActionName(i + 0) = "液位传感器开路停机"
            GetActionName(i + 1) = "液位高报警停机"
            GetActionName(i + 2) = "液位低报警停机"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 3) = "百叶窗状态异常"
            Else
                GetActionName(i + 3) = "直流过流停机"
            End If
            ' Programmable sensor 1 occupies indices 52 to 54 as open, high and low. Sensor 2
            ' follows at 56 to 58 and sensor 3 at 60 to 62, each four indices after the previous
            ' one.
            GetActionName(i + 4) = "可编程传感器1开路停机"
            GetActionName(i + 5) = "可编程1高报警停机"
            GetActionName(i + 6) = "可编程1低报警停机"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 7) = "百叶窗开信号丢失停机"
            Else
                GetActionName(i + 7) = "直流过功率报警停机"
            End If
            GetActionName(i + 8) = "可编程传感器2开路停机"
            GetActionName(i + 9) = "可编程2高报警停机"
            GetActionName(i + 10) = "可编程2低报警停机"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "百叶窗关信号丢失停机"
            Else
                ' Models other than HGM8110Z and HGM8120Z get the reserved label at index 59. Both
                ' paths write this slot, so it is never left as Nothing.
                GetActionName(i + 11) = "保留"
            End If
            ' Programmable sensor 3 open, high and low sit at indices 60 to 62 for every model.
            GetActionName(i + 12) = "可编程传感器3开路停机"
            GetActionName(i + 13) = "可编程传感器3高停机"
            GetActionName(i + 14) = "可编程传感器3低停机"
            ' Offset 15 of group 3 (index 63) carries the second input module's cylinder
            ' temperature label, ahead of the input module groups that follow.
            GetActionName(i + 15) = "输入模块2缸温高"
            ' Groups 4 to 7 (indices 64 to 127) hold two input modules of two groups each.
            ' Each module has communication failure, exhaust temperature, then open, high and
            ' low for sensors 15 to 24. Sensor 19 straddles the group boundary: open and high
            ' sit at offsets 14 and 15, and low sits at offset 0 of the next group (index 80
            ' for module 1, 112 for module 2).
            i = i + 16
            ' Module 1 starts at index 64 with communication failure, then exhaust temperature at
            ' 65. Sensor s of module 1 has its open label at 66 + (s - 15) * 3, followed by high
            ' and low. For example, sensor 18 opens at 66 + 9 = 75, with high at 76 and low at 77.
            GetActionName(i + 0) = "输入模块1通信失败"
            GetActionName(i + 1) = "输入模块1排气温度高"
            GetActionName(i + 2) = "输入模块1传感器15开路"
            GetActionName(i + 3) = "输入模块1传感器15高"
            GetActionName(i + 4) = "输入模块1传感器15低"
            GetActionName(i + 5) = "输入模块1传感器16开路"
            GetActionName(i + 6) = "输入模块1传感器16高"
            GetActionName(i + 7) = "输入模块1传感器16低"
            GetActionName(i + 8) = "输入模块1传感器17开路"
            GetActionName(i + 9) = "输入模块1传感器17高"
            GetActionName(i + 10) = "输入模块1传感器17低"
            GetActionName(i + 11) = "输入模块1传感器18开路"
            GetActionName(i + 12) = "输入模块1传感器18高"
            GetActionName(i + 13) = "输入模块1传感器18低"
            GetActionName(i + 14) = "输入模块1传感器19开路"
            GetActionName(i + 15) = "输入模块1传感器19高"
            i = i + 16
            ' Index 80 completes sensor 19 with its low label. Sensors 20 to 24 then take three
            ' slots each, up to sensor 24 low at index 95. Group 5 therefore has no spare slot.
            ' The formula still holds across the boundary: sensor 20 opens at 66 + 5 * 3 = 81.
            GetActionName(i + 0) = "输入模块1传感器19低"
            GetActionName(i + 1) = "输入模块1传感器20开路"
            GetActionName(i + 2) = "输入模块1传感器20高"
            GetActionName(i + 3) = "输入模块1传感器20低"
            GetActionName(i + 4) = "输入模块1传感器21开路"
            GetActionName(i + 5) = "输入模块1传感器21高"
            GetActionName(i + 6) = "输入模块1传感器21低"
            GetActionName(i + 7) = "输入模块1传感器22开路"
            GetActionName(i + 8) = "输入模块1传感器22高"
            GetActionName(i + 9) = "输入模块1传感器22低"
            GetActionName(i + 10) = "输入模块1传感器23开路"
            GetActionName(i + 11) = "输入模块1传感器23高"
            GetActionName(i + 12) = "输入模块1传感器23低"
            GetActionName(i + 13) = "输入模块1传感器24开路"
            GetActionName(i + 14) = "输入模块1传感器24高"
            GetActionName(i + 15) = "输入模块1传感器24低"
            i = i + 16
            ' Module 2 repeats module 1's layout 32 indices higher. Communication failure is at
            ' 96, exhaust temperature at 97, and sensor s opens at 98 + (s - 15) * 3, so sensor 24
            ' opens at 98 + 27 = 125.
            GetActionName(i + 0) = "输入模块2通信失败"
            GetActionName(i + 1) = "输入模块2排气温度高"
            GetActionName(i + 2) = "输入模块2传感器15开路"
            GetActionName(i + 3) = "输入模块2传感器15高"
            GetActionName(i + 4) = "输入模块2传感器15低"
            GetActionName(i + 5) = "输入模块2传感器16开路"
            GetActionName(i + 6) = "输入模块2传感器16高"
            GetActionName(i + 7) = "输入模块2传感器16低"
            GetActionName(i + 8) = "输入模块2传感器17开路"
            GetActionName(i + 9) = "输入模块2传感器17高"
            GetActionName(i + 10) = "输入模块2传感器17低"
            GetActionName(i + 11) = "输入模块2传感器18开路"
            GetActionName(i + 12) = "输入模块2传感器18高"
            GetActionName(i + 13) = "输入模块2传感器18低"
            GetActionName(i + 14) = "输入模块2传感器19开路"
            GetActionName(i + 15) = "输入模块2传感器19高"
            i = i + 16
            ' Index 112 is module 2 sensor 19 low, and index 127 is module 2 sensor 24 low. That
            ' is the last slot of the four input module groups.
            GetActionName(i + 0) = "输入模块2传感器19低"
            GetActionName(i + 1) = "输入模块2传感器20开路"
            GetActionName(i + 2) = "输入模块2传感器20高"
            GetActionName(i + 3) = "输入模块2传感器20低"
            GetActionName(i + 4) = "输入模块2传感器21开路"
            GetActionName(i + 5) = "输入模块2传感器21高"
            GetActionName(i + 6) = "输入模块2传感器21低"
            GetActionName(i + 7) = "输入模块2传感器22开路"
            GetActionName(i + 8) = "输入模块2传感器22高"
            GetActionName(i + 9) = "输入模块2传感器22低"
            GetActionName(i + 10) = "输入模块2传感器23开路"
            GetActionName(i + 11) = "输入模块2传感器23高"
            GetActionName(i + 12) = "输入模块2传感器23低"
            GetActionName(i + 13) = "输入模块2传感器24开路"
            GetActionName(i + 14) = "输入模块2传感器24高"
            GetActionName(i + 15) = "输入模块2传感器24低"
            ' Group 8 starts at index 128.
            i = i + 16

            ' The offset inside the group comes from the enum JianKong9. Enum.Parse finds the
            ' member whose name equals str, and CInt turns its value into the offset added to
            ' i. Each JianKongN enum in this routine is paired with the group starting at (N -
            ' 1) * 16, here 8 * 16 = 128. A member value outside 0 to 15 puts the label in a
            ' neighbouring group. A name that is not a member makes Enum.Parse throw
            ' ArgumentException, which abandons the rest of the table.
            For j = 1 To 12
                ' Only in this branch is the enum member name also the stored label. The
                ' Traditional and English branches parse these same Simplified Chinese names
                ' but store translated text.
                str = "输入口" & j & "停机"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong9), str))) = str
            Next

            ' This is written after the loop, so offsets 12 to 15 end with these labels even
            ' if an enum value pointed there. Together with group 9 these form the 20 shutdown
            ' PLC functions: PLC function 1 at index 140 through PLC function 20 at index 159.
            ' On HGM8156 and HGM8156Z offset 12 holds the MSC priority error instead.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                ' On HGM8156 and HGM8156Z this write at index 140 is followed later by the
                ' override, which also covers index 140 and runs last.
                GetActionName(i + 12) = "MSC优先级错误报警停机"
            Else
                GetActionName(i + 12) = "PLC功能1"
            End If
            ' PLC functions 2 to 4 at indices 141 to 143 do not depend on the model; only index
            ' 140 does.
            GetActionName(i + 13) = "PLC功能2"
            GetActionName(i + 14) = "PLC功能3"
            GetActionName(i + 15) = "PLC功能4"
            i = i + 16
            ' The label number is j + 5, so index 144 reads PLC function 5 and index 159 reads
            ' PLC function 20.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC功能" & (j + 5)
            Next
            i = i + 16
            ' Offset 0 of group 10 (index 160) is the mains export power limit on HGM8156 and
            ' HGM8156Z and the second maintenance timer on other models.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 0) = "市电输出功率限制"
            Else
                ' Because the override later replaces indices 16 to 517 for HGM8156 and HGM8156Z,
                ' the maintenance timer written here is what every other model keeps at index 160.
                GetActionName(i + 0) = "维护2时间到"
            End If
            ' Offsets 1 to 3 of group 10 (indices 161 to 163) are fixed for every model. They are
            ' the third maintenance timer, then the expansion switch input and output
            ' communication failures.
            GetActionName(i + 1) = "维护3时间到"
            GetActionName(i + 2) = "扩展开关输入通信失败"
            GetActionName(i + 3) = "扩展开关输出通信失败"

            ' Expansion switch inputs 1 to 12 go into group 10 through Jiankong11, and inputs
            ' 13 to 16 go into group 11 through Jiankong12.
            For j = 1 To 12
                ' The Jiankong11 member named by str decides the slot. Its value added to 160
                ' gives the index, so a member worth 4 would put the label at 164. Fixed labels
                ' sit at offsets 0 to 3, and because this loop runs after them, a member value in
                ' that range would replace one of them.
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong11), str))) = "扩展开关输入" & j
            Next
            i = i + 16
            ' Inputs 13 to 16 keep the input numbering of the previous loop, but the base is now
            ' group 11 at index 176. Their offsets come from Jiankong12, not Jiankong11.
            For j = 13 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong12), str))) = "扩展开关输入" & j
            Next
            ' These fixed offsets are written between the two Jiankong12 loops. For any offset
            ' written twice, the table keeps the last write.
            GetActionName(i + 4) = "输入模块1缸体温差大"
            GetActionName(i + 5) = "输入模块1缸温高"
            GetActionName(i + 6) = "输入模块2缸体温差大"
            GetActionName(i + 7) = "输入模块2缸温高"
            ' Only the enum name carries the numbers 6 to 13. Every entry these names reach
            ' gets the plain reserved label.
            For j = 6 To 13
                ' The key is the reserved name with its number, 6 to 13, while the stored text has
                ' no number. Reserved slots therefore all read the same in the table, whichever
                ' enum member placed them.
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong12), str))) = "保留"
            Next
            ' Groups 12 to 15 (indices 192 to 255) hold the trip-and-stop alarms. Group 12
            ' offsets 0 to 3 get AC wording only on the DC models.
            i = i + 16

            ' For the DC models the four trip-and-stop labels at indices 192 to 195 get the AC
            ' prefix. Other models get the plain wording, with the maintenance label identical in
            ' both paths.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "交流过流跳闸停机"
                GetActionName(i + 1) = "维护时间到跳闸停机"
                GetActionName(i + 2) = "交流逆功率跳闸停机"
                GetActionName(i + 3) = "交流过功率跳闸停机"
            Else
                GetActionName(i + 0) = "过流跳闸停机"
                GetActionName(i + 1) = "维护时间到跳闸停机"
                GetActionName(i + 2) = "逆功率跳闸停机"
                GetActionName(i + 3) = "过功率跳闸停机"
            End If

            ' Ten digital inputs are placed through Jiankong13, paired with group 12 at index
            ' 192. Offsets 14 and 15 are written afterwards.
            For j = 1 To 10
                str = "输入口" & j & "跳闸停机"
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong13), str))) = "输入口" & j & "跳闸停机"
            Next
            ' Offsets 14 and 15 (indices 206 and 207) repeat the expansion communication failures
            ' at trip-and-stop level. They are written after the Jiankong13 loop, so they hold
            ' even if an enum value pointed there.
            GetActionName(i + 14) = "扩展开关输入通信失败"
            GetActionName(i + 15) = "扩展开关输出通信失败"
            i = i + 16
            ' Offset 0 of group 13 (index 208) is the bus capacity label on HGM8156 and
            ' HGM8156Z and PLC function 1 on every other model. The loop below starts at
            ' offset 1, so it never overwrites that slot. It numbers labels j + 1: offset 1
            ' reads PLC function 2 and offset 15 reads PLC function 16. Group 14 continues
            ' with 17 to 20.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 0) = "母排容量不足"
            Else
                GetActionName(i + 0) = "PLC功能1"
            End If
            For j = 1 To 15
                GetActionName(i + 0 + j) = "PLC功能" & (j + 1)
            Next
            i = i + 16
            ' Indices 224 to 227 are PLC functions 17 to 20. They finish the run of 20 that began
            ' at index 208, either with PLC function 1 or, on HGM8156 and HGM8156Z, with the bus
            ' capacity label.
            GetActionName(i + 0) = "PLC功能17"
            GetActionName(i + 1) = "PLC功能18"
            GetActionName(i + 2) = "PLC功能19"
            GetActionName(i + 3) = "PLC功能20"

            ' Offsets 4 and 5 of group 14 (indices 228 and 229) have three model-dependent
            ' meanings: DC trips on the DC models, mains export and too few running sets on
            ' HGM8156 and HGM8156Z, and maintenance timers 2 and 3 elsewhere.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                ' DC models get DC overcurrent and DC overpower trips at indices 228 and 229. The
                ' JianKong15 loop that follows runs after this If, so a member value of 4 or 5
                ' would replace whichever pair was written.
                GetActionName(i + 4) = "直流过流跳闸停机"
                GetActionName(i + 5) = "直流过功率跳闸停机"
            ElseIf InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 4) = "市电输出功率限制"
                GetActionName(i + 5) = "开机机组数少"
            Else
                GetActionName(i + 4) = "维护2时间到"
                GetActionName(i + 5) = "维护3时间到"
            End If

            ' JianKong15 places expansion inputs 1 to 10 in group 14, and Jiankong16 places
            ' inputs 11 to 16 in group 15. The fixed mains labels at offsets 6 to 15 of group
            ' 15 are written after that loop, so they win over anything the enum put there.
            For j = 1 To 10
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong15), str))) = "扩展开关输入" & j
            Next
            i = i + 16
            For j = 11 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong16), str))) = "扩展开关输入" & j
            Next
            ' Offsets 6 to 15 of group 15 (indices 246 to 255) are the mains and protection trips
            ' for every model. In order they are over and under frequency, over and under voltage,
            ' frequency change, vector shift, sync failure, loss of excitation, earth fault and
            ' current unbalance.
            GetActionName(i + 6) = "市电过频跳闸停机"
            GetActionName(i + 7) = "市电欠频跳闸停机"
            GetActionName(i + 8) = "市电过压跳闸停机"
            GetActionName(i + 9) = "市电欠压跳闸停机"
            GetActionName(i + 10) = "市电频率变化跳闸停机"
            GetActionName(i + 11) = "市电矢量漂移跳闸停机"
            GetActionName(i + 12) = "同步失败跳闸停机"
            GetActionName(i + 13) = "失磁故障跳闸停机"
            GetActionName(i + 14) = "接地故障跳闸停机"
            GetActionName(i + 15) = "电流不平衡跳闸停机"
            ' Groups 16 to 19 (indices 256 to 319) hold the trip alarms that do not stop the
            ' engine.
            i = i + 16
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "交流过流跳闸不停机"
                GetActionName(i + 1) = "维护时间到跳闸不停机"
                GetActionName(i + 2) = "交流逆功率跳闸不停机"
                GetActionName(i + 3) = "交流过功率跳闸不停机"

            Else
                ' Models outside the DC test get the plain trip wording at indices 256 to 259. The
                ' maintenance label at 257 reads the same in both paths.
                GetActionName(i + 0) = "过流跳闸不停机"
                GetActionName(i + 1) = "维护时间到跳闸不停机"
                GetActionName(i + 2) = "逆功率跳闸不停机"
                GetActionName(i + 3) = "过功率跳闸不停机"
            End If

            ' Only the exact names HGM8151 and HGM8152 take the eight-input layout, with
            ' generator over- and under-frequency at offsets 12 and 13 (indices 268 and 269).
            ' HGM8151Z and HGM8152Z, like all other models, take the ten-input loop.
            If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                For j = 1 To 8
                    str = "输入口" & j & "跳闸不停机"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong17), str))) = "输入口" & j & "跳闸不停机"
                Next
                ' The eight-input loop parses only the first eight JianKong17 names. Whatever
                ' offsets inputs 9 and 10 would have are not written by this path, and offsets 12
                ' and 13 receive the generator frequency trips instead.
                GetActionName(i + 12) = "发电过频跳闸不停机"
                GetActionName(i + 13) = "发电欠频跳闸不停机"
            Else

                ' Every other model parses all ten JianKong17 names. A name that is not a member
                ' throws ArgumentException here, and inputs 9 and 10 are only looked up on this
                ' path.
                For j = 1 To 10
                    str = "输入口" & j & "跳闸不停机"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong17), str))) = "输入口" & j & "跳闸不停机"
                Next

            End If

            ' These are written after the If, so offsets 14 and 15 of group 16 do not depend
            ' on the model.
            GetActionName(i + 14) = "扩展开关输入通信失败"
            GetActionName(i + 15) = "扩展开关输出通信失败"
            i = i + 16
            ' PLC functions 1 to 16 fill group 17 (indices 272 to 287), and 17 to 20 follow at
            ' indices 288 to 291.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC功能" & (j + 1)
            Next
            i = i + 16
            ' Indices 288 to 291 are PLC functions 17 to 20. They close the run of 20 no-stop trip
            ' PLC labels that starts with PLC function 1 at index 272.
            GetActionName(i + 0) = "PLC功能17"
            GetActionName(i + 1) = "PLC功能18"
            GetActionName(i + 2) = "PLC功能19"
            GetActionName(i + 3) = "PLC功能20"
            ' Offset 4 of group 18 (index 292) is the mains export power limit on HGM8156 and
            ' HGM8156Z and the second maintenance timer on other models.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 4) = "市电输出功率限制"
            Else
                GetActionName(i + 4) = "维护2时间到"
            End If

            ' Offset 5 of group 18 (index 293) is the third maintenance timer for every model in
            ' this branch.
            GetActionName(i + 5) = "维护3时间到"

            ' Jiankong19 places expansion inputs 1 to 10 relative to index 288. This loop runs
            ' after the fixed writes at offsets 0 to 5, so a member value in that range would
            ' replace a PLC or maintenance label there.
            For j = 1 To 10
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong19), str))) = "扩展开关输入" & j
            Next
            i = i + 16
            ' JianKong20 places inputs 11 to 16 relative to index 304. All the model-dependent
            ' writes at offsets 6 to 15 come after this loop, so they replace anything the loop
            ' put in that range.
            For j = 11 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong20), str))) = "扩展开关输入" & j
            Next
            ' Offsets 6 to 11 of group 19 (indices 310 to 315) depend on the model through
            ' several If chains. The one at offsets 6 and 7 further down runs last.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 6) = "直流过流跳闸不停机"
                GetActionName(i + 7) = "直流过功率跳闸不停机"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 6) = "过压跳闸不停机"
                GetActionName(i + 7) = "过频跳闸不停机"
            Else
                GetActionName(i + 6) = "母排2相序错误"
                GetActionName(i + 7) = "市电输出功率限制"
            End If
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 8) = "母排容量不足"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 8) = "欠压跳闸不停机"
            Else
                GetActionName(i + 8) = "发电容量不足"
            End If
            ' Offset 9 of group 19 (index 313) is the mains breaker failure for every model.
            GetActionName(i + 9) = "市电开关失败"
            ' Offset 10 (index 314) adds HGM9580 to the bus breaker wording. HGM9580 is not tested
            ' anywhere else in this group.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Or InitValue(0) = "HGM9580" Then
                GetActionName(i + 10) = "母排开关失败"
            Else
                GetActionName(i + 10) = "发电开关失败"
            End If
            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 11) = "欠频跳闸不停机"
            Else
                GetActionName(i + 11) = "MSC模块少跳闸不停机"
            End If
            ' Offsets 12 to 15 (indices 316 to 319) are fixed for every model: loss of excitation,
            ' earth fault, current unbalance and sync failure at no-stop trip level.
            GetActionName(i + 12) = "失磁故障跳闸不停机"
            GetActionName(i + 13) = "接地故障跳闸不停机"
            GetActionName(i + 14) = "电流不平衡跳闸不停机"
            GetActionName(i + 15) = "同步失败跳闸不停机"
            ' This second pass over offsets 6 and 7 must stay after the chain above. For
            ' HGM8151, HGM8152, HGM8151Z and HGM8152Z it replaces the bus phase sequence and
            ' mains export labels written there with generator voltage trips. For the V/L/CAN
            ' models it writes the same labels again.
            If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                GetActionName(i + 6) = "发电欠压跳闸不停机"
                GetActionName(i + 7) = "发电过压跳闸不停机"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 6) = "过压跳闸不停机"
                GetActionName(i + 7) = "过频跳闸不停机"
            End If

            ' Groups 20 to 30 (indices 320 to 495) hold warnings, following the same module
            ' and sensor order as the shutdown groups.
            i = i + 16
            ' Group 20 (index 320) starts the warnings with the three speed labels at 320 to 322.
            ' Offsets 3 to 7 then use the same three-way AC, bus and generator test as group 1.
            GetActionName(i + 0) = "超速警告"
            GetActionName(i + 1) = "欠速警告"
            GetActionName(i + 2) = "速度信号丢失警告"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 3) = "交流过频警告"
                GetActionName(i + 4) = "交流欠频警告"
                GetActionName(i + 5) = "交流过压警告"
                GetActionName(i + 6) = "交流欠压警告"
                GetActionName(i + 7) = "交流过流警告"
            ElseIf InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 3) = "母排过频警告"
                GetActionName(i + 4) = "母排欠频警告"
                GetActionName(i + 5) = "母排过压警告"
                GetActionName(i + 6) = "母排欠压警告"
                GetActionName(i + 7) = "母排过流警告"
            Else
                GetActionName(i + 3) = "发电过频警告"
                GetActionName(i + 4) = "发电欠频警告"
                GetActionName(i + 5) = "发电过压警告"
                GetActionName(i + 6) = "发电欠压警告"
                GetActionName(i + 7) = "发电过流警告"
            End If
            ' Offsets 8 to 12 (indices 328 to 332) are fixed for every model: fail to stop, charge
            ' failure, battery over and under voltage, and maintenance due.
            GetActionName(i + 8) = "停机失败警告"
            GetActionName(i + 9) = "充电失败警告"
            GetActionName(i + 10) = "电池过压警告"
            GetActionName(i + 11) = "电池欠压警告"
            GetActionName(i + 12) = "维护时间到警告"

            ' Offsets 13 and 14 (indices 333 and 334) use only the DC test, so HGM8156 and
            ' HGM8156Z read the plain power wording at these indices until the override.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 13) = "交流逆功率警告"
                GetActionName(i + 14) = "交流过功率警告"
            Else
                GetActionName(i + 13) = "逆功率警告"
                GetActionName(i + 14) = "过功率警告"
            End If
            ' Index 335 is the ECU warning for every model, completing group 20.
            GetActionName(i + 15) = "ECU警告"
            i = i + 16
            ' Offsets 0 and 1 of group 21 (indices 336 and 337) follow the same three-way AC,
            ' bus and generator split as the shutdown groups.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "交流缺相警告"
                GetActionName(i + 1) = "交流逆相序警告"
            ElseIf InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 0) = "母排缺相警告"
                GetActionName(i + 1) = "母排逆相序警告"
            Else
                GetActionName(i + 0) = "发电缺相警告"
                GetActionName(i + 1) = "发电逆相序警告"
            End If
            ' Offsets 2 to 6 (indices 338 to 342) are fixed for every model. They are sync
            ' failure, current unbalance, earth fault, loss of excitation and mains breaker
            ' failure.
            GetActionName(i + 2) = "同步失败警告"
            GetActionName(i + 3) = "电流不平衡警告"
            GetActionName(i + 4) = "接地故障警告"
            GetActionName(i + 5) = "失磁故障警告"
            GetActionName(i + 6) = "市电开关失败警告"
            ' Offset 7 (index 343) uses the same three-name test as the no-stop trip at index 314,
            ' so HGM9580 also reads the bus breaker wording here.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Or InitValue(0) = "HGM9580" Then
                GetActionName(i + 7) = "母排开关失败警告"
            Else
                GetActionName(i + 7) = "发电开关失败警告"
            End If
            ' Offsets 8 to 15 (indices 344 to 351) pair the temperature and oil pressure sensor
            ' warnings with two limit labels. The governor limit sits at 347 and the AVR limit at
            ' 351, each in the fourth slot after a sensor's open, high and low.
            GetActionName(i + 8) = "温度传感器开路"
            GetActionName(i + 9) = "温度高警告"
            GetActionName(i + 10) = "温度低警告"
            GetActionName(i + 11) = "GOV达到限制值"
            GetActionName(i + 12) = "油压传感器开路"
            GetActionName(i + 13) = "油压高警告"
            GetActionName(i + 14) = "油压低警告"
            GetActionName(i + 15) = "AVR达到限制值"
            i = i + 16
            ' Group 22 (index 352) mirrors group 3 at warning level. The level sensor is at 352 to
            ' 354 and the programmable sensors at 356 to 358, 360 to 362 and 364 to 366. The slots
            ' 355, 359, 363 and 367 depend on the model.
            GetActionName(i + 0) = "液位传感器开路"
            GetActionName(i + 1) = "液位高警告"
            GetActionName(i + 2) = "液位低警告"
            ' Index 355 is the capacity shortfall label, worded for the bus on HGM8156 and
            ' HGM8156Z and for the generator on every other model.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 3) = "母排容量不足"
            Else
                GetActionName(i + 3) = "发电容量不足"
            End If
            GetActionName(i + 4) = "可编程传感器1开路"
            GetActionName(i + 5) = "可编程传感器1高警告"
            GetActionName(i + 6) = "可编程传感器1低警告"
            ' Offset 7 of group 22 (index 359) has four model-dependent meanings, and the
            ' HGM8110LT/HGM8120LT block below can replace it once more.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 7) = "开机机组数少"
            ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                GetActionName(i + 7) = "加油失败"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 7) = "百叶窗打开失败"
            Else
                GetActionName(i + 7) = "直流过压警告"
            End If
            GetActionName(i + 8) = "可编程传感器2开路"
            GetActionName(i + 9) = "可编程传感器2高警告"
            GetActionName(i + 10) = "可编程传感器2低警告"
            ' Offset 11 (index 363) is tested in the same order as offset 7: HGM8156 first, then
            ' the HGM8151 family, then HGM8110Z and HGM8120Z, then the DC undervoltage default.
            ' The LT block below can replace the result.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 11) = "市电输出功率限制"
            ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                GetActionName(i + 11) = "燃油有水警告"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "百叶窗关闭失败"
            Else
                GetActionName(i + 11) = "直流欠压警告"
            End If
            ' Programmable sensor 3 open, high and low warnings sit at indices 364 to 366 for
            ' every model.
            GetActionName(i + 12) = "可编程传感器3开路"
            GetActionName(i + 13) = "可编程传感器3高"
            GetActionName(i + 14) = "可编程传感器3低"
            ' Offset 15 of group 22 (index 367) is DC overcurrent on the DC models, louver
            ' status on HGM8110Z and HGM8120Z, and the second module's cylinder temperature on
            ' other models.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 15) = "直流过流警告"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 15) = "百叶窗状态异常"
            Else
                GetActionName(i + 15) = "输入模块2缸温高"
            End If
            ' This runs after the If chains above and must stay after them. For HGM8110LT and
            ' HGM8120LT it replaces offsets 7, 11 and 15 of group 22 (indices 359, 363 and
            ' 367) with mains labels.
            If InitValue(0) = "HGM8110LT" Or InitValue(0) = "HGM8120LT" Then
                GetActionName(i + 7) = "无市电"
                GetActionName(i + 11) = "市电逆相序"
                GetActionName(i + 15) = "市电缺相"
            End If
            ' Groups 23 to 26 (indices 368 to 431) repeat the input module layout of groups 4
            ' to 7 at warning level. Sensor 19 again straddles groups, with its low label at
            ' index 384 for module 1.
            i = i + 16
            ' Module 1 warnings start at index 368 with communication failure and exhaust
            ' temperature. Sensor s opens at 370 + (s - 15) * 3, so sensor 24 opens at 370 + 27 =
            ' 397, offset 13 of group 24.
            GetActionName(i + 0) = "输入模块1通信失败"
            GetActionName(i + 1) = "输入模块1排气温度高"
            GetActionName(i + 2) = "输入模块1传感器15开路"
            GetActionName(i + 3) = "输入模块1传感器15高"
            GetActionName(i + 4) = "输入模块1传感器15低"
            GetActionName(i + 5) = "输入模块1传感器16开路"
            GetActionName(i + 6) = "输入模块1传感器16高"
            GetActionName(i + 7) = "输入模块1传感器16低"
            GetActionName(i + 8) = "输入模块1传感器17开路"
            GetActionName(i + 9) = "输入模块1传感器17高"
            GetActionName(i + 10) = "输入模块1传感器17低"
            GetActionName(i + 11) = "输入模块1传感器18开路"
            GetActionName(i + 12) = "输入模块1传感器18高"
            GetActionName(i + 13) = "输入模块1传感器18低"
            GetActionName(i + 14) = "输入模块1传感器19开路"
            GetActionName(i + 15) = "输入模块1传感器19高"
            i = i + 16
            ' Index 384 is module 1 sensor 19 low at warning level. The rest of group 24 runs
            ' through sensor 24 low at index 399.
            GetActionName(i + 0) = "输入模块1传感器19低"
            GetActionName(i + 1) = "输入模块1传感器20开路"
            GetActionName(i + 2) = "输入模块1传感器20高"
            GetActionName(i + 3) = "输入模块1传感器20低"
            GetActionName(i + 4) = "输入模块1传感器21开路"
            GetActionName(i + 5) = "输入模块1传感器21高"
            GetActionName(i + 6) = "输入模块1传感器21低"
            GetActionName(i + 7) = "输入模块1传感器22开路"
            GetActionName(i + 8) = "输入模块1传感器22高"
            GetActionName(i + 9) = "输入模块1传感器22低"
            GetActionName(i + 10) = "输入模块1传感器23开路"
            GetActionName(i + 11) = "输入模块1传感器23高"
            GetActionName(i + 12) = "输入模块1传感器23低"
            GetActionName(i + 13) = "输入模块1传感器24开路"
            GetActionName(i + 14) = "输入模块1传感器24高"
            GetActionName(i + 15) = "输入模块1传感器24低"
            i = i + 16
            ' Module 2 warnings start at 400, 32 above module 1. Sensor s opens at 402 + (s - 15)
            ' * 3.
            GetActionName(i + 0) = "输入模块2通信失败"
            GetActionName(i + 1) = "输入模块2排气温度高"
            GetActionName(i + 2) = "输入模块2传感器15开路"
            GetActionName(i + 3) = "输入模块2传感器15高"
            GetActionName(i + 4) = "输入模块2传感器15低"
            GetActionName(i + 5) = "输入模块2传感器16开路"
            GetActionName(i + 6) = "输入模块2传感器16高"
            GetActionName(i + 7) = "输入模块2传感器16低"
            GetActionName(i + 8) = "输入模块2传感器17开路"
            GetActionName(i + 9) = "输入模块2传感器17高"
            GetActionName(i + 10) = "输入模块2传感器17低"
            GetActionName(i + 11) = "输入模块2传感器18开路"
            GetActionName(i + 12) = "输入模块2传感器18高"
            GetActionName(i + 13) = "输入模块2传感器18低"
            GetActionName(i + 14) = "输入模块2传感器19开路"
            GetActionName(i + 15) = "输入模块2传感器19高"
            i = i + 16
            ' Index 416 is module 2 sensor 19 low and index 431 is module 2 sensor 24 low. Index
            ' 431 ends the four warning module groups.
            GetActionName(i + 0) = "输入模块2传感器19低"
            GetActionName(i + 1) = "输入模块2传感器20开路"
            GetActionName(i + 2) = "输入模块2传感器20高"
            GetActionName(i + 3) = "输入模块2传感器20低"
            GetActionName(i + 4) = "输入模块2传感器21开路"
            GetActionName(i + 5) = "输入模块2传感器21高"
            GetActionName(i + 6) = "输入模块2传感器21低"
            GetActionName(i + 7) = "输入模块2传感器22开路"
            GetActionName(i + 8) = "输入模块2传感器22高"
            GetActionName(i + 9) = "输入模块2传感器22低"
            GetActionName(i + 10) = "输入模块2传感器23开路"
            GetActionName(i + 11) = "输入模块2传感器23高"
            GetActionName(i + 12) = "输入模块2传感器23低"
            GetActionName(i + 13) = "输入模块2传感器24开路"
            GetActionName(i + 14) = "输入模块2传感器24高"
            GetActionName(i + 15) = "输入模块2传感器24低"
            i = i + 16
            ' Offset 0 of group 27 (index 432) is a DC overpower warning on the DC models and
            ' the GSM communication warning on all other models, whatever isGSM is.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "直流过功率警告"
            Else
                GetActionName(i + 0) = "GSM通信失败警告"
            End If
            ' Offsets 1 and 2 (indices 433 and 434) are the expansion input and output
            ' communication failures at warning level. The JianKong28 loop follows them, so a
            ' member value of 1 or 2 would replace them.
            GetActionName(i + 1) = "扩展开关输入通信失败"
            GetActionName(i + 2) = "扩展开关输出通信失败"
            ' Expansion inputs 1 to 13 go through JianKong28 into group 27, and inputs 14 to
            ' 16 go through JianKong29 into group 28. In group 28, offsets 3 to 15 are written
            ' after the loop and take precedence there.
            For j = 1 To 13
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong28), str))) = "扩展开关输入" & j
            Next
            i = i + 16
            For j = 14 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong29), str))) = "扩展开关输入" & j

            Next
            ' Offsets 3 to 10 (indices 451 to 458) are mains frequency, voltage, frequency change
            ' and vector shift warnings, then the frequency error and too-few-sets warnings.
            ' Offsets 11 to 14 (459 to 462) are the cylinder temperature labels of both input
            ' modules.
            GetActionName(i + 3) = "市电过频警告"
            GetActionName(i + 4) = "市电欠频警告"
            GetActionName(i + 5) = "市电过压警告"
            GetActionName(i + 6) = "市电欠压警告"
            GetActionName(i + 7) = "市电频率变化警告"
            GetActionName(i + 8) = "市电矢量漂移警告"
            GetActionName(i + 9) = "频率误差大警告"
            GetActionName(i + 10) = "MSC模块少警告"
            GetActionName(i + 11) = "输入模块1缸体温差大"
            GetActionName(i + 12) = "输入模块1缸温高"
            GetActionName(i + 13) = "输入模块2缸体温差大"
            GetActionName(i + 14) = "输入模块2缸温高"
            ' Offset 15 of group 28 (index 463) is HMP300 communication failure on HGM8156 and
            ' HGM8156Z and AIN8 communication failure on other models.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                ' Index 463 lies below 518, so for HGM8156 and HGM8156Z this label is also
                ' replaced by the override at the end.
                GetActionName(i + 15) = "HMP300通信失败"
            Else
                GetActionName(i + 15) = "AIN8通信失败"
            End If

            i = i + 16
            ' Twelve input warnings are placed through JianKong30, paired with group 29 at
            ' index 464.
            For j = 1 To 12
                str = "输入口" & j & "警告"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong30), str))) = "输入口" & j & "警告"
            Next
            ' These two If blocks run after the loop and only for the listed models. For those
            ' models, offsets 8 to 11 end with the EEPROM, battery pack or louver labels. For
            ' other models, those offsets keep whatever the loop wrote.
            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                ' The EEPROM read and write failures at indices 472 and 473 replace whatever
                ' JianKong30 put at offsets 8 and 9, but only for the V/L/CAN models.
                GetActionName(i + 8) = "读EEPROM异常"
                GetActionName(i + 9) = "写EEPROM异常"
            End If
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 10) = "电池组过压警告"
                GetActionName(i + 11) = "电池组欠压警告"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 10) = "百叶窗开信号丢失警告"
                GetActionName(i + 11) = "百叶窗关信号丢失警告"
            End If

            ' PLC functions 1 to 4 at indices 476 to 479 and 5 to 20 in group 30 make up the
            ' warning PLC range 476 to 495.
            GetActionName(i + 12) = "PLC功能1"
            GetActionName(i + 13) = "PLC功能2"
            GetActionName(i + 14) = "PLC功能3"
            GetActionName(i + 15) = "PLC功能4"
            i = i + 16
            ' With j from 0 to 15, index 480 + j reads PLC function j + 5. Index 480 is PLC
            ' function 5 and index 495 is PLC function 20.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC功能" & (j + 5)
            Next
            i = i + 16
            ' Groups 31 to 34 (indices 496 to 559) hold indications. Offsets 4 to 15 get PLC
            ' functions 1 to 12, with label j + 1 at offset j + 4: index 500 is PLC function 1
            ' and index 511 is PLC function 12. Group 32 continues with 13 to 18 at offsets 0
            ' to 5.
            GetActionName(i + 0) = "禁止报警停机指示"
            GetActionName(i + 1) = "维护时间到指示"
            GetActionName(i + 2) = "在不开机时间内"
            GetActionName(i + 3) = "GSM通信失败"
            ' Here j runs 0 to 11, so twelve PLC labels fill offsets 4 to 15 exactly and leave
            ' offsets 0 to 3 to the four fixed indications written just before.
            For j = 0 To 11
                GetActionName(i + 4 + j) = "PLC功能" & (j + 1)
            Next
            i = i + 16
            ' Index 517 (PLC function 18) is the last index the HGM8156 and HGM8156Z override
            ' at the end replaces. Offsets 6 to 15 of this group keep the text written here on
            ' those models as well.
            GetActionName(i + 0) = "PLC功能13"
            GetActionName(i + 1) = "PLC功能14"
            GetActionName(i + 2) = "PLC功能15"
            GetActionName(i + 3) = "PLC功能16"
            GetActionName(i + 4) = "PLC功能17"
            GetActionName(i + 5) = "PLC功能18"
            ' Offsets 6 to 15 of group 32 (indices 518 to 527) are the auto mode, GSM start
            ' inhibit, power management and alternative configuration labels, then three indicator
            ' labels. The override at the end stops at 517, so these hold for HGM8156 and HGM8156Z
            ' too.
            GetActionName(i + 6) = "自动模式输入"
            GetActionName(i + 7) = "自动模式失效"
            GetActionName(i + 8) = "GSM禁止开机"
            GetActionName(i + 9) = "功率管理模式"
            GetActionName(i + 10) = "选择性配置1"
            GetActionName(i + 11) = "选择性配置2"
            GetActionName(i + 12) = "选择性配置3"
            GetActionName(i + 13) = "过流指示"
            GetActionName(i + 14) = "逆功率指示"
            GetActionName(i + 15) = "过功率指示"
            i = i + 16
            ' JianKong34 places ten input indications in group 33 at index 528. Offsets 10 to
            ' 15 are written after the loop.
            For j = 1 To 10
                str = "输入口" & j & "指示"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong34), str))) = "输入口" & j & "指示"
            Next
            ' Index 540 is reserved. It sits between the expansion communication failures at 538
            ' and 539 and the excitation, earth fault and unbalance indications at 541 to 543.
            ' These six writes follow the JianKong34 loop and win over it.
            GetActionName(i + 10) = "扩展开关输入通信失败"
            GetActionName(i + 11) = "扩展开关输出通信失败"
            GetActionName(i + 12) = "保留"
            GetActionName(i + 13) = "失磁故障"
            GetActionName(i + 14) = "接地故障"
            GetActionName(i + 15) = "电流不平衡"
            i = i + 16
            ' isGSM switches offsets 0 to 7 of group 34 (indices 544 to 551) between expansion
            ' inputs 1 to 8 and GSM status labels. With the default of False, the expansion
            ' input labels are used. Inputs 9 to 16 are placed through JianKong35 after this
            ' If in both cases, so a member value inside 0 to 7 would overwrite one of these
            ' labels.
            If Not isGSM Then
                GetActionName(i + 0) = "扩展开关输入1"
                GetActionName(i + 1) = "扩展开关输入2"
                GetActionName(i + 2) = "扩展开关输入3"
                GetActionName(i + 3) = "扩展开关输入4"
                GetActionName(i + 4) = "扩展开关输入5"
                GetActionName(i + 5) = "扩展开关输入6"
                GetActionName(i + 6) = "扩展开关输入7"
                GetActionName(i + 7) = "扩展开关输入8"
            Else
                GetActionName(i + 0) = "市电正常"
                GetActionName(i + 1) = "市电异常"
                GetActionName(i + 2) = "发电机开机"
                GetActionName(i + 3) = "发电机停机"
                GetActionName(i + 4) = "市电带载"
                GetActionName(i + 5) = "发电带载"
                GetActionName(i + 6) = "系统在自动模式"
                GetActionName(i + 7) = "系统不在自动模式"
            End If
            For j = 9 To 16
                ' Inputs 9 to 16 continue the numbering of the fixed labels 1 to 8. In this branch
                ' each label equals its lookup key.
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong35), str))) = "扩展开关输入" & j
            Next
            i = i + 16
            ' Groups 35 to 44 (indices 560 to 719) hold input, output, LED and mains states.
            ' Offset 0 of group 35 is the emergency stop input, and inputs 1 to 7 come from
            ' JianKong36.
            GetActionName(i + 0) = "紧急输入口状态"
            ' JianKong36 supplies the offsets of inputs 1 to 7 relative to index 560. The
            ' emergency stop label is written before the loop, so a member value of 0 would
            ' replace it.
            For j = 1 To 7
                str = "输入口" & j & "状态"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong36), str))) = "输入口" & j & "状态"

            Next

            ' Offsets 8 to 15 of group 35 (indices 568 to 575) are reserved in all three
            ' languages. They are written after the JianKong36 loop, so they win over any enum
            ' value in that range.
            GetActionName(i + 8) = "保留"
            GetActionName(i + 9) = "保留"
            GetActionName(i + 10) = "保留"
            GetActionName(i + 11) = "保留"
            GetActionName(i + 12) = "保留"
            GetActionName(i + 13) = "保留"
            GetActionName(i + 14) = "保留"
            GetActionName(i + 15) = "保留"
            i = i + 16
            ' Four expansion input modules of four inputs each give the 16 names of
            ' JianKong37. Every slot they reach gets the reserved label, whatever the name
            ' says.
            For j = 1 To 4
                For n = 1 To 4
                    str = "扩展输入模块" & j & "输入口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong37), str))) = "保留"
                Next
            Next
            i = i + 16
            ' Fuel and start relay states are fixed at offsets 0 and 1 of group 37 (index
            ' 592). The six programmable outputs come from JianKong38, and offsets 8 to 15 are
            ' written after them.
            GetActionName(i + 0) = "燃油继电器输出状态"

            GetActionName(i + 1) = "起动继电器输出状态"
            ' The fuel and start relay labels at 592 and 593 are written before this loop, so a
            ' JianKong38 value of 0 or 1 would replace one of them.
            For j = 1 To 6
                str = "可编程输出口" & j & "状态"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong38), str))) = "可编程输出口" & j & "状态"
            Next

            ' Indices 600 to 607 are reserved for every model and language.
            GetActionName(i + 8) = "保留"
            GetActionName(i + 9) = "保留"
            GetActionName(i + 10) = "保留"
            GetActionName(i + 11) = "保留"
            GetActionName(i + 12) = "保留"
            GetActionName(i + 13) = "保留"
            GetActionName(i + 14) = "保留"
            GetActionName(i + 15) = "保留"
            i = i + 16
            ' Ten expansion output modules of eight outputs fill groups 38 to 42 (indices 608
            ' to 687), two modules per group with one enum per group. Modules 1 and 2 use
            ' JianKong39 at index 608, modules 3 and 4 use JianKong40 at index 624, and so on
            ' up to modules 9 and 10 with JianKong43 at index 672. Every slot gets the
            ' reserved label.
            For j = 1 To 2
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong39), str))) = "保留"
                Next
            Next
            i = i + 16
            ' Modules 3 and 4 parse JianKong40 against base 624.
            For j = 3 To 4
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong40), str))) = "保留"
                Next
            Next
            i = i + 16
            ' Modules 5 and 6 parse JianKong41 against base 640. Modules 7 and 8 follow with
            ' JianKong42 against base 656.
            For j = 5 To 6
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong41), str))) = "保留"
                Next
            Next
            i = i + 16
            For j = 7 To 8
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong42), str))) = "保留"
                Next
            Next
            i = i + 16
            For j = 9 To 10
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong43), str))) = "保留"
                Next
            Next
            i = i + 16
            ' Group 43 (index 688) holds four fixed status lamps, four programmable LEDs, then
            ' eight reserved names from JianKong44, 16 in all.
            GetActionName(i + 0) = "市电正常"
            GetActionName(i + 1) = "市电合闸"
            GetActionName(i + 2) = "发电正常"
            GetActionName(i + 3) = "发电合闸"
            GetActionName(i + 4) = "可编程LED1状态"
            GetActionName(i + 5) = "可编程LED2状态"
            GetActionName(i + 6) = "可编程LED3状态"
            GetActionName(i + 7) = "可编程LED4状态"
            ' The eight numbered reserved names are parsed from JianKong44 against base 688. All
            ' of them store the same plain reserved text, so the number only serves as the lookup
            ' key. A value from 0 to 7 would replace a lamp or LED label written before the loop.
            For j = 1 To 8
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong44), str))) = "保留"
            Next
            i = i + 16
            ' Group 44 (index 704) holds seven mains states at offsets 0 to 6 and nine
            ' reserved names from JianKong45, 16 in all.
            GetActionName(i + 0) = "市电异常"
            GetActionName(i + 1) = "市电过压"
            GetActionName(i + 2) = "市电欠压"
            GetActionName(i + 3) = "市电过频"
            GetActionName(i + 4) = "市电欠频"
            GetActionName(i + 5) = "市电缺相"
            GetActionName(i + 6) = "市电逆相序"
            ' The nine numbered reserved names come from JianKong45, base 704. The mains labels at
            ' offsets 0 to 6 are written first, so a member value in that range would replace one
            ' of them.
            For j = 1 To 9
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong45), str))) = "保留"
            Next
            ' Three steps of 16 move from group 44 to group 47 (index 752). Groups 45 and 46
            ' (indices 720 to 751) are not written in any language and stay Nothing.
            i = i + 16
            i = i + 16
            i = i + 16
            ' Groups 47 and 48 (indices 752 to 783) give each of the eight AIN8 sensors four
            ' slots: open, high and low warnings, then a reserved slot. Sensor n starts at 752
            ' + (n - 1) * 4, so sensor 5 starts at 768. The sensor text from Config_string is
            ' copied into the label now, so a later rename shows only after this routine runs
            ' again.
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "开路警告"
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "高警告"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "低警告"
            ' Reserved slots fall at 755, 759, 763 and on up to 783, one after each sensor's open,
            ' high and low warnings.
            GetActionName(i + 3) = "保留"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "开路警告"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "高警告"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "低警告"
            GetActionName(i + 7) = "保留"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "开路警告"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "高警告"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "低警告"
            GetActionName(i + 11) = "保留"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "开路警告"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "高警告"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "低警告"
            GetActionName(i + 15) = "保留"
            i = i + 16
            ' Group 48 (index 768) holds sensors 5 to 8 in the same open, high, low, reserved
            ' pattern. For example, sensor 6 high is 768 + 4 + 1 = 773.
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "开路警告"
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "高警告"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "低警告"
            GetActionName(i + 3) = "保留"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "开路警告"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "高警告"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "低警告"
            GetActionName(i + 7) = "保留"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "开路警告"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "高警告"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "低警告"
            GetActionName(i + 11) = "保留"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "开路警告"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "高警告"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "低警告"
            GetActionName(i + 15) = "保留"
            i = i + 16
            ' Group 49 (index 784) packs two shutdown slots per sensor: sensor n high is at
            ' 784 + (n - 1) * 2 and its low label is one index later. Sensor 8 low is
            ' therefore index 799.
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "高停机"
            ' Sensor 1 low shutdown is index 785, one after its high label at 784. Sensor 2
            ' follows at 786 and 787, with each sensor taking two adjacent slots.
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "低停机"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "高停机"
            GetActionName(i + 3) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "低停机"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "高停机"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "低停机"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "高停机"
            GetActionName(i + 7) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "低停机"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "高停机"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "低停机"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "高停机"
            GetActionName(i + 11) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "低停机"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "高停机"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "低停机"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "高停机"
            GetActionName(i + 15) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "低停机"
            i = i + 16
            ' Group 50 (indices 800 to 815) is the last group inside the array bound. Offsets
            ' 1 to 15 get an empty string, unlike groups 45 and 46, which stay Nothing.
            GetActionName(i + 0) = "补油失败警告"
            GetActionName(i + 1) = ""
            GetActionName(i + 2) = ""
            GetActionName(i + 3) = ""
            GetActionName(i + 4) = ""
            GetActionName(i + 5) = ""
            GetActionName(i + 6) = ""
            GetActionName(i + 7) = ""
            GetActionName(i + 8) = ""
            GetActionName(i + 9) = ""
            GetActionName(i + 10) = ""
            GetActionName(i + 11) = ""
            GetActionName(i + 12) = ""
            GetActionName(i + 13) = ""
            GetActionName(i + 14) = ""
            GetActionName(i + 15) = ""
        ElseIf InitValue(1) = 2 Then
            ' This is the Traditional Chinese branch, on the same 816 indices and group order
            ' as the Simplified branch. Some slots test fewer models; group 1, for instance,
            ' only separates the DC models, so HGM8156 and HGM8156Z get generator wording here
            ' until the override at the end replaces indices 16 to 517.
            GetActionName(0) = "公共報警"
            GetActionName(1) = "公共停機報警"
            GetActionName(2) = "公共警告報警"
            GetActionName(3) = "公共跳閘停機報警"
            GetActionName(4) = "公共跳閘不停機"
            GetActionName(5) = "公共跳閘停機報警和公共停機報警"
            GetActionName(6) = "保留"
            GetActionName(7) = "保留"
            GetActionName(8) = "系統在手動試機模式"
            GetActionName(9) = "系統在自動模式"
            GetActionName(10) = "系統在手動模式"
            GetActionName(11) = "系統在停機模式"
            GetActionName(12) = "保留"
            GetActionName(13) = "保留"
            GetActionName(14) = "保留"
            GetActionName(15) = "保留"
            ' Group 1 starts at index 16 here too, with emergency stop, overspeed, underspeed and
            ' speed signal loss at 16 to 19.
            i = 16
            GetActionName(i + 0) = "緊急停機報警"
            GetActionName(i + 1) = "超速報警停機"
            GetActionName(i + 2) = "欠速停機停機"
            GetActionName(i + 3) = "速度信號丟失報警"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 4) = "交流過頻報警停機"
                GetActionName(i + 5) = "交流欠頻停機"
                GetActionName(i + 6) = "交流過壓停機"
                GetActionName(i + 7) = "交流欠壓停機"
                GetActionName(i + 9) = "交流過流停機"
            Else
                GetActionName(i + 4) = "發電過頻停機"
                GetActionName(i + 5) = "發電欠頻停機"
                GetActionName(i + 6) = "發電過壓停機"
                GetActionName(i + 7) = "發電欠壓停機"
                GetActionName(i + 9) = "發電過流停機"
            End If
            ' Index 24 is the start failure label for every model, written after the model test as
            ' in the Simplified branch.
            GetActionName(i + 8) = "起動失敗報警"
            GetActionName(i + 10) = "維護時間到報警停機"
            GetActionName(i + 11) = "ECU報警停機"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 12) = "交流逆功率報警停機"
                GetActionName(i + 13) = "交流過功率報警停機"
            Else
                GetActionName(i + 12) = "逆功率報警停機"
                GetActionName(i + 13) = "過功率報警停機"
            End If
            GetActionName(i + 14) = "溫度高輸入報警停機"
            GetActionName(i + 15) = "油壓低輸入報警停機"
            i = i + 16
            GetActionName(i + 0) = "ECU通信失敗報警停機"
            GetActionName(i + 1) = "MSC ID錯誤報警停機"
            GetActionName(i + 2) = "電壓總線錯誤報警停機"
            ' Index 35 tests only the DC models here, so every other model, HGM8156 included, gets
            ' the generator phase sequence wording before the override.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 3) = "交流相序錯誤報警停機"
            Else
                GetActionName(i + 3) = "發電相序錯誤報警停機"
            End If
            GetActionName(i + 4) = "電壓總線相序錯誤停機"
            GetActionName(i + 5) = "電流不平衡報警停機"
            GetActionName(i + 6) = "接地故障報警停機"
            GetActionName(i + 7) = "失磁故障報警停機"
            GetActionName(i + 8) = "溫度傳感器開路停機"
            GetActionName(i + 9) = "溫度高報警停機"
            GetActionName(i + 10) = "溫度低報警停機"
            ' Index 43 keeps the same three-way split as the Simplified branch: DC overvoltage,
            ' louver opening failure, or MSC priority error.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 11) = "直流過壓停機"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "百葉窗打開失敗"
            Else
                GetActionName(i + 11) = "MSC優先級錯誤報警停機"
            End If
            GetActionName(i + 12) = "油壓傳感器開路停機"
            GetActionName(i + 13) = "油壓高報警停機"
            GetActionName(i + 14) = "油壓低報警停機"
            ' Indices 47, 51, 55 and 59 take the louver labels for HGM8110Z and HGM8120Z, matching
            ' the Simplified layout slot for slot.
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 15) = "百葉窗關閉失敗"
            Else
                GetActionName(i + 15) = "直流欠壓停機"
            End If
            i = i + 16
            GetActionName(i + 0) = "液位傳感器開路停機"
            GetActionName(i + 1) = "液位高報警停機"
            GetActionName(i + 2) = "液位低報警停機"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 3) = "百葉窗異常狀態"
            Else
                GetActionName(i + 3) = "直流過流停機"
            End If
            GetActionName(i + 4) = "可編程傳感器1開路停機"
            GetActionName(i + 5) = "可編程1高停機"
            GetActionName(i + 6) = "可編程1低停機"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 7) = "百葉窗開信號丟失停機"
            Else
                GetActionName(i + 7) = "直流過功率報警停機"
            End If
            GetActionName(i + 8) = "可編傳感器程2開路停機"
            GetActionName(i + 9) = "可編程2高停機"
            GetActionName(i + 10) = "可編程2低停機"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "百葉窗關信號丟失停機"
            Else
                GetActionName(i + 11) = "保留"
            End If
            GetActionName(i + 12) = "可編程傳感器3開路停機"
            GetActionName(i + 13) = "可編程傳感器3高停機"
            GetActionName(i + 14) = "可編程傳感器3低停機"
            ' Index 63 is module 2 cylinder temperature high for every model.
            GetActionName(i + 15) = "輸入模塊2缸溫高"
            i = i + 16
            ' Groups 4 to 7 (indices 64 to 127) repeat the two input module layout with
            ' Traditional text. Indices 80 and 112 again hold the sensor 19 low labels.
            GetActionName(i + 0) = "輸入模塊1通信失敗"
            GetActionName(i + 1) = "輸入模塊1排氣溫度高"
            GetActionName(i + 2) = "輸入模塊1傳感器15開路"
            GetActionName(i + 3) = "輸入模塊1傳感器15高"
            GetActionName(i + 4) = "輸入模塊1傳感器15低"
            GetActionName(i + 5) = "輸入模塊1傳感器16開路"
            GetActionName(i + 6) = "輸入模塊1傳感器16高"
            GetActionName(i + 7) = "輸入模塊1傳感器16低"
            GetActionName(i + 8) = "輸入模塊1傳感器17開路"
            GetActionName(i + 9) = "輸入模塊1傳感器17高"
            GetActionName(i + 10) = "輸入模塊1傳感器17低"
            GetActionName(i + 11) = "輸入模塊1傳感器18開路"
            GetActionName(i + 12) = "輸入模塊1傳感器18高"
            GetActionName(i + 13) = "輸入模塊1傳感器18低"
            GetActionName(i + 14) = "輸入模塊1傳感器19開路"
            GetActionName(i + 15) = "輸入模塊1傳感器19高"
            i = i + 16
            GetActionName(i + 0) = "輸入模塊1傳感器19低"
            GetActionName(i + 1) = "輸入模塊1傳感器20開路"
            GetActionName(i + 2) = "輸入模塊1傳感器20高"
            GetActionName(i + 3) = "輸入模塊1傳感器20低"
            GetActionName(i + 4) = "輸入模塊1傳感器21開路"
            GetActionName(i + 5) = "輸入模塊1傳感器21高"
            GetActionName(i + 6) = "輸入模塊1傳感器21低"
            GetActionName(i + 7) = "輸入模塊1傳感器22開路"
            GetActionName(i + 8) = "輸入模塊1傳感器22高"
            GetActionName(i + 9) = "輸入模塊1傳感器22低"
            GetActionName(i + 10) = "輸入模塊1傳感器23開路"
            GetActionName(i + 11) = "輸入模塊1傳感器23高"
            GetActionName(i + 12) = "輸入模塊1傳感器23低"
            GetActionName(i + 13) = "輸入模塊1傳感器24開路"
            GetActionName(i + 14) = "輸入模塊1傳感器24高"
            GetActionName(i + 15) = "輸入模塊1傳感器24低"
            i = i + 16
            GetActionName(i + 0) = "輸入模塊2通信失敗"
            GetActionName(i + 1) = "輸入模塊2排氣溫度高"
            GetActionName(i + 2) = "輸入模塊2傳感器15開路"
            GetActionName(i + 3) = "輸入模塊2傳感器15高"
            GetActionName(i + 4) = "輸入模塊2傳感器15低"
            GetActionName(i + 5) = "輸入模塊2傳感器16開路"
            GetActionName(i + 6) = "輸入模塊2傳感器16高"
            GetActionName(i + 7) = "輸入模塊2傳感器16低"
            GetActionName(i + 8) = "輸入模塊2傳感器17開路"
            GetActionName(i + 9) = "輸入模塊2傳感器17高"
            GetActionName(i + 10) = "輸入模塊2傳感器17低"
            GetActionName(i + 11) = "輸入模塊2傳感器18開路"
            GetActionName(i + 12) = "輸入模塊2傳感器18高"
            GetActionName(i + 13) = "輸入模塊2傳感器18低"
            GetActionName(i + 14) = "輸入模塊2傳感器19開路"
            GetActionName(i + 15) = "輸入模塊2傳感器19高"
            i = i + 16
            GetActionName(i + 0) = "輸入模塊2傳感器19低"
            GetActionName(i + 1) = "輸入模塊2傳感器20開路"
            GetActionName(i + 2) = "輸入模塊2傳感器20高"
            GetActionName(i + 3) = "輸入模塊2傳感器20低"
            GetActionName(i + 4) = "輸入模塊2傳感器21開路"
            GetActionName(i + 5) = "輸入模塊2傳感器21高"
            GetActionName(i + 6) = "輸入模塊2傳感器21低"
            GetActionName(i + 7) = "輸入模塊2傳感器22開路"
            GetActionName(i + 8) = "輸入模塊2傳感器22高"
            GetActionName(i + 9) = "輸入模塊2傳感器22低"
            GetActionName(i + 10) = "輸入模塊2傳感器23開路"
            GetActionName(i + 11) = "輸入模塊2傳感器23高"
            GetActionName(i + 12) = "輸入模塊2傳感器23低"
            GetActionName(i + 13) = "輸入模塊2傳感器24開路"
            GetActionName(i + 14) = "輸入模塊2傳感器24高"
            GetActionName(i + 15) = "輸入模塊2傳感器24低"
            i = i + 16
            For j = 1 To 12
                ' str stays in Simplified Chinese because it must match a JianKong9 member
                ' name; only the stored label is Traditional. Translating str would make
                ' Enum.Parse throw ArgumentException.
                str = "输入口" & j & "停机"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong9), str))) = "輸入口" & j & "停機"
            Next

            ' In this branch offset 12 (index 140) is PLC function 1 for every model, with no
            ' HGM8156 case. For HGM8156 and HGM8156Z the override later replaces that index
            ' anyway.
            GetActionName(i + 12) = "PLC功能1"
            GetActionName(i + 13) = "PLC功能2"
            GetActionName(i + 14) = "PLC功能3"
            GetActionName(i + 15) = "PLC功能4"
            i = i + 16
            ' Indices 144 to 159 get PLC functions 5 to 20, label j + 5 at 144 + j.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC功能" & (j + 5)
            Next
            i = i + 16
            ' Index 160 is the second maintenance timer for every model in this branch, with no
            ' HGM8156 case.
            GetActionName(i + 0) = "維護2時間到"
            GetActionName(i + 1) = "維護3時間到"
            GetActionName(i + 2) = "擴展開關輸入通信失敗"
            GetActionName(i + 3) = "擴展開關輸出通信失敗"
            For j = 1 To 12
                ' The lookup key is the Simplified Chinese member name of Jiankong11, not the
                ' Traditional label stored.
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong11), str))) = "擴展開關輸入" & j
            Next
            i = i + 16
            For j = 13 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong12), str))) = "擴展開關輸入" & j
            Next
            ' Indices 180 to 183 hold the cylinder temperature labels of both modules. As in the
            ' Simplified branch, they are written between the two Jiankong12 loops.
            GetActionName(i + 4) = "輸入模塊1缸體溫差大"
            GetActionName(i + 5) = "輸入模塊1缸溫高"
            GetActionName(i + 6) = "輸入模塊2缸體溫差大"
            GetActionName(i + 7) = "輸入模塊2缸溫高"
            For j = 6 To 13
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong12), str))) = "保留"
            Next
            i = i + 16
            ' Group 12 (index 192) starts the trip-and-stop labels with the same two-way DC test
            ' as the Simplified branch.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "交流過流跳閘停機"
                GetActionName(i + 1) = "維護時間到跳閘停機"
                GetActionName(i + 2) = "交流逆功率跳閘停機"
                GetActionName(i + 3) = "交流過功率跳閘停機"
            Else
                GetActionName(i + 0) = "過流跳閘停機"
                GetActionName(i + 1) = "維護時間到跳閘停機"
                GetActionName(i + 2) = "逆功率跳閘停機"
                GetActionName(i + 3) = "過功率跳閘停機"
            End If

            ' The key is the Simplified Jiankong13 member name. Only the stored label uses
            ' Traditional characters.
            For j = 1 To 10
                str = "输入口" & j & "跳闸停机"
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong13), str))) = "輸入口" & j & "跳閘停機"
            Next
            GetActionName(i + 14) = "擴展開關輸入通信失敗"
            GetActionName(i + 15) = "擴展開關輸出通信失敗"
            i = i + 16
            ' Group 13 (indices 208 to 223) gets PLC functions 1 to 16 from one loop, with label j
            ' + 1 at 208 + j. There is no model test for offset 0 in this branch.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC功能" & (j + 1)
            Next
            i = i + 16
            GetActionName(i + 0) = "PLC功能17"
            GetActionName(i + 1) = "PLC功能18"
            GetActionName(i + 2) = "PLC功能19"
            GetActionName(i + 3) = "PLC功能20"
            ' Indices 228 and 229 split only the DC models from the rest, so every other model
            ' reads maintenance timers 2 and 3.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 4) = "直流過流跳閘停機"
                GetActionName(i + 5) = "直流過功率跳閘停機"
            Else
                GetActionName(i + 4) = "維護2時間到"
                GetActionName(i + 5) = "維護3時間到"
            End If

            For j = 1 To 10
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong15), str))) = "擴展開關輸入" & j
            Next
            i = i + 16
            For j = 11 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong16), str))) = "擴展開關輸入" & j
            Next
            ' Indices 246 to 255 are the fixed mains and protection trips, in the same order as
            ' the Simplified branch.
            GetActionName(i + 6) = "市電過頻跳閘停機"
            GetActionName(i + 7) = "市電欠頻跳閘停機"
            GetActionName(i + 8) = "市電過壓跳閘停機"
            GetActionName(i + 9) = "市電欠壓跳閘停機"
            GetActionName(i + 10) = "市電頻率變化跳閘停機"
            GetActionName(i + 11) = "市電矢量漂移跳閘停機"
            GetActionName(i + 12) = "同步失敗跳閘停機"
            GetActionName(i + 13) = "失磁故障跳閘停機"
            GetActionName(i + 14) = "接地故障跳閘停機"
            GetActionName(i + 15) = "電流不平衡跳閘停機"
            i = i + 16
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "交流過流跳閘不停機"
                GetActionName(i + 1) = "維護時間到跳閘不停機"
                GetActionName(i + 2) = "交流逆功率跳閘不停機"
                GetActionName(i + 3) = "交流過功率跳閘不停機"
            Else
                GetActionName(i + 0) = "過流跳閘不停機"
                GetActionName(i + 1) = "維護時間到"
                GetActionName(i + 2) = "逆功率"
                GetActionName(i + 3) = "過功率"
            End If
            ' As in the Simplified branch, only HGM8151 and HGM8152 take the eight-input
            ' layout with generator frequency trips at offsets 12 and 13 (indices 268 and
            ' 269).
            If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                For j = 1 To 8
                    str = "输入口" & j & "跳闸不停机"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong17), str))) = "輸入口" & j & "跳閘不停機"
                Next
                GetActionName(i + 12) = "發電過頻跳閘不停機"
                GetActionName(i + 13) = "發電欠頻跳閘不停機"
            Else

                For j = 1 To 10
                    str = "输入口" & j & "跳闸不停机"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong17), str))) = "輸入口" & j & "跳閘不停機"
                Next

            End If
            ' Indices 270 and 271 are the expansion communication failures for every model,
            ' written after the JianKong17 loops.
            GetActionName(i + 14) = "擴展開關輸入通信失敗"
            GetActionName(i + 15) = "擴展開關輸出通信失敗"
            i = i + 16
            ' Group 17 (index 272) holds PLC functions 1 to 16, and group 18 continues with 17 to
            ' 20 at indices 288 to 291.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC功能" & (j + 1)
            Next
            i = i + 16
            GetActionName(i + 0) = "PLC功能17"
            GetActionName(i + 1) = "PLC功能18"
            GetActionName(i + 2) = "PLC功能19"
            GetActionName(i + 3) = "PLC功能20"
            ' Indices 292 and 293 are maintenance timers 2 and 3 for every model; this branch has
            ' no HGM8156 case here.
            GetActionName(i + 4) = "維護2時間到"
            GetActionName(i + 5) = "維護3時間到"
            For j = 1 To 10
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong19), str))) = "擴展開關輸入" & j
            Next
            i = i + 16
            For j = 11 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong20), str))) = "擴展開關輸入" & j
            Next
            ' Offsets 6 to 11 of group 19 follow the same chains as the Simplified branch,
            ' including HGM9580 in the bus breaker test at index 314.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 6) = "直流過流跳閘不停機"
                GetActionName(i + 7) = "直流過功率跳閘不停機"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 6) = "過壓跳閘不停機"
                GetActionName(i + 7) = "過頻跳閘不停機"
            Else
                GetActionName(i + 6) = "母排2相序錯誤"
                GetActionName(i + 7) = "市電輸出功率限制"
            End If
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 8) = "母排容量不足"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 8) = "欠壓跳閘不停機"
            Else
                GetActionName(i + 8) = "發電容量不足"
            End If
            GetActionName(i + 9) = "市電開關失敗"
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Or InitValue(0) = "HGM9580" Then
                GetActionName(i + 10) = "母排開關失敗"
            Else
                GetActionName(i + 10) = "發電開關失敗"
            End If
            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 11) = "欠頻跳閘不停機"
            Else
                GetActionName(i + 11) = "MSC模塊少跳閘不停機"
            End If
            GetActionName(i + 12) = "失磁故障跳閘不停機"
            GetActionName(i + 13) = "接地故障跳閘不停機"
            GetActionName(i + 14) = "電流不平衡跳閘不停機"
            GetActionName(i + 15) = "同步失敗跳閘不停機"
            ' This must stay after the chain above, because it rewrites offsets 6 and 7 of
            ' group 19 (indices 310 and 311) for the listed models.
            If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                GetActionName(i + 6) = "發電欠壓跳閘不停機"
                GetActionName(i + 7) = "發電過壓跳閘不停機"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 6) = "過壓跳閘不停機"
                GetActionName(i + 7) = "過頻跳閘不停機"
            End If
            i = i + 16
            ' Group 20 (index 320) begins the warnings. Indices 323 to 327 split only the DC
            ' models from the rest.
            GetActionName(i + 0) = "超速警告"
            GetActionName(i + 1) = "欠速警告"
            GetActionName(i + 2) = "速度信號丟失警告"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 3) = "交流過頻警告"
                GetActionName(i + 4) = "交流欠頻警告"
                GetActionName(i + 5) = "交流過壓警告"
                GetActionName(i + 6) = "交流欠壓警告"
                GetActionName(i + 7) = "交流過流警告"
            Else
                GetActionName(i + 3) = "發電過頻警告"
                GetActionName(i + 4) = "發電欠頻警告"
                GetActionName(i + 5) = "發電過壓警告"
                GetActionName(i + 6) = "發電欠壓警告"
                GetActionName(i + 7) = "發電過流警告"
            End If
            GetActionName(i + 8) = "停機失敗警告"
            GetActionName(i + 9) = "充電失敗警告"
            GetActionName(i + 10) = "電池過壓警告"
            GetActionName(i + 11) = "電池欠壓警告"
            GetActionName(i + 12) = "維護時間到警告"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 13) = "交流逆功率警告"
                GetActionName(i + 14) = "交流過功率警告"
            Else
                GetActionName(i + 13) = "逆功率警告"
                GetActionName(i + 14) = "過功率警告"
            End If
            GetActionName(i + 15) = "ECU警告"
            i = i + 16
            ' Indices 336 and 337 also test only the DC models here, giving AC or generator
            ' wording.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "交流缺相警告"
                GetActionName(i + 1) = "交流逆相序警告"
            Else
                GetActionName(i + 0) = "發電缺相警告"
                GetActionName(i + 1) = "發電逆相序警告"
            End If
            GetActionName(i + 2) = "同步失敗報警"
            GetActionName(i + 3) = "電流不平衡警告"
            GetActionName(i + 4) = "接地故障警告"
            GetActionName(i + 5) = "失磁故障警告"
            GetActionName(i + 6) = "市電開關失敗警告"
            ' Index 343 keeps the test that adds HGM9580 to the bus breaker wording.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Or InitValue(0) = "HGM9580" Then
                GetActionName(i + 7) = "母排開關失敗警告"
            Else
                GetActionName(i + 7) = "發電開關失敗警告"
            End If

            GetActionName(i + 8) = "溫度傳感器開路"
            GetActionName(i + 9) = "溫度高警告"
            GetActionName(i + 10) = "溫度低警告"
            GetActionName(i + 11) = "GOV達到限制值"
            GetActionName(i + 12) = "油壓傳感器開路"
            GetActionName(i + 13) = "油壓高警告"
            GetActionName(i + 14) = "油壓低警告"
            GetActionName(i + 15) = "AVR達到限制值"
            i = i + 16
            GetActionName(i + 0) = "液位傳感器開路"
            GetActionName(i + 1) = "液位高警告"
            GetActionName(i + 2) = "液位低警告"
            ' Index 355 is the generator capacity label for every model; this branch has no bus
            ' variant here.
            GetActionName(i + 3) = "發電容量不足"
            GetActionName(i + 4) = "可編程傳感器1開路"
            GetActionName(i + 5) = "可編程傳感器1高警告"
            GetActionName(i + 6) = "可編程傳感器1低警告"
            ' Index 359 keeps the four-way model test of the Simplified branch. The LT block below
            ' may replace it.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 7) = "開機機組數少"
            ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                GetActionName(i + 7) = "加油失敗"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 7) = "百葉窗打開失敗"
            Else
                GetActionName(i + 7) = "直流過壓警告"
            End If
            GetActionName(i + 8) = "可編程傳感器2開路"
            GetActionName(i + 9) = "可編程傳感器2高警告"
            GetActionName(i + 10) = "可編程傳感器2低警告"
            ' Index 363 splits two ways here: louver close failure for HGM8110Z and HGM8120Z, and
            ' water in fuel for every other model, the DC models included.
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "百葉窗關閉失敗F"
            Else
                GetActionName(i + 11) = "燃油有水警告"
            End If
            GetActionName(i + 12) = "可編程傳感器3開路"
            GetActionName(i + 13) = "可編程傳感器3高警告"
            GetActionName(i + 14) = "可編程傳感器3低警告"
            ' Index 367 keeps the three-way split: DC overcurrent, louver status, or module 2
            ' cylinder temperature.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 15) = "直流過流警告"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 15) = "百葉窗狀態異常"
            Else
                GetActionName(i + 15) = "輸入模塊2缸溫高"
            End If
            ' This must stay after the preceding If blocks: HGM8110LT and HGM8120LT replace
            ' indices 359, 363 and 367 with mains labels.
            If InitValue(0) = "HGM8110LT" Or InitValue(0) = "HGM8120LT" Then
                GetActionName(i + 7) = "無市電"
                GetActionName(i + 11) = "市電逆相序"
                GetActionName(i + 15) = "市電缺相"
            End If
            i = i + 16
            ' Groups 23 to 26 (indices 368 to 431) repeat the warning-level input module layout
            ' with Traditional text.
            GetActionName(i + 0) = "輸入模塊1通信失敗"
            GetActionName(i + 1) = "輸入模塊1排氣溫度高"
            GetActionName(i + 2) = "輸入模塊1傳感器15開路"
            GetActionName(i + 3) = "輸入模塊1傳感器15高"
            GetActionName(i + 4) = "輸入模塊1傳感器15低"
            GetActionName(i + 5) = "輸入模塊1傳感器16開路"
            GetActionName(i + 6) = "輸入模塊1傳感器16高"
            GetActionName(i + 7) = "輸入模塊1傳感器16低"
            GetActionName(i + 8) = "輸入模塊1傳感器17開路"
            GetActionName(i + 9) = "輸入模塊1傳感器17高"
            GetActionName(i + 10) = "輸入模塊1傳感器17低"
            GetActionName(i + 11) = "輸入模塊1傳感器18開路"
            GetActionName(i + 12) = "輸入模塊1傳感器18高"
            GetActionName(i + 13) = "輸入模塊1傳感器18低"
            GetActionName(i + 14) = "輸入模塊1傳感器19開路"
            GetActionName(i + 15) = "輸入模塊1傳感器19高"
            i = i + 16
            GetActionName(i + 0) = "輸入模塊1傳感器19低"
            GetActionName(i + 1) = "輸入模塊1傳感器20開路"
            GetActionName(i + 2) = "輸入模塊1傳感器20高"
            GetActionName(i + 3) = "輸入模塊1傳感器20低"
            GetActionName(i + 4) = "輸入模塊1傳感器21開路"
            GetActionName(i + 5) = "輸入模塊1傳感器21高"
            GetActionName(i + 6) = "輸入模塊1傳感器21低"
            GetActionName(i + 7) = "輸入模塊1傳感器22開路"
            GetActionName(i + 8) = "輸入模塊1傳感器22高"
            GetActionName(i + 9) = "輸入模塊1傳感器22低"
            GetActionName(i + 10) = "輸入模塊1傳感器23開路"
            GetActionName(i + 11) = "輸入模塊1傳感器23高"
            GetActionName(i + 12) = "輸入模塊1傳感器23低"
            GetActionName(i + 13) = "輸入模塊1傳感器24開路"
            GetActionName(i + 14) = "輸入模塊1傳感器24高"
            GetActionName(i + 15) = "輸入模塊1傳感器24低"
            i = i + 16
            GetActionName(i + 0) = "輸入模塊2通信失敗"
            GetActionName(i + 1) = "輸入模塊2排氣溫度高"
            GetActionName(i + 2) = "輸入模塊2傳感器15開路"
            GetActionName(i + 3) = "輸入模塊2傳感器15高"
            GetActionName(i + 4) = "輸入模塊2傳感器15低"
            GetActionName(i + 5) = "輸入模塊2傳感器16開路"
            GetActionName(i + 6) = "輸入模塊2傳感器16高"
            GetActionName(i + 7) = "輸入模塊2傳感器16低"
            GetActionName(i + 8) = "輸入模塊2傳感器17開路"
            GetActionName(i + 9) = "輸入模塊2傳感器17高"
            GetActionName(i + 10) = "輸入模塊2傳感器17低"
            GetActionName(i + 11) = "輸入模塊2傳感器18開路"
            GetActionName(i + 12) = "輸入模塊2傳感器18高"
            GetActionName(i + 13) = "輸入模塊2傳感器18低"
            GetActionName(i + 14) = "輸入模塊2傳感器19開路"
            GetActionName(i + 15) = "輸入模塊2傳感器19高"
            i = i + 16
            GetActionName(i + 0) = "輸入模塊2傳感器19低"
            GetActionName(i + 1) = "輸入模塊2傳感器20開路"
            GetActionName(i + 2) = "輸入模塊2傳感器20高"
            GetActionName(i + 3) = "輸入模塊2傳感器20低"
            GetActionName(i + 4) = "輸入模塊2傳感器21開路"
            GetActionName(i + 5) = "輸入模塊2傳感器21高"
            GetActionName(i + 6) = "輸入模塊2傳感器21低"
            GetActionName(i + 7) = "輸入模塊2傳感器22開路"
            GetActionName(i + 8) = "輸入模塊2傳感器22高"
            GetActionName(i + 9) = "輸入模塊2傳感器22低"
            GetActionName(i + 10) = "輸入模塊2傳感器23開路"
            GetActionName(i + 11) = "輸入模塊2傳感器23高"
            GetActionName(i + 12) = "輸入模塊2傳感器23低"
            GetActionName(i + 13) = "輸入模塊2傳感器24開路"
            GetActionName(i + 14) = "輸入模塊2傳感器24高"
            GetActionName(i + 15) = "輸入模塊2傳感器24低"
            i = i + 16
            ' Index 432 is the DC overpower warning on the DC models and the GSM communication
            ' warning on every other model.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "直流過功率警告"
            Else
                GetActionName(i + 0) = "GSM通信失敗警告"
            End If
            GetActionName(i + 1) = "擴展開關輸入通信失敗"
            GetActionName(i + 2) = "擴展開關輸出通信失敗"
            For j = 1 To 13
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong28), str))) = "擴展開關輸入" & j
            Next
            i = i + 16
            For j = 14 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong29), str))) = "擴展開關輸入" & j
            Next

            ' Indices 451 to 462 follow the Simplified order of mains, frequency, MSC and cylinder
            ' temperature warnings.
            GetActionName(i + 3) = "市電過頻警告"
            GetActionName(i + 4) = "市電欠頻警告"
            GetActionName(i + 5) = "市電過壓警告"
            GetActionName(i + 6) = "市電欠壓警告"
            GetActionName(i + 7) = "市電頻率變化警告"
            GetActionName(i + 8) = "市電矢量漂移警告"
            GetActionName(i + 9) = "頻率誤差大警告"
            GetActionName(i + 10) = "MSC模塊少警告"
            GetActionName(i + 11) = "輸入模塊1缸體溫差大"
            GetActionName(i + 12) = "輸入模塊1缸溫高"
            GetActionName(i + 13) = "輸入模塊2缸體溫差大"
            GetActionName(i + 14) = "輸入模塊2缸溫高"
            ' Index 463 is the AIN8 communication failure for every model; this branch has no
            ' HMP300 case.
            GetActionName(i + 15) = "AIN8通信失敗"
            i = i + 16
            ' JianKong30 places the twelve input warnings from index 464. The model blocks that
            ' follow run after the loop and replace offsets 8 to 11 for their models.
            For j = 1 To 12
                str = "输入口" & j & "警告"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong30), str))) = "輸入口" & j & "警告"
            Next
            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 8) = "讀EEPROM異常"
                GetActionName(i + 9) = "寫EEPROM異常"
            End If
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 10) = "電池組過壓警告"
                GetActionName(i + 11) = "電池組欠壓警告"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 10) = "百葉窗開信號丟失警告"
                GetActionName(i + 11) = "百葉窗關信號丟失警告"
            End If

            ' Indices 476 to 479 and group 30 (480 to 495) hold PLC functions 1 to 20.
            GetActionName(i + 12) = "PLC功能1"
            GetActionName(i + 13) = "PLC功能2"
            GetActionName(i + 14) = "PLC功能3"
            GetActionName(i + 15) = "PLC功能4"
            i = i + 16
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC功能" & (j + 5)
            Next
            i = i + 16
            ' Group 31 (index 496) holds four fixed indications, then PLC functions 1 to 12 at 500
            ' to 511.
            GetActionName(i + 0) = "禁止報警停機指示"
            GetActionName(i + 1) = "維護時間到指示"
            GetActionName(i + 2) = "在不開機時間內"
            GetActionName(i + 3) = "GSM通信失敗"
            For j = 0 To 11
                GetActionName(i + 4 + j) = "PLC功能" & (j + 1)
            Next
            i = i + 16
            ' Indices 512 to 517 finish PLC functions 13 to 18. From 518 on come the mode and
            ' configuration indications, which the override does not reach.
            GetActionName(i + 0) = "PLC功能13"
            GetActionName(i + 1) = "PLC功能14"
            GetActionName(i + 2) = "PLC功能15"
            GetActionName(i + 3) = "PLC功能16"
            GetActionName(i + 4) = "PLC功能17"
            GetActionName(i + 5) = "PLC功能18"
            GetActionName(i + 6) = "自動模式輸入"
            GetActionName(i + 7) = "自動模式失效"
            GetActionName(i + 8) = "GSM禁止開機"
            GetActionName(i + 9) = "功率管理模式"
            GetActionName(i + 10) = "選擇性配置1"
            GetActionName(i + 11) = "選擇性配置2"
            GetActionName(i + 12) = "選擇性配置3"
            GetActionName(i + 13) = "過流指示"
            GetActionName(i + 14) = "逆功率指示"
            GetActionName(i + 15) = "過功率指示"
            i = i + 16
            ' JianKong34 places ten input indications from index 528. Indices 538 to 543 are
            ' written after the loop.
            For j = 1 To 10
                str = "输入口" & j & "指示"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong34), str))) = "輸入口" & j & "指示"
            Next
            GetActionName(i + 10) = "擴展開關輸入通信失敗"
            GetActionName(i + 11) = "擴展開關輸出通信失敗"
            GetActionName(i + 12) = "保留"
            GetActionName(i + 13) = "失磁故障"
            GetActionName(i + 14) = "接地故障"
            GetActionName(i + 15) = "電流不平衡"
            i = i + 16
            ' GSM status or expansion inputs 1 to 8 at indices 544 to 551, chosen by isGSM
            ' exactly as in the Simplified branch.
            If Not isGSM Then
                GetActionName(i + 0) = "擴展開關輸入1"
                GetActionName(i + 1) = "擴展開關輸入2"
                GetActionName(i + 2) = "擴展開關輸入3"
                GetActionName(i + 3) = "擴展開關輸入4"
                GetActionName(i + 4) = "擴展開關輸入5"
                GetActionName(i + 5) = "擴展開關輸入6"
                GetActionName(i + 6) = "擴展開關輸入7"
                GetActionName(i + 7) = "擴展開關輸入8"
            Else
                GetActionName(i + 0) = "市電正常"
                GetActionName(i + 1) = "市電異常"
                GetActionName(i + 2) = "發電機開機"
                GetActionName(i + 3) = "發電機停機"
                GetActionName(i + 4) = "市電帶載"
                GetActionName(i + 5) = "發電帶載"
                GetActionName(i + 6) = "系統在自動模式"
                GetActionName(i + 7) = "系統不在自動模式"
            End If
            ' Inputs 9 to 16 use JianKong35 in both isGSM cases.
            For j = 9 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong35), str))) = "擴展開關輸入" & j
            Next
            i = i + 16
            ' Group 35 (index 560) keeps the emergency stop label at 560 and uses JianKong36 for
            ' inputs 1 to 7.
            GetActionName(i + 0) = "緊急輸入口狀態"
            For j = 1 To 7
                str = "输入口" & j & "状态"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong36), str))) = "輸入口" & j & "狀態"
            Next
            GetActionName(i + 8) = "保留"
            GetActionName(i + 9) = "保留"
            GetActionName(i + 10) = "保留"
            GetActionName(i + 11) = "保留"
            GetActionName(i + 12) = "保留"
            GetActionName(i + 13) = "保留"
            GetActionName(i + 14) = "保留"
            GetActionName(i + 15) = "保留"
            i = i + 16
            ' Every slot reached through the sixteen JianKong37 names gets the reserved label.
            For j = 1 To 4
                For n = 1 To 4
                    str = "扩展输入模块" & j & "输入口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong37), str))) = "保留"
                Next
            Next
            i = i + 16
            ' Indices 592 and 593 are the fuel and start relay states, written ahead of the
            ' JianKong38 outputs.
            GetActionName(i + 0) = "燃油繼電器輸出狀態"

            GetActionName(i + 1) = "起動繼電器輸出狀態"
            For j = 1 To 6
                str = "可编程输出口" & j & "状态"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong38), str))) = "可編程輸出口" & j & "狀態"
            Next
            GetActionName(i + 8) = "保留"
            GetActionName(i + 9) = "保留"
            GetActionName(i + 10) = "保留"
            GetActionName(i + 11) = "保留"
            GetActionName(i + 12) = "保留"
            GetActionName(i + 13) = "保留"
            GetActionName(i + 14) = "保留"
            GetActionName(i + 15) = "保留"
            i = i + 16
            ' The ten expansion output modules fill groups 38 to 42 with reserved labels, one enum
            ' per pair of modules.
            For j = 1 To 2
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong39), str))) = "保留"
                Next
            Next
            i = i + 16
            For j = 3 To 4
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong40), str))) = "保留"
                Next
            Next
            i = i + 16
            For j = 5 To 6
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong41), str))) = "保留"
                Next
            Next
            i = i + 16
            For j = 7 To 8
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong42), str))) = "保留"
                Next
            Next
            i = i + 16
            For j = 9 To 10
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong43), str))) = "保留"
                Next
            Next
            i = i + 16
            ' Group 43 (index 688) holds the four status lamps and the four programmable LEDs.
            GetActionName(i + 0) = "市電正常"
            GetActionName(i + 1) = "市電合閘"
            GetActionName(i + 2) = "發電正常"
            GetActionName(i + 3) = "發電合閘"
            GetActionName(i + 4) = "可編程LED1狀態"
            GetActionName(i + 5) = "可編程LED2狀態"
            GetActionName(i + 6) = "可編程LED3狀態"
            GetActionName(i + 7) = "可編程LED4狀態"
            For j = 1 To 8
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong44), str))) = "保留"
            Next
            i = i + 16
            ' Group 44 (index 704) holds the seven mains states at offsets 0 to 6.
            GetActionName(i + 0) = "市電異常"
            GetActionName(i + 1) = "市電過壓"
            GetActionName(i + 2) = "市電欠壓"
            GetActionName(i + 3) = "市電過頻"
            GetActionName(i + 4) = "市電欠頻"
            GetActionName(i + 5) = "市電缺相"
            GetActionName(i + 6) = "市電逆相序"
            For j = 1 To 9
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong45), str))) = "保留"
            Next
            ' Groups 45 and 46 are skipped here too, leaving indices 720 to 751 as Nothing.
            i = i + 16
            i = i + 16
            i = i + 16
            ' The AIN8 sensor text from Config_string is used as is; only the suffix is
            ' Traditional. Layout is four slots per sensor from index 752.
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "開路警告"
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "高警告"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "低警告"
            GetActionName(i + 3) = "保留"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "開路警告"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "高警告"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "低警告"
            GetActionName(i + 7) = "保留"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "開路警告"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "高警告"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "低警告"
            GetActionName(i + 11) = "保留"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "開路警告"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "高警告"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "低警告"
            GetActionName(i + 15) = "保留"
            i = i + 16
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "開路警告"
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "高警告"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "低警告"
            GetActionName(i + 3) = "保留"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "開路警告"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "高警告"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "低警告"
            GetActionName(i + 7) = "保留"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "開路警告"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "高警告"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "低警告"
            GetActionName(i + 11) = "保留"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "開路警告"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "高警告"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "低警告"
            GetActionName(i + 15) = "保留"
            i = i + 16
            ' Group 49 (index 784) packs high and low shutdowns per sensor, with sensor n high at
            ' 784 + (n - 1) * 2.
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "高停機"
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & "低停機"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "高停機"
            GetActionName(i + 3) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & "低停機"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "高停機"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & "低停機"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "高停機"
            GetActionName(i + 7) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & "低停機"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "高停機"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & "低停機"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "高停機"
            GetActionName(i + 11) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & "低停機"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "高停機"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & "低停機"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "高停機"
            GetActionName(i + 15) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & "低停機"
            i = i + 16
            ' Index 800 is the fuel fill failure, and indices 801 to 815 get an empty string.
            GetActionName(i + 0) = "補油失敗警告"
            GetActionName(i + 1) = ""
            GetActionName(i + 2) = ""
            GetActionName(i + 3) = ""
            GetActionName(i + 4) = ""
            GetActionName(i + 5) = ""
            GetActionName(i + 6) = ""
            GetActionName(i + 7) = ""
            GetActionName(i + 8) = ""
            GetActionName(i + 9) = ""
            GetActionName(i + 10) = ""
            GetActionName(i + 11) = ""
            GetActionName(i + 12) = ""
            GetActionName(i + 13) = ""
            GetActionName(i + 14) = ""
            GetActionName(i + 15) = ""

        ElseIf InitValue(1) = 1 Then        '英语
            ' This is the English branch, on the same indices and group order as the Chinese
            ' branches.
            GetActionName(0) = "Common Alarm"
            GetActionName(1) = "Common Shutdown Alarm"
            GetActionName(2) = "Common Warn Alarm"
            GetActionName(3) = "Common Trip and Stop Warning"
            GetActionName(4) = "Common Trip"
            GetActionName(5) = "Common Trip and  Common Shutdown  Alarm"
            GetActionName(6) = "Reserved"
            GetActionName(7) = "Reserved"
            GetActionName(8) = "Test Mode"
            GetActionName(9) = "Auto Mode"
            GetActionName(10) = "Manual Mode"
            GetActionName(11) = "Stop Mode"
            GetActionName(12) = "Reserved"
            GetActionName(13) = "Reserved"
            GetActionName(14) = "Reserved"
            GetActionName(15) = "Reserved"
            ' Group 1 starts at index 16 here. Only the DC test chooses between AC and plain
            ' wording.
            i = 16
            GetActionName(i + 0) = "Emergency Stop"
            GetActionName(i + 1) = "Over Speed Shutdown"
            GetActionName(i + 2) = "Under Speed Shutdown"
            GetActionName(i + 3) = "Loss of Speed Signal"
            ' The English branch has no HGM8156 case at indices 20 to 23 and 25, so those models
            ' read the plain wording until the override runs.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 4) = "AC Over Frequency"
                GetActionName(i + 5) = "AC Under Frequency"
                GetActionName(i + 6) = "AC Over Voltage"
                GetActionName(i + 7) = "AC Under Voltage"
                GetActionName(i + 9) = "AC Over Current"
            Else
                GetActionName(i + 4) = "Over Frequency"
                GetActionName(i + 5) = "Low Frequency"
                GetActionName(i + 6) = "Over Voltage"
                GetActionName(i + 7) = "Low Voltage"
                GetActionName(i + 9) = "Over Current"
            End If
            ' Index 24 is the start failure label for every model.
            GetActionName(i + 8) = "Fail to Start"
            GetActionName(i + 10) = "Maintenance Due"
            GetActionName(i + 11) = "ECU Shutdown"

            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 12) = "AC Reverse Power"
                GetActionName(i + 13) = "AC Over Power"
            Else
                GetActionName(i + 12) = "Reverse Power"
                GetActionName(i + 13) = "Over Power"
            End If

            GetActionName(i + 14) = "High Temp Input"
            GetActionName(i + 15) = "Low Oil Pressure Input"
            i = i + 16
            ' Group 2 (index 32) starts with the ECU communication, MSC ID and voltage bus errors.
            GetActionName(i + 0) = "ECU Com Fail Shutdown"
            GetActionName(i + 1) = "MSC ID Error"
            GetActionName(i + 2) = "Volt Bus Error"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 3) = "AC Phase Seq Wrong"
            Else
                GetActionName(i + 3) = "Gen Phase Seq Wrong"
            End If
            ' Index 36 is the bus phase sequence error for every model.
            GetActionName(i + 4) = "Bus Phase Seq Wrong"
            ' On the DC models offset 5 of group 2 (index 37) reads Current Unbalanced; other
            ' models read Negative Seq Current. The same split recurs at indices 255, 318, 339
            ' and 543.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 5) = "Current Unbalanced"
            Else
                GetActionName(i + 5) = "Negative Seq Current"
            End If

            ' Indices 38 to 42 are earth fault, loss of excitation and the temperature sensor
            ' labels, fixed for every model.
            GetActionName(i + 6) = "Earth Fault"
            GetActionName(i + 7) = "Loss of Excitation"
            GetActionName(i + 8) = "Temp Sensor Open"
            GetActionName(i + 9) = "High Temp Shutdown"
            GetActionName(i + 10) = "Low Temp Shutdown"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 11) = "DC Over Voltage"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "Louver Open Failed"
            Else
                GetActionName(i + 11) = "MSC PRI Error"
            End If

            GetActionName(i + 12) = "Pressure Sensor Open"
            GetActionName(i + 13) = "High Oil Pressure Shutdown"
            GetActionName(i + 14) = "Low Oil Pressure Shutdown"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 15) = "Louver Close Fail"
            Else
                GetActionName(i + 15) = "DC Under Voltage"
            End If
            i = i + 16
            ' Group 3 (index 48) uses the level and flexible sensor labels, with louver variants
            ' at 51, 55 and 59 for HGM8110Z and HGM8120Z.
            GetActionName(i + 0) = "Level Sensor Open"
            GetActionName(i + 1) = "High Fuel Level"
            GetActionName(i + 2) = "Low Fuel Level"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 3) = "Louver Act Wrong"
            Else
                GetActionName(i + 3) = "DC Over Current"
            End If

            GetActionName(i + 4) = "Flexible Sensor1 Open"
            GetActionName(i + 5) = "Flexible Sensor 1 High"
            GetActionName(i + 6) = "Flexible Sensor 1 Low"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 7) = "Louver Open Signal Loss"
            Else
                GetActionName(i + 7) = "DC Over Power Shutdown"
            End If
            GetActionName(i + 8) = "Flexible Sensor2 Open"
            GetActionName(i + 9) = "Flexible Sensor 2 High"
            GetActionName(i + 10) = "Flexible Sensor 2 Low"
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "Louver Close Sig. Loss"
            Else
                GetActionName(i + 11) = "Reserved"
            End If
            GetActionName(i + 12) = "Flexible Sensor 3 Open"
            GetActionName(i + 13) = "Flexible Sensor 3 High"
            GetActionName(i + 14) = "Flexible Sensor 3 Low"
            ' Index 63 is module 2 cylinder temperature high.
            GetActionName(i + 15) = "EXP 2 Cyl TempHigh"
            i = i + 16
            ' EXP 1 and EXP 2 label the two input modules. Groups 4 to 7 keep the same layout,
            ' with module 1 sensor s open at 66 + (s - 15) * 3.
            GetActionName(i + 0) = "EXP 1 Com Fail"
            GetActionName(i + 1) = "EXP 1 Exhaust Temp High"
            GetActionName(i + 2) = "EXP 1 Sensor 15 Open"
            GetActionName(i + 3) = "EXP 1 Sensor 15 High"
            GetActionName(i + 4) = "EXP 1 Sensor 15 Low"
            GetActionName(i + 5) = "EXP 1 Sensor 16 Open"
            GetActionName(i + 6) = "EXP 1 Sensor 16 High"
            GetActionName(i + 7) = "EXP 1 Sensor 16 Low"
            GetActionName(i + 8) = "EXP 1 Sensor 17 Open"
            GetActionName(i + 9) = "EXP 1 Sensor 17 High"
            GetActionName(i + 10) = "EXP 1 Sensor 17 Low"
            GetActionName(i + 11) = "EXP 1 Sensor 18 Open"
            GetActionName(i + 12) = "EXP 1 Sensor 18 High"
            GetActionName(i + 13) = "EXP 1 Sensor 18 Low"
            GetActionName(i + 14) = "EXP 1 Sensor 19 Open"
            GetActionName(i + 15) = "EXP 1 Sensor 19 High"
            i = i + 16
            GetActionName(i + 0) = "EXP 1 Sensor 19 Low"
            GetActionName(i + 1) = "EXP 1 Sensor 20 Open"
            GetActionName(i + 2) = "EXP 1 Sensor 20 High"
            GetActionName(i + 3) = "EXP 1 Sensor 20 Low"
            GetActionName(i + 4) = "EXP 1 Sensor 21 Open"
            GetActionName(i + 5) = "EXP 1 Sensor 21 High"
            GetActionName(i + 6) = "EXP 1 Sensor 21 Low"
            GetActionName(i + 7) = "EXP 1 Sensor 22 Open"
            GetActionName(i + 8) = "EXP 1 Sensor 22 High"
            GetActionName(i + 9) = "EXP 1 Sensor 22 Low"
            GetActionName(i + 10) = "EXP 1 Sensor 23 Open"
            GetActionName(i + 11) = "EXP 1 Sensor 23 High"
            GetActionName(i + 12) = "EXP 1 Sensor 23 Low"
            GetActionName(i + 13) = "EXP 1 Sensor 24 Open"
            GetActionName(i + 14) = "EXP 1 Sensor 24 High"
            GetActionName(i + 15) = "EXP 1 Sensor 24 Low"
            i = i + 16
            ' Module 2 starts at index 96.
            GetActionName(i + 0) = "EXP 2 Com Fail"
            GetActionName(i + 1) = "EXP 2 Exhaust Temp High"
            GetActionName(i + 2) = "EXP 2 Sensor 15 Open"
            GetActionName(i + 3) = "EXP 2 Sensor 15 High"
            GetActionName(i + 4) = "EXP 2 Sensor 15 Low"
            GetActionName(i + 5) = "EXP 2 Sensor 16 Open"
            GetActionName(i + 6) = "EXP 2 Sensor 16 High"
            GetActionName(i + 7) = "EXP 2 Sensor 16 Low"
            GetActionName(i + 8) = "EXP 2 Sensor 17 Open"
            GetActionName(i + 9) = "EXP 2 Sensor 17 High"
            GetActionName(i + 10) = "EXP 2 Sensor 17 Low"
            GetActionName(i + 11) = "EXP 2 Sensor 18 Open"
            GetActionName(i + 12) = "EXP 2 Sensor 18 High"
            GetActionName(i + 13) = "EXP 2 Sensor 18 Low"
            GetActionName(i + 14) = "EXP 2 Sensor 19 Open"
            GetActionName(i + 15) = "EXP 2 Sensor 19 High"
            i = i + 16
            GetActionName(i + 0) = "EXP 2 Sensor 19 Low"
            GetActionName(i + 1) = "EXP 2 Sensor 20 Open"
            GetActionName(i + 2) = "EXP 2 Sensor 20 High"
            GetActionName(i + 3) = "EXP 2 Sensor 20 Low"
            GetActionName(i + 4) = "EXP 2 Sensor 21 Open"
            GetActionName(i + 5) = "EXP 2 Sensor 21 High"
            GetActionName(i + 6) = "EXP 2 Sensor 21 Low"
            GetActionName(i + 7) = "EXP 2 Sensor 22 Open"
            GetActionName(i + 8) = "EXP 2 Sensor 22 High"
            GetActionName(i + 9) = "EXP 2 Sensor 22 Low"
            GetActionName(i + 10) = "EXP 2 Sensor 23 Open"
            GetActionName(i + 11) = "EXP 2 Sensor 23 High"
            GetActionName(i + 12) = "EXP 2 Sensor 23 Low"
            GetActionName(i + 13) = "EXP 2 Sensor 24 Open"
            GetActionName(i + 14) = "EXP 2 Sensor 24 High"
            GetActionName(i + 15) = "EXP 2 Sensor 24 Low"
            i = i + 16
            For j = 1 To 12
                ' The enum key stays the Simplified Chinese member name; only the stored label
                ' is English.
                str = "输入口" & j & "停机"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong9), str))) = "Input " & j & " Shutdown"
            Next
            ' Indices 140 to 143 are PLC functions 1 to 4 for every model here, as in the
            ' Traditional branch.
            GetActionName(i + 12) = "PLC Function 1"
            GetActionName(i + 13) = "PLC Function 2"
            GetActionName(i + 14) = "PLC Function 3"
            GetActionName(i + 15) = "PLC Function 4"
            i = i + 16
            ' Indices 144 to 159 get PLC functions 5 to 20.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC Function " & (j + 5)
            Next
            i = i + 16
            ' Indices 160 to 163 are the two maintenance timers and the expansion communication
            ' failures.
            GetActionName(i + 0) = "Maintenance 2 Due"
            GetActionName(i + 1) = "Maintenance 3 Due"
            GetActionName(i + 2) = "Exp DI Com Fail"
            GetActionName(i + 3) = "Exp DOUT Com Fail"
            ' The Jiankong11 keys stay in Simplified Chinese. The English label is built from j.
            For j = 1 To 12
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong11), str))) = "Exp DI Input" & j
            Next
            i = i + 16
            For j = 13 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong12), str))) = "Exp DI Input" & j
            Next
            ' Indices 180 to 183 are the cylinder temperature labels of both modules.
            GetActionName(i + 4) = "EXP 1 Cyl Temp Diff"
            GetActionName(i + 5) = "EXP 1 Cyl TempHigh"
            GetActionName(i + 6) = "EXP 2 Cyl Temp Diff"
            GetActionName(i + 7) = "EXP 2 Cyl TempHigh"
            For j = 6 To 13
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong12), str))) = "Reserved"
            Next
            i = i + 16


            ' Group 12 (index 192) gives the trip-and-stop labels the same text as the
            ' matching shutdown labels; only the index tells them apart.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "AC Over Current"
                GetActionName(i + 1) = "Maintenance Due"
                GetActionName(i + 2) = "AC Reverse Power"
                GetActionName(i + 3) = "AC Over Power"
            Else
                GetActionName(i + 0) = "Over Current"
                GetActionName(i + 1) = "Maintenance Due"
                GetActionName(i + 2) = "Reverse Power"
                GetActionName(i + 3) = "Over Power"
            End If

            ' The Jiankong13 keys place ten trip-and-stop input labels in group 12.
            For j = 1 To 10
                str = "输入口" & j & "跳闸停机"
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong13), str))) = "Input " & j & " Trip and Stop"
            Next
            ' Indices 206 and 207 are the expansion communication failures.
            GetActionName(i + 14) = "Exp DI Com Fail"
            GetActionName(i + 15) = "Exp DOUT Com Fail"
            i = i + 16
            ' Group 13 (index 208) gets PLC functions 1 to 16 from one loop, with label j + 1 at
            ' 208 + j.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC Function " & (j + 1)
            Next
            i = i + 16
            GetActionName(i + 0) = "PLC Function 17"
            GetActionName(i + 1) = "PLC Function 18"
            GetActionName(i + 2) = "PLC Function 19"
            GetActionName(i + 3) = "PLC Function 20"
            ' Indices 228 and 229 are DC trips on the DC models and maintenance timers on every
            ' other model.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 4) = "DC Over Current"
                GetActionName(i + 5) = "DC Over Power"
            Else
                GetActionName(i + 4) = "Maintenance 2 Due"
                GetActionName(i + 5) = "Maintenance 3 Due"
            End If

            For j = 1 To 10
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong15), str))) = "Exp DI Input " & j
            Next
            i = i + 16
            For j = 11 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong16), str))) = "Exp DI Input " & j
            Next
            ' Indices 246 to 254 are the fixed mains and protection trips. Index 255 is split by
            ' the DC test.
            GetActionName(i + 6) = "Mains Over Freq"
            GetActionName(i + 7) = "Mains Under Freq"
            GetActionName(i + 8) = "Mains Over Voltage"
            GetActionName(i + 9) = "Mains Under Voltage"
            GetActionName(i + 10) = "Mains ROCOF"
            GetActionName(i + 11) = "Mains Vector Shift"
            GetActionName(i + 12) = "Fail to Sync"
            GetActionName(i + 13) = "Loss of Excitation"
            GetActionName(i + 14) = "Earth Fault"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 15) = "Current Unbalanced"

            Else
                GetActionName(i + 15) = "Negative Seq Current"
            End If

            i = i + 16
            ' Group 16 (index 256) likewise reuses the shutdown wording for trips that do not
            ' stop the engine; the index carries the difference.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "AC Over Current"
                GetActionName(i + 1) = "Maintenance Due"
                GetActionName(i + 2) = "AC Reverse Power"
                GetActionName(i + 3) = "AC Over Power"
            Else
                GetActionName(i + 0) = "Over Current"
                GetActionName(i + 1) = "Maintenance Due"
                GetActionName(i + 2) = "Reverse Power"
                GetActionName(i + 3) = "Over Power"
            End If
            ' Only HGM8151 and HGM8152 take the eight-input layout, with generator frequency trips
            ' at indices 268 and 269.
            If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
                For j = 1 To 8
                    str = "输入口" & j & "跳闸不停机"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong17), str))) = "Input " & j & " Trip"
                Next
                GetActionName(i + 12) = "Gen Over Freq Trip"
                GetActionName(i + 13) = "Gen Under Freq Trip"
            Else
                For j = 1 To 10
                    str = "输入口" & j & "跳闸不停机"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong17), str))) = "Input " & j & " Trip"
                Next
            End If
            ' Indices 270 and 271 are the expansion communication failures.
            GetActionName(i + 14) = "Exp DI Com Fail"
            GetActionName(i + 15) = "Exp DOUT Com Fail"
            i = i + 16
            ' Group 17 (index 272) holds PLC functions 1 to 16.
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC Function " & (j + 1)
            Next
            i = i + 16
            GetActionName(i + 0) = "PLC Function 17"
            GetActionName(i + 1) = "PLC Function 18"
            GetActionName(i + 2) = "PLC Function 19"
            GetActionName(i + 3) = "PLC Function 20"
            ' Indices 292 and 293 are maintenance timers 2 and 3 for every model.
            GetActionName(i + 4) = "Maintenance 2 Due"
            GetActionName(i + 5) = "Maintenance 3 Due"
            For j = 1 To 10
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(Jiankong19), str))) = "Exp DI Input " & j
            Next
            i = i + 16
            For j = 11 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong20), str))) = "Exp DI Input " & j
            Next
            ' Indices 310 to 319 of group 19 follow the Simplified chains. The DC test chooses the
            ' unbalance wording at 318.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 6) = "DC Over Current"
                GetActionName(i + 7) = "DC Over Power"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 6) = "Over Volt Trip"
                GetActionName(i + 7) = "Over Freq. Trip"
            Else
                GetActionName(i + 6) = "Bus2 Phase Seq Wrong"
                GetActionName(i + 7) = "Mains Export Power "

            End If
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 8) = "Bus Capacity Insuffice"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 8) = "Under Volt. Trip"
            Else
                GetActionName(i + 8) = "Gen Capacity Insuffice"
            End If
            GetActionName(i + 9) = "Mains Breaker Fail"
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Or InitValue(0) = "HGM9580" Then
                GetActionName(i + 10) = "Bus Breaker Fail"
            Else
                GetActionName(i + 10) = "Gen Breaker Fail"
            End If

            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 11) = "Under Freq. Trip"
            Else
                GetActionName(i + 11) = "MSC Too Few Sets"
            End If
            GetActionName(i + 12) = "Loss of Excitation"
            GetActionName(i + 13) = "Earth Fault"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 14) = "Current Unbalanced"
            Else
                GetActionName(i + 14) = "Negative Seq Current"
            End If
            GetActionName(i + 15) = "Fail to Sync"
            ' This must stay after the chain above, because it rewrites offsets 6 and 7 of
            ' group 19 (indices 310 and 311) for the listed models.
            If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                GetActionName(i + 6) = "Gen Under Volt. Trip"
                GetActionName(i + 7) = "Gen Over Volt. Trip"
            ElseIf InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 6) = "Over Volt Trip"
                GetActionName(i + 7) = "Over Freq. Trip"
            End If

            i = i + 16
            ' Group 20 (index 320) starts the warnings, with speed labels at 320 to 322 and the DC
            ' test at 323 to 327.
            GetActionName(i + 0) = "Over Speed"
            GetActionName(i + 1) = "Under Speed"
            GetActionName(i + 2) = "Loss of Speed"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 3) = "AC Over Frequency"
                GetActionName(i + 4) = "AC Under Frequency"
                GetActionName(i + 5) = "AC Over Voltage"
                GetActionName(i + 6) = "AC Under Voltage"
                GetActionName(i + 7) = "AC Over Current"
            Else
                GetActionName(i + 3) = "Gen Over Freq"
                GetActionName(i + 4) = "Gen Under Freq"
                GetActionName(i + 5) = "Gen Over Volt"
                GetActionName(i + 6) = "Gen Under Volt"
                GetActionName(i + 7) = "Over Current"
            End If

            ' Indices 328 to 332 are fixed for every model.
            GetActionName(i + 8) = "Fail To Stop"
            GetActionName(i + 9) = "Charge Alternator Failure"
            GetActionName(i + 10) = "Battery Over Volt"
            GetActionName(i + 11) = "Battery Under Volt"
            GetActionName(i + 12) = "Maintenance Due"

            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 13) = "AC Reverse Power"
                GetActionName(i + 14) = "AC Over Power"
            Else
                GetActionName(i + 13) = "Reverse Power"
                GetActionName(i + 14) = "Over Power"
            End If
            GetActionName(i + 15) = "ECU Warning"
            i = i + 16
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "AC Loss Of Phase"
                GetActionName(i + 1) = "AC Phase Rotation"

            Else
                GetActionName(i + 0) = "Gen Loss of Phase"
                GetActionName(i + 1) = "Gen Phase Sequence Wrong"
            End If
            ' Index 338 is sync failure, and index 339 uses the DC unbalance split.
            GetActionName(i + 2) = "Fail to Sync"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 3) = "Current Unbalanced"
            Else
                GetActionName(i + 3) = "Negative Seq Current"
            End If
            GetActionName(i + 4) = "Earth Fault"
            GetActionName(i + 5) = "Loss of Excitation"
            GetActionName(i + 6) = "Mains Breaker Fail"
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Or InitValue(0) = "HGM9580" Then
                GetActionName(i + 7) = "Bus Breaker Fail"
            Else
                GetActionName(i + 7) = "Gen Breaker Fail"
            End If

            ' Indices 344 to 351 are the sensor warnings and the GOV and AVR limits.
            GetActionName(i + 8) = "Temp Sensor Open"
            GetActionName(i + 9) = "High Temp Warning"
            GetActionName(i + 10) = "Low Temp Warning"
            GetActionName(i + 11) = "GOV Reach Limit"
            GetActionName(i + 12) = "Pressure Sensor Open"
            GetActionName(i + 13) = "High OP Warning"
            GetActionName(i + 14) = "Low OP Warning"
            GetActionName(i + 15) = "AVR Reach Limit"
            i = i + 16
            ' Group 22 (index 352) holds the level sensor warnings, with generator capacity at 355
            ' for every model.
            GetActionName(i + 0) = "Level Sensor Open"
            GetActionName(i + 1) = "High Level Warning"
            GetActionName(i + 2) = "Low Level Warning"
            GetActionName(i + 3) = "Gen Capacity Insuffice"
            GetActionName(i + 4) = "Flexible Sensor 1 Open"
            GetActionName(i + 5) = "Flexible Sensor 1 High"
            GetActionName(i + 6) = "Flexible Sensor 1 Low"
            ' Index 359 goes through the four-way test. The HGM8156/HGM8156Z case and the Else
            ' write the same text.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                GetActionName(i + 7) = "DC Over Voltage"
            ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
                GetActionName(i + 7) = "Fueling Failure"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 7) = "Louver Open Failed"
            Else
                GetActionName(i + 7) = "DC Over Voltage"
            End If
            GetActionName(i + 8) = "Flexible Sensor 2 Open"
            GetActionName(i + 9) = "Flexible Sensor 2 High"
            GetActionName(i + 10) = "Flexible Sensor 2 Low"
            ' Index 363 splits two ways: louver labels for HGM8110Z and HGM8120Z, and water in
            ' fuel for every other model.
            If InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 11) = "Louver Close Failed"
            Else
                GetActionName(i + 11) = "Water In Fuel Warning"
            End If
            GetActionName(i + 12) = "Flexible Sensor 3 Open"
            GetActionName(i + 13) = "Flexible Sensor 3 High"
            GetActionName(i + 14) = "Flexible Sensor 3 Low"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 15) = "DC Over Current"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 15) = "Louver Status Abnormal"
            Else
                GetActionName(i + 15) = "EXP 2 Cyl TempHigh"
            End If
            ' This must stay after the preceding If blocks: HGM8110LT and HGM8120LT replace
            ' indices 359, 363 and 367 with mains labels.
            If InitValue(0) = "HGM8110LT" Or InitValue(0) = "HGM8120LT" Then
                GetActionName(i + 7) = "Mains None"
                GetActionName(i + 11) = "Mains Reverse Phase"
                GetActionName(i + 15) = "Mains Lost Phase"
            End If
            i = i + 16
            ' Groups 23 to 26 (indices 368 to 431) repeat the EXP module labels at warning level.
            GetActionName(i + 0) = "EXP 1 Com Fail"
            GetActionName(i + 1) = "EXP 1 Exhaust Temp High"
            GetActionName(i + 2) = "EXP 1 Sensor 15 Open"
            GetActionName(i + 3) = "EXP 1 Sensor 15 High"
            GetActionName(i + 4) = "EXP 1 Sensor 15 Low"
            GetActionName(i + 5) = "EXP 1 Sensor 16 Open"
            GetActionName(i + 6) = "EXP 1 Sensor 16 High"
            GetActionName(i + 7) = "EXP 1 Sensor 16 Low"
            GetActionName(i + 8) = "EXP 1 Sensor 17 Open"
            GetActionName(i + 9) = "EXP 1 Sensor 17 High"
            GetActionName(i + 10) = "EXP 1 Sensor 17 Low"
            GetActionName(i + 11) = "EXP 1 Sensor 18 Open"
            GetActionName(i + 12) = "EXP 1 Sensor 18 High"
            GetActionName(i + 13) = "EXP 1 Sensor 18 Low"
            GetActionName(i + 14) = "EXP 1 Sensor 19 Open"
            GetActionName(i + 15) = "EXP 1 Sensor 19 High"
            i = i + 16
            GetActionName(i + 0) = "EXP 1 Sensor 19 Low"
            GetActionName(i + 1) = "EXP 1 Sensor 20 Open"
            GetActionName(i + 2) = "EXP 1 Sensor 20 High"
            GetActionName(i + 3) = "EXP 1 Sensor 20 Low"
            GetActionName(i + 4) = "EXP 1 Sensor 21 Open"
            GetActionName(i + 5) = "EXP 1 Sensor 21 High"
            GetActionName(i + 6) = "EXP 1 Sensor 21 Low"
            GetActionName(i + 7) = "EXP 1 Sensor 22 Open"
            GetActionName(i + 8) = "EXP 1 Sensor 22 High"
            GetActionName(i + 9) = "EXP 1 Sensor 22 Low"
            GetActionName(i + 10) = "EXP 1 Sensor 23 Open"
            GetActionName(i + 11) = "EXP 1 Sensor 23 High"
            GetActionName(i + 12) = "EXP 1 Sensor 23 Low"
            GetActionName(i + 13) = "EXP 1 Sensor 24 Open"
            GetActionName(i + 14) = "EXP 1 Sensor 24 High"
            GetActionName(i + 15) = "EXP 1 Sensor 24 Low"
            i = i + 16
            GetActionName(i + 0) = "EXP 2 Com Fail"
            GetActionName(i + 1) = "EXP 2 Exhaust Temp High"
            GetActionName(i + 2) = "EXP 2 Sensor 15 Open"
            GetActionName(i + 3) = "EXP 2 Sensor 15 High"
            GetActionName(i + 4) = "EXP 2 Sensor 15 Low"
            GetActionName(i + 5) = "EXP 2 Sensor 16 Open"
            GetActionName(i + 6) = "EXP 2 Sensor 16 High"
            GetActionName(i + 7) = "EXP 2 Sensor 16 Low"
            GetActionName(i + 8) = "EXP 2 Sensor 17 Open"
            GetActionName(i + 9) = "EXP 2 Sensor 17 High"
            GetActionName(i + 10) = "EXP 2 Sensor 17 Low"
            GetActionName(i + 11) = "EXP 2 Sensor 18 Open"
            GetActionName(i + 12) = "EXP 2 Sensor 18 High"
            GetActionName(i + 13) = "EXP 2 Sensor 18 Low"
            GetActionName(i + 14) = "EXP 2 Sensor 19 Open"
            GetActionName(i + 15) = "EXP 2 Sensor 19 High"
            i = i + 16
            GetActionName(i + 0) = "EXP 2 Sensor 19 Low"
            GetActionName(i + 1) = "EXP 2 Sensor 20 Open"
            GetActionName(i + 2) = "EXP 2 Sensor 20 High"
            GetActionName(i + 3) = "EXP 2 Sensor 20 Low"
            GetActionName(i + 4) = "EXP 2 Sensor 21 Open"
            GetActionName(i + 5) = "EXP 2 Sensor 21 High"
            GetActionName(i + 6) = "EXP 2 Sensor 21 Low"
            GetActionName(i + 7) = "EXP 2 Sensor 22 Open"
            GetActionName(i + 8) = "EXP 2 Sensor 22 High"
            GetActionName(i + 9) = "EXP 2 Sensor 22 Low"
            GetActionName(i + 10) = "EXP 2 Sensor 23 Open"
            GetActionName(i + 11) = "EXP 2 Sensor 23 High"
            GetActionName(i + 12) = "EXP 2 Sensor 23 Low"
            GetActionName(i + 13) = "EXP 2 Sensor 24 Open"
            GetActionName(i + 14) = "EXP 2 Sensor 24 High"
            GetActionName(i + 15) = "EXP 2 Sensor 24 Low"
            i = i + 16
            ' Index 432 is the DC overpower warning on the DC models and the GSM warning
            ' otherwise.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 0) = "DC Over Power Warning"
            Else
                GetActionName(i + 0) = "GSM Com Failure Warning"
            End If
            GetActionName(i + 1) = "Exp DI Com Fail"
            GetActionName(i + 2) = "Exp DOUT Com Fail"
            For j = 1 To 13
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong28), str))) = "Exp DI Input " & j
            Next
            i = i + 16
            For j = 14 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong29), str))) = "Exp DI Input " & j

            Next
            ' Indices 451 to 463 are the mains, frequency, MSC, cylinder temperature and AIN8
            ' warnings, fixed for every model.
            GetActionName(i + 3) = "Mains Over Freq"
            GetActionName(i + 4) = "Mains Under Freq"
            GetActionName(i + 5) = "Mains Over Voltage"
            GetActionName(i + 6) = "Mains Under Voltage"
            GetActionName(i + 7) = "Mains ROCOF"
            GetActionName(i + 8) = "Mains Vector Shift"
            GetActionName(i + 9) = "Freq Error Too High"
            GetActionName(i + 10) = "MSC Too Few Sets"
            GetActionName(i + 11) = "EXP 1 Cyl Temp Diff"
            GetActionName(i + 12) = "EXP 1 Cyl TempHigh"
            GetActionName(i + 13) = "EXP 2 Cyl Temp Diff"
            GetActionName(i + 14) = "EXP 2 Cyl TempHigh"
            GetActionName(i + 15) = "Expansion AIN8 Com Fail"
            i = i + 16
            ' JianKong30 places the input warnings at base 464. The EEPROM and battery/louver
            ' blocks after the loop replace offsets 8 to 11 for their models.
            For j = 1 To 12
                str = "输入口" & j & "警告"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong30), str))) = "Input " & j & " Warning"
            Next
            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
                GetActionName(i + 8) = "Read EEPROM Err"
                GetActionName(i + 9) = "Write EEPROM Err"
            End If
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 10) = "Batt. Pack Over Volt"
                GetActionName(i + 11) = "Batt. Pack Under Volt"
            ElseIf InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                GetActionName(i + 10) = "Louver Open Sig. Loss"
                GetActionName(i + 11) = "Louver CLose Sig. Loss"
            End If

            ' Indices 476 to 495 hold PLC functions 1 to 20.
            GetActionName(i + 12) = "PLC Function 1"
            GetActionName(i + 13) = "PLC Function 2"
            GetActionName(i + 14) = "PLC Function 3"
            GetActionName(i + 15) = "PLC Function 4"
            i = i + 16
            For j = 0 To 15
                GetActionName(i + 0 + j) = "PLC Function " & (j + 5)
            Next
            i = i + 16
            GetActionName(i + 0) = "Alarm Stop Inhibit"
            GetActionName(i + 1) = "Maintenance Due"
            ' Offset 2 of group 31 (index 498) reads During Standby on the DC models and
            ' During Inhibit Start on all others.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 2) = "During Standby"
            Else
                GetActionName(i + 2) = "During Inhibit Start"
            End If
            GetActionName(i + 3) = "GSM Com Fail"
            ' PLC functions 1 to 12 go to indices 500 to 511.
            For j = 0 To 11
                GetActionName(i + 4 + j) = "PLC Function " & (j + 1)
            Next
            i = i + 16
            ' Indices 512 to 517 finish PLC functions 13 to 18.
            GetActionName(i + 0) = "PLC Function 13"
            GetActionName(i + 1) = "PLC Function 14"
            GetActionName(i + 2) = "PLC Function 15"
            GetActionName(i + 3) = "PLC Function 16"
            GetActionName(i + 4) = "PLC Function 17"
            GetActionName(i + 5) = "PLC Function 18"
            GetActionName(i + 6) = "Auto Mode Lock"
            GetActionName(i + 7) = "Auto Mode Inhibit"
            GetActionName(i + 8) = "GSM Start Inhibit"
            ' The wording at index 521 depends on the DC test.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 9) = "Power Manager Mode"
            Else
                GetActionName(i + 9) = "Power Management Mode"
            End If

            ' Indices 522 to 527 are the three alternative configurations and three indications.
            GetActionName(i + 10) = "Alternative Configuration 1"
            GetActionName(i + 11) = "Alternative Configuration 2"
            GetActionName(i + 12) = "Alternative Configuration 3"
            GetActionName(i + 13) = "Over Current"
            GetActionName(i + 14) = "Reverse Power"
            GetActionName(i + 15) = "Over Power"
            i = i + 16
            ' The DC models read "Input n Indicate" and all others "Digital Input n Active".
            ' Both loops take their offsets from the same JianKong34 members.
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                For j = 1 To 10
                    str = "输入口" & j & "指示"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong34), str))) = "Input " & j & " Indicate"
                Next
            Else
                For j = 1 To 10
                    str = "输入口" & j & "指示"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong34), str))) = "Digital Input " & j & " Active"
                Next
            End If


            ' Indices 538 to 543 are written after the JianKong34 loops.
            GetActionName(i + 10) = "Exp DI Com Fail"
            GetActionName(i + 11) = "Exp DOUT Com Fail"
            GetActionName(i + 12) = "Reserved"
            GetActionName(i + 13) = "Loss of Excitation"
            GetActionName(i + 14) = "Earth Fault"
            If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
                GetActionName(i + 15) = "Current Unbalanced"
            Else
                GetActionName(i + 15) = "Negative Seq Current"
            End If


            i = i + 16
            ' isGSM chooses between expansion inputs 1 to 8 and GSM status labels at indices
            ' 544 to 551.
            If Not isGSM Then
                GetActionName(i + 0) = "Exp DI Input 1"
                GetActionName(i + 1) = "Exp DI Input 2"
                GetActionName(i + 2) = "Exp DI Input 3"
                GetActionName(i + 3) = "Exp DI Input 4"
                GetActionName(i + 4) = "Exp DI Input 5"
                GetActionName(i + 5) = "Exp DI Input 6"
                GetActionName(i + 6) = "Exp DI Input 7"
                GetActionName(i + 7) = "Exp DI Input 8"
            Else
                GetActionName(i + 0) = "Mains OK"
                GetActionName(i + 1) = "Mains Abnormal"
                GetActionName(i + 2) = "Generator Start"
                GetActionName(i + 3) = "Generator Stop"
                GetActionName(i + 4) = "Mains Onload"
                GetActionName(i + 5) = "Gen Onload"
                GetActionName(i + 6) = "At Auto Mode"
                GetActionName(i + 7) = "Not at Auto Mode"
            End If
            ' Inputs 9 to 16 go through JianKong35.
            For j = 9 To 16
                str = "扩展开关输入" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong35), str))) = "Exp DI Input " & j
            Next
            i = i + 16
            ' Group 35 starts at index 560.
            GetActionName(i + 0) = "Emerge Stop Input State"
            For j = 1 To 7
                str = "输入口" & j & "状态"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong36), str))) = "Input " & j & " State"
            Next

            GetActionName(i + 8) = "Reserved"
            GetActionName(i + 9) = "Reserved"
            GetActionName(i + 10) = "Reserved"
            GetActionName(i + 11) = "Reserved"
            GetActionName(i + 12) = "Reserved"
            GetActionName(i + 13) = "Reserved"
            GetActionName(i + 14) = "Reserved"
            GetActionName(i + 15) = "Reserved"
            i = i + 16
            ' Every slot reached through the JianKong37 names gets the reserved label.
            For j = 1 To 4
                For n = 1 To 4
                    str = "扩展输入模块" & j & "输入口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong37), str))) = "Reserved"
                Next
            Next
            i = i + 16
            ' Indices 592 and 593 are the fuel and start relay states.
            GetActionName(i + 0) = "Fuel Relay Output State"
            GetActionName(i + 1) = "Start Relay Output State"
            For j = 1 To 6
                str = "可编程输出口" & j & "状态"
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong38), str))) = "Programmable Output" & j & "State"
            Next
            GetActionName(i + 8) = "Reserved"
            GetActionName(i + 9) = "Reserved"
            GetActionName(i + 10) = "Reserved"
            GetActionName(i + 11) = "Reserved"
            GetActionName(i + 12) = "Reserved"
            GetActionName(i + 13) = "Reserved"
            GetActionName(i + 14) = "Reserved"
            GetActionName(i + 15) = "Reserved"
            i = i + 16
            ' The output modules fill groups 38 to 42 with reserved labels.
            For j = 1 To 2
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong39), str))) = "Reserved"
                Next
            Next
            i = i + 16
            For j = 3 To 4
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong40), str))) = "Reserved"
                Next
            Next
            i = i + 16
            For j = 5 To 6
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong41), str))) = "Reserved"
                Next
            Next
            i = i + 16
            For j = 7 To 8
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong42), str))) = "Reserved"
                Next
            Next
            i = i + 16
            For j = 9 To 10
                For n = 1 To 8
                    str = "扩展输出模块" & j & "输出口" & n & "状态"
                    GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong43), str))) = "Reserved"
                Next
            Next
            i = i + 16
            ' Group 43 starts at index 688.
            GetActionName(i + 0) = "Mains OK"
            GetActionName(i + 1) = "Mains Breaker Closed"
            GetActionName(i + 2) = "Gen Normal"
            GetActionName(i + 3) = "Gen Breaker Closed"
            GetActionName(i + 4) = "Programmable LED 1 State"
            GetActionName(i + 5) = "Programmable LED 2 State"
            GetActionName(i + 6) = "Programmable LED 3 State"
            GetActionName(i + 7) = "Programmable LED 4 State"
            For j = 1 To 8
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong44), str))) = "Reserved"
            Next
            i = i + 16
            ' Group 44 starts at index 704.
            GetActionName(i + 0) = "Mains Abnormal"
            GetActionName(i + 1) = "Mains Over Voltage"
            GetActionName(i + 2) = "Mains Under Voltage"
            GetActionName(i + 3) = "Mains Over Frequency"
            GetActionName(i + 4) = "Mains Under Frequency"
            GetActionName(i + 5) = "Mains Loss Of Phase"
            GetActionName(i + 6) = "Mains Reserve Phase"
            For j = 1 To 9
                str = "保留" & j
                GetActionName(i + CInt(System.Enum.Parse(GetType(JianKong45), str))) = "Reserved"
            Next
            i = i + 16
            i = i + 16
            i = i + 16
            ' The English suffixes start with a space because they are appended straight to
            ' the sensor text from Config_string.
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & " Open"
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & " High"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & " Low"
            GetActionName(i + 3) = "Reserved"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & " Open"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & " High"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & " Low"
            GetActionName(i + 7) = "Reserved"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & " Open"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & " High"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & " Low"
            GetActionName(i + 11) = "Reserved"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & " Open"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & " High"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & " Low"
            GetActionName(i + 15) = "Reserved"
            i = i + 16
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & " Open"
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & " High"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & " Low"
            GetActionName(i + 3) = "Reserved"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & " Open"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & " High"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & " Low"
            GetActionName(i + 7) = "Reserved"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & " Open"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & " High"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & " Low"
            GetActionName(i + 11) = "Reserved"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & " Open"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & " High"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & " Low"
            GetActionName(i + 15) = "Reserved"
            i = i + 16
            ' Group 49 (index 784) again packs high and low shutdown per sensor, with sensor n
            ' high at 784 + (n - 1) * 2.
            GetActionName(i + 0) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & " High"
            GetActionName(i + 1) = Config_string.扩展AIN8模块可编程传感器1显示字符串 & " Low"
            GetActionName(i + 2) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & " High"
            GetActionName(i + 3) = Config_string.扩展AIN8模块可编程传感器2显示字符串 & " Low"
            GetActionName(i + 4) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & " High"
            GetActionName(i + 5) = Config_string.扩展AIN8模块可编程传感器3显示字符串 & " Low"
            GetActionName(i + 6) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & " High"
            GetActionName(i + 7) = Config_string.扩展AIN8模块可编程传感器4显示字符串 & " Low"
            GetActionName(i + 8) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & " High"
            GetActionName(i + 9) = Config_string.扩展AIN8模块可编程传感器5显示字符串 & " Low"
            GetActionName(i + 10) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & " High"
            GetActionName(i + 11) = Config_string.扩展AIN8模块可编程传感器6显示字符串 & " Low"
            GetActionName(i + 12) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & " High"
            GetActionName(i + 13) = Config_string.扩展AIN8模块可编程传感器7显示字符串 & " Low"
            GetActionName(i + 14) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & " High"
            GetActionName(i + 15) = Config_string.扩展AIN8模块可编程传感器8显示字符串 & " Low"
            i = i + 16
            ' Index 800 holds the fuel fill failure. Indices 801 to 815 get an empty string,
            ' as in the Chinese branches.
            GetActionName(i + 0) = "Add Fuel Fail"
            GetActionName(i + 1) = ""
            GetActionName(i + 2) = ""
            GetActionName(i + 3) = ""
            GetActionName(i + 4) = ""
            GetActionName(i + 5) = ""
            GetActionName(i + 6) = ""
            GetActionName(i + 7) = ""
            GetActionName(i + 8) = ""
            GetActionName(i + 9) = ""
            GetActionName(i + 10) = ""
            GetActionName(i + 11) = ""
            GetActionName(i + 12) = ""
            GetActionName(i + 13) = ""
            GetActionName(i + 14) = ""
            GetActionName(i + 15) = ""
        End If
        ' This runs after all three language branches and must stay after them, or they would
        ' overwrite it. For exactly HGM8156 and HGM8156Z, indices 16 to 517 are replaced from
        ' that model's own string arrays, picked by language. Index j reads element j - 16:
        ' index 16 reads element 0 and index 517 reads element 501, so each source array needs
        ' at least 502 entries. Indices 0 to 15 and 518 to 815 keep the labels written above.
        If InitValue(0) = "HGM8156" Then
            ' Language 0 picks the Simplified array and language 2 the Traditional one.
            If InitValue(1) = 0 Then
                For j = 16 To 517
                    GetActionName(j) = HGM8156.AlarmStr_C(j - 16)
                Next
            ElseIf InitValue(1) = 2 Then
                For j = 16 To 517
                    GetActionName(j) = HGM8156.AlarmStr_TW(j - 16)
                Next
            Else
                ' AlarmStr_E serves every language value other than 0 and 2, including values
                ' none of the branches above handle.
                For j = 16 To 517
                    GetActionName(j) = HGM8156.AlarmStr_E(j - 16)
                Next

            End If

        ElseIf InitValue(0) = "HGM8156Z" Then
            ' This is the same override as for HGM8156, taking indices 16 to 517 from the
            ' HGM8156Z arrays at element j - 16.
            If InitValue(1) = 0 Then
                For j = 16 To 517
                    GetActionName(j) = HGM8156Z.AlarmStr_C(j - 16)
                Next
            ElseIf InitValue(1) = 2 Then
                For j = 16 To 517
                    GetActionName(j) = HGM8156Z.AlarmStr_TW(j - 16)
                Next
            Else
                For j = 16 To 517
                    GetActionName(j) = HGM8156Z.AlarmStr_E(j - 16)
                Next

            End If
        End If

        ' This runs after the table and the HGM8156/HGM8156Z override are complete. Anything
        ' it writes into GetActionName replaces what was set above.
        AlarmName_MIO19(False)
    End Sub
End Module
