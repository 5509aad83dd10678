' Holds fixed, ready-to-display label tables for a generator controller. Each table comes in a
' simplified Chinese (_C), a traditional Chinese (_TW) and an English (_E) version, covering
' configurable switch inputs, configurable outputs, ATS states, pressure and temperature sensor
' curves, and PLC alarm texts. Every table is a public instance field whose initializer builds a
' new array for each HGM8110DC_1 object, so changing an entry affects only that instance. A label
' is found purely by its array position. The three language versions of each table line up index
' for index, so one index gives the same item in any language. The constructor only records a
' name.
Imports System.Math
Partial Public Class HGM8110DC_1
    Inherits Controller
#Region " 成员定义 "

#Region "自定义开关输入 ,""24 复位维护时间"",""25 保留"","

    '自定义开关输入
    Public _Input_C() As String = { _
    "00 用户自定义", "01 未使用", "02 报警静音", "03 报警复位", "04 60Hz有效", "05 灯测试", "06 面板按键禁止", _
    "07 战斗模式", "08 怠速模式", "09 自动停机禁止", "10 自动开机禁止", "11 定时开机禁止", "12 保留", _
    "13 发电合闸状态输入", "14 发电带载禁止", "15 保留", "16 保留", "17 自动模式输入", "18 自动模式禁止", _
    "19 保留", "20 保留", "21 报警停机禁止", "22 仪表模式", "23 保留", "24 复位维护时间", "25 保留", _
    "26 温度高停机输入", "27 油压低停机输入", "28 远程开机(带载)", _
    "29 远程开机(不带载)", "30 手动开机输入", "31 保留", "32 保留", "33 模拟停机按键", "34 模拟手动按键", _
    "35 保留", "36 模拟自动按键", "37 模拟起动按键", "38 模拟发电合闸按键", "39 模拟发电分闸按键", _
    "40 保留", "41 保留", "42 保留", "43 保留", "44 保留", "45 保留", "46 保留", "47 选择性配置1有效", _
    "48 选择性配置2有效", "49 选择性配置3有效", "50 保留", "51 保留", "52 保留", "53 保留", "54 保留", "55 保留"}

    ''' <summary>
    ''' Traditional Chinese copy of the switch-input function list, with 56 entries numbered 00 to
    ''' 55. The two-digit prefix of each string equals its array index, so "24 複位維護時間" sits at index
    ''' 24. Reserved slots are kept as "保留" rather than removed, because dropping one would shift
    ''' every later label and break the match between index and prefix. A new function therefore has
    ''' to go at the end with the next number. The same change has to be made in the simplified
    ''' Chinese and English tables so that all three keep the same length and order.
    ''' </summary>
    Public _Input_TW() As String = { _
    "00 用戶自定義", "01 未使用", "02 報警靜音", "03 報警複位", "04 60Hz有效", "05 燈測試", "06 面板按鍵禁止", _
    "07 戰鬥模式", "08 怠速模式", "09 自動停機禁止", "10 自動開機禁止", "11 定時開機禁止", "12 保留", _
    "13 發電合閘狀態輸入", "14 發電帶載禁止", "15 保留", "16 保留", "17 自動模式輸入", "18 自動模式禁止", _
    "19 保留", "20 保留", "21 報警停機禁止", "22 儀表模式", "23 保留", "24 複位維護時間", "25 保留", _
    "26 溫度高停機輸入", "27 油壓低停機輸入", "28 遠程開機(帶載)", _
    "29 遠程開機(不帶載)", "30 手動開機輸入", "31 保留", "32 保留", "33 模擬停機按鍵", "34 模擬手動按鍵", _
    "35 保留", "36 模擬自動按鍵", "37 模擬起動按鍵", "38 模擬發電合閘按鍵", "39 模擬發電分閘按鍵", _
    "40 保留", "41 保留", "42 保留", "43 保留", "44 保留", "45 保留", "46 保留", "47 選擇性配置1有效", _
    "48 選擇性配置2有效", "49 選擇性配置3有效", "50 保留", "51 保留", "52 保留", "53 保留", "54 保留", "55 保留"}

    ''' <summary>
    ''' English copy of the same switch-input list, where index and two-digit prefix also agree:
    ''' index 28 holds "28 Remote Start On Load" and index 29 holds "29 Remote Start Off Load".
    ''' Entry 00 is the user-configured choice and entry 01 is the unused one, so index 0 gives the
    ''' custom setting. Only the position ties a label to its function. A label can be reworded
    ''' freely, but reordering or inserting entries would change which text any given index shows in
    ''' this language and leave it out of step with the Chinese tables.
    ''' </summary>
    Public _Input_E() As String = { _
    "00 User Configured", "01 No Used", "02 Alarm Mute", "03 Reset Alarm", "04 60Hz Active", "05 Lamp Test", "06 Panel Lock", _
    "07 War Mode", "08 Idle Mode", "09 Auto Stop Inhibit", "10 Auto Start Inhibit", "11 Scheduled Run Inhibit", "12 Reserved", _
    "13 Generator Close Status", "14 Generator Load Inhibit", "15 Reserved", "16 Reserved", "17 Auto Mode Lock", "18 Auto Mode Inhibit", _
    "19 Reserved", "20 Reserved", "21 Alarm Stop Inhibit", "22 Instrument Mode", "23 Reserved", "24 Reset Maintenance Alarm", "25 Reserved", _
    "26 High Temperatue Shutdown", "27 Low Oil Pressure Shutdown", "28 Remote Start On Load", _
    "29 Remote Start Off Load", "30 Manual Start Input", "31 Reserved", "32 Reserved", "33 Simulate Stop Key", "34 Simulate Manual Key", _
    "35 Reserved", "36 Simulate Auto Key", "37 Simulate Start Key", "38 Simulate Generator Close Key", "39 Simulate Generator Open Key", _
    "40 Reserved", "41 Reserved", "42 Reserved", "43 Reserved", "44 Reserved", "45 Reserved", "46 Reserved", "47 Alt. Config 1 Active", _
   "48 Alt. Config 2 Active", "49 Alt. Config 3 Active", "50 Reserved", "51 Reserved", "52 Reserved", "53 Reserved", "54 Reserved", "55 Reserved"}

    '自定义开关输出
    Public _Output_C() As String = { _
 "000 未使用", "001 自定义时间段输出1", "002 自定义时间段输出2", "003 自定义时间段输出3", _
"004 自定义时间段输出4", "005 自定义时间段输出5", "006 自定义时间段输出6", _
"007 自定义组合输出1", "008 自定义组合输出2", "009 自定义组合输出3", _
"010 自定义组合输出4", "011 自定义组合输出5", "012 自定义组合输出6", _
"013 机油预热输出", "014 保留", "015 保留", "016 保留", "017 风门控制", _
"018 音响报警", "019 百叶窗控制", "020 燃油泵控制", "021 加热器控制", _
"022 冷却器控制", "023 预供燃油输出", "024 发电机充磁输出", _
"025 机油预润滑输出", "026 遥控输出", "027 保留", _
"028 保留", "029 发电合闸输出", "030 分闸输出", _
"031 保留", "032 保留", "033 起动继电器输出", "034 燃油继电器输出", _
"035 怠速控制", "036 升速输出", "037 降速输出", "038 得电停机控制", "039 脉冲降速输出", _
"040 ECU停机", "041 ECU电源", "042 脉冲升速输出", "043 起动成功输出", _
"044 发电正常输出", "045 发电有效", "046 保留", _
"047 保留", "048 公共报警", "049 公共跳闸停机报警", _
"050 公共停机报警", "051 公共跳闸不停机报警", "052 公共警告报警", "053 保留", _
"054 电池电压过高", "055 电池电压过低", "056 充电失败", _
"057 保留", "058 保留", "059 保留", _
"060 ECU警告报警", "061 ECU停机报警", "062 ECU通信失败", "063 保留", _
"064 保留", "065 保留", "066 保留", "067 保留", "068 保留", _
"069 输入口1有效", "070 输入口2有效", "071 输入口3有效", _
"072 输入口4有效", "073 输入口5有效", "074 输入口6有效", "075 输入口7有效", "076 输入口8有效", "077 保留", "078 保留", _
"079 保留", "080 保留", "081 扩展开关输入1有效", "082 扩展开关输入2有效", _
"083 扩展开关输入3有效", "084 扩展开关输入4有效", "085 扩展开关输入5有效", "086 扩展开关输入6有效", _
"087 扩展开关输入7有效", "088 扩展开关输入8有效", "089 扩展开关输入9有效", "090 扩展开关输入10有效", _
"091 扩展开关输入11有效", "092 扩展开关输入12有效", "093 扩展开关输入13有效", "094 扩展开关输入14有效", _
"095 扩展开关输入15有效", "096 扩展开关输入16有效", "097 保留", "098 保留", "099 紧急停机报警", _
"100 起动失败报警", "101 停机失败警告", "102 欠速警告", "103 欠速停机", "104 超速警告", _
"105 超速停机报警", "106 保留", "107 保留", "108 保留", _
"109 交流过频警告", "110 交流过频停机", "111 交流过压警告", "112 交流过压停机", _
"113 交流欠频警告", "114 交流欠频停机", "115 交流欠压警告", "116 交流欠压停机", _
"117 交流缺相", "118 交流逆相序", "119 保留", "120 交流过功率报警", _
"121 保留", "122 交流逆功率", "123 交流过流报警", "124 保留", "125 直流过压警告", _
"126 直流过压停机", "127 直流过流报警", "128 直流过功率报警", "129 保留", "130 保留", _
"131 保留", "132 保留", "133 保留", "134 保留", "135 保留", "136 保留", "137 保留", "138 保留", "139 温度高警告", _
"140 温度低警告", "141 温度高停机报警", "142 保留", "143 油压低警告", "144 油压低停机", "145 油压传感器开路", _
"146 保留", "147 低燃油位", "148 保留", "149 保留", "150 可编程传感器1高警告", "151 可编程传感器1低警告", _
"152 可编程传感器1高停机", "153 可编程传感器1低停机", "154 可编程传感器2高警告", "155 可编程传感器2低警告", _
"156 可编程传感器2高停机", "157 可编程传感器2低停机", "158 保留", "159 保留", "160 保留", "161 保留", _
"162 扩展1传感15高停机", "163 扩展1传感15高警告", "164 扩展1传感15低停机", "165 扩展1传感15低警告", _
"166 扩展1传感16高停机", "167 扩展1传感16高警告", "168 扩展1传感16低停机", "169 扩展1传感16低警告", _
"170 扩展1传感17高停机", "171 扩展1传感17高警告", "172 扩展1传感17低停机", "173 扩展1传感17低警告", _
"174 扩展1传感18高停机", "175 扩展1传感18高警告", "176 扩展1传感18低停机", "177 扩展1传感18低警告", _
"178 扩展1传感19高停机", "179 扩展1传感19高警告", "180 扩展1传感19低停机", "181 扩展1传感19低警告", _
"182 扩展1传感20高停机", "183 扩展1传感20高警告", "184 扩展1传感20低停机", "185 扩展1传感20低警告", _
"186 扩展1传感21高停机", "187 扩展1传感21高警告", "188 扩展1传感21低停机", "189 扩展1传感21低警告", _
"190 扩展1传感22高停机", "191 扩展1传感22高警告", "192 扩展1传感22低停机", "193 扩展1传感22低警告", _
"194 扩展1传感23高停机", "195 扩展1传感23高警告", "196 扩展1传感23低停机", "197 扩展1传感23低警告", _
"198 扩展1传感24高停机", "199 扩展1传感24高警告", "200 扩展1传感24低停机", _
"201 扩展1传感24低警告", "202 保留", "203 保留", "204 保留", "205 保留", "206 保留", "207 保留", "208 保留", "209 保留", "210 保留", "211 保留", _
"212 保留", "213 保留", "214 保留", "215 保留", "216 保留", "217 保留", "218 保留", "219 保留", "220 保留", "221 保留", _
"222 保留", "223 保留", "224 保留", "225 保留", "226 保留", "227 保留", "228 保留", "229 保留", _
"230 系统在停机模式", "231 系统在手动模式", "232 保留", "233 系统在自动模式", "234 发电带载指示", _
"235 保留", "236 保留", "237 保留", "238 保留", "239 保留", _
"240 PLC Flag 1", "241 PLC Flag 2", "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", _
"245 PLC Flag 6", "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", "249 PLC Flag 10", _
"250 PLC Flag 11", "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", "254 PLC Flag 15", _
"255 PLC Flag 16", "256 PLC Flag 17", "257 PLC Flag 18", "258 PLC Flag 19", "259 PLC Flag 20", _
"260 PLC Flag 21", "261 PLC Flag 22", "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", _
"265 PLC Flag 26", "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", "269 PLC Flag 30", _
"270 PLC Flag 31", "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", "274 PLC Flag 35", _
"275 PLC Flag 36", "276 PLC Flag 37", "277 PLC Flag 38", "278 PLC Flag 39", "279 PLC Flag 40", _
"280 保留", "281 保留", "282 保留", "283 保留", "284 保留", "285 保留", "286 保留", "287 保留", "288 保留", "289 保留", _
"290 保留", "291 保留", "292 保留", "293 保留", "294 保留", "295 保留", "296 保留", "297 保留", "298 保留", "299 保留"}
#End Region

#Region " 输出 "
    '自定义开关输出
    Public _Output_TW() As String = { _
    "000 未使用", "001 自定義時間段輸出1", "002 自定義時間段輸出2", "003 自定義時間段輸出3", _
"004 自定義時間段輸出4", "005 自定義時間段輸出5", "006 自定義時間段輸出6", _
"007 自定義組合輸出1", "008 自定義組合輸出2", "009 自定義組合輸出3", _
"010 自定義組合輸出4", "011 自定義組合輸出5", "012 自定義組合輸出6", _
"013 機油預熱輸出", "014 保留", "015 保留", "016 保留", "017 風門控制", _
"018 音響報警", "019 百葉窗控制", "020 燃油泵控制", "021 加熱器控制", _
"022 冷卻器控制", "023 預供燃油輸出", "024 發電機充磁輸出", _
"025 機油預潤滑輸出", "026 遙控輸出", "027 保留", _
"028 保留", "029 發電合閘輸出", "030 分閘輸出", _
"031 保留", "032 保留", "033 起動繼電器輸出", "034 燃油繼電器輸出", _
"035 怠速控制", "036 升速輸出", "037 降速輸出", "038 得電停機控制", "039 脈沖降速輸出", _
"040 ECU停機", "041 ECU電源", "042 脈沖升速輸出", "043 起動成功輸出", _
"044 發電正常輸出", "045 發電有效", "046 保留", _
"047 保留", "048 公共報警", "049 公共跳閘停機報警", _
"050 公共停機報警", "051 公共跳閘不停機報警", "052 公共警告報警", "053 保留", _
"054 電池電壓過高", "055 電池電壓過低", "056 充電失敗", _
"057 保留", "058 保留", "059 保留", _
"060 ECU警告報警", "061 ECU停機報警", "062 ECU通信失敗", "063 保留", _
"064 保留", "065 保留", "066 保留", "067 保留", "068 保留", _
"069 輸入口1有效", "070 輸入口2有效", "071 輸入口3有效", _
"072 輸入口4有效", "073 輸入口5有效", "074 輸入口6有效", "075 輸入口7有效", "076 輸入口8有效", "077 保留", "078 保留", _
"079 保留", "080 保留", "081 擴展開關輸入1有效", "082 擴展開關輸入2有效", _
"083 擴展開關輸入3有效", "084 擴展開關輸入4有效", "085 擴展開關輸入5有效", "086 擴展開關輸入6有效", _
"087 擴展開關輸入7有效", "088 擴展開關輸入8有效", "089 擴展開關輸入9有效", "090 擴展開關輸入10有效", _
"091 擴展開關輸入11有效", "092 擴展開關輸入12有效", "093 擴展開關輸入13有效", "094 擴展開關輸入14有效", _
"095 擴展開關輸入15有效", "096 擴展開關輸入16有效", "097 保留", "098 保留", "099 緊急停機報警", _
"100 起動失敗報警", "101 停機失敗警告", "102 欠速警告", "103 欠速停機", "104 超速警告", _
"105 超速停機報警", "106 保留", "107 保留", "108 保留", _
"109 交流過頻警告", "110 交流過頻停機", "111 交流過壓警告", "112 交流過壓停機", _
"113 交流欠頻警告", "114 交流欠頻停機", "115 交流欠壓警告", "116 交流欠壓停機", _
"117 交流缺相", "118 交流逆相序", "119 保留", "120 交流過功率報警", _
"121 保留", "122 交流逆功率", "123 交流過流報警", "124 保留", "125 直流過壓警告", _
"126 直流過壓停機", "127 直流過流報警", "128 直流過功率報警", "129 保留", "130 保留", _
"131 保留", "132 保留", "133 保留", "134 保留", "135 保留", "136 保留", "137 保留", "138 保留", "139 溫度高警告", _
"140 溫度低警告", "141 溫度高停機報警", "142 保留", "143 油壓低警告", "144 油壓低停機", "145 油壓傳感器開路", _
"146 保留", "147 低燃油位", "148 保留", "149 保留", "150 可編程傳感器1高警告", "151 可編程傳感器1低警告", _
"152 可編程傳感器1高停機", "153 可編程傳感器1低停機", "154 可編程傳感器2高警告", "155 可編程傳感器2低警告", _
"156 可編程傳感器2高停機", "157 可編程傳感器2低停機", "158 保留", "159 保留", "160 保留", "161 保留", _
"162 擴展1傳感15高停機", "163 擴展1傳感15高警告", "164 擴展1傳感15低停機", "165 擴展1傳感15低警告", _
"166 擴展1傳感16高停機", "167 擴展1傳感16高警告", "168 擴展1傳感16低停機", "169 擴展1傳感16低警告", _
"170 擴展1傳感17高停機", "171 擴展1傳感17高警告", "172 擴展1傳感17低停機", "173 擴展1傳感17低警告", _
"174 擴展1傳感18高停機", "175 擴展1傳感18高警告", "176 擴展1傳感18低停機", "177 擴展1傳感18低警告", _
"178 擴展1傳感19高停機", "179 擴展1傳感19高警告", "180 擴展1傳感19低停機", "181 擴展1傳感19低警告", _
"182 擴展1傳感20高停機", "183 擴展1傳感20高警告", "184 擴展1傳感20低停機", "185 擴展1傳感20低警告", _
"186 擴展1傳感21高停機", "187 擴展1傳感21高警告", "188 擴展1傳感21低停機", "189 擴展1傳感21低警告", _
"190 擴展1傳感22高停機", "191 擴展1傳感22高警告", "192 擴展1傳感22低停機", "193 擴展1傳感22低警告", _
"194 擴展1傳感23高停機", "195 擴展1傳感23高警告", "196 擴展1傳感23低停機", "197 擴展1傳感23低警告", _
"198 擴展1傳感24高停機", "199 擴展1傳感24高警告", "200 擴展1傳感24低停機", "201 擴展1傳感24低警告", _
"202 保留", "203 保留", "204 保留", "205 保留", "206 保留", "207 保留", "208 保留", "209 保留", "210 保留", "211 保留", _
"212 保留", "213 保留", "214 保留", "215 保留", "216 保留", "217 保留", "218 保留", "219 保留", "220 保留", "221 保留", _
"222 保留", "223 保留", "224 保留", "225 保留", "226 保留", "227 保留", "228 保留", "229 保留", _
"230 系統在停機模式", "231 系統在手動模式", "232 保留", "233 系統在自動模式", "234 發電帶載指示", _
"235 保留", "236 保留", "237 保留", "238 保留", "239 保留", _
"240 PLC Flag 1", "241 PLC Flag 2", "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", _
"245 PLC Flag 6", "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", "249 PLC Flag 10", _
"250 PLC Flag 11", "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", "254 PLC Flag 15", _
"255 PLC Flag 16", "256 PLC Flag 17", "257 PLC Flag 18", "258 PLC Flag 19", "259 PLC Flag 20", _
"260 PLC Flag 21", "261 PLC Flag 22", "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", _
"265 PLC Flag 26", "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", "269 PLC Flag 30", _
"270 PLC Flag 31", "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", "274 PLC Flag 35", _
"275 PLC Flag 36", "276 PLC Flag 37", "277 PLC Flag 38", "278 PLC Flag 39", "279 PLC Flag 40", _
"280 保留", "281 保留", "282 保留", "283 保留", "284 保留", "285 保留", "286 保留", "287 保留", "288 保留", "289 保留", _
"290 保留", "291 保留", "292 保留", "293 保留", "294 保留", "295 保留", "296 保留", "297 保留", "298 保留", "299 保留"}

    '自定义开关输出
    Public _Output_E() As String = { _
    "000 Not Used", "001 Custom Period 1", "002 Custom Period 2", "003 Custom Period 3", _
"004 Custom Period 4", "005 Custom Period 5", "006 Custom Period 6", _
"007 Custom Combined 1", "008 Custom Combined 2", "009 Custom Combined 3", _
"010 Custom Combined 4", "011 Custom Combined 5", "012 Custom Combined 6", _
"013 Oil Pre-heat Output", "014 Reserved", "015 Reserved", "016 Reserved", "017 Air Flap Control", _
"018 Audible Alarm", "019 Louver Control", "020 Fuel Pump Control", "021 Heater Control", _
"022 Cooler Control", "023 Oil Pre-supply", "024 Generator Excite", _
"025 Pre-lubricate", "026 Remote Control", "027 Reserved", _
"028 Reserved", "029 Close Generator", "030 Open Breaker", _
"031 Reserved", "032 Reserved", "033 Start Relay", "034 Fuel Relay", _
"035 Idle Control", "036 Speed Raise Relay", "037 Speed Drop Relay", "038 Energise to Stop", "039 Speed Drop Pulse", _
"040 ECU Stop", "041 ECU Power Supply", "042 Speed Raise Pulse", "043 Crank Success", _
"044 Generator OK", "045 Generator Available", "046 Reserved", _
"047 Reserved", "048 Common Alarm", "049 Common Trip and Stop", _
"050 Common Shutdown", "051 Common Trip", "052 Common Warning", "053 Reserved", _
"054 Battery Over Voltage", "055 Battery Under Voltage", "056 Charge Alternator Failure", _
"057 Reserved", "058 Reserved", "059 Reserved", _
"060 ECU Warning", "061 ECU Shutdown", "062 ECU Communication Failure", "063 Reserved", _
"064 Reserved", "065 Reserved", "066 Reserved", "067 Reserved", "068 Reserved", _
"069 Digital Input 1 Active", "070 Digital Input 2 Active", "071 Digital Input 3 Active", _
"072 Digital Input 4 Active", "073 Digital Input 5 Active", "074 Digital Input 6 Active", "075 Digital Input 7 Active", "076 Digital Input 8 Active", "077 Reserved", "078 Reserved", _
"079 Reserved", "080 Reserved", "081 Exp DI Input 1", "082 Exp DI Input 2", _
"083 Exp DI Input 3", "084 Exp DI Input 4", "085 Exp DI Input 5", "086 Exp DI Input 6", _
"087 Exp DI Input 7", "088 Exp DI Input 8", "089 Exp DI Input 9", "090 Exp DI Input 10", _
"091 Exp DI Input 11", "092 Exp DI Input 12", "093 Exp DI Input 13", "094 Exp DI Input 14", _
"095 Exp DI Input 15", "096 Exp DI Input 16", "097 Reserved", "098 Reserved", "099 Emergency Stop", _
"100 Fail to Start", "101 Fail to Stop", "102 Under Speed Warning", "103 Under Speed Shutdown", "104 Over Speed Warning", _
"105 Over Speed Shutdown", "106 Reserved", "107 Reserved", "108 Reserved", _
"109 AC Over Freq Warn", "110 AC Over Freq Shutdown", "111 AC Over Volt Warn", "112 AC Over Volt Shutdown", _
"113 AC Under Freq Warn", "114 AC Under Freq Shutdown", "115 AC Under Volt Warn", "116 AC Under Volt Shutdown", _
"117 AC Loss of Phase", "118 AC Phase Rotation", "119 Reserved", "120 AC Over Power", _
"121 Reserved", "122 AC Reverse Power", "123 AC Over Current", "124 Reserved", "125 DC Over volt Warn", _
"126 DC Over Volt Shutdown", "127 DC Over Current", "128 DC Over Power", "129 Reserved", "130 Reserved", _
"131 Reserved", "132 Reserved", "133 Reserved", "134 Reserved", "135 Reserved", "136 Reserved", "137 Reserved", "138 Reserved", "139 High Temperature Warn", _
"140 Low Temperature Warn", "141 High Temperature Shutdown", "142 Reserved", "143 Low Oil Pressure Warn", "144 Low Oil Pressure Shutdown", "145 Oil Pressure Open Circuit", _
"146 Reserved", "147 Low Fuel Level", "148 Reserved", "149 Reserved", "150 Flexible Sensor 1 High Warn", "151 Flexible Sensor 1 Low Warn", _
"152 Flexible Sensor 1 High Shutdown", "153 Flexible Sensor 1 Low Shutdown", "154 Flexible Sensor 2 High Warn", "155 Flexible Sensor 2 Low Warn", _
"156 Flexible Sensor 2 High Shutdown", "157 Flexible Sensor 2 Low Shutdown", "158 Reserved", "159 Reserved", "160 Reserved", "161 Reserved", _
"162 Exp1Ch15 High Shut", "163 Exp1Ch15 High Warn", "164 Exp1Ch15 Low Shut", "165 Exp1Ch15 Low Warn", _
"166 Exp1Ch16 High Shut", "167 Exp1Ch16 High Warn", "168 Exp1Ch16 Low Shut", "169 Exp1Ch16 Low Warn", _
"170 Exp1Ch17 High Shut", "171 Exp1Ch17 High Warn", "172 Exp1Ch17 Low Shut", "173 Exp1Ch17 Low Warn", _
"174 Exp1Ch18 High Shut", "175 Exp1Ch18 High Warn", "176 Exp1Ch18 Low Shut", "177 Exp1Ch18 Low Warn", _
"178 Exp1Ch19 High Shut", "179 Exp1Ch19 High Warn", "180 Exp1Ch19 Low Shut", "181 Exp1Ch19 Low Warn", _
"182 Exp1Ch20 High Shut", "183 Exp1Ch20 High Warn", "184 Exp1Ch20 Low Shut", "185 Exp1Ch20 Low Warn", _
"186 Exp1Ch21 High Shut", "187 Exp1Ch21 High Warn", "188 Exp1Ch21 Low Shut", "189 Exp1Ch21 Low Warn", _
"190 Exp1Ch22 High Shut", "191 Exp1Ch22 High Warn", "192 Exp1Ch22 Low Shut", "193 Exp1Ch22 Low Warn", _
"194 Exp1Ch23 High Shut", "195 Exp1Ch23 High Warn", "196 Exp1Ch23 Low Shut", "197 Exp1Ch23 Low Warn", _
"198 Exp1Ch24 High Shut", "199 Exp1Ch24 High Warn", "200 Exp1Ch24 Low Shut", _
"201 Exp1Ch24 Low Warn", "202 Reserved", "203 Reserved", "204 Reserved", "205 Reserved", "206 Reserved", "207 Reserved", "208 Reserved", "209 Reserved", "210 Reserved", "211 Reserved", _
"212 Reserved", "213 Reserved", "214 Reserved", "215 Reserved", "216 Reserved", "217 Reserved", "218 Reserved", "219 Reserved", "220 Reserved", "221 Reserved", _
"222 Reserved", "223 Reserved", "224 Reserved", "225 Reserved", "226 Reserved", "227 Reserved", "228 Reserved", "229 Reserved", _
"230 At Stop Mode", "231 At Manual Mode", "232 Reserved", "233 At Auto Mode", "234 Generator Load", _
"235 Reserved", "236 Reserved", "237 Reserved", "238 Reserved", "239 Reserved", _
"240 PLC Flag 1", "241 PLC Flag 2", "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", _
"245 PLC Flag 6", "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", "249 PLC Flag 10", _
"250 PLC Flag 11", "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", "254 PLC Flag 15", _
"255 PLC Flag 16", "256 PLC Flag 17", "257 PLC Flag 18", "258 PLC Flag 19", "259 PLC Flag 20", _
"260 PLC Flag 21", "261 PLC Flag 22", "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", _
"265 PLC Flag 26", "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", "269 PLC Flag 30", _
"270 PLC Flag 31", "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", "274 PLC Flag 35", _
"275 PLC Flag 36", "276 PLC Flag 37", "277 PLC Flag 38", "278 PLC Flag 39", "279 PLC Flag 40", _
"280 Reserved", "281 Reserved", "282 Reserved", "283 Reserved", "284 Reserved", "285 Reserved", "286 Reserved", "287 Reserved", "288 Reserved", "289 Reserved", _
"290 Reserved", "291 Reserved", "292 Reserved", "293 Reserved", "294 Reserved", "295 Reserved", "296 Reserved", "297 Reserved", "298 Reserved", "299 Reserved"}

#Region "ATS状态,燃气"
    ''' <summary>
    ''' ATS (transfer switch) state names in simplified Chinese: 11 entries with no number prefix,
    ''' so position alone identifies a state. Index 0 is "负载断开", index 2 is "发电带载" and index 10 is
    ''' "正常". There is no fallback entry, so an index of 11 or more, or below 0, raises
    ''' IndexOutOfRangeException on lookup. The order here must match the two other language tables
    ''' that follow.
    ''' </summary>
    Public _ATSState_C() As String = {"负载断开", "市电带载", "发电带载", "分闸", _
    "开关转换", "市电合闸", "发电合闸", "等待分闸", "等待发电合闸", "等待市电合闸", "正常"}

    ''' <summary>
    ''' Traditional Chinese ATS state names: the same 11 states in the same order as the simplified
    ''' table, differing only in script, for example "市電合閘" against "市电合闸" at index 5. The count has
    ''' to stay at 11 in every language. A state index that works in one table must also work in the
    ''' others, or switching the display language alone would turn a valid lookup into an
    ''' out-of-range one.
    ''' </summary>
    Public _ATSState_TW() As String = {"負載斷開", "市電帶載", "發電帶載", "分閘", _
       "開關轉換", "市電合閘", "發電合閘", "等待分閘", "等待發電合閘", "等待市電合閘", "正常"}

    ''' <summary>
    ''' English ATS state names at the same positions as the Chinese tables: index 3 is "Breaker
    ''' Opening", index 6 is "Gen Breaker Closed" and index 10 is "Normal". The three "Wait ..."
    ''' entries at indexes 7, 8 and 9 mean waiting to open, waiting for the generator breaker to
    ''' close and waiting for the mains breaker to close. They match 等待分閘, 等待發電合閘 and 等待市電合閘 in that
    ''' order.
    ''' </summary>
    Public _ATSState_E() As String = {"Close Load", "Mains Load", "Gen Load", "Breaker Opening", _
      "Transfer Rest", "Mains Breaker Closed", "Gen Breaker Closed", "Wait Opening", "Wait Gen Close", "Wait Mains Close", "Normal"}

#End Region

#End Region


#End Region
    '模拟量输入定义
    '油压、温度、传感器
    Public _Pressure_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 保留", "03 保留", "04 VDO 10Bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10Bar", _
      "08 SGX", "09 SGD", "10 SGH", "11 VDO 5Bar", "12 DATCON 5Bar", "13 DATCON 7Bar", "14 SUZUKI", "15 PRO"}

    ''' <summary>
    ''' Traditional Chinese pressure-sensor curve list: 16 entries numbered 00 to 15, each prefix
    ''' equal to its index. Entry 00 means no sensor, entry 01 is a user-defined resistance curve,
    ''' and 02 and 03 are reserved gaps that keep the named curves from 04 onward at their numbers.
    ''' Some makers appear with more than one range, so a maker name alone does not identify an
    ''' entry. VDO sits at 04 (10Bar) and 11 (5Bar), and DATCON at 07, 12 and 13.
    ''' </summary>
    Public _Pressure_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 保留", "03 保留", "04 VDO 10Bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10Bar", _
      "08 SGX", "09 SGD", "10 SGH", "11 VDO 5Bar", "12 DATCON 5Bar", "13 DATCON 7Bar", "14 SUZUKI", "15 PRO"}

    ''' <summary>
    ''' English pressure-sensor curve list, matching the Chinese ones index for index. It cannot be
    ''' swapped with the temperature tables, even though both hold 16 entries with matching makers
    ''' at 04 to 10. At index 11 this table holds "11 VDO 5Bar" while the temperature tables hold
    ''' "11 PT100", and indexes 12 to 15 differ as well. A pressure setting looked up in a
    ''' temperature table would therefore show the wrong curve from 11 upward.
    ''' </summary>
    Public _Pressure_E() As String = {"00 Not Used", "01 User Configured(Resistance)", "02 Reserved", "03 Reserved", "04 VDO 10Bar", "05 CURTIS", "06 VOLVO-EC", "07 DATCON 10Bar", _
       "08 SGX", "09 SGD", "10 SGH", "11 VDO 5Bar", "12 DATCON 5Bar", "13 DATCON 7Bar", "14 SUZUKI", "15 PRO"}

    ''' <summary>
    ''' Simplified Chinese temperature-sensor curve list: 16 entries numbered 00 to 15, each prefix
    ''' equal to its index. As in the pressure tables, 00 means not used, 01 is a user-defined
    ''' resistance curve, and 02 and 03 are reserved. Here 11 is PT100, 12 is SUZUKI and 13 is PRO.
    ''' Entries 14 and 15 are reserved, which keeps the length at 16, the same as the pressure
    ''' lists.
    ''' </summary>
    Public _Temperature_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 保留", "03 保留", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", _
      "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 SUZUKI", "13 PRO", "14 保留", "15 保留"}

    ''' <summary>
    ''' Traditional Chinese temperature curves, in the same order and length as the simplified
    ''' table. Only entries 00 to 03, 14 and 15 carry Chinese text. The maker entries from 04 to 13
    ''' read the same in all three languages, so an edit to one of them has to be repeated
    ''' identically in each table.
    ''' </summary>
    Public _Temperature_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 保留", "03 保留", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", _
      "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 SUZUKI", "13 PRO", "14 保留", "15 保留"}

    ''' <summary>
    ''' English temperature curves, aligned index for index with the Chinese ones. Index 7 here
    ''' reads "07 DATCON", while the pressure tables put "07 DATCON 10Bar" at the same index. The
    ''' same index in the two kinds of table can name related but different curves, so each kind
    ''' must be read from its own table.
    ''' </summary>
    Public _Temperature_E() As String = {"00 Not Used", "01 User Configured(Resistance)", "02 Reserved", "03 Reserved", "04 VDO", "05 CURTIS", "06 VOLVO-EC", "07 DATCON", _
      "08 SGX", "09 SGD", "10 SGH", "11 PT100", "12 SUZUKI", "13 PRO", "14 Reserved", "15 Reserved"}

#Region " PLC报警 "

    ''' <summary>
    ''' Simplified Chinese PLC alarm texts. Unlike the other tables, these strings carry no number,
    ''' so array position is the only link between an alarm and its text. The list runs in blocks:
    ''' shutdown alarms (停机) first, then trip-and-stop alarms (跳闸停机), then trip-without-stop alarms
    ''' (跳闸不停机), then warnings (警告). It ends with PLC functions 1 to 20. The "保留" slots hold places
    ''' within and between the blocks. Removing one would shift every later alarm onto the wrong
    ''' text.
    ''' </summary>
    Public _PLCAlarmStr_C() As String = {"紧急停机报警", "超速报警停机", "欠速报警停机", "速度信号丢失报警", "交流过频报警停机", _
        "交流欠频停机", "发电过压停机", "交流欠压停机", "起动失败报警", "交流过流停机", _
        "维护时间到报警停机", "ECU报警停机", "交流逆功率报警停机", "交流过功率报警停机", "温度高输入报警停机", _
        "油压低输入报警停机", "ECU通信失败报警停机", "MSC ID错误报警停机", "电压总线错误报警停机", "交流相序错误报警停机", _
        "电压总线相序错误停机", "电流不平衡报警停机", "接地故障报警停机", "失磁故障报警停机", "温度传感器开路", "温度高报警停机", _
        "保留", "直流过压停机", "油压传感器开路", "保留", "油压低报警停机", "直流欠压停机", "液位传感器开路", "保留", _
        "保留", "直流过流停机", "可编程传感器1开路", "可编程1高报警停机", "可编程1低报警停机", "直流过功率报警停机", "可编程传感器2开路", "可编程2高报警停机", "可编程2低报警停机", "保留", _
        "保留", "保留", "保留", "保留", "输入模块1通信失败", "输入模块1排气温度高", "输入模块1传感器15开路", "输入模块1传感器15高", "输入模块1传感器15低", "输入模块1传感器16开路", _
        "输入模块1传感器16高", "输入模块1传感器16低", "输入模块1传感器17开路", "输入模块1传感器17高", "输入模块1传感器17低", "输入模块1传感器18开路", "输入模块1传感器18高", "输入模块1传感器18低", "输入模块1传感器19开路", "输入模块1传感器19高", _
        "输入模块1传感器19低", "输入模块1传感器20开路", "输入模块1传感器20高", "输入模块1传感器20低", "输入模块1传感器21开路", "输入模块1传感器21高", "输入模块1传感器21低", "输入模块1传感器22开路", "输入模块1传感器22高", "输入模块1传感器22低", _
        "输入模块1传感器23开路", "输入模块1传感器23高", "输入模块1传感器23低", "输入模块1传感器24开路", "输入模块1传感器24高", "输入模块1传感器24低", "输入模块2通信失败", "输入模块2排气温度高", "输入模块2传感器15开路", "输入模块2传感器15高", _
        "输入模块2传感器15低", "输入模块2传感器16开路", "输入模块2传感器16高", "输入模块2传感器16低", "输入模块2传感器17开路", "输入模块2传感器17高", "输入模块2传感器17低", "输入模块2传感器18开路", "输入模块2传感器18高", "输入模块2传感器18低", _
        "输入模块2传感器19开路", "输入模块2传感器19高", "输入模块2传感器19低", "输入模块2传感器20开路", "输入模块2传感器20高", "输入模块2传感器20低", "输入模块2传感器21开路", "输入模块2传感器21高", "输入模块2传感器21低", "输入模块2传感器22开路", _
        "输入模块2传感器22高", "输入模块2传感器22低", "输入模块2传感器23开路", "输入模块2传感器23高", "输入模块2传感器23低", "输入模块2传感器24开路", "输入模块2传感器24高", "输入模块2传感器24低", "输入口1停机", "输入口2停机", _
        "输入口3停机", "输入口4停机", "输入口5停机", "输入口6停机", "输入口7停机", "输入口8停机", "保留", "保留", "保留", "保留", _
        "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", _
        "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
        "保留", "保留", "扩展开关输入通信失败", "扩展开关输出通信失败", "扩展开关输入1", "扩展开关输入2", "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", "扩展开关输入6", _
        "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", _
        "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
        "保留", "保留", "交流过流跳闸停机", "维护时间到跳闸停机", "交流逆功率跳闸停机", "交流过功率跳闸停机", "输入口1跳闸停机", "输入口2跳闸停机", "输入口3跳闸停机", "输入口4跳闸停机", _
        "输入口5跳闸停机", "输入口6跳闸停机", "输入口7跳闸停机", "输入口8跳闸停机", "保留", "保留", "扩展开关输入通信失败", "扩展开关输出通信失败", "PLC功能1", "PLC功能2", _
        "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
        "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", "直流过流跳闸停机", "直流过功率跳闸停机", _
        "扩展开关输入1", "扩展开关输入2", "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", "扩展开关输入6", "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", _
        "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", "市电过频跳闸停机", "市电欠频跳闸停机", "市电过压跳闸停机", "市电欠压跳闸停机", _
        "市电频率变化跳闸停机", "市电矢量漂移跳闸停机", "同步失败跳闸停机", "失磁故障跳闸停机", "接地故障跳闸停机", "电流不平衡跳闸停机", "交流过流跳闸不停机", "维护时间到跳闸不停机", "交流逆功率跳闸不停机", "交流过功率跳闸不停机", _
        "输入口1跳闸不停机", "输入口2跳闸不停机", "输入口3跳闸不停机", "输入口4跳闸不停机", "输入口5跳闸不停机", "输入口6跳闸不停机", "输入口7跳闸不停机", "输入口8跳闸不停机", "保留", "保留", _
        "扩展开关输入通信失败", "扩展开关输出通信失败", "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
        "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", _
        "PLC功能19", "PLC功能20", "保留", "保留", "扩展开关输入1", "扩展开关输入2", "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", "扩展开关输入6", _
        "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", _
        "直流过流跳闸不停机", "直流过功率跳闸不停机", "发电容量不足", "市电开关失败", "发电开关失败", "MSC模块少跳闸不停机", "失磁故障跳闸不停机", "接地故障跳闸不停机", "电流不平衡跳闸不停机", "同步失败跳闸不停机", _
        "超速警告", "欠速警告", "速度信号丢失警告", "交流过频警告", "交流欠频警告", "交流过压警告", "交流欠压警告", "交流过流警告", "停机失败警告", "充电失败警告", _
        "电池过压警告", "电池欠压警告", "维护时间到警告", "交流逆功率警告", "交流过功率警告", "ECU警告", "交流缺相警告 ", "交流逆相序警告", "同步失败警告", "电流不平衡警告", _
        "接地故障警告", "失磁故障警告", "市电开关失败警告", "发电开关失败警告", "温度传感器开路", "温度高警告", "保留", "GOV达到限制值", "油压传感器开路", "保留", _
        "油压低警告", "AVR达到限制值", "液位传感器开路", "保留", "液位低警告", "保留", "可编程传感器1开路", "可编程传感器1高", "可编程传感器1低", "直流过压警告", _
        "可编程传感器2开路", "可编程传感器2高", "可编程传感器2低", "直流欠压警告", "保留", "保留", "保留", "直流过流警告", "输入模块1通信失败", "输入模块1排气温度高", _
        "输入模块1传感器15开路", "输入模块1传感器15高", "输入模块1传感器15低", "输入模块1传感器16开路", "输入模块1传感器16高", "输入模块1传感器16低", "输入模块1传感器17开路", "输入模块1传感器17高", "输入模块1传感器17低", "输入模块1传感器18开路", _
        "输入模块1传感器18高", "输入模块1传感器18低", "输入模块1传感器19开路", "输入模块1传感器19高", "输入模块1传感器19低", "输入模块1传感器20开路", "输入模块1传感器20高", "输入模块1传感器20低", "输入模块1传感器21开路", "输入模块1传感器21高", _
        "输入模块1传感器21低", "输入模块1传感器22开路", "输入模块1传感器22高", "输入模块1传感器22低", "输入模块1传感器23开路", "输入模块1传感器23高", "输入模块1传感器23低", "输入模块1传感器24开路", "输入模块1传感器24高", "输入模块1传感器24低", _
        "输入模块2通信失败", "输入模块2排气温度高", "输入模块2传感器15开路", "输入模块2传感器15高", "输入模块2传感器15低", "输入模块2传感器16开路", "输入模块2传感器16高", "输入模块2传感器16低", "输入模块2传感器17开路", "输入模块2传感器17高", _
        "输入模块2传感器17低", "输入模块2传感器18开路", "输入模块2传感器18高", "输入模块2传感器18低", "输入模块2传感器19开路", "输入模块2传感器19高", "输入模块2传感器19低", "输入模块2传感器20开路", "输入模块2传感器20高", "输入模块2传感器20低", _
        "输入模块2传感器21开路", "输入模块2传感器21高", "输入模块2传感器21低", "输入模块2传感器22开路", "输入模块2传感器22高", "输入模块2传感器22低", "输入模块2传感器23开路", "输入模块2传感器23高", "输入模块2传感器23低", "输入模块2传感器24开路", _
        "输入模块2传感器24高", "输入模块2传感器24低", "直流过功率警告", "扩展开关输入通信失败", "扩展开关输出通信失败", "扩展开关输入1", "扩展开关输入2", "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", _
        "扩展开关输入6", "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", "扩展开关输入14", "扩展开关输入15", _
        "扩展开关输入16", "市电过频警告", "市电欠频警告", "市电过压警告", "市电欠压警告", "市电频率变化警告", "市电矢量漂移警告", "频率误差大警告", "MSC模块少警告", "保留", _
        "保留", "保留", "保留", "保留", "输入口1警告", "输入口2警告", "输入口3警告", "输入口4警告", "输入口5警告", "输入口6警告", _
        "输入口7警告", "输入口8警告", "保留", "保留", "电池组过压警告", "电池组欠压警告", "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
        "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", _
        "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20"}

    ''' <summary>
    ''' Traditional Chinese PLC alarm texts, entry for entry the same as the simplified list. Many
    ''' texts repeat across blocks: "PLC功能1" and "擴展開關輸入1" each appear in the shutdown,
    ''' trip-and-stop, trip and warning blocks. A text therefore never picks out a single index. A
    ''' reverse lookup by text, such as Array.IndexOf, would return only the first match, the one in
    ''' the shutdown block.
    ''' </summary>
    Public _PLCAlarmStr_TW() As String = {"緊急停機報警", "超速報警停機", "欠速報警停機", "速度信號丟失報警", "交流過頻報警停機", _
       "交流欠頻停機", "發電過壓停機", "交流欠壓停機", "起動失敗報警", "交流過流停機", _
       "維護時間到報警停機", "ECU報警停機", "交流逆功率報警停機", "交流過功率報警停機", "溫度高輸入報警停機", _
       "油壓低輸入報警停機", "ECU通信失敗報警停機", "MSC ID錯誤報警停機", "電壓總線錯誤報警停機", "交流相序錯誤報警停機", _
       "電壓總線相序錯誤停機", "電流不平衡報警停機", "接地故障報警停機", "失磁故障報警停機", "溫度傳感器開路", "溫度高報警停機", _
       "保留", "直流過壓停機", "油壓傳感器開路", "保留", "油壓低報警停機", "直流欠壓停機", "液位傳感器開路", "保留", _
       "保留", "直流過流停機", "可編程傳感器1開路", "可編程1高報警停機", "可編程1低報警停機", "直流過功率報警停機", "可編程傳感器2開路", "可編程2高報警停機", "可編程2低報警停機", "保留", _
       "保留", "保留", "保留", "保留", "輸入模塊1通信失敗", "輸入模塊1排氣溫度高", "輸入模塊1傳感器15開路", "輸入模塊1傳感器15高", "輸入模塊1傳感器15低", "輸入模塊1傳感器16開路", _
       "輸入模塊1傳感器16高", "輸入模塊1傳感器16低", "輸入模塊1傳感器17開路", "輸入模塊1傳感器17高", "輸入模塊1傳感器17低", "輸入模塊1傳感器18開路", "輸入模塊1傳感器18高", "輸入模塊1傳感器18低", "輸入模塊1傳感器19開路", "輸入模塊1傳感器19高", _
       "輸入模塊1傳感器19低", "輸入模塊1傳感器20開路", "輸入模塊1傳感器20高", "輸入模塊1傳感器20低", "輸入模塊1傳感器21開路", "輸入模塊1傳感器21高", "輸入模塊1傳感器21低", "輸入模塊1傳感器22開路", "輸入模塊1傳感器22高", "輸入模塊1傳感器22低", _
       "輸入模塊1傳感器23開路", "輸入模塊1傳感器23高", "輸入模塊1傳感器23低", "輸入模塊1傳感器24開路", "輸入模塊1傳感器24高", "輸入模塊1傳感器24低", "輸入模塊2通信失敗", "輸入模塊2排氣溫度高", "輸入模塊2傳感器15開路", "輸入模塊2傳感器15高", _
       "輸入模塊2傳感器15低", "輸入模塊2傳感器16開路", "輸入模塊2傳感器16高", "輸入模塊2傳感器16低", "輸入模塊2傳感器17開路", "輸入模塊2傳感器17高", "輸入模塊2傳感器17低", "輸入模塊2傳感器18開路", "輸入模塊2傳感器18高", "輸入模塊2傳感器18低", _
       "輸入模塊2傳感器19開路", "輸入模塊2傳感器19高", "輸入模塊2傳感器19低", "輸入模塊2傳感器20開路", "輸入模塊2傳感器20高", "輸入模塊2傳感器20低", "輸入模塊2傳感器21開路", "輸入模塊2傳感器21高", "輸入模塊2傳感器21低", "輸入模塊2傳感器22開路", _
       "輸入模塊2傳感器22高", "輸入模塊2傳感器22低", "輸入模塊2傳感器23開路", "輸入模塊2傳感器23高", "輸入模塊2傳感器23低", "輸入模塊2傳感器24開路", "輸入模塊2傳感器24高", "輸入模塊2傳感器24低", "輸入口1停機", "輸入口2停機", _
       "輸入口3停機", "輸入口4停機", "輸入口5停機", "輸入口6停機", "輸入口7停機", "輸入口8停機", "保留", "保留", "保留", "保留", _
       "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", _
       "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
       "保留", "保留", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", "擴展開關輸入1", "擴展開關輸入2", "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", "擴展開關輸入6", _
       "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", _
       "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
       "保留", "保留", "交流過流跳閘停機", "維護時間到跳閘停機", "交流逆功率跳閘停機", "交流過功率跳閘停機", "輸入口1跳閘停機", "輸入口2跳閘停機", "輸入口3跳閘停機", "輸入口4跳閘停機", _
       "輸入口5跳閘停機", "輸入口6跳閘停機", "輸入口7跳閘停機", "輸入口8跳閘停機", "保留", "保留", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", "PLC功能1", "PLC功能2", _
       "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
       "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", "直流過流跳閘停機", "直流過功率跳閘停機", _
       "擴展開關輸入1", "擴展開關輸入2", "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", "擴展開關輸入6", "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", _
       "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", "市電過頻跳閘停機", "市電欠頻跳閘停機", "市電過壓跳閘停機", "市電欠壓跳閘停機", _
       "市電頻率變化跳閘停機", "市電矢量漂移跳閘停機", "同步失敗跳閘停機", "失磁故障跳閘停機", "接地故障跳閘停機", "電流不平衡跳閘停機", "交流過流跳閘不停機", "維護時間到跳閘不停機", "交流逆功率跳閘不停機", "交流過功率跳閘不停機", _
       "輸入口1跳閘不停機", "輸入口2跳閘不停機", "輸入口3跳閘不停機", "輸入口4跳閘不停機", "輸入口5跳閘不停機", "輸入口6跳閘不停機", "輸入口7跳閘不停機", "輸入口8跳閘不停機", "保留", "保留", _
       "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
       "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", _
       "PLC功能19", "PLC功能20", "保留", "保留", "擴展開關輸入1", "擴展開關輸入2", "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", "擴展開關輸入6", _
       "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", _
       "直流過流跳閘不停機", "直流過功率跳閘不停機", "發電容量不足", "市電開關失敗", "發電開關失敗", "MSC模塊少跳閘不停機", "失磁故障跳閘不停機", "接地故障跳閘不停機", "電流不平衡跳閘不停機", "同步失敗跳閘不停機", _
       "超速警告", "欠速警告", "速度信號丟失警告", "交流過頻警告", "交流欠頻警告", "交流過壓警告", "交流欠壓警告", "交流過流警告", "停機失敗警告", "充電失敗警告", _
       "電池過壓警告", "電池欠壓警告", "維護時間到警告", "交流逆功率警告", "交流過功率警告", "ECU警告", "交流缺相警告 ", "交流逆相序警告", "同步失敗警告", "電流不平衡警告", _
       "接地故障警告", "失磁故障警告", "市電開關失敗警告", "發電開關失敗警告", "溫度傳感器開路", "溫度高警告", "保留", "GOV達到限制值", "油壓傳感器開路", "保留", _
       "油壓低警告", "AVR達到限制值", "液位傳感器開路", "保留", "液位低警告", "保留", "可編程傳感器1開路", "可編程傳感器1高", "可編程傳感器1低", "直流過壓警告", _
       "可編程傳感器2開路", "可編程傳感器2高", "可編程傳感器2低", "直流欠壓警告", "保留", "保留", "保留", "直流過流警告", "輸入模塊1通信失敗", "輸入模塊1排氣溫度高", _
       "輸入模塊1傳感器15開路", "輸入模塊1傳感器15高", "輸入模塊1傳感器15低", "輸入模塊1傳感器16開路", "輸入模塊1傳感器16高", "輸入模塊1傳感器16低", "輸入模塊1傳感器17開路", "輸入模塊1傳感器17高", "輸入模塊1傳感器17低", "輸入模塊1傳感器18開路", _
       "輸入模塊1傳感器18高", "輸入模塊1傳感器18低", "輸入模塊1傳感器19開路", "輸入模塊1傳感器19高", "輸入模塊1傳感器19低", "輸入模塊1傳感器20開路", "輸入模塊1傳感器20高", "輸入模塊1傳感器20低", "輸入模塊1傳感器21開路", "輸入模塊1傳感器21高", _
       "輸入模塊1傳感器21低", "輸入模塊1傳感器22開路", "輸入模塊1傳感器22高", "輸入模塊1傳感器22低", "輸入模塊1傳感器23開路", "輸入模塊1傳感器23高", "輸入模塊1傳感器23低", "輸入模塊1傳感器24開路", "輸入模塊1傳感器24高", "輸入模塊1傳感器24低", _
       "輸入模塊2通信失敗", "輸入模塊2排氣溫度高", "輸入模塊2傳感器15開路", "輸入模塊2傳感器15高", "輸入模塊2傳感器15低", "輸入模塊2傳感器16開路", "輸入模塊2傳感器16高", "輸入模塊2傳感器16低", "輸入模塊2傳感器17開路", "輸入模塊2傳感器17高", _
       "輸入模塊2傳感器17低", "輸入模塊2傳感器18開路", "輸入模塊2傳感器18高", "輸入模塊2傳感器18低", "輸入模塊2傳感器19開路", "輸入模塊2傳感器19高", "輸入模塊2傳感器19低", "輸入模塊2傳感器20開路", "輸入模塊2傳感器20高", "輸入模塊2傳感器20低", _
       "輸入模塊2傳感器21開路", "輸入模塊2傳感器21高", "輸入模塊2傳感器21低", "輸入模塊2傳感器22開路", "輸入模塊2傳感器22高", "輸入模塊2傳感器22低", "輸入模塊2傳感器23開路", "輸入模塊2傳感器23高", "輸入模塊2傳感器23低", "輸入模塊2傳感器24開路", _
       "輸入模塊2傳感器24高", "輸入模塊2傳感器24低", "直流過功率警告", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", "擴展開關輸入1", "擴展開關輸入2", "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", _
       "擴展開關輸入6", "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", "擴展開關輸入14", "擴展開關輸入15", _
       "擴展開關輸入16", "市電過頻警告", "市電欠頻警告", "市電過壓警告", "市電欠壓警告", "市電頻率變化警告", "市電矢量漂移警告", "頻率誤差大警告", "MSC模塊少警告", "保留", _
       "保留", "保留", "保留", "保留", "輸入口1警告", "輸入口2警告", "輸入口3警告", "輸入口4警告", "輸入口5警告", "輸入口6警告", _
       "輸入口7警告", "輸入口8警告", "保留", "保留", "電池組過壓警告", "電池組欠壓警告", "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
       "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", _
       "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20"}

    ''' <summary>
    ''' English PLC alarm texts, in the same order as the Chinese lists. The English names drop the
    ''' Chinese block suffixes, so many texts are identical across blocks. "AC Over Current" appears
    ''' in the shutdown, trip-and-stop, trip and warning blocks, and "Maintenance Due" appears four
    ''' times. In this table, only the position tells a shutdown from a trip or a warning, and a
    ''' text can never be turned back into an index.
    ''' </summary>
    Public _PLCAlarmStr_E() As String = {"Emergency Stop", "Over Speed", "Under Speed", "Loss of Speed Signal", "AC Over Frequency", _
         "AC Under Frequency", "AC Over Voltage", "AC Under Voltage", "Fail to Start", "AC Over Current", _
         "Maintenance Due", "ECU Shutdown", "AC Reverse Power", "AC Over Power", "High Temp Input", _
         "Low Oil Pressure Input", "ECU Com Fail Shutdown", "MSC ID Error", "Volt Bus Error", "AC Phase Seq Wrong", _
         "Bus Phase Seq Wrong", "Current Unbalanced", "Earth Fault", "Loss of Excitation", "Temp Sensor Open", "High Temp Shutdown", _
         "Reserved", "DC Over Voltage", "Pressure Sensor Open", "Reserved", "Low OP Shutdown", "DC Under Voltage", "Level Sensor Open", "Reserved", _
         "Reserved", "DC Over Current", "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "DC Over Power Shutdown", "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", _
         "Reserved", "Reserved", "Reserved", "Reserved", "EXP 1 Com Fail", "EXP 1 ExhaustTempHigh", "EXP 1 Sensor 15 Open", "EXP 1 Sensor 15 High", "EXP 1 Sensor 15 Low", "EXP 1 Sensor 16 Open", _
         "EXP 1 Sensor 16 High", "EXP 1 Sensor 16 Low", "EXP 1 Sensor 17 Open", "EXP 1 Sensor 17 High", "EXP 1 Sensor 17 Low", "EXP 1 Sensor 18 Open", "EXP 1 Sensor 18 High", "EXP 1 Sensor 18 Low", "EXP 1 Sensor 19 Open", "EXP 1 Sensor 19 High", _
         "EXP 1 Sensor 19 Low", "EXP 1 Sensor 20 Open", "EXP 1 Sensor 20 High", "EXP 1 Sensor 20 Low", "EXP 1 Sensor 21 Open", "EXP 1 Sensor 21 High", "EXP 1 Sensor 21 Low", "EXP 1 Sensor 22 Open", "EXP 1 Sensor 22 High", "EXP 1 Sensor 22 Low", _
         "EXP 1 Sensor 23 Open", "EXP 1 Sensor 23 High", "EXP 1 Sensor 23 Low", "EXP 1 Sensor 24 Open", "EXP 1 Sensor 24 High", "EXP 1 Sensor 24 Low", "EXP 2 Com Fail", "EXP 2 ExhaustTempHigh", "EXP 2 Sensor 15 Open", "EXP 2 Sensor 15 High", _
         "EXP 2 Sensor 15 Low", "EXP 2 Sensor 16 Open", "EXP 2 Sensor 16 High", "EXP 2 Sensor 16 Low", "EXP 2 Sensor 17 Open", "EXP 2 Sensor 17 High", "EXP 2 Sensor 17 Low", "EXP 2 Sensor 18 Open", "EXP 2 Sensor 18 High", "EXP 2 Sensor 18 Low", _
         "EXP 2 Sensor 19 Open", "EXP 2 Sensor 19 High", "EXP 2 Sensor 19 Low", "EXP 2 Sensor 20 Open", "EXP 2 Sensor 20 High", "EXP 2 Sensor 20 Low", "EXP 2 Sensor 21 Open", "EXP 2 Sensor 21 High", "EXP 2 Sensor 21 Low", "EXP 2 Sensor 22 Open", _
         "EXP 2 Sensor 22 High", "EXP 2 Sensor 22 Low", "EXP 2 Sensor 23 Open", "EXP 2 Sensor 23 High", "EXP 2 Sensor 23 Low", "EXP 2 Sensor 24 Open", "EXP 2 Sensor 24 High", "EXP 2 Sensor 24 Low", "Input 1 Shutdown", "Input 2 Shutdown", _
         "Input 3 Shutdown", "Input 4 Shutdown", "Input 5 Shutdown", "Input 6 Shutdown", "Input 7 Shutdown", "Input 8 Shutdown", "Reserved", "Reserved", "Reserved", "Reserved", _
         "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", "PLC Function 9", "PLC Function 10", _
         "PLC Function 11", "PLC Function 12", "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20", _
         "Reserved", "Reserved", "Exp DI Com Fail", "Exp DOUT Com Fail", "Exp DI Input 1", "Exp DI Input 2", "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", "Exp DI Input 6", _
         "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", _
         "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
         "Reserved", "Reserved", "AC Over Current", "Maintenance Due", "AC Reverse Power", "AC Over Power", "Input 1 Trip and Stop", "Input 2 Trip and Stop", "Input 3 Trip and Stop", "Input 4 Trip and Stop", _
         "Input 5 Trip and Stop", "Input 6 Trip and Stop", "Input 7 Trip and Stop", "Input 8 Trip and Stop", "Reserved", "Reserved", "Exp DI Com Fail", "Exp DOUT Com Fail", "PLC Function 1", "PLC Function 2", _
         "PLC Function 3", "PLC Function 4", "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", _
         "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20", "DC Over Current", "DC Over Power", _
         "Exp DI Input 1", "Exp DI Input 2", "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", "Exp DI Input 6", "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", _
         "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", "Mains Over Freq", "Mains Under Freq", "Mains Over Voltage", "Mains Under Voltage", _
         "Mains ROCOF", "Mains Vector Shift", "Fail to Sync ", "Loss of Excitation", "Earth Fault", "Current Unbalanced", "AC Over Current", "Maintenance Due", "AC Reverse Power", "AC Over Power", _
         "Input 1 Trip", "Input 2 Trip", "Input 3 Trip", "Input 4 Trip", "Input 5 Trip", "Input 6 Trip", "Input 7 Trip", "Input 8 Trip", "Reserved", "Reserved", _
         "Exp DI Com Fail", "Exp DOUT Com Fail", "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", _
         "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", "PLC Function 17", "PLC Function 18", _
         "PLC Function 19", "PLC Function 20", "Reserved", "Reserved", "Exp DI Input 1", "Exp DI Input 2", "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", "Exp DI Input 6", _
         "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", _
         "DC Over Current", "DC Over Power", "Gen Capacity Insuffice ", "Mains Breaker Fail", "Gen Breaker Fail", "MSC Too Few Sets", "Loss of Excitation", "Earth Fault", "Current Unbalanced", "Fail to Sync", _
         "Over Speed", "Under Speed", "Loss Of Speed", "AC Over Frequency", "AC Under Frequency", "AC Over Voltage", "AC Under Voltage", "AC Over Current", "Fail to Stop", "Charge Alternator Failure", _
         "Battery Over Volt", "Battery Under Volt", "Maintenance Due", "AC Reverse Power", "AC Over Power", "ECU Warn", "AC  Loss Of Phase", "AC Phase Rotation", "Fail to Sync ", "Current Unbalanced", _
         "Earth Fault", "Loss of Excitation", "Mains Breaker Fail", "Gen Breaker Fail", "Temp Sensor Open", "High Temp Warn", "Reserved", "GOV Reach Limit", "Pressure Sensor Open", "Reserved", _
         "Low OP Warn", "AVR Reach Limit", "Level Sensor Open", "Reserved", "Low Level Warn", "Reserved", "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "DC Over Voltage", _
         "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "DC Under Voltage", "Reserved", "Reserved", "Reserved", "DC Over Current", "EXP 1 Com Fail", "EXP 1 ExhaustTempHigh", _
         "EXP 1 Sensor 15 Open", "EXP 1 Sensor 15 High", "EXP 1 Sensor 15 Low", "EXP 1 Sensor 16 Open", "EXP 1 Sensor 16 High", "EXP 1 Sensor 16 Low", "EXP 1 Sensor 17 Open", "EXP 1 Sensor 17 High", "EXP 1 Sensor 17 Low", "EXP 1 Sensor 18 Open", _
         "EXP 1 Sensor 18 High", "EXP 1 Sensor 18 Low", "EXP 1 Sensor 19 Open", "EXP 1 Sensor 19 High", "EXP 1 Sensor 19 Low", "EXP 1 Sensor 20 Open", "EXP 1 Sensor 20 High", "EXP 1 Sensor 20 Low", "EXP 1 Sensor 21 Open", "EXP 1 Sensor 21 High", _
         "EXP 1 Sensor 21 Low", "EXP 1 Sensor 22 Open", "EXP 1 Sensor 22 High", "EXP 1 Sensor 22 Low", "EXP 1 Sensor 23 Open", "EXP 1 Sensor 23 High", "EXP 1 Sensor 23 Low", "EXP 1 Sensor 24 Open", "EXP 1 Sensor 24 High", "EXP 1 Sensor 24 Low", _
         "EXP 2 Com Fail", "EXP 2 ExhaustTempHigh", "EXP 2 Sensor 15 Open", "EXP 2 Sensor 15 High", "EXP 2 Sensor 15 Low", "EXP 2 Sensor 16 Open", "EXP 2 Sensor 16 High", "EXP 2 Sensor 16 Low", "EXP 2 Sensor 17 Open", "EXP 2 Sensor 17 High", _
         "EXP 2 Sensor 17 Low", "EXP 2 Sensor 18 Open", "EXP 2 Sensor 18 High", "EXP 2 Sensor 18 Low", "EXP 2 Sensor 19 Open", "EXP 2 Sensor 19 High", "EXP 2 Sensor 19 Low", "EXP 2 Sensor 20 Open", "EXP 2 Sensor 20 High", "EXP 2 Sensor 20 Low", _
         "EXP 2 Sensor 21 Open", "EXP 2 Sensor 21 High", "EXP 2 Sensor 21 Low", "EXP 2 Sensor 22 Open", "EXP 2 Sensor 22 High", "EXP 2 Sensor 22 Low", "EXP 2 Sensor 23 Open", "EXP 2 Sensor 23 High", "EXP 2 Sensor 23 Low", "EXP 2 Sensor 24 Open", _
         "EXP 2 Sensor 24 High", "EXP 2 Sensor 24 Low", "DC Over Power Warn", "Exp DI Com Fail", "Exp DOUT Com Fail", "Exp DI Input 1", "Exp DI Input 2", "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", _
         "Exp DI Input 6", "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", "Exp DI Input 14", "Exp DI Input 15", _
         "Exp DI Input 16", "Mains Over Freq", "Mains Under Freq", "Mains Over Voltage", "Mains Under Voltage", "Mains ROCOF", "Mains Vector Shift", "Freq Error Too High", "MSC Too Few Sets", "Reserved", _
         "Reserved", "Reserved", "Reserved", "Reserved", "Input 1 Warning", "Input 2 Warning", "Input 3 Warning", "Input 4 Warning", "Input 5 Warning", "Input 6 Warning", _
         "Input 7 Warning", "Input 8 Warning", "Reserved", "Reserved", "Batt. Pack Over Volt", "Batt. Pack Under Volt", "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", _
         "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", "PLC Function 13", "PLC Function 14", _
         "PLC Function 15", "PLC Function 16", "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20"}

#End Region


#Region " 系统配置 "

    'ini配置

    Public Sub New(ByVal strName As String)
        ' Stores the caller's name in _ConName. Before this body runs, Visual Basic calls the
        ' parameterless Controller base constructor and then runs the field initializers above.
        ' Every label table is therefore already filled by the time the name is stored, and the
        ' constructor does nothing more.
        _ConName = strName
    End Sub

#End Region
End Class
