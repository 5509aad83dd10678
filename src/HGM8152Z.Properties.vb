Partial Public Class HGM8152Z
    Inherits Controller
    ''' <summary>
    ''' The only writable property in this file: the setter stores any string, including Nothing or
    ''' an empty one, without checks, and the getter returns whatever was last stored.
    ''' </summary>
    Public Overrides Property ConName() As String
        Get
            Return _ConName
        End Get
        Set(ByVal [value] As String)
            _ConName = value
        End Set
    End Property
    ''' <summary>
    ''' The three language variants of a list are separate arrays. Nothing in this class keeps their
    ''' lengths or order in step, so reading the same index across them depends on how they were
    ''' filled.
    ''' </summary>
    Public Overrides ReadOnly Property Input_C() As String()
        Get
            ' The stored array itself is returned, not a copy, so a caller that changes its
            ' elements changes what every later reader sees; ReadOnly only blocks reassigning the
            ' property.
            Return _Input_C
        End Get
    End Property
    Public Overrides ReadOnly Property Input_TW() As String()
        Get
            Return _Input_TW
        End Get
    End Property
    Public Overrides ReadOnly Property Input_E() As String()
        Get
            ' If the backing field was never assigned, this returns Nothing, so callers that index
            ' into it should check first.
            Return _Input_E
        End Get
    End Property
    Public Overrides ReadOnly Property Output_C() As String()
        Get
            ' Output lists follow the same three-variant pattern as the input lists, each getter
            ' handing out its own field directly.
            Return _Output_C
        End Get
    End Property
    Public Overrides ReadOnly Property Output_TW() As String()
        Get
            Return _Output_TW
        End Get
    End Property
    Public Overrides ReadOnly Property Output_E() As String()
        Get
            Return _Output_E
        End Get
    End Property
    Public Overrides ReadOnly Property PLCOutput_C() As String()
        Get
            ' The getter does no bounds or null handling, so an index beyond this array's length
            ' fails at the caller.
            Return _PLCOutput_C
        End Get
    End Property
    Public Overrides ReadOnly Property PLCOutput_TW() As String()
        Get
            Return _PLCOutput_TW
        End Get
    End Property
    Public Overrides ReadOnly Property PLCOutput_E() As String()
        Get
            Return _PLCOutput_E
        End Get
    End Property
    Public Overrides ReadOnly Property ATSState_C() As String()
        Get
            ' ATS state texts come in three variants, each exposed directly from its field like
            ' every other list here.
            Return _ATSState_C
        End Get
    End Property
    Public Overrides ReadOnly Property ATSState_TW() As String()
        Get
            Return _ATSState_TW
        End Get
    End Property
    Public Overrides ReadOnly Property ATSState_E() As String()
        Get
            Return _ATSState_E
        End Get
    End Property
    Public Overrides ReadOnly Property Pressure_C() As String()
        Get
            ' Pressure and temperature lists share the same direct-reference behaviour as the
            ' rest.
            Return _Pressure_C
        End Get
    End Property
    Public Overrides ReadOnly Property Pressure_TW() As String()
        Get
            Return _Pressure_TW
        End Get
    End Property
    Public Overrides ReadOnly Property Pressure_E() As String()
        Get
            Return _Pressure_E
        End Get
    End Property
    Public Overrides ReadOnly Property Temperature_C() As String()
        Get
            Return _Temperature_C
        End Get
    End Property
    Public Overrides ReadOnly Property Temperature_TW() As String()
        Get
            Return _Temperature_TW
        End Get
    End Property
    Public Overrides ReadOnly Property Temperature_E() As String()
        Get
            Return _Temperature_E
        End Get
    End Property

    Public Overrides ReadOnly Property PLCAlarmStr_C() As String()
        Get
            ' Alarm strings are exposed per variant exactly like the other lists, with no
            ' filtering or lookup in the getter.
            Return _PLCAlarmStr_C
        End Get
    End Property

    Public Overrides ReadOnly Property PLCAlarmStr_TW() As String()
        Get
            Return _PLCAlarmStr_TW
        End Get
    End Property

    Public Overrides ReadOnly Property PLCAlarmStr_E() As String()
        Get
            Return _PLCAlarmStr_E
        End Get
    End Property
End Class
