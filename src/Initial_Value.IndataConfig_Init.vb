' Builds the factory default parameter table in the shared InitConfig array for the model code
' held in InitValue(0). IndataConfig_Init calls Init_StrName, recreates InitConfig with upper
' bound 3446, and fills it section by section. ICount holds the base index of the current section:
' each slot is written as ICount plus a fixed offset, then ICount advances by that section's
' width. Where defaults differ by model, If chains compare InitValue(0) with literal codes, mainly
' a three-code set (the first If and its ElseIf) and a six-code set (the first six-way Or). From
' index 2870 on, bases are absolute numbers.
Partial Module Initial_Value
    ''' <summary>
    ''' Takes no arguments; InitValue(0) is the only input it reads, so it must hold the model code
    ''' before the call. Any code matching no test gets the Else values everywhere. Each call
    ''' rebuilds the whole table, so calling it again after the model changes replaces every earlier
    ''' default and merges nothing.
    ''' </summary>
    Public Sub IndataConfig_Init()
        ' Running base index. Because each slot's offset is relative to ICount, a section only has
        ' to be consistent within itself. Changing one section's width moves every later section
        ' that still uses the running value, up to the point where absolute bases take over.
        Dim ICount As Integer

        ' Runs before the table is recreated, so any value it stored in InitConfig would be
        ' discarded by the ReDim that follows.
        Init_StrName()

        ' The first section ignores ICount and uses literal indices 0 to 25. ICount is set to 26
        ' right after that section, so this zero only matters if the section is rewritten in
        ' ICount form.
        ICount = 0
        ' ReDim without Preserve allocates indices 0 to 3446 (3447 slots) and drops the old
        ' contents, so every slot this routine skips holds the element type's default. The bound
        ' matches the last section exactly: it starts at 3180 and its highest offset is 266, and
        ' 3180 + 266 = 3446. Writing any slot past that without raising the bound throws
        ' IndexOutOfRangeException.
        ReDim InitConfig(3446)

        '基本模板缺省参数配置
        If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Then
            '机组类型，0默认类型  1°C 为单位
            InitConfig(0) = 0
            '额定电压
            InitConfig(1) = 500
            '额定频率    
            InitConfig(2) = 90
            '铭牌功率    
            InitConfig(3) = 1000
            '额定电流    
            InitConfig(4) = 300
            '铭牌转速    
            InitConfig(5) = 400
            '液晶画面对比度   
            InitConfig(6) = 100
            '自动灭屏时间   
            InitConfig(7) = 1
            '过速报警 
            InitConfig(8) = 120
            '过速类型 
            InitConfig(9) = 1
            '自动灭屏   
            InitConfig(10) = 1
            '过频设置
            InitConfig(11) = 80
            '过频停机类型 
            InitConfig(12) = 1
            '有效
            InitConfig(13) = 1
            '负载
            InitConfig(14) = 110
            '延时
            InitConfig(15) = 105
            '待机
            InitConfig(16) = 5
            ' Index 17 has no label of its own. It is written in every branch (0 here and in the
            ' next branch, 114 in the Else), so the 26-slot block is fully populated whichever
            ' branch runs.
            InitConfig(17) = 0
            '欠速设置
            InitConfig(18) = 90
            '欠速停机类型 
            InitConfig(19) = 95
            '有效
            InitConfig(20) = 5
            '负载
            InitConfig(21) = 1
            '延时
            InitConfig(22) = 110
            '待机
            InitConfig(23) = 0
            ' Index 24 is likewise unlabelled. This section uses literal indices, so inserting or
            ' removing a slot here does not move later sections; only the assignment of 26 to
            ' ICount after End If decides where they start.
            InitConfig(24) = 5
            '欠速预警
            InitConfig(25) = 1
        ElseIf InitValue(0) = "HGM8110ZDC" Then
            '机组类型，0默认类型  1°C 为单位
            InitConfig(0) = 0
            '额定电压
            InitConfig(1) = 500
            '额定频率    
            InitConfig(2) = 90
            '铭牌功率    
            InitConfig(3) = 10
            '额定电流    
            InitConfig(4) = 300
            '铭牌转速    
            InitConfig(5) = 400
            '液晶画面对比度   
            InitConfig(6) = 100
            '自动灭屏时间   
            InitConfig(7) = 1
            '过速报警 
            InitConfig(8) = 120
            '过速类型 
            InitConfig(9) = 1
            '自动灭屏   
            InitConfig(10) = 1
            '过频设置
            InitConfig(11) = 80
            '过频停机类型 
            InitConfig(12) = 1
            '有效
            InitConfig(13) = 1
            '负载
            InitConfig(14) = 110
            '延时
            InitConfig(15) = 105
            '待机
            InitConfig(16) = 5
            ' This branch handles the one member of the three-code set that the first test leaves
            ' out (the single code, below). It repeats the first branch slot for slot except index
            ' 3, which is 10 here and 1000 above, so a change to any other slot must go into both
            ' branches.
            InitConfig(17) = 0
            '欠速设置
            InitConfig(18) = 90
            '欠速停机类型 
            InitConfig(19) = 95
            '有效
            InitConfig(20) = 5
            '负载
            InitConfig(21) = 1
            '延时
            InitConfig(22) = 110
            '待机
            InitConfig(23) = 0
            InitConfig(24) = 5
            '欠速预警
            InitConfig(25) = 1
        Else
            '机组类型，0默认类型  1°C 为单位
            InitConfig(0) = 0
            '额定电压
            InitConfig(1) = 230
            '额定频率    
            InitConfig(2) = 500
            '铭牌功率    
            InitConfig(3) = 10
            '额定电流    
            InitConfig(4) = 5
            '铭牌转速    
            InitConfig(5) = 0
            '液晶画面对比度   
            InitConfig(6) = 100
            '自动灭屏时间   
            InitConfig(7) = 100
            '过速报警 
            InitConfig(8) = 1
            '过速类型 
            InitConfig(9) = 120
            '自动灭屏   
            InitConfig(10) = 116
            '过频设置
            InitConfig(11) = 5
            '过频停机类型 
            InitConfig(12) = 1
            '有效
            InitConfig(13) = 80
            '负载
            InitConfig(14) = 84
            '延时
            InitConfig(15) = 5
            '待机
            InitConfig(16) = 0
            ' The Else branch is the default for every code not matched above. Its numbers differ
            ' from the other two branches at most indices: index 1 is 230 here against 500, and
            ' index 9 is 120 against 1. The same index therefore carries quite different defaults
            ' depending on the branch taken.
            InitConfig(17) = 114
            '欠速设置
            InitConfig(18) = 110
            '欠速停机类型 
            InitConfig(19) = 5
            '有效
            InitConfig(20) = 0
            '负载
            InitConfig(21) = 90
            '延时
            InitConfig(22) = 94
            '待机
            InitConfig(23) = 5
            ' Index 24 gets 1 here but 5 in both branches above. Checked index by index, only
            ' indices 0, 6, 12 and 25 hold the same value in all three branches.
            InitConfig(24) = 1
            '欠速预警
            InitConfig(25) = 1
        End If
        ' Indices 0 to 25 are filled, so the next section begins at 26. From here until the
        ' absolute bases, every section writes relative to ICount.
        ICount = 26

        '发动机防盗功能
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            '密码位数  默认的密码
            InitConfig(ICount + 0) = 5
            ' For the six-code set, the first two slots of this section (absolute 26 and 27)
            ' become 5 and 30; every other code gets 1 and 1. The same six-way Or test recurs many
            ' times below, so adding a model to the set means editing every copy, or that model
            ' ends up with defaults from both groups.
            InitConfig(ICount + 1) = 30
        Else
            '密码位数  默认的密码
            InitConfig(ICount + 0) = 1
            InitConfig(ICount + 1) = 1
        End If
        '开机画面
        InitConfig(ICount + 2) = 0
        ' Offsets 2 to 5 (absolute 28 to 31) are the same for every model; only the pairs around
        ' them depend on the model.
        InitConfig(ICount + 3) = 8
        InitConfig(ICount + 4) = 10
        InitConfig(ICount + 5) = 10
        ' Second use of the six-code test. It sets offsets 6 to 9 (absolute 32 to 35) to 10, 30,
        ' 60, 10 for the set and to 0, 10, 10, 0 for every other code.
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            '参数恢复
            InitConfig(ICount + 6) = 10
            InitConfig(ICount + 7) = 30
            InitConfig(ICount + 8) = 60
            InitConfig(ICount + 9) = 10
        Else
            '参数恢复
            InitConfig(ICount + 6) = 0
            InitConfig(ICount + 7) = 10
            InitConfig(ICount + 8) = 10
            InitConfig(ICount + 9) = 0
        End If
        ' Offsets 10 to 12 (absolute 36 to 38) are fixed for every model.
        InitConfig(ICount + 10) = 20
        InitConfig(ICount + 11) = 0
        InitConfig(ICount + 12) = 0

        '显示语言
        InitConfig(ICount + 13) = 1
        ' Offsets 13 to 16 (absolute 39 to 42) close this section; none of them depends on the
        ' model.
        InitConfig(ICount + 14) = 0
        InitConfig(ICount + 15) = 0
        InitConfig(ICount + 16) = 40
        ' Width 17 covers offsets 0 to 16, so ICount moves from 26 to 43.
        ICount = ICount + 17

        '同步开关门
        InitConfig(ICount + 0) = 0
        '发电机频率  欠速[90.0-110.0] 过速[110.0-130.0]
        InitConfig(ICount + 1) = 118
        '发电机电压 欠压[80%-100%] 过压[102%-120%]
        InitConfig(ICount + 2) = 1500
        '连续执行方式 相序设置
        InitConfig(ICount + 3) = 90
        '总运行时间
        InitConfig(ICount + 4) = 5
        ' Offset 5 (absolute 48) is 0 for every model. It sits inside the fixed run of offsets 0
        ' to 34 that no model test touches in this section.
        InitConfig(ICount + 5) = 0
        '维护1停机方式    
        InitConfig(ICount + 6) = 1
        '维护1报警设定    
        InitConfig(ICount + 7) = 114
        '维护1停机时间 
        InitConfig(ICount + 8) = 2
        '维护1预警    
        InitConfig(ICount + 9) = 1
        '维护2停机方式    
        InitConfig(ICount + 10) = 80
        '维护2报警设定    
        InitConfig(ICount + 11) = 3
        '维护2停机时间 
        InitConfig(ICount + 12) = 1
        '维护2预警   
        InitConfig(ICount + 13) = 110
        '维护3停机方式   
        InitConfig(ICount + 14) = 108
        '维护3报警设定    
        InitConfig(ICount + 15) = 5
        '维护3停机时间 
        InitConfig(ICount + 16) = 1
        '维护3预警    
        InitConfig(ICount + 17) = 86
        '维护4停机方式    
        InitConfig(ICount + 18) = 90
        '维护4报警设定    
        InitConfig(ICount + 19) = 5
        '维护4停机时间 
        InitConfig(ICount + 20) = 240
        '维护4预警    
        InitConfig(ICount + 21) = 1
        '维护5停机方式    
        InitConfig(ICount + 22) = 120
        '维护5报警设定    
        InitConfig(ICount + 23) = 115
        '维护5停机时间 
        InitConfig(ICount + 24) = 60
        '维护5预警    
        InitConfig(ICount + 25) = 1
        '维护6停机方式    
        InitConfig(ICount + 26) = 85
        '维护6报警设定    
        InitConfig(ICount + 27) = 90
        '维护6停机时间 
        InitConfig(ICount + 28) = 60
        '维护6预警    
        InitConfig(ICount + 29) = 1
        '油压停机器方式   
        InitConfig(ICount + 30) = 80
        '冷却液温停机方式    
        InitConfig(ICount + 31) = 100
        '温度上壁器停机方式 
        InitConfig(ICount + 32) = 10
        '等冷却器停机方式   
        InitConfig(ICount + 33) = 3
        '负载端温停机方式     
        InitConfig(ICount + 34) = 2
        ' The only model-dependent pair in this 45-slot section: offsets 35 and 36 (absolute 78
        ' and 79) take 30 for the six-code set and 24 for every other code.
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            '过速停机类型 
            InitConfig(ICount + 35) = 30
            '欠速停机类型 
            InitConfig(ICount + 36) = 30
        Else
            '过速停机类型 
            InitConfig(ICount + 35) = 24
            '欠速停机类型 
            InitConfig(ICount + 36) = 24
        End If
        '水温过高
        InitConfig(ICount + 37) = 200
        '过速停机速度
        InitConfig(ICount + 39) = 20
        '油压停机方式   
        InitConfig(ICount + 40) = 65535
        ' Offsets 38 and 42 (absolute 81 and 85) are never assigned in this section, so they keep
        ' the ReDim default even though the width of 45 counts them.
        InitConfig(ICount + 41) = 0
        '怠速油压器停机方式  
        InitConfig(ICount + 43) = 750
        ' Offsets 43 and 44 (absolute 86 and 87) are the last slots; the width of 45 below covers
        ' offsets 0 to 44.
        InitConfig(ICount + 44) = 3
        ' 43 + 45 = 88, the base of the next section.
        ICount = ICount + 45

        '维护1停机方式    
        InitConfig(ICount + 0) = 0
        '维护1报警设定    
        InitConfig(ICount + 1) = 4
        '维护1停机时间 
        InitConfig(ICount + 2) = 230
        ' Offsets 3 and 5 (absolute 91 and 93) are the only model-dependent values before offset
        ' 39: 90 for the six-code set, 85 for every other code.
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            '维护1预警   
            InitConfig(ICount + 3) = 90
        Else
            '维护1预警   
            InitConfig(ICount + 3) = 85
        End If
        '维护2停机方式    
        InitConfig(ICount + 4) = 500
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            '维护2预警   
            InitConfig(ICount + 5) = 90
        Else
            '维护2预警   
            InitConfig(ICount + 5) = 85
        End If
        '维护3停机方式    
        InitConfig(ICount + 6) = 0
        '维护3报警设定    
        InitConfig(ICount + 7) = 100
        '维护3停机时间 
        InitConfig(ICount + 8) = 100
        ' Offset 9 (absolute 97) is unlabelled. With offsets 6 to 8 it forms the run 0, 100, 100,
        ' 1, which is the same for every model.
        InitConfig(ICount + 9) = 1
        '维护4停机方式    
        InitConfig(ICount + 10) = 120
        '维护4报警设定    
        InitConfig(ICount + 11) = 3
        '维护4停机时间 
        InitConfig(ICount + 12) = 1
        '维护4预警    
        InitConfig(ICount + 13) = 80
        '维护5停机方式   
        InitConfig(ICount + 14) = 3
        '维护5报警设定    
        InitConfig(ICount + 15) = 1
        '维护5停机时间 
        InitConfig(ICount + 16) = 114
        '维护5预警    
        InitConfig(ICount + 17) = 2
        '维护6停机方式    
        InitConfig(ICount + 18) = 1
        '维护6报警设定    
        InitConfig(ICount + 19) = 80
        '维护6停机时间 
        InitConfig(ICount + 20) = 3
        '维护6预警    
        InitConfig(ICount + 21) = 1
        '维护7停机方式    
        InitConfig(ICount + 22) = 110
        '维护7报警设定    
        InitConfig(ICount + 23) = 108
        '维护7停机时间 
        InitConfig(ICount + 24) = 5
        '维护7预警    
        InitConfig(ICount + 25) = 1
        '维护8停机方式    
        InitConfig(ICount + 26) = 84
        '维护8报警设定    
        InitConfig(ICount + 27) = 86
        '维护8停机时间 
        InitConfig(ICount + 28) = 5
        '维护8预警    
        InitConfig(ICount + 29) = 1
        '维护A停机方式    
        InitConfig(ICount + 30) = 110
        '维护A报警设定    
        InitConfig(ICount + 31) = 108
        '维护A停机时间 
        InitConfig(ICount + 32) = 5
        '维护A预警    
        InitConfig(ICount + 33) = 1
        '维护B停机方式    
        InitConfig(ICount + 34) = 84
        '维护B报警设定    
        InitConfig(ICount + 35) = 86
        '维护B停机时间 
        InitConfig(ICount + 36) = 5
        '维护B预警    
        InitConfig(ICount + 37) = 1
        '油压警告
        InitConfig(ICount + 38) = 1
        ' Offsets 39 to 50 are twelve slots laid out as four triples of the form 0, value, 3, and
        ' the branches differ only in the middle value of each triple. This branch, for a two-code
        ' set of its own, uses 112, 112, 82, 82 for the triples starting at offsets 39, 42, 45 and
        ' 48.
        If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Then
            '水温警告  保温内容
            InitConfig(ICount + 39) = 0
            InitConfig(ICount + 40) = 112
            InitConfig(ICount + 41) = 3
            '燃油低警告   预润滑
            InitConfig(ICount + 42) = 0
            InitConfig(ICount + 43) = 112
            InitConfig(ICount + 44) = 3
            '充电警告   预通风
            InitConfig(ICount + 45) = 0
            InitConfig(ICount + 46) = 82
            InitConfig(ICount + 47) = 3
            '机温警告   预冷机
            InitConfig(ICount + 48) = 0
            InitConfig(ICount + 49) = 82
            InitConfig(ICount + 50) = 3
        ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Then
            '水温警告  保温内容
            InitConfig(ICount + 42) = 0
            InitConfig(ICount + 43) = 115
            InitConfig(ICount + 44) = 3
            '燃油低警告   预润滑
            InitConfig(ICount + 39) = 0
            InitConfig(ICount + 40) = 83
            InitConfig(ICount + 41) = 3
            '充电警告   预通风
            InitConfig(ICount + 45) = 0
            InitConfig(ICount + 46) = 112
            InitConfig(ICount + 47) = 3
            '机温警告   预冷机
            InitConfig(ICount + 48) = 0
            InitConfig(ICount + 49) = 82
            InitConfig(ICount + 50) = 3
        Else
            '水温警告  保温内容
            InitConfig(ICount + 42) = 0
            InitConfig(ICount + 43) = 115
            InitConfig(ICount + 44) = 3
            '燃油低警告   预润滑
            InitConfig(ICount + 39) = 0
            InitConfig(ICount + 40) = 83
            InitConfig(ICount + 41) = 3
            '充电警告   预通风
            InitConfig(ICount + 45) = 0
            InitConfig(ICount + 46) = 82
            InitConfig(ICount + 47) = 3
            '机温警告   预冷机
            InitConfig(ICount + 48) = 0
            InitConfig(ICount + 49) = 82
            InitConfig(ICount + 50) = 3
        End If
        ' 88 + 51 = 139, the base of the next section.
        ICount = ICount + 51

        '启动电机加速到急速转速
        InitConfig(ICount + 0) = 500
        '启动电机加速到怠速转速
        InitConfig(ICount + 1) = 500
        '怠速转速
        InitConfig(ICount + 2) = 276
        '启动电机分开阀
        InitConfig(ICount + 3) = 1
        '怠速转速 
        InitConfig(ICount + 4) = 120
        ' Six-code test for the section based at 139. It sets offsets 5, 9, 12, 13, 14, 17 and 18.
        ' Offsets 0 to 4, 6 to 8, 10, 11, 15 and 16 are written before or after it with the same
        ' values for every model. The two parts together cover all 19 offsets, which is what the
        ' width of 19 below assumes.
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            '启动爬升
            InitConfig(ICount + 5) = 2
            '启动脉冲输出 1开，0关
            InitConfig(ICount + 9) = 1
            '怠速时间
            InitConfig(ICount + 12) = 10
            '空开类型
            InitConfig(ICount + 13) = 2
            '软关油  1开，0关
            InitConfig(ICount + 14) = 1
            '缓速时间
            InitConfig(ICount + 17) = 30
            '停机慢降速 1开，0关
            InitConfig(ICount + 18) = 2
        Else
            '启动爬升
            InitConfig(ICount + 5) = 0
            '启动脉冲输出 1开，0关
            InitConfig(ICount + 9) = 0
            '怠速时间
            InitConfig(ICount + 12) = 5
            '空开类型
            InitConfig(ICount + 13) = 0
            '软关油  1开，0关
            InitConfig(ICount + 14) = 0
            '缓速时间
            InitConfig(ICount + 17) = 5
            '停机慢降速 1开，0关
            InitConfig(ICount + 18) = 0
        End If
        '怠速预热
        InitConfig(ICount + 6) = 0
        '怠速到额定输出（缓升时间） 
        InitConfig(ICount + 7) = 10
        '软关油时间
        InitConfig(ICount + 8) = 36
        '保护延时
        InitConfig(ICount + 10) = 10
        '保护延时
        InitConfig(ICount + 11) = 5
        '停机加速时间 mA
        InitConfig(ICount + 15) = 110
        ' Offset 16 (absolute 155) is the last of the shared slots; the highest offset of the
        ' section, 18, is set inside both branches above.
        InitConfig(ICount + 16) = 105
        ' 139 + 19 = 158.
        ICount = ICount + 19

        '转换开关停机延时
        InitConfig(ICount + 0) = 5
        '近期关闭负载保护 
        InitConfig(ICount + 1) = 50
        '自动预热加热停止温度  
        InitConfig(ICount + 2) = 30
        '上水箱空气加热开始温度 
        InitConfig(ICount + 3) = 50

        '缸套水加热开始温度  
        InitConfig(ICount + 4) = 0
        ' Offsets 5 to 9 (absolute 163 to 167) are unlabelled fixed values 0, 1, 0, 1, 0, the same
        ' for every model.
        InitConfig(ICount + 5) = 0
        InitConfig(ICount + 6) = 1
        InitConfig(ICount + 7) = 0
        InitConfig(ICount + 8) = 1
        InitConfig(ICount + 9) = 0
        ' 158 + 10 = 168.
        ICount = ICount + 10

        '定时器1
        InitConfig(ICount + 0) = 0
        ' Section based at 168. Offset 1 is 1 and offset 3 (absolute 171) is 318; every other slot
        ' of this ten-slot section is 0 for all models.
        InitConfig(ICount + 1) = 1
        InitConfig(ICount + 2) = 0
        '定时时间(分钟) 
        InitConfig(ICount + 3) = 318
        '定时器2
        InitConfig(ICount + 4) = 0
        ' Offsets 5 to 9 (absolute 173 to 177) are all zero whatever the model.
        InitConfig(ICount + 5) = 0
        InitConfig(ICount + 6) = 0
        InitConfig(ICount + 7) = 0
        '定时器4
        InitConfig(ICount + 8) = 0
        InitConfig(ICount + 9) = 0
        ' 168 + 10 = 178.
        ICount = ICount + 10

        '输出端口初始化
        '定时器5
        InitConfig(ICount + 0) = 0
        '定时器6
        InitConfig(ICount + 1) = 0
        '输出端口1      时间（功能量）2D20
        InitConfig(ICount + 2) = 8224
        '输出端口2      时间（功能量）2D20
        InitConfig(ICount + 3) = 8224
        '输出端口3      时间（功能量）2D20
        InitConfig(ICount + 4) = 8224
        '输出端口4      时间（功能量）2D20
        InitConfig(ICount + 5) = 8224
        '输出端口5      时间（功能量）2D20
        InitConfig(ICount + 6) = 8224
        '输出端口6      时间（功能量）2D20
        InitConfig(ICount + 7) = 8224
        '输出端口7      时间（功能量）2D20
        InitConfig(ICount + 8) = 8224
        '输出端口8      时间（功能量）2D20
        InitConfig(ICount + 9) = 8224
        '输出端口9      时间（功能量）2D20
        InitConfig(ICount + 10) = 8224
        '输出端口A      时间（功能量）2D20
        InitConfig(ICount + 11) = 8224
        '扩展输出端口1  时间（功能量）2D20  15个输出
        InitConfig(ICount + 12) = 0
        '扩展输出端口2  时间（功能量）2D20
        InitConfig(ICount + 13) = 8224
        '扩展输出端口3  时间（功能量）2D20
        InitConfig(ICount + 14) = 8224
        '扩展输出端口4  时间（功能量）2D20
        InitConfig(ICount + 15) = 8224
        '扩展输出端口5  时间（功能量）2D20
        InitConfig(ICount + 16) = 8224
        '扩展输出端口6  时间（功能量）2D20
        InitConfig(ICount + 17) = 8224
        '扩展输出端口7  时间（功能量）2D20
        InitConfig(ICount + 18) = 8224
        '扩展输出端口8  时间（功能量）2D20
        InitConfig(ICount + 19) = 8224
        '扩展输出端口9  时间（功能量）2D20
        InitConfig(ICount + 20) = 8224
        '扩展输出端口A  时间（功能量）2D20
        InitConfig(ICount + 21) = 8224
        '扩展输出端口B  时间（功能量）2D20
        InitConfig(ICount + 22) = 8224
        '扩展输出端口C  时间（功能量）2D20
        InitConfig(ICount + 23) = 0
        '扩展输出端口D  时间（功能量）2D20
        InitConfig(ICount + 24) = 8224
        '扩展输出端口E  时间（功能量）2D20
        InitConfig(ICount + 25) = 8224
        '扩展输出端口F  时间（功能量）2D20
        InitConfig(ICount + 26) = 8224
        '扩展输出端口G  时间（功能量）2D20
        InitConfig(ICount + 27) = 8224
        '扩展输出端口H  时间（功能量）2D20
        InitConfig(ICount + 28) = 8224
        '扩展输出端口I  时间（功能量）2D20
        InitConfig(ICount + 29) = 8224
        '扩展输出端口J  时间（功能量）2D20
        InitConfig(ICount + 30) = 8224
        '扩展输出端口K  时间（功能量）2D20
        InitConfig(ICount + 31) = 8224
        '扩展输出端口L  时间（功能量）2D20
        InitConfig(ICount + 32) = 8224
        '扩展输出端口M  时间（功能量）2D20
        InitConfig(ICount + 33) = 8224

        '扩展输出端口N  时间（功能量）2D20  31个输出
        InitConfig(ICount + 34) = 0
        '扩展输出端口O  时间（功能量）2D20
        InitConfig(ICount + 35) = 8224
        '扩展输出端口P  时间（功能量）2D20
        InitConfig(ICount + 36) = 8224
        '扩展输出端口Q  时间（功能量）2D20
        InitConfig(ICount + 37) = 8224
        '扩展输出端口R  时间（功能量）2D20
        InitConfig(ICount + 38) = 8224
        '扩展输出端口S  时间（功能量）2D20
        InitConfig(ICount + 39) = 8224
        '扩展输出端口T  时间（功能量）2D20
        InitConfig(ICount + 40) = 8224
        '扩展输出端口U  时间（功能量）2D20
        InitConfig(ICount + 41) = 8224
        '扩展输出端口V  时间（功能量）2D20
        InitConfig(ICount + 42) = 8224
        '扩展输出端口W  时间（功能量）2D20
        InitConfig(ICount + 43) = 8224
        '扩展输出端口X  时间（功能量）2D20
        InitConfig(ICount + 44) = 8224

        '扩展输出端口Y  时间（功能量）2D20  41个输出
        InitConfig(ICount + 45) = 0
        '扩展输出端口Z  时间（功能量）2D20
        InitConfig(ICount + 46) = 8224
        '扩展输出端口AA  时间（功能量）2D20
        InitConfig(ICount + 47) = 8224
        '扩展输出端口AB  时间（功能量）2D20(止水阀)
        InitConfig(ICount + 48) = 8224
        '扩展输出端口AC  时间（功能量）2D20
        InitConfig(ICount + 49) = 8224
        '扩展输出端口AD  时间（功能量）2D20
        InitConfig(ICount + 50) = 8224
        '扩展输出端口AE  时间（功能量）2D20
        InitConfig(ICount + 51) = 8224
        '扩展输出端口AF  时间（功能量）2D20
        InitConfig(ICount + 52) = 8224
        '扩展输出端口AG  时间（功能量）2D20
        InitConfig(ICount + 53) = 8224
        '扩展输出端口AH  时间（功能量）2D20
        InitConfig(ICount + 54) = 8224
        '扩展输出端口AI  时间（功能量）2D20
        InitConfig(ICount + 55) = 8224

        '扩展输出端口AJ  时间（功能量）2D20  51个输出
        InitConfig(ICount + 56) = 0
        '扩展输出端口AK 时间（功能量）2D20
        InitConfig(ICount + 57) = 0
        '扩展输出端口AL 时间（功能量）2D20
        InitConfig(ICount + 58) = 0
        '扩展输出端口AM 时间（功能量）2D20
        InitConfig(ICount + 59) = 0
        '扩展输出端口AN 时间（功能量）2D20
        InitConfig(ICount + 60) = 0
        '扩展输出端口AO 时间（功能量）2D20
        InitConfig(ICount + 61) = 0
        '扩展输出端口AP  时间（功能量）2D20
        InitConfig(ICount + 62) = 0
        '扩展输出端口AQ  时间（功能量）2D20
        InitConfig(ICount + 63) = 0
        '扩展输出端口AR  时间（功能量）2D20
        InitConfig(ICount + 64) = 0
        '扩展输出端口AS  时间（功能量）2D20
        InitConfig(ICount + 65) = 0

        '扩展输出端口AT  时间（功能量）2D20  60个输出
        InitConfig(ICount + 66) = 0
        '扩展输出端口AU  时间（功能量）2D20
        InitConfig(ICount + 67) = 0
        '扩展输出端口AV  时间（功能量）2D20
        InitConfig(ICount + 68) = 0
        '扩展输出端口AW  时间（功能量）2D20
        InitConfig(ICount + 69) = 0
        '扩展输出端口AX  时间（功能量）2D20
        InitConfig(ICount + 70) = 0
        '扩展输出端口AY  时间（功能量）2D20
        InitConfig(ICount + 71) = 0
        '扩展输出端口AZ  时间（功能量）2D20
        InitConfig(ICount + 72) = 0
        '扩展输出端口B0  时间（功能量）2D20
        InitConfig(ICount + 73) = 0
        '扩展输出端口B1  时间（功能量）2D20
        InitConfig(ICount + 74) = 0
        '扩展输出端口B2  时间（功能量）2D20
        InitConfig(ICount + 75) = 0
        '扩展输出端口B3  时间（功能量）2D20
        InitConfig(ICount + 76) = 0

        '扩展输出端口B4  时间（功能量）2D20  70个输出
        InitConfig(ICount + 77) = 0
        '扩展输出端口B5 时间（功能量）2D20
        InitConfig(ICount + 78) = 0
        '扩展输出端口B6 时间（功能量）2D20
        InitConfig(ICount + 79) = 0
        '扩展输出端口B7 时间（功能量）2D20
        InitConfig(ICount + 80) = 0
        '扩展输出端口B8 时间（功能量）2D20
        InitConfig(ICount + 81) = 0
        '扩展输出端口B9 时间（功能量）2D20
        InitConfig(ICount + 82) = 0
        '扩展输出端口BA  时间（功能量）2D20
        InitConfig(ICount + 83) = 0
        '扩展输出端口BB  时间（功能量）2D20
        InitConfig(ICount + 84) = 0
        '扩展输出端口BC  时间（功能量）2D20
        InitConfig(ICount + 85) = 0
        '扩展输出端口BD  时间（功能量）2D20
        InitConfig(ICount + 86) = 0

        '扩展输出端口BE  时间（功能量）2D20  80个输出
        InitConfig(ICount + 87) = 0
        '扩展输出端口BF 时间（功能量）2D20
        InitConfig(ICount + 88) = 0
        '扩展输出端口BG 时间（功能量）2D20
        InitConfig(ICount + 89) = 0
        '扩展输出端口BH 时间（功能量）2D20
        InitConfig(ICount + 90) = 0
        '扩展输出端口BI 时间（功能量）2D20
        InitConfig(ICount + 91) = 0
        '扩展输出端口BJ 时间（功能量）2D20
        InitConfig(ICount + 92) = 0
        '扩展输出端口BK  时间（功能量）2D20
        InitConfig(ICount + 93) = 0
        '扩展输出端口BL  时间（功能量）2D20
        InitConfig(ICount + 94) = 0
        '扩展输出端口BM  时间（功能量）2D20
        InitConfig(ICount + 95) = 0
        '扩展输出端口BN  时间（功能量）2D20
        InitConfig(ICount + 96) = 0
        '扩展输出端口BO  时间（功能量）2D20  89端口
        InitConfig(ICount + 97) = 0
        ' Offsets 98 to 101 follow offset 97 without labels. Like every slot from offset 56 to
        ' 106, they are zero.
        InitConfig(ICount + 98) = 0
        InitConfig(ICount + 99) = 0
        InitConfig(ICount + 100) = 0
        InitConfig(ICount + 101) = 0

        '扩展输出端口BP  时间（功能量）2D20  94个输出
        InitConfig(ICount + 102) = 0
        '扩展输出端口BQ 时间（功能量）2D20
        InitConfig(ICount + 103) = 0
        '扩展输出端口BR 时间（功能量）2D20
        InitConfig(ICount + 104) = 0
        '扩展输出端口BS 时间（功能量）2D20
        InitConfig(ICount + 105) = 0
        '扩展输出端口BT 时间（功能量）2D20
        InitConfig(ICount + 106) = 0
        ' The 107 slots here (absolute 178 to 284) follow one pattern. Offsets 0 and 1 are 0.
        ' Offsets 2 to 55 get 8224, except the group starters at 12, 23, 34 and 45, which get 0.
        ' Offsets 56 to 106 are all 0. The section ends with 178 + 107 = 285.
        ICount = ICount + 107

        '干节点
        InitConfig(ICount + 0) = 0
        ' Eighteen slots fixed for every model. Offsets 3 and 13 are 1, offsets 7, 9 and 17 are
        ' 30, and all the others are 0.
        InitConfig(ICount + 1) = 0
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 1
        InitConfig(ICount + 4) = 0
        InitConfig(ICount + 5) = 0
        InitConfig(ICount + 6) = 0
        InitConfig(ICount + 7) = 30
        InitConfig(ICount + 8) = 0
        InitConfig(ICount + 9) = 30
        InitConfig(ICount + 10) = 0
        InitConfig(ICount + 11) = 0
        InitConfig(ICount + 12) = 0
        InitConfig(ICount + 13) = 1
        InitConfig(ICount + 14) = 0
        InitConfig(ICount + 15) = 0
        InitConfig(ICount + 16) = 0
        InitConfig(ICount + 17) = 30
        ' 285 + 18 = 303.
        ICount = ICount + 18

        '模拟量输入选择
        '压力 默认压力传感器
        InitConfig(ICount + 0) = 1
        ' Section based at 303. The three-code set gets 9 at offset 1 (absolute 304) and every
        ' other code gets 7. The same three-code choice of 9 or 7 is made again for offset 52, so
        ' those two slots stay equal for any code.
        If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
            '输入压力传感器曲线的点数
            InitConfig(ICount + 1) = 9
        Else
            '输入压力传感器曲线的点数
            InitConfig(ICount + 1) = 7
        End If
        '小数点个数
        InitConfig(ICount + 2) = 0
        '是否使用
        InitConfig(ICount + 3) = 1
        '低位
        InitConfig(ICount + 4) = 98
        '高位
        InitConfig(ICount + 5) = 3
        '空白保留
        InitConfig(ICount + 6) = 0
        ' Offsets 6 to 8 are zero for all models.
        InitConfig(ICount + 7) = 0
        InitConfig(ICount + 8) = 0
        '限制类型，0超上限，1超下限
        InitConfig(ICount + 9) = 1
        '报警
        InitConfig(ICount + 10) = 95
        ' Offsets 10 to 16 hold 95, 93, 5, 0, 70, 75, 5 for every model. The same run reappears in
        ' both 43-slot runs of the section based at 1099, but each copy is written separately, so
        ' a changed default must be repeated there.
        InitConfig(ICount + 11) = 93
        InitConfig(ICount + 12) = 5
        '停机
        InitConfig(ICount + 13) = 0
        InitConfig(ICount + 14) = 70
        InitConfig(ICount + 15) = 75
        InitConfig(ICount + 16) = 5
        '主机  温度传感器
        InitConfig(ICount + 17) = 0
        ' Offsets 17 to 32 hold sixteen numbers: 0, 21, 28, 39, 56, 116, 258, 300, then 140, 110,
        ' 100, 90, 80, 60, 40, 20. These same sixteen values, called the shared sixteen below, sit
        ' at relative positions 17 to 32 in most of the 43-slot runs later in this routine,
        ' including every pass of the loops that write such runs.
        InitConfig(ICount + 18) = 21
        InitConfig(ICount + 19) = 28
        InitConfig(ICount + 20) = 39
        InitConfig(ICount + 21) = 56
        InitConfig(ICount + 22) = 116
        InitConfig(ICount + 23) = 258
        InitConfig(ICount + 24) = 300
        InitConfig(ICount + 25) = 140
        '温度传感器报警上限
        InitConfig(ICount + 26) = 110
        '温度传感器报警下限
        InitConfig(ICount + 27) = 100
        '温度传感器停机上限
        InitConfig(ICount + 28) = 90
        '温度传感器停机下限
        InitConfig(ICount + 29) = 80
        InitConfig(ICount + 30) = 60
        InitConfig(ICount + 31) = 40
        InitConfig(ICount + 32) = 20
        '温度传感器
        InitConfig(ICount + 33) = 8224
        ' Offsets 33 to 42 (absolute 336 to 345) are ten slots of the filler value 8224. Every
        ' 43-slot run in this routine ends with such a block of ten at relative positions 33 to
        ' 42.
        InitConfig(ICount + 34) = 8224
        InitConfig(ICount + 35) = 8224
        InitConfig(ICount + 36) = 8224
        InitConfig(ICount + 37) = 8224
        InitConfig(ICount + 38) = 8224
        InitConfig(ICount + 39) = 8224
        InitConfig(ICount + 40) = 8224
        InitConfig(ICount + 41) = 8224
        InitConfig(ICount + 42) = 8224
        '驱动风扇定制温度1
        InitConfig(ICount + 43) = 0
        ' Offsets 43 to 50 are two groups of four, 0, 50, 55, 60 and 0, 80, 75, 60. They sit
        ' between the first 43-slot run (offsets 0 to 42) and the second (offsets 51 to 93).
        InitConfig(ICount + 44) = 50
        InitConfig(ICount + 45) = 55
        InitConfig(ICount + 46) = 60
        '鼓风扇定制温度1
        InitConfig(ICount + 47) = 0
        InitConfig(ICount + 48) = 80
        InitConfig(ICount + 49) = 75
        InitConfig(ICount + 50) = 60
        '冷却器
        InitConfig(ICount + 51) = 2
        If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
            ' Same three-code choice as for offset 1: 9 for the set and 7 otherwise. Here it sets
            ' offset 52, which is relative position 1 of the run that starts at offset 51.
            InitConfig(ICount + 52) = 9
        Else
            InitConfig(ICount + 52) = 7
        End If
        ' Offsets 53 to 83 are fixed. This second run keeps the 43-slot shape, with filler at
        ' offsets 84 to 93 (relative 33 to 42). Its eight-value runs at offsets 68 to 75 (15 to
        ' 200) and 76 to 83 (0 to 1000) replace the shared sixteen.
        InitConfig(ICount + 53) = 0
        InitConfig(ICount + 54) = 0
        InitConfig(ICount + 55) = 0
        InitConfig(ICount + 56) = 0
        InitConfig(ICount + 57) = 1
        InitConfig(ICount + 58) = 103
        InitConfig(ICount + 59) = 3
        InitConfig(ICount + 60) = 0
        InitConfig(ICount + 61) = 0
        InitConfig(ICount + 62) = 0
        InitConfig(ICount + 63) = 0
        InitConfig(ICount + 64) = 1
        InitConfig(ICount + 65) = 124
        InitConfig(ICount + 66) = 138
        InitConfig(ICount + 67) = 5
        InitConfig(ICount + 68) = 15
        InitConfig(ICount + 69) = 30
        InitConfig(ICount + 70) = 50
        InitConfig(ICount + 71) = 86
        InitConfig(ICount + 72) = 100
        InitConfig(ICount + 73) = 132
        InitConfig(ICount + 74) = 168
        InitConfig(ICount + 75) = 200
        InitConfig(ICount + 76) = 0
        InitConfig(ICount + 77) = 100
        InitConfig(ICount + 78) = 200
        InitConfig(ICount + 79) = 400
        InitConfig(ICount + 80) = 500
        InitConfig(ICount + 81) = 700
        InitConfig(ICount + 82) = 1000
        InitConfig(ICount + 83) = 1000
        InitConfig(ICount + 84) = 8224
        InitConfig(ICount + 85) = 8224
        InitConfig(ICount + 86) = 8224
        InitConfig(ICount + 87) = 8224
        InitConfig(ICount + 88) = 8224
        InitConfig(ICount + 89) = 8224
        InitConfig(ICount + 90) = 8224
        InitConfig(ICount + 91) = 8224
        InitConfig(ICount + 92) = 8224
        InitConfig(ICount + 93) = 8224
        ' Offset 94 starts the third 43-slot run, which ends with filler at offsets 127 to 136.
        ' Its relative position 1, offset 95, is set by the three-way choice that follows.
        InitConfig(ICount + 94) = 3
        ' Offset 95 becomes 0 for the six-code set, 5 for the three-code set and 4 for every other
        ' code. The two sets share no code, so swapping the order of the two tests would not
        ' change any result.
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            InitConfig(ICount + 95) = 0
        ElseIf InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
            InitConfig(ICount + 95) = 5
        Else
            InitConfig(ICount + 95) = 4
        End If
        InitConfig(ICount + 96) = 0
        InitConfig(ICount + 97) = 0
        InitConfig(ICount + 98) = 0
        InitConfig(ICount + 99) = 0
        InitConfig(ICount + 100) = 0
        InitConfig(ICount + 101) = 0
        InitConfig(ICount + 102) = 0
        InitConfig(ICount + 103) = 0
        InitConfig(ICount + 104) = 0
        InitConfig(ICount + 105) = 0
        InitConfig(ICount + 106) = 0
        ' Offsets 107 to 110 (1, 10, 15, 5) and the eight-value runs at 111 to 118 and 119 to 126
        ' are fixed. As in the second run, these runs differ from the shared sixteen.
        InitConfig(ICount + 107) = 1
        InitConfig(ICount + 108) = 10
        InitConfig(ICount + 109) = 15
        InitConfig(ICount + 110) = 5
        InitConfig(ICount + 111) = 0
        InitConfig(ICount + 112) = 20
        InitConfig(ICount + 113) = 40
        InitConfig(ICount + 114) = 80
        InitConfig(ICount + 115) = 100
        InitConfig(ICount + 116) = 120
        InitConfig(ICount + 117) = 160
        InitConfig(ICount + 118) = 200
        InitConfig(ICount + 119) = 0
        InitConfig(ICount + 120) = 10
        InitConfig(ICount + 121) = 20
        InitConfig(ICount + 122) = 40
        InitConfig(ICount + 123) = 50
        InitConfig(ICount + 124) = 60
        InitConfig(ICount + 125) = 80
        InitConfig(ICount + 126) = 100
        InitConfig(ICount + 127) = 8224
        InitConfig(ICount + 128) = 8224
        InitConfig(ICount + 129) = 8224
        InitConfig(ICount + 130) = 8224
        InitConfig(ICount + 131) = 8224
        InitConfig(ICount + 132) = 8224
        InitConfig(ICount + 133) = 8224
        InitConfig(ICount + 134) = 8224
        InitConfig(ICount + 135) = 8224
        InitConfig(ICount + 136) = 8224
        ' Offsets 137 to 140 (0, 10, 80, 60) are a group of four between the third run and the
        ' fourth, like the groups at offsets 43 to 50.
        InitConfig(ICount + 137) = 0
        InitConfig(ICount + 138) = 10
        InitConfig(ICount + 139) = 80
        InitConfig(ICount + 140) = 60
        ' Offsets 141 to 183 and 184 to 226 are two more 43-slot runs with identical contents.
        ' Each has four zeros, then 100, 5, 0, 10, 5, 0, 90, 80, 5, 0, 20, 30, 5, then the shared
        ' sixteen and ten filler slots. This is the run the later loops write ten and three at a
        ' time.
        InitConfig(ICount + 141) = 0
        InitConfig(ICount + 142) = 0
        InitConfig(ICount + 143) = 0
        InitConfig(ICount + 144) = 0
        InitConfig(ICount + 145) = 100
        InitConfig(ICount + 146) = 5
        InitConfig(ICount + 147) = 0
        InitConfig(ICount + 148) = 10
        InitConfig(ICount + 149) = 5
        InitConfig(ICount + 150) = 0
        InitConfig(ICount + 151) = 90
        InitConfig(ICount + 152) = 80
        InitConfig(ICount + 153) = 5
        InitConfig(ICount + 154) = 0
        InitConfig(ICount + 155) = 20
        InitConfig(ICount + 156) = 30
        InitConfig(ICount + 157) = 5
        InitConfig(ICount + 158) = 0
        InitConfig(ICount + 159) = 21
        InitConfig(ICount + 160) = 28
        InitConfig(ICount + 161) = 39
        InitConfig(ICount + 162) = 56
        InitConfig(ICount + 163) = 116
        InitConfig(ICount + 164) = 258
        InitConfig(ICount + 165) = 300
        InitConfig(ICount + 166) = 140
        InitConfig(ICount + 167) = 110
        InitConfig(ICount + 168) = 100
        InitConfig(ICount + 169) = 90
        InitConfig(ICount + 170) = 80
        InitConfig(ICount + 171) = 60
        InitConfig(ICount + 172) = 40
        InitConfig(ICount + 173) = 20
        InitConfig(ICount + 174) = 8224
        InitConfig(ICount + 175) = 8224
        InitConfig(ICount + 176) = 8224
        InitConfig(ICount + 177) = 8224
        InitConfig(ICount + 178) = 8224
        InitConfig(ICount + 179) = 8224
        InitConfig(ICount + 180) = 8224
        InitConfig(ICount + 181) = 8224
        InitConfig(ICount + 182) = 8224
        InitConfig(ICount + 183) = 8224
        InitConfig(ICount + 184) = 0
        InitConfig(ICount + 185) = 0
        InitConfig(ICount + 186) = 0
        InitConfig(ICount + 187) = 0
        InitConfig(ICount + 188) = 100
        InitConfig(ICount + 189) = 5
        InitConfig(ICount + 190) = 0
        InitConfig(ICount + 191) = 10
        InitConfig(ICount + 192) = 5
        InitConfig(ICount + 193) = 0
        InitConfig(ICount + 194) = 90
        InitConfig(ICount + 195) = 80
        InitConfig(ICount + 196) = 5
        InitConfig(ICount + 197) = 0
        InitConfig(ICount + 198) = 20
        InitConfig(ICount + 199) = 30
        InitConfig(ICount + 200) = 5
        InitConfig(ICount + 201) = 0
        InitConfig(ICount + 202) = 21
        InitConfig(ICount + 203) = 28
        InitConfig(ICount + 204) = 39
        InitConfig(ICount + 205) = 56
        InitConfig(ICount + 206) = 116
        InitConfig(ICount + 207) = 258
        InitConfig(ICount + 208) = 300
        InitConfig(ICount + 209) = 140
        InitConfig(ICount + 210) = 110
        InitConfig(ICount + 211) = 100
        InitConfig(ICount + 212) = 90
        InitConfig(ICount + 213) = 80
        InitConfig(ICount + 214) = 60
        InitConfig(ICount + 215) = 40
        InitConfig(ICount + 216) = 20
        InitConfig(ICount + 217) = 8224
        InitConfig(ICount + 218) = 8224
        InitConfig(ICount + 219) = 8224
        InitConfig(ICount + 220) = 8224
        InitConfig(ICount + 221) = 8224
        InitConfig(ICount + 222) = 8224
        InitConfig(ICount + 223) = 8224
        InitConfig(ICount + 224) = 8224
        InitConfig(ICount + 225) = 8224
        InitConfig(ICount + 226) = 8224
        ' Offsets 227 to 229 are not assigned, so they keep the ReDim default, but the width of
        ' 230 counts them. 303 + 230 = 533, the base of the next section.
        ICount = ICount + 230

        ' Loop counter shared by every For loop from here to the end; each loop restarts it, so no
        ' loop depends on the value another left behind.
        Dim i As Integer

        ' Section based at 533: 180 slots as twelve records of 15. Each record has four leading
        ' values and a fifth that is 20 in the first eight records and 0 in the last four, then
        ' ten filler slots. Inside the six-code set the leading values vary by code; any code
        ' outside the set takes the Else list further down.
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or _
           InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            ' The two codes tested here, the last two of the six-code set, get their own values in
            ' several records; the other four codes of the set reach the final Else of each inner
            ' test. In this first record both outcomes are 31, 0, 0, 0, and only the outer Else
            ' differs, with 28.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                InitConfig(ICount + 0) = 31
                InitConfig(ICount + 1) = 0
                InitConfig(ICount + 2) = 0
                InitConfig(ICount + 3) = 0
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(ICount + 0) = 28
                InitConfig(ICount + 1) = 0
                InitConfig(ICount + 2) = 0
                InitConfig(ICount + 3) = 0
            Else
                InitConfig(ICount + 0) = 31
                InitConfig(ICount + 1) = 0
                InitConfig(ICount + 2) = 0
                InitConfig(ICount + 3) = 0
            End If
            InitConfig(ICount + 4) = 20
            InitConfig(ICount + 5) = 8224
            InitConfig(ICount + 6) = 8224
            InitConfig(ICount + 7) = 8224
            InitConfig(ICount + 8) = 8224
            InitConfig(ICount + 9) = 8224
            InitConfig(ICount + 10) = 8224
            InitConfig(ICount + 11) = 8224
            InitConfig(ICount + 12) = 8224
            InitConfig(ICount + 13) = 8224
            InitConfig(ICount + 14) = 8224
            ' Record 1 (offsets 15 to 18): 0, 0, 2, 3 for the two codes and 27, 0, 0, 0 for the
            ' other four.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                InitConfig(ICount + 15) = 0
                InitConfig(ICount + 16) = 0
                InitConfig(ICount + 17) = 2
                InitConfig(ICount + 18) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(ICount + 15) = 0
                InitConfig(ICount + 16) = 0
                InitConfig(ICount + 17) = 2
                InitConfig(ICount + 18) = 2
            Else
                InitConfig(ICount + 15) = 27
                InitConfig(ICount + 16) = 0
                InitConfig(ICount + 17) = 0
                InitConfig(ICount + 18) = 0
            End If
            InitConfig(ICount + 19) = 20
            InitConfig(ICount + 20) = 8224
            InitConfig(ICount + 21) = 8224
            InitConfig(ICount + 22) = 8224
            InitConfig(ICount + 23) = 8224
            InitConfig(ICount + 24) = 8224
            InitConfig(ICount + 25) = 8224
            InitConfig(ICount + 26) = 8224
            InitConfig(ICount + 27) = 8224
            InitConfig(ICount + 28) = 8224
            InitConfig(ICount + 29) = 8224
            ' Record 2 (offsets 30 to 33): 0, 0, 2, 3 for the two codes and 26, 0, 0, 0 for the
            ' other four. For codes outside the set, the outer Else puts 26 in record 1 and 27 in
            ' record 2, the reverse of this order.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                InitConfig(ICount + 30) = 0
                InitConfig(ICount + 31) = 0
                InitConfig(ICount + 32) = 2
                InitConfig(ICount + 33) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(ICount + 30) = 0
                InitConfig(ICount + 31) = 0
                InitConfig(ICount + 32) = 2
                InitConfig(ICount + 33) = 2
            Else
                InitConfig(ICount + 30) = 26
                InitConfig(ICount + 31) = 0
                InitConfig(ICount + 32) = 0
                InitConfig(ICount + 33) = 0
            End If
            InitConfig(ICount + 34) = 20
            InitConfig(ICount + 35) = 8224
            InitConfig(ICount + 36) = 8224
            InitConfig(ICount + 37) = 8224
            InitConfig(ICount + 38) = 8224
            InitConfig(ICount + 39) = 8224
            InitConfig(ICount + 40) = 8224
            InitConfig(ICount + 41) = 8224
            InitConfig(ICount + 42) = 8224
            InitConfig(ICount + 43) = 8224
            InitConfig(ICount + 44) = 8224
            ' Record 3 begins with 13, 0 for all six codes. Only offsets 47 and 48 depend on the
            ' code: 2, 3 for the two codes and 0, 0 for the other four.
            InitConfig(ICount + 45) = 13
            InitConfig(ICount + 46) = 0
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                InitConfig(ICount + 47) = 2
                InitConfig(ICount + 48) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(ICount + 47) = 2
                InitConfig(ICount + 48) = 2
            Else
                InitConfig(ICount + 47) = 0
                InitConfig(ICount + 48) = 0
            End If
            InitConfig(ICount + 49) = 20
            InitConfig(ICount + 50) = 8224
            InitConfig(ICount + 51) = 8224
            InitConfig(ICount + 52) = 8224
            InitConfig(ICount + 53) = 8224
            InitConfig(ICount + 54) = 8224
            InitConfig(ICount + 55) = 8224
            InitConfig(ICount + 56) = 8224
            InitConfig(ICount + 57) = 8224
            InitConfig(ICount + 58) = 8224
            InitConfig(ICount + 59) = 8224
            ' Record 4 is 0, 0, then 2, 3 for the two codes or 3, 4 for the other four. Record 6,
            ' at offset 90, repeats the same choice.
            InitConfig(ICount + 60) = 0
            InitConfig(ICount + 61) = 0
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                InitConfig(ICount + 62) = 2
                InitConfig(ICount + 63) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(ICount + 62) = 2
                InitConfig(ICount + 63) = 2
            Else
                InitConfig(ICount + 62) = 3
                InitConfig(ICount + 63) = 4
            End If
            InitConfig(ICount + 64) = 20
            InitConfig(ICount + 65) = 8224
            InitConfig(ICount + 66) = 8224
            InitConfig(ICount + 67) = 8224
            InitConfig(ICount + 68) = 8224
            InitConfig(ICount + 69) = 8224
            InitConfig(ICount + 70) = 8224
            InitConfig(ICount + 71) = 8224
            InitConfig(ICount + 72) = 8224
            InitConfig(ICount + 73) = 8224
            InitConfig(ICount + 74) = 8224
            ' Record 5 (offsets 75 to 78): 0, 0, 2, 3 for the two codes and 44, 0, 0, 0 for the
            ' other four.
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                InitConfig(ICount + 75) = 0
                InitConfig(ICount + 76) = 0
                InitConfig(ICount + 77) = 2
                InitConfig(ICount + 78) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(ICount + 75) = 0
                InitConfig(ICount + 76) = 0
                InitConfig(ICount + 77) = 2
                InitConfig(ICount + 78) = 2
            Else
                InitConfig(ICount + 75) = 44
                InitConfig(ICount + 76) = 0
                InitConfig(ICount + 77) = 0
                InitConfig(ICount + 78) = 0
            End If
            InitConfig(ICount + 79) = 20
            InitConfig(ICount + 80) = 8224
            InitConfig(ICount + 81) = 8224
            InitConfig(ICount + 82) = 8224
            InitConfig(ICount + 83) = 8224
            InitConfig(ICount + 84) = 8224
            InitConfig(ICount + 85) = 8224
            InitConfig(ICount + 86) = 8224
            InitConfig(ICount + 87) = 8224
            InitConfig(ICount + 88) = 8224
            InitConfig(ICount + 89) = 8224
            InitConfig(ICount + 90) = 0
            InitConfig(ICount + 91) = 0
            If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                InitConfig(ICount + 92) = 2
                InitConfig(ICount + 93) = 3
            ElseIf InitValue(0) = "HGM9580" Then
                InitConfig(ICount + 92) = 2
                InitConfig(ICount + 93) = 2
            Else
                InitConfig(ICount + 92) = 3
                InitConfig(ICount + 93) = 4
            End If
            InitConfig(ICount + 94) = 20
            InitConfig(ICount + 95) = 8224
            InitConfig(ICount + 96) = 8224
            InitConfig(ICount + 97) = 8224
            InitConfig(ICount + 98) = 8224
            InitConfig(ICount + 99) = 8224
            InitConfig(ICount + 100) = 8224
            InitConfig(ICount + 101) = 8224
            InitConfig(ICount + 102) = 8224
            InitConfig(ICount + 103) = 8224
            InitConfig(ICount + 104) = 8224
            ' Record 7 (offsets 105 to 119) is the same for all six codes: 15, 0, 0, 0, then 20
            ' and ten filler slots.
            InitConfig(ICount + 105) = 15
            InitConfig(ICount + 106) = 0
            InitConfig(ICount + 107) = 0
            InitConfig(ICount + 108) = 0
            InitConfig(ICount + 109) = 20
            InitConfig(ICount + 110) = 8224
            InitConfig(ICount + 111) = 8224
            InitConfig(ICount + 112) = 8224
            InitConfig(ICount + 113) = 8224
            InitConfig(ICount + 114) = 8224
            InitConfig(ICount + 115) = 8224
            InitConfig(ICount + 116) = 8224
            InitConfig(ICount + 117) = 8224
            InitConfig(ICount + 118) = 8224
            InitConfig(ICount + 119) = 8224
            ' Records 8 to 11 (offsets 120 to 179) are identical: five zeros and ten filler slots
            ' each. The outer Else writes them the same way.
            InitConfig(ICount + 120) = 0
            InitConfig(ICount + 121) = 0
            InitConfig(ICount + 122) = 0
            InitConfig(ICount + 123) = 0
            InitConfig(ICount + 124) = 0
            InitConfig(ICount + 125) = 8224
            InitConfig(ICount + 126) = 8224
            InitConfig(ICount + 127) = 8224
            InitConfig(ICount + 128) = 8224
            InitConfig(ICount + 129) = 8224
            InitConfig(ICount + 130) = 8224
            InitConfig(ICount + 131) = 8224
            InitConfig(ICount + 132) = 8224
            InitConfig(ICount + 133) = 8224
            InitConfig(ICount + 134) = 8224
            InitConfig(ICount + 135) = 0
            InitConfig(ICount + 136) = 0
            InitConfig(ICount + 137) = 0
            InitConfig(ICount + 138) = 0
            InitConfig(ICount + 139) = 0
            InitConfig(ICount + 140) = 8224
            InitConfig(ICount + 141) = 8224
            InitConfig(ICount + 142) = 8224
            InitConfig(ICount + 143) = 8224
            InitConfig(ICount + 144) = 8224
            InitConfig(ICount + 145) = 8224
            InitConfig(ICount + 146) = 8224
            InitConfig(ICount + 147) = 8224
            InitConfig(ICount + 148) = 8224
            InitConfig(ICount + 149) = 8224
            InitConfig(ICount + 150) = 0
            InitConfig(ICount + 151) = 0
            InitConfig(ICount + 152) = 0
            InitConfig(ICount + 153) = 0
            InitConfig(ICount + 154) = 0
            InitConfig(ICount + 155) = 8224
            InitConfig(ICount + 156) = 8224
            InitConfig(ICount + 157) = 8224
            InitConfig(ICount + 158) = 8224
            InitConfig(ICount + 159) = 8224
            InitConfig(ICount + 160) = 8224
            InitConfig(ICount + 161) = 8224
            InitConfig(ICount + 162) = 8224
            InitConfig(ICount + 163) = 8224
            InitConfig(ICount + 164) = 8224
            InitConfig(ICount + 165) = 0
            InitConfig(ICount + 166) = 0
            InitConfig(ICount + 167) = 0
            InitConfig(ICount + 168) = 0
            InitConfig(ICount + 169) = 0
            InitConfig(ICount + 170) = 8224
            InitConfig(ICount + 171) = 8224
            InitConfig(ICount + 172) = 8224
            InitConfig(ICount + 173) = 8224
            InitConfig(ICount + 174) = 8224
            InitConfig(ICount + 175) = 8224
            InitConfig(ICount + 176) = 8224
            InitConfig(ICount + 177) = 8224
            InitConfig(ICount + 178) = 8224
            InitConfig(ICount + 179) = 8224
        Else
            ' For codes outside the six-code set, the leading values are 28, 26 and 27 in records
            ' 0 to 2. Records 3 to 5 get 0, 0, 2, 0, then 0, 0, 2, 1, then 0, 0, 2, 2. Record 6
            ' starts with 5 and record 7 is all zeros. Every record still gets its fifth slot and
            ' ten filler slots, so the layout matches the branch above.
            InitConfig(ICount + 0) = 28
            InitConfig(ICount + 1) = 0
            InitConfig(ICount + 2) = 0
            InitConfig(ICount + 3) = 0
            InitConfig(ICount + 4) = 20
            InitConfig(ICount + 5) = 8224
            InitConfig(ICount + 6) = 8224
            InitConfig(ICount + 7) = 8224
            InitConfig(ICount + 8) = 8224
            InitConfig(ICount + 9) = 8224
            InitConfig(ICount + 10) = 8224
            InitConfig(ICount + 11) = 8224
            InitConfig(ICount + 12) = 8224
            InitConfig(ICount + 13) = 8224
            InitConfig(ICount + 14) = 8224
            InitConfig(ICount + 15) = 26
            InitConfig(ICount + 16) = 0
            InitConfig(ICount + 17) = 0
            InitConfig(ICount + 18) = 0
            InitConfig(ICount + 19) = 20
            InitConfig(ICount + 20) = 8224
            InitConfig(ICount + 21) = 8224
            InitConfig(ICount + 22) = 8224
            InitConfig(ICount + 23) = 8224
            InitConfig(ICount + 24) = 8224
            InitConfig(ICount + 25) = 8224
            InitConfig(ICount + 26) = 8224
            InitConfig(ICount + 27) = 8224
            InitConfig(ICount + 28) = 8224
            InitConfig(ICount + 29) = 8224
            InitConfig(ICount + 30) = 27
            InitConfig(ICount + 31) = 0
            InitConfig(ICount + 32) = 0
            InitConfig(ICount + 33) = 0
            InitConfig(ICount + 34) = 20
            InitConfig(ICount + 35) = 8224
            InitConfig(ICount + 36) = 8224
            InitConfig(ICount + 37) = 8224
            InitConfig(ICount + 38) = 8224
            InitConfig(ICount + 39) = 8224
            InitConfig(ICount + 40) = 8224
            InitConfig(ICount + 41) = 8224
            InitConfig(ICount + 42) = 8224
            InitConfig(ICount + 43) = 8224
            InitConfig(ICount + 44) = 8224
            InitConfig(ICount + 45) = 0
            InitConfig(ICount + 46) = 0
            InitConfig(ICount + 47) = 2
            InitConfig(ICount + 48) = 0
            InitConfig(ICount + 49) = 20
            InitConfig(ICount + 50) = 8224
            InitConfig(ICount + 51) = 8224
            InitConfig(ICount + 52) = 8224
            InitConfig(ICount + 53) = 8224
            InitConfig(ICount + 54) = 8224
            InitConfig(ICount + 55) = 8224
            InitConfig(ICount + 56) = 8224
            InitConfig(ICount + 57) = 8224
            InitConfig(ICount + 58) = 8224
            InitConfig(ICount + 59) = 8224
            InitConfig(ICount + 60) = 0
            InitConfig(ICount + 61) = 0
            InitConfig(ICount + 62) = 2
            InitConfig(ICount + 63) = 1
            InitConfig(ICount + 64) = 20
            InitConfig(ICount + 65) = 8224
            InitConfig(ICount + 66) = 8224
            InitConfig(ICount + 67) = 8224
            InitConfig(ICount + 68) = 8224
            InitConfig(ICount + 69) = 8224
            InitConfig(ICount + 70) = 8224
            InitConfig(ICount + 71) = 8224
            InitConfig(ICount + 72) = 8224
            InitConfig(ICount + 73) = 8224
            InitConfig(ICount + 74) = 8224
            InitConfig(ICount + 75) = 0
            InitConfig(ICount + 76) = 0
            InitConfig(ICount + 77) = 2
            InitConfig(ICount + 78) = 2
            InitConfig(ICount + 79) = 20
            InitConfig(ICount + 80) = 8224
            InitConfig(ICount + 81) = 8224
            InitConfig(ICount + 82) = 8224
            InitConfig(ICount + 83) = 8224
            InitConfig(ICount + 84) = 8224
            InitConfig(ICount + 85) = 8224
            InitConfig(ICount + 86) = 8224
            InitConfig(ICount + 87) = 8224
            InitConfig(ICount + 88) = 8224
            InitConfig(ICount + 89) = 8224
            InitConfig(ICount + 90) = 5
            InitConfig(ICount + 91) = 0
            InitConfig(ICount + 92) = 0
            InitConfig(ICount + 93) = 0
            InitConfig(ICount + 94) = 20
            InitConfig(ICount + 95) = 8224
            InitConfig(ICount + 96) = 8224
            InitConfig(ICount + 97) = 8224
            InitConfig(ICount + 98) = 8224
            InitConfig(ICount + 99) = 8224
            InitConfig(ICount + 100) = 8224
            InitConfig(ICount + 101) = 8224
            InitConfig(ICount + 102) = 8224
            InitConfig(ICount + 103) = 8224
            InitConfig(ICount + 104) = 8224
            InitConfig(ICount + 105) = 0
            InitConfig(ICount + 106) = 0
            InitConfig(ICount + 107) = 0
            InitConfig(ICount + 108) = 0
            InitConfig(ICount + 109) = 20
            InitConfig(ICount + 110) = 8224
            InitConfig(ICount + 111) = 8224
            InitConfig(ICount + 112) = 8224
            InitConfig(ICount + 113) = 8224
            InitConfig(ICount + 114) = 8224
            InitConfig(ICount + 115) = 8224
            InitConfig(ICount + 116) = 8224
            InitConfig(ICount + 117) = 8224
            InitConfig(ICount + 118) = 8224
            InitConfig(ICount + 119) = 8224
            InitConfig(ICount + 120) = 0
            InitConfig(ICount + 121) = 0
            InitConfig(ICount + 122) = 0
            InitConfig(ICount + 123) = 0
            InitConfig(ICount + 124) = 0
            InitConfig(ICount + 125) = 8224
            InitConfig(ICount + 126) = 8224
            InitConfig(ICount + 127) = 8224
            InitConfig(ICount + 128) = 8224
            InitConfig(ICount + 129) = 8224
            InitConfig(ICount + 130) = 8224
            InitConfig(ICount + 131) = 8224
            InitConfig(ICount + 132) = 8224
            InitConfig(ICount + 133) = 8224
            InitConfig(ICount + 134) = 8224
            InitConfig(ICount + 135) = 0
            InitConfig(ICount + 136) = 0
            InitConfig(ICount + 137) = 0
            InitConfig(ICount + 138) = 0
            InitConfig(ICount + 139) = 0
            InitConfig(ICount + 140) = 8224
            InitConfig(ICount + 141) = 8224
            InitConfig(ICount + 142) = 8224
            InitConfig(ICount + 143) = 8224
            InitConfig(ICount + 144) = 8224
            InitConfig(ICount + 145) = 8224
            InitConfig(ICount + 146) = 8224
            InitConfig(ICount + 147) = 8224
            InitConfig(ICount + 148) = 8224
            InitConfig(ICount + 149) = 8224
            InitConfig(ICount + 150) = 0
            InitConfig(ICount + 151) = 0
            InitConfig(ICount + 152) = 0
            InitConfig(ICount + 153) = 0
            InitConfig(ICount + 154) = 0
            InitConfig(ICount + 155) = 8224
            InitConfig(ICount + 156) = 8224
            InitConfig(ICount + 157) = 8224
            InitConfig(ICount + 158) = 8224
            InitConfig(ICount + 159) = 8224
            InitConfig(ICount + 160) = 8224
            InitConfig(ICount + 161) = 8224
            InitConfig(ICount + 162) = 8224
            InitConfig(ICount + 163) = 8224
            InitConfig(ICount + 164) = 8224
            InitConfig(ICount + 165) = 0
            InitConfig(ICount + 166) = 0
            InitConfig(ICount + 167) = 0
            InitConfig(ICount + 168) = 0
            InitConfig(ICount + 169) = 0
            InitConfig(ICount + 170) = 8224
            InitConfig(ICount + 171) = 8224
            InitConfig(ICount + 172) = 8224
            InitConfig(ICount + 173) = 8224
            InitConfig(ICount + 174) = 8224
            InitConfig(ICount + 175) = 8224
            InitConfig(ICount + 176) = 8224
            InitConfig(ICount + 177) = 8224
            InitConfig(ICount + 178) = 8224
            InitConfig(ICount + 179) = 8224
        End If
        ' 533 + 180 = 713.
        ICount = ICount + 180

        '输入端口初始化
        'C1  16项
        If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Then
            InitConfig(ICount + 0) = 0
            InitConfig(ICount + 1) = 44
            InitConfig(ICount + 2) = 0
            InitConfig(ICount + 3) = 48
            InitConfig(ICount + 4) = 0
            InitConfig(ICount + 5) = 38
            InitConfig(ICount + 6) = 0
            InitConfig(ICount + 7) = 35
            InitConfig(ICount + 8) = 0
            InitConfig(ICount + 9) = 30
            InitConfig(ICount + 10) = 0
            InitConfig(ICount + 11) = 29
            InitConfig(ICount + 12) = 0
            InitConfig(ICount + 13) = 0
            InitConfig(ICount + 14) = 0
            InitConfig(ICount + 15) = 0
            InitConfig(ICount + 16) = 0
            InitConfig(ICount + 17) = 0
            InitConfig(ICount + 18) = 0
            InitConfig(ICount + 19) = 0
        ElseIf InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            InitConfig(ICount + 0) = 0
            InitConfig(ICount + 1) = 44
            InitConfig(ICount + 2) = 0
            InitConfig(ICount + 3) = 48
            InitConfig(ICount + 4) = 0
            InitConfig(ICount + 5) = 46
            InitConfig(ICount + 6) = 0
            InitConfig(ICount + 7) = 47
            InitConfig(ICount + 8) = 0
            InitConfig(ICount + 9) = 31
            InitConfig(ICount + 10) = 0
            InitConfig(ICount + 11) = 29
            InitConfig(ICount + 12) = 0
            InitConfig(ICount + 13) = 32
            InitConfig(ICount + 14) = 0
            InitConfig(ICount + 15) = 30
            InitConfig(ICount + 16) = 0
            InitConfig(ICount + 17) = 0
            InitConfig(ICount + 18) = 0
            InitConfig(ICount + 19) = 0
        Else
            'C1  16项
            InitConfig(ICount + 0) = 0
            InitConfig(ICount + 1) = 1
            InitConfig(ICount + 2) = 0
            InitConfig(ICount + 3) = 35
            InitConfig(ICount + 4) = 0
            InitConfig(ICount + 5) = 29
            InitConfig(ICount + 6) = 0
            InitConfig(ICount + 7) = 31
            InitConfig(ICount + 8) = 0
            InitConfig(ICount + 9) = 38
            InitConfig(ICount + 10) = 0
            InitConfig(ICount + 11) = 48
            InitConfig(ICount + 12) = 0
            InitConfig(ICount + 13) = 0
            InitConfig(ICount + 14) = 0
            InitConfig(ICount + 15) = 0
            InitConfig(ICount + 16) = 0
            InitConfig(ICount + 17) = 0
            InitConfig(ICount + 18) = 0
            InitConfig(ICount + 19) = 0
        End If
        ' Offset 20 is 2 and offsets 21 to 85 are zero for every model.
        InitConfig(ICount + 20) = 2
        InitConfig(ICount + 21) = 0
        InitConfig(ICount + 22) = 0
        InitConfig(ICount + 23) = 0
        InitConfig(ICount + 24) = 0
        InitConfig(ICount + 25) = 0
        InitConfig(ICount + 26) = 0
        InitConfig(ICount + 27) = 0
        InitConfig(ICount + 28) = 0
        InitConfig(ICount + 29) = 0
        InitConfig(ICount + 30) = 0
        InitConfig(ICount + 31) = 0
        InitConfig(ICount + 32) = 0
        InitConfig(ICount + 33) = 0
        InitConfig(ICount + 34) = 0
        InitConfig(ICount + 35) = 0
        InitConfig(ICount + 36) = 0
        InitConfig(ICount + 37) = 0
        InitConfig(ICount + 38) = 0
        InitConfig(ICount + 39) = 0
        InitConfig(ICount + 40) = 0
        InitConfig(ICount + 41) = 0
        InitConfig(ICount + 42) = 0
        InitConfig(ICount + 43) = 0
        InitConfig(ICount + 44) = 0
        InitConfig(ICount + 45) = 0
        InitConfig(ICount + 46) = 0
        InitConfig(ICount + 47) = 0
        InitConfig(ICount + 48) = 0
        InitConfig(ICount + 49) = 0
        InitConfig(ICount + 50) = 0
        InitConfig(ICount + 51) = 0
        InitConfig(ICount + 52) = 0
        InitConfig(ICount + 53) = 0
        InitConfig(ICount + 54) = 0
        InitConfig(ICount + 55) = 0
        InitConfig(ICount + 56) = 0
        InitConfig(ICount + 57) = 0
        InitConfig(ICount + 58) = 0
        InitConfig(ICount + 59) = 0
        InitConfig(ICount + 60) = 0
        InitConfig(ICount + 61) = 0
        InitConfig(ICount + 62) = 0
        InitConfig(ICount + 63) = 0
        InitConfig(ICount + 64) = 0
        InitConfig(ICount + 65) = 0
        InitConfig(ICount + 66) = 0
        InitConfig(ICount + 67) = 0
        InitConfig(ICount + 68) = 0
        InitConfig(ICount + 69) = 0
        InitConfig(ICount + 70) = 0
        InitConfig(ICount + 71) = 0
        InitConfig(ICount + 72) = 0
        InitConfig(ICount + 73) = 0
        InitConfig(ICount + 74) = 0
        InitConfig(ICount + 75) = 0
        InitConfig(ICount + 76) = 0
        InitConfig(ICount + 77) = 0
        InitConfig(ICount + 78) = 0
        InitConfig(ICount + 79) = 0
        InitConfig(ICount + 80) = 0
        InitConfig(ICount + 81) = 0
        InitConfig(ICount + 82) = 0
        InitConfig(ICount + 83) = 0
        InitConfig(ICount + 84) = 0
        InitConfig(ICount + 85) = 0
        ' Offsets 86 to 185 are a hundred filler slots, which completes the width: 86 + 100 = 186.
        InitConfig(ICount + 86) = 8224
        InitConfig(ICount + 87) = 8224
        InitConfig(ICount + 88) = 8224
        InitConfig(ICount + 89) = 8224
        InitConfig(ICount + 90) = 8224
        InitConfig(ICount + 91) = 8224
        InitConfig(ICount + 92) = 8224
        InitConfig(ICount + 93) = 8224
        InitConfig(ICount + 94) = 8224
        InitConfig(ICount + 95) = 8224
        InitConfig(ICount + 96) = 8224
        InitConfig(ICount + 97) = 8224
        InitConfig(ICount + 98) = 8224
        InitConfig(ICount + 99) = 8224
        InitConfig(ICount + 100) = 8224
        InitConfig(ICount + 101) = 8224
        InitConfig(ICount + 102) = 8224
        InitConfig(ICount + 103) = 8224
        InitConfig(ICount + 104) = 8224
        InitConfig(ICount + 105) = 8224
        InitConfig(ICount + 106) = 8224
        InitConfig(ICount + 107) = 8224
        InitConfig(ICount + 108) = 8224
        InitConfig(ICount + 109) = 8224
        InitConfig(ICount + 110) = 8224
        InitConfig(ICount + 111) = 8224
        InitConfig(ICount + 112) = 8224
        InitConfig(ICount + 113) = 8224
        InitConfig(ICount + 114) = 8224
        InitConfig(ICount + 115) = 8224
        InitConfig(ICount + 116) = 8224
        InitConfig(ICount + 117) = 8224
        InitConfig(ICount + 118) = 8224
        InitConfig(ICount + 119) = 8224
        InitConfig(ICount + 120) = 8224
        InitConfig(ICount + 121) = 8224
        InitConfig(ICount + 122) = 8224
        InitConfig(ICount + 123) = 8224
        InitConfig(ICount + 124) = 8224
        InitConfig(ICount + 125) = 8224
        InitConfig(ICount + 126) = 8224
        InitConfig(ICount + 127) = 8224
        InitConfig(ICount + 128) = 8224
        InitConfig(ICount + 129) = 8224
        InitConfig(ICount + 130) = 8224
        InitConfig(ICount + 131) = 8224
        InitConfig(ICount + 132) = 8224
        InitConfig(ICount + 133) = 8224
        InitConfig(ICount + 134) = 8224
        InitConfig(ICount + 135) = 8224
        InitConfig(ICount + 136) = 8224
        InitConfig(ICount + 137) = 8224
        InitConfig(ICount + 138) = 8224
        InitConfig(ICount + 139) = 8224
        InitConfig(ICount + 140) = 8224
        InitConfig(ICount + 141) = 8224
        InitConfig(ICount + 142) = 8224
        InitConfig(ICount + 143) = 8224
        InitConfig(ICount + 144) = 8224
        InitConfig(ICount + 145) = 8224
        InitConfig(ICount + 146) = 8224
        InitConfig(ICount + 147) = 8224
        InitConfig(ICount + 148) = 8224
        InitConfig(ICount + 149) = 8224
        InitConfig(ICount + 150) = 8224
        InitConfig(ICount + 151) = 8224
        InitConfig(ICount + 152) = 8224
        InitConfig(ICount + 153) = 8224
        InitConfig(ICount + 154) = 8224
        InitConfig(ICount + 155) = 8224
        InitConfig(ICount + 156) = 8224
        InitConfig(ICount + 157) = 8224
        InitConfig(ICount + 158) = 8224
        InitConfig(ICount + 159) = 8224
        InitConfig(ICount + 160) = 8224
        InitConfig(ICount + 161) = 8224
        InitConfig(ICount + 162) = 8224
        InitConfig(ICount + 163) = 8224
        InitConfig(ICount + 164) = 8224
        InitConfig(ICount + 165) = 8224
        InitConfig(ICount + 166) = 8224
        InitConfig(ICount + 167) = 8224
        InitConfig(ICount + 168) = 8224
        InitConfig(ICount + 169) = 8224
        InitConfig(ICount + 170) = 8224
        InitConfig(ICount + 171) = 8224
        InitConfig(ICount + 172) = 8224
        InitConfig(ICount + 173) = 8224
        InitConfig(ICount + 174) = 8224
        InitConfig(ICount + 175) = 8224
        InitConfig(ICount + 176) = 8224
        InitConfig(ICount + 177) = 8224
        InitConfig(ICount + 178) = 8224
        InitConfig(ICount + 179) = 8224
        InitConfig(ICount + 180) = 8224
        InitConfig(ICount + 181) = 8224
        InitConfig(ICount + 182) = 8224
        InitConfig(ICount + 183) = 8224
        InitConfig(ICount + 184) = 8224
        InitConfig(ICount + 185) = 8224
        ' 713 + 186 = 899.
        ICount = ICount + 186

        ' Three identical ten-slot groups follow at 899, 909 and 919, each 0, 0, 0, 230, 230, 500,
        ' 500, 1500, 500, 276. They are written out separately, so a changed default must go into
        ' all three.
        InitConfig(ICount + 0) = 0
        InitConfig(ICount + 1) = 0
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 230
        InitConfig(ICount + 4) = 230
        InitConfig(ICount + 5) = 500
        InitConfig(ICount + 6) = 500
        InitConfig(ICount + 7) = 1500
        InitConfig(ICount + 8) = 500
        InitConfig(ICount + 9) = 276
        ICount = ICount + 10
        InitConfig(ICount + 0) = 0
        InitConfig(ICount + 1) = 0
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 230
        InitConfig(ICount + 4) = 230
        InitConfig(ICount + 5) = 500
        InitConfig(ICount + 6) = 500
        InitConfig(ICount + 7) = 1500
        InitConfig(ICount + 8) = 500
        InitConfig(ICount + 9) = 276
        ICount = ICount + 10
        InitConfig(ICount + 0) = 0
        InitConfig(ICount + 1) = 0
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 230
        InitConfig(ICount + 4) = 230
        InitConfig(ICount + 5) = 500
        InitConfig(ICount + 6) = 500
        InitConfig(ICount + 7) = 1500
        InitConfig(ICount + 8) = 500
        InitConfig(ICount + 9) = 276
        ICount = ICount + 10

        ' Section based at 929. Offsets 0 to 3 are 110, 90, 5, 0 for the three-code set, 0, 1, 20,
        ' 1 for the six-code set, and 0, 0, 20, 1 for every other code. The sets share no code, so
        ' the order of the tests does not matter.
        If InitValue(0) = "HGM8110DC" Or InitValue(0) = "HGM8110DC-1" Or InitValue(0) = "HGM8110ZDC" Then
            InitConfig(ICount + 0) = 110
            InitConfig(ICount + 1) = 90
            InitConfig(ICount + 2) = 5
            InitConfig(ICount + 3) = 0
        ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            InitConfig(ICount + 0) = 0
            InitConfig(ICount + 1) = 1
            InitConfig(ICount + 2) = 20
            InitConfig(ICount + 3) = 1
        Else
            InitConfig(ICount + 0) = 0
            InitConfig(ICount + 1) = 0
            InitConfig(ICount + 2) = 20
            InitConfig(ICount + 3) = 1
        End If
        ' Offsets 4 to 18 are five triples. The single code gets 65535 in all fifteen slots. The
        ' six-code set gets triples of 1, x, 1 and every other code 0, x, 1, with x running 60,
        ' 95, 105, 95, 105. The other two codes of the three-code set fall to the Else here.
        If InitValue(0) = "HGM8110ZDC" Then
            InitConfig(ICount + 4) = 65535
            InitConfig(ICount + 5) = 65535
            InitConfig(ICount + 6) = 65535
            InitConfig(ICount + 7) = 65535
            InitConfig(ICount + 8) = 65535
            InitConfig(ICount + 9) = 65535
            InitConfig(ICount + 10) = 65535
            InitConfig(ICount + 11) = 65535
            InitConfig(ICount + 12) = 65535
            InitConfig(ICount + 13) = 65535
            InitConfig(ICount + 14) = 65535
            InitConfig(ICount + 15) = 65535
            InitConfig(ICount + 16) = 65535
            InitConfig(ICount + 17) = 65535
            InitConfig(ICount + 18) = 65535
        ElseIf InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            InitConfig(ICount + 4) = 1
            InitConfig(ICount + 5) = 60
            InitConfig(ICount + 6) = 1
            InitConfig(ICount + 7) = 1
            InitConfig(ICount + 8) = 95
            InitConfig(ICount + 9) = 1
            InitConfig(ICount + 10) = 1
            InitConfig(ICount + 11) = 105
            InitConfig(ICount + 12) = 1
            InitConfig(ICount + 13) = 1
            InitConfig(ICount + 14) = 95
            InitConfig(ICount + 15) = 1
            InitConfig(ICount + 16) = 1
            InitConfig(ICount + 17) = 105
            InitConfig(ICount + 18) = 1
        Else
            InitConfig(ICount + 4) = 0
            InitConfig(ICount + 5) = 60
            InitConfig(ICount + 6) = 1
            InitConfig(ICount + 7) = 0
            InitConfig(ICount + 8) = 95
            InitConfig(ICount + 9) = 1
            InitConfig(ICount + 10) = 0
            InitConfig(ICount + 11) = 105
            InitConfig(ICount + 12) = 1
            InitConfig(ICount + 13) = 0
            InitConfig(ICount + 14) = 95
            InitConfig(ICount + 15) = 1
            InitConfig(ICount + 16) = 0
            InitConfig(ICount + 17) = 105
            InitConfig(ICount + 18) = 1
        End If
        ' Offsets 19 and 20 are 1 only for the last two codes of the six-code set and 0 for all
        ' others.
        If InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
            InitConfig(ICount + 19) = 1
            InitConfig(ICount + 20) = 1
        Else
            InitConfig(ICount + 19) = 0
            InitConfig(ICount + 20) = 0
        End If
        ' 929 + 21 = 950.
        ICount = ICount + 21

        ' Three groups of five at offsets 0, 5 and 10. The single code gets 0, 80, 60, 5, 0 in
        ' each. Every other code gets 0, 20, 15, 5, 0 twice and then 0, 20, y, 5, 3, where y is 10
        ' for the six-code set and 15 otherwise.
        If InitValue(0) = "HGM8110ZDC" Then
            InitConfig(ICount + 0) = 0
            InitConfig(ICount + 1) = 80
            InitConfig(ICount + 2) = 60
            InitConfig(ICount + 3) = 5
            InitConfig(ICount + 4) = 0
            InitConfig(ICount + 5) = 0
            InitConfig(ICount + 6) = 80
            InitConfig(ICount + 7) = 60
            InitConfig(ICount + 8) = 5
            InitConfig(ICount + 9) = 0
            InitConfig(ICount + 10) = 0
            InitConfig(ICount + 11) = 80
            InitConfig(ICount + 12) = 60
            InitConfig(ICount + 13) = 5
            InitConfig(ICount + 14) = 0
        Else
            InitConfig(ICount + 0) = 0
            InitConfig(ICount + 1) = 20
            InitConfig(ICount + 2) = 15
            InitConfig(ICount + 3) = 5
            InitConfig(ICount + 4) = 0
            InitConfig(ICount + 5) = 0
            InitConfig(ICount + 6) = 20
            InitConfig(ICount + 7) = 15
            InitConfig(ICount + 8) = 5
            InitConfig(ICount + 9) = 0
            InitConfig(ICount + 10) = 0
            InitConfig(ICount + 11) = 20
            If InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Then
                InitConfig(ICount + 12) = 10
            Else
                InitConfig(ICount + 12) = 15
            End If
            InitConfig(ICount + 13) = 5
            InitConfig(ICount + 14) = 3
        End If
        ' 950 + 15 = 965.
        ICount = ICount + 15

        ' All 24 slots of this section are fixed and the same for every model.
        InitConfig(ICount + 0) = 1
        InitConfig(ICount + 1) = 37
        InitConfig(ICount + 2) = 37
        InitConfig(ICount + 3) = 37
        InitConfig(ICount + 4) = 37
        InitConfig(ICount + 5) = 37
        InitConfig(ICount + 6) = 37
        InitConfig(ICount + 7) = 192
        InitConfig(ICount + 8) = 168
        InitConfig(ICount + 9) = 0
        InitConfig(ICount + 10) = 144
        InitConfig(ICount + 11) = 255
        InitConfig(ICount + 12) = 255
        InitConfig(ICount + 13) = 255
        InitConfig(ICount + 14) = 0
        InitConfig(ICount + 15) = 192
        InitConfig(ICount + 16) = 168
        InitConfig(ICount + 17) = 0
        InitConfig(ICount + 18) = 1
        InitConfig(ICount + 19) = 192
        InitConfig(ICount + 20) = 168
        InitConfig(ICount + 21) = 0
        InitConfig(ICount + 22) = 1
        InitConfig(ICount + 23) = 0
        ' 965 + 24 = 989.
        ICount = ICount + 24

        ' Section based at 989. Offsets 0 to 91 are fixed for every model. Offsets 92 to 99 are
        ' never assigned and keep the ReDim default, yet they count toward the width of 104.
        InitConfig(ICount + 0) = 30
        InitConfig(ICount + 1) = 3
        InitConfig(ICount + 2) = 2
        InitConfig(ICount + 3) = 1
        InitConfig(ICount + 4) = 10
        InitConfig(ICount + 5) = 10
        InitConfig(ICount + 6) = 1
        InitConfig(ICount + 7) = 0
        InitConfig(ICount + 8) = 20
        InitConfig(ICount + 9) = 0
        InitConfig(ICount + 10) = 20
        InitConfig(ICount + 11) = 20
        InitConfig(ICount + 12) = 20
        InitConfig(ICount + 13) = 20
        InitConfig(ICount + 14) = 2
        InitConfig(ICount + 15) = 0
        InitConfig(ICount + 16) = 20
        InitConfig(ICount + 17) = 0
        InitConfig(ICount + 18) = 20
        InitConfig(ICount + 19) = 20
        InitConfig(ICount + 20) = 20
        InitConfig(ICount + 21) = 20
        ' Offsets 22 to 37 are four identical groups of four, 10, 10, 20, 120.
        InitConfig(ICount + 22) = 10
        InitConfig(ICount + 23) = 10
        InitConfig(ICount + 24) = 20
        InitConfig(ICount + 25) = 120
        InitConfig(ICount + 26) = 10
        InitConfig(ICount + 27) = 10
        InitConfig(ICount + 28) = 20
        InitConfig(ICount + 29) = 120
        InitConfig(ICount + 30) = 10
        InitConfig(ICount + 31) = 10
        InitConfig(ICount + 32) = 20
        InitConfig(ICount + 33) = 120
        InitConfig(ICount + 34) = 10
        InitConfig(ICount + 35) = 10
        InitConfig(ICount + 36) = 20
        InitConfig(ICount + 37) = 120
        InitConfig(ICount + 38) = 1
        InitConfig(ICount + 39) = 1
        InitConfig(ICount + 40) = 10
        InitConfig(ICount + 41) = 0
        InitConfig(ICount + 42) = 1
        InitConfig(ICount + 43) = 30
        InitConfig(ICount + 44) = 600
        InitConfig(ICount + 45) = 0
        InitConfig(ICount + 46) = 1
        InitConfig(ICount + 47) = 80
        InitConfig(ICount + 48) = 50
        InitConfig(ICount + 49) = 2
        InitConfig(ICount + 50) = 1
        InitConfig(ICount + 51) = 0
        InitConfig(ICount + 52) = 300
        InitConfig(ICount + 53) = 0
        InitConfig(ICount + 54) = 80
        InitConfig(ICount + 55) = 20
        InitConfig(ICount + 56) = 0
        InitConfig(ICount + 57) = 10
        InitConfig(ICount + 58) = 1
        InitConfig(ICount + 59) = 1
        InitConfig(ICount + 60) = 0
        InitConfig(ICount + 61) = 276
        InitConfig(ICount + 62) = 210
        InitConfig(ICount + 63) = 500
        InitConfig(ICount + 64) = 345
        InitConfig(ICount + 65) = 258
        InitConfig(ICount + 66) = 85
        InitConfig(ICount + 67) = 0
        InitConfig(ICount + 68) = 100
        InitConfig(ICount + 69) = 0
        InitConfig(ICount + 70) = 1
        InitConfig(ICount + 71) = 0
        InitConfig(ICount + 72) = 90
        InitConfig(ICount + 73) = 5
        InitConfig(ICount + 74) = 100
        InitConfig(ICount + 75) = 1
        InitConfig(ICount + 76) = 0
        InitConfig(ICount + 77) = 50
        InitConfig(ICount + 78) = 5
        InitConfig(ICount + 79) = 3
        InitConfig(ICount + 80) = 1000
        InitConfig(ICount + 81) = 1000
        InitConfig(ICount + 82) = 0
        InitConfig(ICount + 83) = 0
        InitConfig(ICount + 84) = 10
        InitConfig(ICount + 85) = 10
        InitConfig(ICount + 86) = 2
        InitConfig(ICount + 87) = 2
        InitConfig(ICount + 88) = 0
        InitConfig(ICount + 89) = 80
        InitConfig(ICount + 90) = 75
        InitConfig(ICount + 91) = 0
        ' Only offsets 100 to 102 depend on the model: all zero for the single code, and 1, 120, 1
        ' for every other code.
        If InitValue(0) = "HGM8110ZDC" Then
            InitConfig(ICount + 100) = 0
            InitConfig(ICount + 101) = 0
            InitConfig(ICount + 102) = 0
        Else
            InitConfig(ICount + 100) = 1
            InitConfig(ICount + 101) = 120
            InitConfig(ICount + 102) = 1
        End If
        InitConfig(ICount + 103) = 0
        ' 989 + 104 = 1093.
        ICount = ICount + 104

        InitConfig(ICount + 0) = 500
        InitConfig(ICount + 1) = 500
        InitConfig(ICount + 2) = 1
        InitConfig(ICount + 3) = 20
        InitConfig(ICount + 4) = 1
        InitConfig(ICount + 5) = 0
        ' A six-slot fixed section: 1093 + 6 = 1099.
        ICount = ICount + 6

        ' Section based at 1099: two 43-slot runs at offsets 0 to 42 and 43 to 85, then 0, 0, 10,
        ' 10 at offsets 86 to 89. Both runs carry the shared sixteen at relative 17 to 32 and ten
        ' filler slots. Their relative positions 0 and 1 differ: 0, 40 in the first run and 1, 7
        ' in the second.
        InitConfig(ICount + 0) = 0
        InitConfig(ICount + 1) = 40
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 1
        InitConfig(ICount + 4) = 98
        InitConfig(ICount + 5) = 3
        InitConfig(ICount + 6) = 0
        InitConfig(ICount + 7) = 10
        InitConfig(ICount + 8) = 5
        InitConfig(ICount + 9) = 1
        InitConfig(ICount + 10) = 95
        InitConfig(ICount + 11) = 93
        InitConfig(ICount + 12) = 5
        InitConfig(ICount + 13) = 0
        InitConfig(ICount + 14) = 70
        InitConfig(ICount + 15) = 75
        InitConfig(ICount + 16) = 5
        InitConfig(ICount + 17) = 0
        InitConfig(ICount + 18) = 21
        InitConfig(ICount + 19) = 28
        InitConfig(ICount + 20) = 39
        InitConfig(ICount + 21) = 56
        InitConfig(ICount + 22) = 116
        InitConfig(ICount + 23) = 258
        InitConfig(ICount + 24) = 300
        InitConfig(ICount + 25) = 140
        InitConfig(ICount + 26) = 110
        InitConfig(ICount + 27) = 100
        InitConfig(ICount + 28) = 90
        InitConfig(ICount + 29) = 80
        InitConfig(ICount + 30) = 60
        InitConfig(ICount + 31) = 40
        InitConfig(ICount + 32) = 20
        InitConfig(ICount + 33) = 8224
        InitConfig(ICount + 34) = 8224
        InitConfig(ICount + 35) = 8224
        InitConfig(ICount + 36) = 8224
        InitConfig(ICount + 37) = 8224
        InitConfig(ICount + 38) = 8224
        InitConfig(ICount + 39) = 8224
        InitConfig(ICount + 40) = 8224
        InitConfig(ICount + 41) = 8224
        InitConfig(ICount + 42) = 8224
        InitConfig(ICount + 43) = 1
        InitConfig(ICount + 44) = 7
        InitConfig(ICount + 45) = 0
        InitConfig(ICount + 46) = 1
        InitConfig(ICount + 47) = 98
        InitConfig(ICount + 48) = 3
        InitConfig(ICount + 49) = 0
        InitConfig(ICount + 50) = 10
        InitConfig(ICount + 51) = 5
        InitConfig(ICount + 52) = 1
        InitConfig(ICount + 53) = 95
        InitConfig(ICount + 54) = 93
        InitConfig(ICount + 55) = 5
        InitConfig(ICount + 56) = 0
        InitConfig(ICount + 57) = 70
        InitConfig(ICount + 58) = 75
        InitConfig(ICount + 59) = 5
        InitConfig(ICount + 60) = 0
        InitConfig(ICount + 61) = 21
        InitConfig(ICount + 62) = 28
        InitConfig(ICount + 63) = 39
        InitConfig(ICount + 64) = 56
        InitConfig(ICount + 65) = 116
        InitConfig(ICount + 66) = 258
        InitConfig(ICount + 67) = 300
        InitConfig(ICount + 68) = 140
        InitConfig(ICount + 69) = 110
        InitConfig(ICount + 70) = 100
        InitConfig(ICount + 71) = 90
        InitConfig(ICount + 72) = 80
        InitConfig(ICount + 73) = 60
        InitConfig(ICount + 74) = 40
        InitConfig(ICount + 75) = 20
        InitConfig(ICount + 76) = 8224
        InitConfig(ICount + 77) = 8224
        InitConfig(ICount + 78) = 8224
        InitConfig(ICount + 79) = 8224
        InitConfig(ICount + 80) = 8224
        InitConfig(ICount + 81) = 8224
        InitConfig(ICount + 82) = 8224
        InitConfig(ICount + 83) = 8224
        InitConfig(ICount + 84) = 8224
        InitConfig(ICount + 85) = 8224
        InitConfig(ICount + 86) = 0
        InitConfig(ICount + 87) = 0
        InitConfig(ICount + 88) = 10
        InitConfig(ICount + 89) = 10
        ' 1099 + 90 = 1189.
        ICount = ICount + 90

        ' Offsets 0 to 3 are zero and offset 4 is 30; offsets 5 to 24 are twenty copies of 32.
        InitConfig(ICount + 0) = 0
        InitConfig(ICount + 1) = 0
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 0
        InitConfig(ICount + 4) = 30
        InitConfig(ICount + 5) = 32
        InitConfig(ICount + 6) = 32
        InitConfig(ICount + 7) = 32
        InitConfig(ICount + 8) = 32
        InitConfig(ICount + 9) = 32
        InitConfig(ICount + 10) = 32
        InitConfig(ICount + 11) = 32
        InitConfig(ICount + 12) = 32
        InitConfig(ICount + 13) = 32
        InitConfig(ICount + 14) = 32
        InitConfig(ICount + 15) = 32
        InitConfig(ICount + 16) = 32
        InitConfig(ICount + 17) = 32
        InitConfig(ICount + 18) = 32
        InitConfig(ICount + 19) = 32
        InitConfig(ICount + 20) = 32
        InitConfig(ICount + 21) = 32
        InitConfig(ICount + 22) = 32
        InitConfig(ICount + 23) = 32
        InitConfig(ICount + 24) = 32
        ' 1189 + 25 = 1214.
        ICount = ICount + 25

        ' Sixteen groups of four, each 0, 0, 0, 30; 16 × 4 = 64, the width added below.
        InitConfig(ICount + 0) = 0
        InitConfig(ICount + 1) = 0
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 30
        InitConfig(ICount + 4) = 0
        InitConfig(ICount + 5) = 0
        InitConfig(ICount + 6) = 0
        InitConfig(ICount + 7) = 30
        InitConfig(ICount + 8) = 0
        InitConfig(ICount + 9) = 0
        InitConfig(ICount + 10) = 0
        InitConfig(ICount + 11) = 30
        InitConfig(ICount + 12) = 0
        InitConfig(ICount + 13) = 0
        InitConfig(ICount + 14) = 0
        InitConfig(ICount + 15) = 30
        InitConfig(ICount + 16) = 0
        InitConfig(ICount + 17) = 0
        InitConfig(ICount + 18) = 0
        InitConfig(ICount + 19) = 30
        InitConfig(ICount + 20) = 0
        InitConfig(ICount + 21) = 0
        InitConfig(ICount + 22) = 0
        InitConfig(ICount + 23) = 30
        InitConfig(ICount + 24) = 0
        InitConfig(ICount + 25) = 0
        InitConfig(ICount + 26) = 0
        InitConfig(ICount + 27) = 30
        InitConfig(ICount + 28) = 0
        InitConfig(ICount + 29) = 0
        InitConfig(ICount + 30) = 0
        InitConfig(ICount + 31) = 30
        InitConfig(ICount + 32) = 0
        InitConfig(ICount + 33) = 0
        InitConfig(ICount + 34) = 0
        InitConfig(ICount + 35) = 30
        InitConfig(ICount + 36) = 0
        InitConfig(ICount + 37) = 0
        InitConfig(ICount + 38) = 0
        InitConfig(ICount + 39) = 30
        InitConfig(ICount + 40) = 0
        InitConfig(ICount + 41) = 0
        InitConfig(ICount + 42) = 0
        InitConfig(ICount + 43) = 30
        InitConfig(ICount + 44) = 0
        InitConfig(ICount + 45) = 0
        InitConfig(ICount + 46) = 0
        InitConfig(ICount + 47) = 30
        InitConfig(ICount + 48) = 0
        InitConfig(ICount + 49) = 0
        InitConfig(ICount + 50) = 0
        InitConfig(ICount + 51) = 30
        InitConfig(ICount + 52) = 0
        InitConfig(ICount + 53) = 0
        InitConfig(ICount + 54) = 0
        InitConfig(ICount + 55) = 30
        InitConfig(ICount + 56) = 0
        InitConfig(ICount + 57) = 0
        InitConfig(ICount + 58) = 0
        InitConfig(ICount + 59) = 30
        InitConfig(ICount + 60) = 0
        InitConfig(ICount + 61) = 0
        InitConfig(ICount + 62) = 0
        InitConfig(ICount + 63) = 30
        ' 1214 + 64 = 1278.
        ICount = ICount + 64

        ' Three identical 20-slot groups, each 0, 30, 0, 10, 0, 2, four zeros, then ten filler
        ' slots; 3 × 20 = 60.
        InitConfig(ICount + 0) = 0
        InitConfig(ICount + 1) = 30
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 10
        InitConfig(ICount + 4) = 0
        InitConfig(ICount + 5) = 2
        InitConfig(ICount + 6) = 0
        InitConfig(ICount + 7) = 0
        InitConfig(ICount + 8) = 0
        InitConfig(ICount + 9) = 0
        InitConfig(ICount + 10) = 8224
        InitConfig(ICount + 11) = 8224
        InitConfig(ICount + 12) = 8224
        InitConfig(ICount + 13) = 8224
        InitConfig(ICount + 14) = 8224
        InitConfig(ICount + 15) = 8224
        InitConfig(ICount + 16) = 8224
        InitConfig(ICount + 17) = 8224
        InitConfig(ICount + 18) = 8224
        InitConfig(ICount + 19) = 8224
        InitConfig(ICount + 20) = 0
        InitConfig(ICount + 21) = 30
        InitConfig(ICount + 22) = 0
        InitConfig(ICount + 23) = 10
        InitConfig(ICount + 24) = 0
        InitConfig(ICount + 25) = 2
        InitConfig(ICount + 26) = 0
        InitConfig(ICount + 27) = 0
        InitConfig(ICount + 28) = 0
        InitConfig(ICount + 29) = 0
        InitConfig(ICount + 30) = 8224
        InitConfig(ICount + 31) = 8224
        InitConfig(ICount + 32) = 8224
        InitConfig(ICount + 33) = 8224
        InitConfig(ICount + 34) = 8224
        InitConfig(ICount + 35) = 8224
        InitConfig(ICount + 36) = 8224
        InitConfig(ICount + 37) = 8224
        InitConfig(ICount + 38) = 8224
        InitConfig(ICount + 39) = 8224
        InitConfig(ICount + 40) = 0
        InitConfig(ICount + 41) = 30
        InitConfig(ICount + 42) = 0
        InitConfig(ICount + 43) = 10
        InitConfig(ICount + 44) = 0
        InitConfig(ICount + 45) = 2
        InitConfig(ICount + 46) = 0
        InitConfig(ICount + 47) = 0
        InitConfig(ICount + 48) = 0
        InitConfig(ICount + 49) = 0
        InitConfig(ICount + 50) = 8224
        InitConfig(ICount + 51) = 8224
        InitConfig(ICount + 52) = 8224
        InitConfig(ICount + 53) = 8224
        InitConfig(ICount + 54) = 8224
        InitConfig(ICount + 55) = 8224
        InitConfig(ICount + 56) = 8224
        InitConfig(ICount + 57) = 8224
        InitConfig(ICount + 58) = 8224
        InitConfig(ICount + 59) = 8224
        ' 1278 + 60 = 1338.
        ICount = ICount + 60

        ' Sixteen 15-slot records, each 0, 0, 3, 4, 20 and ten filler slots, the same shape as in
        ' the section based at 533. Record i occupies offsets 2 + 15i to 16 + 15i, so i = 0 writes
        ' offsets 2 to 16 and i = 15 writes 227 to 241. Offsets 0 and 1 are not written.
        For i = 0 To 15
            InitConfig(ICount + 2 + i * 15) = 0
            InitConfig(ICount + 3 + i * 15) = 0
            InitConfig(ICount + 4 + i * 15) = 3
            InitConfig(ICount + 5 + i * 15) = 4
            InitConfig(ICount + 6 + i * 15) = 20
            InitConfig(ICount + 7 + i * 15) = 8224
            InitConfig(ICount + 8 + i * 15) = 8224
            InitConfig(ICount + 9 + i * 15) = 8224
            InitConfig(ICount + 10 + i * 15) = 8224
            InitConfig(ICount + 11 + i * 15) = 8224
            InitConfig(ICount + 12 + i * 15) = 8224
            InitConfig(ICount + 13 + i * 15) = 8224
            InitConfig(ICount + 14 + i * 15) = 8224
            InitConfig(ICount + 15 + i * 15) = 8224
            InitConfig(ICount + 16 + i * 15) = 8224
        Next
        ' 1338 + 242 = 1580; the width reaches one past the last record's offset 241.
        ICount = ICount + 242

        ' Sixteen pairs of zeros at offsets 2 + 2i and 3 + 2i, so i = 15 writes offsets 32 and 33.
        ' With offsets 0 and 1 left alone the section is 34 wide, and 1580 + 34 = 1614.
        For i = 0 To 15
            InitConfig(ICount + 2 + i * 2) = 0
            InitConfig(ICount + 3 + i * 2) = 0
        Next
        ICount = ICount + 34

        '显示控制屏锁定
        InitConfig(ICount + 0) = 0
        ' Offsets 0 to 6 form a header before ten 43-slot runs; offset 7 is not assigned.
        InitConfig(ICount + 1) = 0
        '一行显示
        InitConfig(ICount + 2) = 65535
        InitConfig(ICount + 3) = 0
        '水温高限报警
        InitConfig(ICount + 4) = 600
        '水温温上限报警
        InitConfig(ICount + 5) = 550
        '延迟5秒报警
        InitConfig(ICount + 6) = 5
        ' Run i covers offsets 8 + 43i to 50 + 43i, so i = 0 writes 8 to 50 and i = 9 writes 395
        ' to 437. Offset 438 is therefore the first past the last run. Each run has the same
        ' contents as the runs at absolute 444 and 487 in the section based at 303.
        For i = 0 To 9
            '发电选择
            InitConfig(ICount + 8 + i * 43) = 0
            '交流
            InitConfig(ICount + 9 + i * 43) = 0
            '待机
            InitConfig(ICount + 10 + i * 43) = 0
            '屏蔽 保留
            InitConfig(ICount + 11 + i * 43) = 0
            ' The highest index written is 1614 + 50 + 387 = 2051, one below the next section's
            ' base. A longer run body would need a larger stride, a larger width below, and larger
            ' bases after it.
            InitConfig(ICount + 12 + i * 43) = 100
            InitConfig(ICount + 13 + i * 43) = 5
            InitConfig(ICount + 14 + i * 43) = 0
            InitConfig(ICount + 15 + i * 43) = 10
            InitConfig(ICount + 16 + i * 43) = 5
            InitConfig(ICount + 17 + i * 43) = 0
            InitConfig(ICount + 18 + i * 43) = 90
            InitConfig(ICount + 19 + i * 43) = 80
            InitConfig(ICount + 20 + i * 43) = 5
            InitConfig(ICount + 21 + i * 43) = 0
            InitConfig(ICount + 22 + i * 43) = 20
            InitConfig(ICount + 23 + i * 43) = 30
            InitConfig(ICount + 24 + i * 43) = 5
            InitConfig(ICount + 25 + i * 43) = 0
            InitConfig(ICount + 26 + i * 43) = 21
            InitConfig(ICount + 27 + i * 43) = 28
            InitConfig(ICount + 28 + i * 43) = 39
            InitConfig(ICount + 29 + i * 43) = 56
            InitConfig(ICount + 30 + i * 43) = 116
            InitConfig(ICount + 31 + i * 43) = 258
            InitConfig(ICount + 32 + i * 43) = 300
            InitConfig(ICount + 33 + i * 43) = 140
            '温度传感器报警上限
            InitConfig(ICount + 34 + i * 43) = 110
            '温度传感器报警下限
            InitConfig(ICount + 35 + i * 43) = 100
            InitConfig(ICount + 36 + i * 43) = 90
            InitConfig(ICount + 37 + i * 43) = 80
            InitConfig(ICount + 38 + i * 43) = 60
            InitConfig(ICount + 39 + i * 43) = 40
            InitConfig(ICount + 40 + i * 43) = 20
            InitConfig(ICount + 41 + i * 43) = 8224
            InitConfig(ICount + 42 + i * 43) = 8224
            InitConfig(ICount + 43 + i * 43) = 8224
            InitConfig(ICount + 44 + i * 43) = 8224
            InitConfig(ICount + 45 + i * 43) = 8224
            InitConfig(ICount + 46 + i * 43) = 8224
            InitConfig(ICount + 47 + i * 43) = 8224
            InitConfig(ICount + 48 + i * 43) = 8224
            InitConfig(ICount + 49 + i * 43) = 8224
            InitConfig(ICount + 50 + i * 43) = 8224
        Next
        ' 1614 + 438 = 2052.
        ICount = ICount + 438

        '显示控制屏锁定
        InitConfig(ICount + 0) = 0
        ' The section based at 2052 copies the previous one, header and ten runs alike, and ends
        ' at 2052 + 437 = 2489. The two copies are written independently, so a change to one does
        ' not reach the other.
        InitConfig(ICount + 1) = 0
        '一行显示
        InitConfig(ICount + 2) = 65535
        InitConfig(ICount + 3) = 0
        '水温高限报警
        InitConfig(ICount + 4) = 600
        '水温温上限报警
        InitConfig(ICount + 5) = 550
        '延迟5秒报警
        InitConfig(ICount + 6) = 5
        ' Same stride as before: i = 9 writes 2052 + 395 to 2052 + 437.
        For i = 0 To 9
            '发电选择
            InitConfig(ICount + 8 + i * 43) = 0
            '交流
            InitConfig(ICount + 9 + i * 43) = 0
            '待机
            InitConfig(ICount + 10 + i * 43) = 0
            '屏蔽 保留
            InitConfig(ICount + 11 + i * 43) = 0
            InitConfig(ICount + 12 + i * 43) = 100
            InitConfig(ICount + 13 + i * 43) = 5
            InitConfig(ICount + 14 + i * 43) = 0
            InitConfig(ICount + 15 + i * 43) = 10
            InitConfig(ICount + 16 + i * 43) = 5
            InitConfig(ICount + 17 + i * 43) = 0
            InitConfig(ICount + 18 + i * 43) = 90
            InitConfig(ICount + 19 + i * 43) = 80
            InitConfig(ICount + 20 + i * 43) = 5
            InitConfig(ICount + 21 + i * 43) = 0
            InitConfig(ICount + 22 + i * 43) = 20
            InitConfig(ICount + 23 + i * 43) = 30
            InitConfig(ICount + 24 + i * 43) = 5
            InitConfig(ICount + 25 + i * 43) = 0
            InitConfig(ICount + 26 + i * 43) = 21
            InitConfig(ICount + 27 + i * 43) = 28
            InitConfig(ICount + 28 + i * 43) = 39
            InitConfig(ICount + 29 + i * 43) = 56
            InitConfig(ICount + 30 + i * 43) = 116
            InitConfig(ICount + 31 + i * 43) = 258
            InitConfig(ICount + 32 + i * 43) = 300
            InitConfig(ICount + 33 + i * 43) = 140
            '温度传感器报警上限
            InitConfig(ICount + 34 + i * 43) = 110
            '温度传感器报警下限
            InitConfig(ICount + 35 + i * 43) = 100
            InitConfig(ICount + 36 + i * 43) = 90
            InitConfig(ICount + 37 + i * 43) = 80
            InitConfig(ICount + 38 + i * 43) = 60
            InitConfig(ICount + 39 + i * 43) = 40
            InitConfig(ICount + 40 + i * 43) = 20
            InitConfig(ICount + 41 + i * 43) = 8224
            InitConfig(ICount + 42 + i * 43) = 8224
            InitConfig(ICount + 43 + i * 43) = 8224
            InitConfig(ICount + 44 + i * 43) = 8224
            InitConfig(ICount + 45 + i * 43) = 8224
            InitConfig(ICount + 46 + i * 43) = 8224
            InitConfig(ICount + 47 + i * 43) = 8224
            InitConfig(ICount + 48 + i * 43) = 8224
            InitConfig(ICount + 49 + i * 43) = 8224
            InitConfig(ICount + 50 + i * 43) = 8224
        Next
        ' 2052 + 438 = 2490.
        ICount = ICount + 438

        '标志位
        For i = 1 To 8
            '发电选择
            InitConfig(ICount + 0) = 0
            '交流
            InitConfig(ICount + 1) = 1
            '待机
            InitConfig(ICount + 2) = 80
            '屏蔽 保留
            InitConfig(ICount + 3) = 1000
            ' Every pass writes the same 35 values, and the loop variable i never appears in an
            ' index; only ICount, moved at the end of each pass, separates the copies.
            InitConfig(ICount + 4) = 1
            InitConfig(ICount + 5) = 1
            InitConfig(ICount + 6) = 98
            InitConfig(ICount + 7) = 5
            InitConfig(ICount + 8) = 0
            InitConfig(ICount + 9) = 0
            InitConfig(ICount + 10) = 5
            InitConfig(ICount + 11) = 1
            InitConfig(ICount + 12) = 92
            InitConfig(ICount + 13) = 88
            InitConfig(ICount + 14) = 2
            InitConfig(ICount + 15) = 0
            InitConfig(ICount + 16) = 0
            InitConfig(ICount + 17) = 0
            InitConfig(ICount + 18) = 2
            ' Offsets 19 to 26 and 27 to 34 are two runs of eight values: 0, 5, 10, 15, 20, 30,
            ' 40, 45 and 0, 0, 125, 250, 375, 635, 875, 1000. All eight passes write them the
            ' same.
            InitConfig(ICount + 19) = 0
            InitConfig(ICount + 20) = 5
            InitConfig(ICount + 21) = 10
            InitConfig(ICount + 22) = 15
            InitConfig(ICount + 23) = 20
            InitConfig(ICount + 24) = 30
            InitConfig(ICount + 25) = 40
            InitConfig(ICount + 26) = 45
            InitConfig(ICount + 27) = 0
            InitConfig(ICount + 28) = 0
            InitConfig(ICount + 29) = 125
            InitConfig(ICount + 30) = 250
            InitConfig(ICount + 31) = 375
            InitConfig(ICount + 32) = 635
            InitConfig(ICount + 33) = 875
            InitConfig(ICount + 34) = 1000
            ' ICount moves inside the loop: pass 1 writes 2490 to 2524, pass 8 writes 2735 to
            ' 2769, and ICount ends at 2490 + 8 × 35 = 2770.
            ICount = ICount + 35
        Next
        '空格8e20    10位
        For i = 0 To 7
            ' Eight groups of ten filler slots, the block the comment above counts as ten
            ' positions each.
            InitConfig(ICount + 0) = 8224
            InitConfig(ICount + 1) = 8224
            InitConfig(ICount + 2) = 8224
            InitConfig(ICount + 3) = 8224
            InitConfig(ICount + 4) = 8224
            InitConfig(ICount + 5) = 8224
            InitConfig(ICount + 6) = 8224
            InitConfig(ICount + 7) = 8224
            InitConfig(ICount + 8) = 8224
            InitConfig(ICount + 9) = 8224

            ' ICount advances after every group except the last (i = 7). The loop itself therefore
            ' moves it by 70, from 2770 to 2840, and group i = 7 is written at 2840 to 2849.
            If (i <> 7) Then ICount = ICount + 10
        Next
        ' Adds the last group's 10, giving 2850, the base of the next section.
        ICount = ICount + 10

        '逆功率定时器
        '最大逆功率设定定时器
        InitConfig(ICount + 0) = 0
        '最大逆功率设定
        InitConfig(ICount + 1) = 600
        '定时到延迟停机
        InitConfig(ICount + 2) = 550
        '断路器跳闸延迟时间开始
        InitConfig(ICount + 3) = 5
        '空保留
        InitConfig(ICount + 4) = 0
        ' Section based at 2850: offsets 0 to 9 and 10 to 19 are two identical ten-value groups
        ' that fill 2850 to 2869.
        InitConfig(ICount + 5) = 0
        '空保留
        InitConfig(ICount + 6) = 100
        InitConfig(ICount + 7) = 50
        InitConfig(ICount + 8) = 5
        InitConfig(ICount + 9) = 0

        '定时器1
        '最大逆功率设定定时器
        InitConfig(ICount + 10) = 0
        '最大逆功率设定
        InitConfig(ICount + 11) = 600
        '定时到延迟停机
        InitConfig(ICount + 12) = 550
        '断路器跳闸延迟时间开始
        InitConfig(ICount + 13) = 5
        '空保留
        InitConfig(ICount + 14) = 0
        InitConfig(ICount + 15) = 0
        '空保留
        InitConfig(ICount + 16) = 100
        InitConfig(ICount + 17) = 50
        InitConfig(ICount + 18) = 5
        InitConfig(ICount + 19) = 0

        ' Hard-coded base. It equals the running total, since the previous section ends at 2869,
        ' and from here on ICount is no longer accumulated. If an earlier section grows, its slots
        ' run into the ones written here, so the earlier widths and these constants have to agree.
        ICount = 2870

        '最大逆功率
        InitConfig(ICount + 0) = 50
        '逆功率跳闸超时
        InitConfig(ICount + 1) = 50
        '重加载负载
        InitConfig(ICount + 2) = 50
        '死区时间
        InitConfig(ICount + 3) = 0
        '断路器跳闸延迟时间开始
        InitConfig(ICount + 4) = 0
        InitConfig(ICount + 5) = 1

        '备用电源单元保护设置定时器
        InitConfig(ICount + 6) = 0
        ' Offsets 6 to 12 (absolute 2876 to 2882) are zero except offset 11, which is 40.
        InitConfig(ICount + 7) = 0
        InitConfig(ICount + 8) = 0
        InitConfig(ICount + 9) = 0
        InitConfig(ICount + 10) = 0
        InitConfig(ICount + 11) = 40
        InitConfig(ICount + 12) = 0

        ' 2870 + 13 = 2883, so this absolute base also continues without a gap.
        ICount = 2883

        '时间
        InitConfig(ICount + 0) = 60

        ' Jumps from 2883 to 2913. Only 2883 itself was assigned, so indices 2884 to 2912 keep the
        ' ReDim default.
        ICount = 2913
        InitConfig(ICount + 0) = 0
        ' Offsets 0 and 1 are 0 and 1. Three 43-slot runs follow at offsets 2 + 43i to 44 + 43i,
        ' that is 2 to 44, 45 to 87 and 88 to 130.
        InitConfig(ICount + 1) = 1
        For i = 0 To 2
            InitConfig(ICount + 2 + i * 43) = 0
            InitConfig(ICount + 3 + i * 43) = 0
            InitConfig(ICount + 4 + i * 43) = 0
            '发动机不启动延时时间  屏蔽 保留
            InitConfig(ICount + 5 + i * 43) = 0
            ' Each run holds the same values as the runs in the ten-run loops above: zeros, then
            ' 100, 5, 0, 10, 5, 0, 90, 80, 5, 0, 20, 30, 5, the shared sixteen and ten filler
            ' slots. Only the starting offset differs.
            InitConfig(ICount + 6 + i * 43) = 100
            InitConfig(ICount + 7 + i * 43) = 5
            InitConfig(ICount + 8 + i * 43) = 0
            InitConfig(ICount + 9 + i * 43) = 10
            InitConfig(ICount + 10 + i * 43) = 5
            InitConfig(ICount + 11 + i * 43) = 0
            InitConfig(ICount + 12 + i * 43) = 90
            InitConfig(ICount + 13 + i * 43) = 80
            InitConfig(ICount + 14 + i * 43) = 5
            InitConfig(ICount + 15 + i * 43) = 0
            InitConfig(ICount + 16 + i * 43) = 20
            InitConfig(ICount + 17 + i * 43) = 30
            InitConfig(ICount + 18 + i * 43) = 5
            InitConfig(ICount + 19 + i * 43) = 0
            InitConfig(ICount + 20 + i * 43) = 21
            InitConfig(ICount + 21 + i * 43) = 28
            InitConfig(ICount + 22 + i * 43) = 39
            InitConfig(ICount + 23 + i * 43) = 56
            InitConfig(ICount + 24 + i * 43) = 116
            InitConfig(ICount + 25 + i * 43) = 258
            InitConfig(ICount + 26 + i * 43) = 300
            InitConfig(ICount + 27 + i * 43) = 140
            '温度传感器报警上限
            InitConfig(ICount + 28 + i * 43) = 110
            '温度传感器报警下限
            InitConfig(ICount + 29 + i * 43) = 100
            InitConfig(ICount + 30 + i * 43) = 90
            InitConfig(ICount + 31 + i * 43) = 80
            InitConfig(ICount + 32 + i * 43) = 60
            InitConfig(ICount + 33 + i * 43) = 40
            InitConfig(ICount + 34 + i * 43) = 20
            InitConfig(ICount + 35 + i * 43) = 8224
            InitConfig(ICount + 36 + i * 43) = 8224
            InitConfig(ICount + 37 + i * 43) = 8224
            InitConfig(ICount + 38 + i * 43) = 8224
            InitConfig(ICount + 39 + i * 43) = 8224
            InitConfig(ICount + 40 + i * 43) = 8224
            InitConfig(ICount + 41 + i * 43) = 8224
            InitConfig(ICount + 42 + i * 43) = 8224
            InitConfig(ICount + 43 + i * 43) = 8224
            InitConfig(ICount + 44 + i * 43) = 8224
        Next
        ' Eight 15-slot records at 131 + 15i to 145 + 15i (i = 7 gives 236 to 250), each 0, 0, 3,
        ' 4, 20 and ten filler slots. They begin right after the third run, which ended at offset
        ' 130.
        For i = 0 To 7
            InitConfig(ICount + 131 + i * 15) = 0
            InitConfig(ICount + 132 + i * 15) = 0
            InitConfig(ICount + 133 + i * 15) = 3
            InitConfig(ICount + 134 + i * 15) = 4
            '发动机不启动延时时间  
            InitConfig(ICount + 135 + i * 15) = 20
            InitConfig(ICount + 136 + i * 15) = 8224
            InitConfig(ICount + 137 + i * 15) = 8224
            InitConfig(ICount + 138 + i * 15) = 8224
            InitConfig(ICount + 139 + i * 15) = 8224
            InitConfig(ICount + 140 + i * 15) = 8224
            InitConfig(ICount + 141 + i * 15) = 8224
            InitConfig(ICount + 142 + i * 15) = 8224
            InitConfig(ICount + 143 + i * 15) = 8224
            InitConfig(ICount + 144 + i * 15) = 8224
            InitConfig(ICount + 145 + i * 15) = 8224
        Next
        '待机时间
        InitConfig(ICount + 251) = 0
        '待机时间
        InitConfig(ICount + 252) = 0
        '待机时间
        InitConfig(ICount + 253) = 0
        ' Offsets 251 to 266 are sixteen zeros, so this section spans 2913 to 2913 + 266 = 3179.
        InitConfig(ICount + 254) = 0
        InitConfig(ICount + 255) = 0
        InitConfig(ICount + 256) = 0
        InitConfig(ICount + 257) = 0
        InitConfig(ICount + 258) = 0
        InitConfig(ICount + 259) = 0
        InitConfig(ICount + 260) = 0
        InitConfig(ICount + 261) = 0
        InitConfig(ICount + 262) = 0
        InitConfig(ICount + 263) = 0
        InitConfig(ICount + 264) = 0
        InitConfig(ICount + 265) = 0
        InitConfig(ICount + 266) = 0

        ' 3179 + 1 = 3180, so the last section starts right after the previous one. Its highest
        ' offset, 266, reaches 3446, the upper bound the ReDim set.
        ICount = 3180
        InitConfig(ICount + 0) = 0
        ' This section repeats the one based at 2913 slot for slot: header 0, 1, three 43-slot
        ' runs, eight 15-slot records and sixteen zeros. The two are written separately.
        InitConfig(ICount + 1) = 1
        ' i = 2 writes 3180 + 88 to 3180 + 130, and the records below then start at 3180 + 131 =
        ' 3311.
        For i = 0 To 2
            InitConfig(ICount + 2 + i * 43) = 0
            InitConfig(ICount + 3 + i * 43) = 0
            InitConfig(ICount + 4 + i * 43) = 0
            InitConfig(ICount + 5 + i * 43) = 0
            InitConfig(ICount + 6 + i * 43) = 100
            InitConfig(ICount + 7 + i * 43) = 5
            InitConfig(ICount + 8 + i * 43) = 0
            InitConfig(ICount + 9 + i * 43) = 10
            InitConfig(ICount + 10 + i * 43) = 5
            InitConfig(ICount + 11 + i * 43) = 0
            InitConfig(ICount + 12 + i * 43) = 90
            InitConfig(ICount + 13 + i * 43) = 80
            InitConfig(ICount + 14 + i * 43) = 5
            InitConfig(ICount + 15 + i * 43) = 0
            InitConfig(ICount + 16 + i * 43) = 20
            InitConfig(ICount + 17 + i * 43) = 30
            InitConfig(ICount + 18 + i * 43) = 5
            InitConfig(ICount + 19 + i * 43) = 0
            InitConfig(ICount + 20 + i * 43) = 21
            InitConfig(ICount + 21 + i * 43) = 28
            InitConfig(ICount + 22 + i * 43) = 39
            InitConfig(ICount + 23 + i * 43) = 56
            InitConfig(ICount + 24 + i * 43) = 116
            InitConfig(ICount + 25 + i * 43) = 258
            InitConfig(ICount + 26 + i * 43) = 300
            InitConfig(ICount + 27 + i * 43) = 140
            '温度传感器报警上限
            InitConfig(ICount + 28 + i * 43) = 110
            '温度传感器报警下限
            InitConfig(ICount + 29 + i * 43) = 100
            InitConfig(ICount + 30 + i * 43) = 90
            InitConfig(ICount + 31 + i * 43) = 80
            InitConfig(ICount + 32 + i * 43) = 60
            InitConfig(ICount + 33 + i * 43) = 40
            InitConfig(ICount + 34 + i * 43) = 20
            InitConfig(ICount + 35 + i * 43) = 8224
            InitConfig(ICount + 36 + i * 43) = 8224
            InitConfig(ICount + 37 + i * 43) = 8224
            InitConfig(ICount + 38 + i * 43) = 8224
            InitConfig(ICount + 39 + i * 43) = 8224
            InitConfig(ICount + 40 + i * 43) = 8224
            InitConfig(ICount + 41 + i * 43) = 8224
            InitConfig(ICount + 42 + i * 43) = 8224
            InitConfig(ICount + 43 + i * 43) = 8224
            InitConfig(ICount + 44 + i * 43) = 8224
        Next
        ' The last record, i = 7, covers 3180 + 236 to 3180 + 250, that is 3416 to 3430.
        For i = 0 To 7
            InitConfig(ICount + 131 + i * 15) = 0
            InitConfig(ICount + 132 + i * 15) = 0
            InitConfig(ICount + 133 + i * 15) = 3
            InitConfig(ICount + 134 + i * 15) = 4
            '发动机不启动延时时间  
            InitConfig(ICount + 135 + i * 15) = 20
            InitConfig(ICount + 136 + i * 15) = 8224
            InitConfig(ICount + 137 + i * 15) = 8224
            InitConfig(ICount + 138 + i * 15) = 8224
            InitConfig(ICount + 139 + i * 15) = 8224
            InitConfig(ICount + 140 + i * 15) = 8224
            InitConfig(ICount + 141 + i * 15) = 8224
            InitConfig(ICount + 142 + i * 15) = 8224
            InitConfig(ICount + 143 + i * 15) = 8224
            InitConfig(ICount + 144 + i * 15) = 8224
            InitConfig(ICount + 145 + i * 15) = 8224
        Next
        '待机时间
        InitConfig(ICount + 251) = 0
        '待机时间
        InitConfig(ICount + 252) = 0
        '待机时间
        InitConfig(ICount + 253) = 0
        ' The final writes run to offset 266. 3180 + 266 = 3446 is the last index the array has,
        ' so any further slot here needs a larger ReDim bound.
        InitConfig(ICount + 254) = 0
        InitConfig(ICount + 255) = 0
        InitConfig(ICount + 256) = 0
        InitConfig(ICount + 257) = 0
        InitConfig(ICount + 258) = 0
        InitConfig(ICount + 259) = 0
        InitConfig(ICount + 260) = 0
        InitConfig(ICount + 261) = 0
        InitConfig(ICount + 262) = 0
        InitConfig(ICount + 263) = 0
        InitConfig(ICount + 264) = 0
        InitConfig(ICount + 265) = 0
        InitConfig(ICount + 266) = 0

    End Sub
End Module
