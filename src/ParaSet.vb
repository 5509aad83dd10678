''' <summary>
''' Message texts and the name tables that the pages and the configuration printout index by a
''' configuration value. Each table comes three times, with the same meaning at the same index:
''' _C simplified Chinese, _TW traditional Chinese, _E English. Common.Info picks the message
''' table by InitValue(1).
''' </summary>
Public Module ParaSet
    Public Enum info_Text
        新建
        保存
        警告
        提示
        错误
        确定要取消
        未连接
        密码错误或无权操作
        读取配置完成
        读取配置数据错误
        读取数据失败
        写入数据失败
        模块配置写入完成
        误差太大_不能写入
        传感器公共端是否已接地
        文件保存成功
        打开文件时出错
        文件错误请与厂家联系
        缺少字库文件_请与厂家联系
        字库不正确_请与厂家联系
        字库不正确是否重写字库
        字库超限
        写字库失败
        清空字库成功
        清空字库失败
        恢复成功
        恢复失败
        读历史记录成功
        读历史记录失败
        清除历史记录成功
        清除历史记录失败
        开停机事件
        停机报警事件
        跳闸停机报警
        跳闸报警2
        模块状态事件
        打印发生错误
        打印完毕
        网络检测失败
        网络连接超时
        该型号控制器的测试软件尚未上传
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        ' Frm_GSM compares TextBox6 with info_Text_C(48), info_Text_TW(48) and info_Text_E(48) by
        ' number, so this member keeps 48; 42 to 47 are unused.
        输入站点信息 = 48
    End Enum

    ' Simplified Chinese texts, indexed by info_Text.
    Public info_Text_C() As String = {
        "新建",   '0
        "保存",   '1
        "警告",   '2
        "提示",   '3
        "错误",   '4
        "确定要取消？",   '5
        "未连接",   '6
        "密码错误或无权操作",   '7
        "读取配置完成",   '8
        "读取配置数据错误",   '9
        "读取数据失败",   '10
        "写入数据失败",   '11
        "模块配置写入完成",   '12
        "误差太大，不能写入",   '13
        "传感器公共端是否已接地？",   '14
        "文件保存成功",   '15
        "打开文件时出错",   '16
        "文件错误请与厂家联系",   '17
        "缺少字库文件，请与厂家联系",   '18
        "字库不正确，请与厂家联系",   '19
        "字库不正确是否重写字库？",   '20
        "字库超限",   '21
        "写字库失败",   '22
        "清空字库成功",   '23
        "清空字库失败",   '24
        "恢复成功",   '25
        "恢复失败",   '26
        "读历史记录成功",   '27
        "读历史记录失败",   '28
        "清除历史记录成功",   '29
        "清除历史记录失败",   '30
        "开停机事件",   '31
        "停机报警事件",   '32
        "跳闸停机报警",   '33
        "跳闸报警",   '34
        "模块状态事件",   '35
        "打印发生错误",   '36
        "打印完毕",   '37
        "网络检测失败",   '38
        "网络连接超时",   '39
        "该型号控制器的测试软件尚未上传",   '40
        "用户自定标签中存在以下新的字符，您可以通过USB连接后写入，或者您选择其它字符代替",   '41
        "",   '42
        "",   '43
        "",   '44
        "",   '45
        "",   '46
        "",   '47
        "输入站点信息"   '48
    }
    ' Traditional Chinese texts, same positions as info_Text_C.
    Public info_Text_TW() As String = {
        "新建",   '0
        "保存",   '1
        "警告",   '2
        "提示",   '3
        "錯誤",   '4
        "確定要取消？",   '5
        "未連接",   '6
        "密碼錯誤或無權操作",   '7
        "讀取配置完成",   '8
        "讀取配置數據錯誤",   '9
        "讀取數據失敗",   '10
        "寫入數據失敗",   '11
        "模塊配置寫入完成",   '12
        "誤差太大，不能寫入",   '13
        "傳感器公共端是否已接地？",   '14
        "文件保存成功",   '15
        "打開文件時出錯",   '16
        "文件錯誤請與廠家聯繫",   '17
        "缺少字庫文件，請與廠家聯繫",   '18
        "字庫不正確，請與廠家聯繫",   '19
        "字庫不正確是否重寫字庫？",   '20
        "字庫超限",   '21
        "寫字庫失敗",   '22
        "清空字庫成功",   '23
        "清空字庫失敗",   '24
        "恢復成功",   '25
        "恢復失敗",   '26
        "讀歷史記錄成功",   '27
        "讀歷史記錄失敗",   '28
        "清除歷史記錄成功",   '29
        "清除歷史記錄失敗",   '30
        "開停機事件",   '31
        "停機報警事件",   '32
        "跳閘停機報警",   '33
        "跳閘報警",   '34
        "模塊狀態事件",   '35
        "打印發生錯誤",   '36
        "打印完畢",   '37
        "網絡檢測失敗",   '38
        "網絡連接超時",   '39
        "該型號控制器的測試軟件尚未上傳",   '40
        "用戶自定標籤中存在以下新的字符，您可以通過USB連接後寫入，或者您選擇其它字符代替",   '41
        "",   '42
        "",   '43
        "",   '44
        "",   '45
        "",   '46
        "",   '47
        "輸入站點信息"   '48
    }
    ' English texts, same positions as info_Text_C.
    Public info_Text_E() As String = {
        "New",   '0
        "Save",   '1
        "Warning",   '2
        "Prompt",   '3
        "Error",   '4
        "Are you sure you want to cancel?",   '5
        "Not connected",   '6
        "Wrong password or no permission for this operation",   '7
        "Reading the configuration is complete",   '8
        "Error reading the configuration data",   '9
        "Failed to read data",   '10
        "Failed to write data",   '11
        "Writing the module configuration is complete",   '12
        "Error too large, cannot write",   '13
        "Is the sensor common terminal grounded?",   '14
        "File saved successfully",   '15
        "Error opening the file",   '16
        "File error, please contact the manufacturer",   '17
        "Font library file missing, please contact the manufacturer",   '18
        "Font library incorrect, please contact the manufacturer",   '19
        "Font library incorrect. Rewrite the font library?",   '20
        "Font library over the limit",   '21
        "Failed to write the font library",   '22
        "Font library cleared",   '23
        "Failed to clear the font library",   '24
        "Restored successfully",   '25
        "Restore failed",   '26
        "Event log read successfully",   '27
        "Failed to read the event log",   '28
        "Event log cleared",   '29
        "Failed to clear the event log",   '30
        "Start/Stop Event",   '31
        "Shutdown Alarm Event",   '32
        "Trip and Stop Alarm",   '33
        "Trip Alarm",   '34
        "Module Status Event",   '35
        "An error occurred while printing",   '36
        "Printing finished",   '37
        "Network check failed",   '38
        "Network connection timed out",   '39
        "The test software for this controller model has not been uploaded yet",   '40
        "The user-defined labels contain the following new characters. You can write them after connecting by USB, or choose other characters instead",   '41
        "",   '42
        "",   '43
        "",   '44
        "",   '45
        "",   '46
        "",   '47
        "Enter site information"   '48
    }

    ' Alarm actions in the order of Define.Action (0 报警停机 to 4 指示); the English words are
    ' those of the alarm list headers in the monitor pages.
    Public Action_C() As String = {"报警停机", "跳闸停机", "不停机", "警告", "指示"}
    Public Action_TW() As String = {"報警停機", "跳閘停機", "不停機", "警告", "指示"}
    Public Action_E() As String = {"Shutdown", "Trip and Stop", "Trip", "Warn", "Indication"}

    ' The sensor alarm action (Frm_AIN24_2_Basic, "报警动作") and the alarm action of register 929
    ' in the printout have no list of their own in the code; they use the alarm actions above.
    Public Sensor_Action_C() As String = Action_C
    Public Sensor_Action_TW() As String = Action_TW
    Public Sensor_Action_E() As String = Action_E
    Public AlarmAction_C() As String = Action_C
    Public AlarmAction_TW() As String = Action_TW
    Public AlarmAction_E() As String = Action_E

    ' AC system (register 88 on the generator page, 0 and 77 in the printout). The voltage
    ' calibration divides the reference by 1.732 for 0 and multiplies it for 1, so 0 measures
    ' phase voltages and 1 line voltages.
    Public MainsType_C() As String = {"三相四线", "三相三线"}
    Public MainsType_TW() As String = {"三相四線", "三相三線"}
    Public MainsType_E() As String = {"3P4W", "3P3W"}

    ' Languages in the order of Define.Language.
    Public Language_C() As String = {"简体中文", "英文", "繁体中文"}
    Public Language_TW() As String = {"簡體中文", "英文", "繁體中文"}
    Public Language_E() As String = {"Simplified Chinese", "English", "Traditional Chinese"}

    ' Sensor type: the printout takes the unit of the next register from the temperature table
    ' for 0 and 1, the pressure table for 2 and the percentage table for 3. The words are those
    ' of Mod_Curve.CurveType.
    Public SensorType_C() As String = {"温度", "温度", "压力", "液位"}
    Public SensorType_TW() As String = {"溫度", "溫度", "壓力", "液位"}
    Public SensorType_E() As String = {"Temperature", "Temperature", "Pressure", "Level"}

    ' Rotation state (HGM9560_Monitor, RealTimeData(148)): 0 正常 and 2 停机 as its comments
    ' name them; the code does not name state 1.
    Public MainState_C() As String = {"正常", "", "停机"}
    Public MainState_TW() As String = {"正常", "", "停機"}
    Public MainState_E() As String = {"Normal", "", "Stop"}

    ' No text for the remote start state (HGM9560_Monitor, RealTimeData(144)) is in the code.
    Public RemoteStartState_C() As String = {}
    Public RemoteStartState_TW() As String = {}
    Public RemoteStartState_E() As String = {}
    ' Engine type (register 39), power-on mode (142), input active level (534, 549, ...) and
    ' input range (535, 550, ...) in the printout: the code holds no text for their values, so
    ' each entry is its own number, as far as the models' default configurations reach (39 and
    ' 142 hold 1, the input ranges up to 2).
    Public EngineType_C() As String = {"0", "1"}
    Public EngineType_TW() As String = EngineType_C
    Public EngineType_E() As String = EngineType_C
    Public ShangDianModule_C() As String = {"0", "1"}
    Public ShangDianModule_TW() As String = ShangDianModule_C
    Public ShangDianModule_E() As String = ShangDianModule_C
    Public InputAv_C() As String = {"0"}
    Public InputAv_TW() As String = InputAv_C
    Public InputAv_E() As String = InputAv_C
    Public InputRanage_C() As String = {"0", "1", "2"}
    Public InputRanage_TW() As String = InputRanage_C
    Public InputRanage_E() As String = InputRanage_C
    ' The printout never reaches these two: its slot map skips registers 398, 445 and 488, and
    ' its output branch (684 to 695) sits under a test no register passes. They stay empty.
    Public OutputAv_C() As String = {}
    Public OutputAv_TW() As String = {}
    Public OutputAv_E() As String = {}
    Public Percentage_C() As String = {}
    Public Percentage_TW() As String = {}
    Public Percentage_E() As String = {}
End Module
