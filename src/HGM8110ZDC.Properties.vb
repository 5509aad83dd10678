Imports System.IO.Ports
Imports System.Timers

Partial Public Class HGM8110ZDC
    Inherits Controller

#Region "成员"
    ''' <summary>
    ''' This property has a setter, unlike the list properties, so callers can change the name after
    ''' construction.
    ''' </summary>
    Public Overrides Property ConName() As String
        Get
            ' The getter returns whatever the setter last stored, with no trimming and no default
            ' substituted.
            Return Me._ConName
        End Get
        Set(value As String)
            ' The setter accepts any value, including Nothing or an empty string, and overwrites
            ' the previous name without raising any notification.
            Me._ConName = value
        End Set
    End Property
#End Region




#Region "OIL"
    ''' <summary>
    ''' ReadOnly only blocks replacing the array. Each getter returns the stored array itself, not a
    ''' copy, so a caller that writes an element changes the list for every later reader.
    ''' </summary>
    Public Overrides ReadOnly Property Input_C() As String()
        Get
            Return Me._Input_C
        End Get
    End Property

    ''' <summary>
    ''' Like the other list properties, this overrides a Controller member, so code that holds only
    ''' a Controller reference still reads this class's field through virtual dispatch.
    ''' </summary>
    Public Overrides ReadOnly Property Input_TW() As String()
        Get
            Return Me._Input_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Input_E() As String()
        Get
            Return Me._Input_E
        End Get
    End Property

    Public Overrides ReadOnly Property Output_C() As String()
        Get
            Return Me._Output_C
        End Get
    End Property

    ''' <summary>
    ''' Each measurement is exposed as three separate arrays with the _C, _TW and _E suffixes.
    ''' Nothing here ties their lengths together, so a caller that uses a position from one array to
    ''' index another must check that array's length.
    ''' </summary>
    Public Overrides ReadOnly Property Output_TW() As String()
        Get
            Return Me._Output_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Output_E() As String()
        Get
            Return Me._Output_E
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_C() As String()
        Get
            Return Me._ATSState_C
        End Get
    End Property


    Public Overrides ReadOnly Property ATSState_TW() As String()
        Get
            Return Me._ATSState_TW
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_E() As String()
        Get
            Return Me._ATSState_E
        End Get
    End Property


    ''' <summary>
    ''' If the backing field has not been assigned, the getter returns Nothing rather than an empty
    ''' array, so callers should test for Nothing before reading Length or looping.
    ''' </summary>
    Public Overrides ReadOnly Property Pressure_C() As String()
        Get
            Return Me._Pressure_C
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_TW() As String()
        Get
            Return Me._Pressure_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_E() As String()
        Get
            Return Me._Pressure_E
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_C() As String()
        Get
            Return Me._Temperature_C
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_TW() As String()
        Get
            Return Me._Temperature_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_E() As String()
        Get
            Return Me._Temperature_E
        End Get
    End Property

#End Region

#Region "PLC"
    ''' <summary>
    ''' Reading an alarm array does not clear or reset it, so two reads in a row return the same
    ''' contents.
    ''' </summary>
    Public Overrides ReadOnly Property PLCAlarmStr_C() As String()
        Get
            Return Me._PLCAlarmStr_C
        End Get
    End Property

    Public Overrides ReadOnly Property PLCAlarmStr_TW() As String()
        Get
            Return Me._PLCAlarmStr_TW
        End Get
    End Property

    Public Overrides ReadOnly Property PLCAlarmStr_E() As String()
        Get
            Return Me._PLCAlarmStr_E
        End Get
    End Property

#End Region


End Class
