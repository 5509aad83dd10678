''' <summary>
''' Declares enumerations whose members count up from 0 in declaration order unless a value is
''' given, so any code that converts them to or from numbers depends on that order. Ten are
''' Byte-backed; LogicType, SaveType and PLC_DebugData use the default Integer.
''' </summary>
Public Enum Enum_OutType As Byte
    SetFlag
    ResetFlag
    ToggleFlag
    DriveFlag
    IncrementCounter
    DecrementCounter
    ResetCounter
    TimerDelay
    TriggerFunction
    ResetAlarm
End Enum

Public Enum Enum_OutBigType As Byte
    Flag
    Counter
    Timer
    Functions
    ResetAlarm
End Enum

Public Enum Enum_NodeDisplayType As Byte
    Display_Normal
    Display_Last
    Display_Line
    Display_LineLast
End Enum

Public Enum Enum_NodeColor As Byte
    Blank
    Red
    Blue
End Enum

Public Enum Enum_NodeConditionType As Byte
    Flag
    Counter
    Timer
    Instrument
    Variable
    Time
    DayOfWeek
    DayOfMonth
    WeekInMonth
    Month
    Year
    ButtonPress
End Enum

Public Enum Enum_NodePolarity As Byte
    NormallyOpen
    NormallyClosed
End Enum

Public Enum Enum_NodeType As Byte
    Leaf
    AND_S
    OR_P
End Enum

Public Enum Comparison_Operator As Byte
    小于
    小于等于
    等于
    大于
    大于等于
    大于小于
End Enum

Public Enum Variable_Type As Byte
    变量
    常量
    测量量
End Enum

Public Enum Variable_Operator As Byte
    加号
    减号
    乘号
    除号
    取余
    绝对值
    最大
    最小
    平均值
End Enum

Public Enum LogicType
    LD
    LDNOT
    [AND_]
    ANDNOT
    [OR_]
    ORNOT
    ANDLD
    ORLD
    OUT
    [END_]
End Enum

''' <summary>
''' The explicit values 0 to 3 match what implicit numbering would give.
''' </summary>
Public Enum SaveType
    标签 = 0
    逻辑 = 1
    变量 = 2
    结束 = 3
End Enum

''' <summary>
''' Values run Flag1_16 = 0 to Flag33_40 = 2, Counter1 to Counter20 = 3 to 22, Timer1 to Timer20 =
''' 23 to 42, then Var1L = 43 and Var1H = 44.
''' </summary>
Public Enum PLC_DebugData
    Flag1_16
    Flag17_32
    Flag33_40

    Counter1
    Counter2
    Counter3
    Counter4
    Counter5
    Counter6
    Counter7
    Counter8
    Counter9
    Counter10
    Counter11
    Counter12
    Counter13
    Counter14
    Counter15
    Counter16
    Counter17
    Counter18
    Counter19
    Counter20

    Timer1
    Timer2
    Timer3
    Timer4
    Timer5
    Timer6
    Timer7
    Timer8
    Timer9
    Timer10
    Timer11
    Timer12
    Timer13
    Timer14
    Timer15
    Timer16
    Timer17
    Timer18
    Timer19
    Timer20

    Var1L
    Var1H
End Enum
