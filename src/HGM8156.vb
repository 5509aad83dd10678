''' <summary>
''' HGM8156 (model code 8156). It takes the tables of HGM8152Z, the nearest model with mains
''' functions; HGM8156Z inherits this class. Besides the name, the one thing the callers ask of it
''' that HGM8152Z lacks is AlarmStr_C/_TW/_E: Initial_Value.AlarmName replaces GetActionName(16)
''' to GetActionName(517) with HGM8156.AlarmStr_C(j - 16), by language, for j = 16 to 517.
''' </summary>
Partial Public Class HGM8156
    Inherits HGM8152Z

    Public Sub New(ByVal strName As String)
        MyBase.New(strName)
    End Sub

    ''' <summary>
    ''' AlarmStr is read through the class name, so it is Shared; its texts are the alarm table
    ''' of this class (PLCAlarmStr, 480 entries, which line up with GetActionName(16) to
    ''' GetActionName(495)).
    ''' </summary>
    Private Shared ReadOnly Tables As New HGM8156(ContrType.HGM8156_Str)

    Public Shared ReadOnly Property AlarmStr_C(ByVal Index As Integer) As String
        Get
            Return AlarmStr(Tables.PLCAlarmStr_C, Index)
        End Get
    End Property
    Public Shared ReadOnly Property AlarmStr_TW(ByVal Index As Integer) As String
        Get
            Return AlarmStr(Tables.PLCAlarmStr_TW, Index)
        End Get
    End Property
    Public Shared ReadOnly Property AlarmStr_E(ByVal Index As Integer) As String
        Get
            Return AlarmStr(Tables.PLCAlarmStr_E, Index)
        End Get
    End Property

    ''' <summary>
    ''' AlarmName reads up to index 501. Past the end of the alarm table (index 480 on, that is
    ''' GetActionName(496) to GetActionName(517)) the label AlarmName has already written there
    ''' is kept.
    ''' </summary>
    Private Shared Function AlarmStr(ByVal Table() As String, ByVal Index As Integer) As String
        If Index <= UBound(Table) Then Return Table(Index)
        Return GetActionName(Index + 16)
    End Function

End Class
