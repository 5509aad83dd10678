Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Partial Public Class HGM8151Z
    Inherits Controller

#Region "属性定义"

#End Region

#Region "属性设置"

    ''' <summary>
    ''' The name is stored as given, with no check for Nothing or an empty string.
    ''' </summary>
    Public Overrides Property ConName As String
        Get
            ' Returns whatever _ConName currently holds, so it reads Nothing until the setter or
            ' other code assigns it.
            Return _ConName
        End Get
        Set(value As String)
            ' Because the property overrides the Controller member, this assignment runs even when
            ' the caller holds the object as a Controller.
            _ConName = value
        End Set
    End Property

    ''' <summary>
    ''' Each getter returns the stored array itself, not a copy, so a caller that changes an element
    ''' changes the label for every later reader.
    ''' </summary>
    Public Overrides ReadOnly Property Input_C As String()
        Get
            Return _Input_C
        End Get
    End Property

    ''' <summary>
    ''' With no setter, callers cannot swap in another array; the reference stays whatever _Input_TW
    ''' holds.
    ''' </summary>
    Public Overrides ReadOnly Property Input_TW As String()
        Get
            Return _Input_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Input_E As String()
        Get
            Return _Input_E
        End Get
    End Property

    ''' <summary>
    ''' The output labels follow the same three-array pattern as the input ones, with one getter per
    ''' suffix.
    ''' </summary>
    Public Overrides ReadOnly Property Output_C As String()
        Get
            Return _Output_C
        End Get
    End Property

    Public Overrides ReadOnly Property Output_TW As String()
        Get
            Return _Output_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Output_E As String()
        Get
            Return _Output_E
        End Get
    End Property

    ''' <summary>
    ''' Like the others, this getter adds no bounds or length check, so indexing the result past its
    ''' end throws at the caller.
    ''' </summary>
    Public Overrides ReadOnly Property PLCOutput_C As String()
        Get
            Return _PLCOutput_C
        End Get
    End Property

    Public Overrides ReadOnly Property PLCOutput_TW As String()
        Get
            Return _PLCOutput_TW
        End Get
    End Property

    Public Overrides ReadOnly Property PLCOutput_E As String()
        Get
            Return _PLCOutput_E
        End Get
    End Property

    ''' <summary>
    ''' A Controller-typed reference reaches this array through the override, so code written
    ''' against Controller reads this class's labels.
    ''' </summary>
    Public Overrides ReadOnly Property ATSState_C As String()
        Get
            Return _ATSState_C
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_TW As String()
        Get
            Return _ATSState_TW
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_E As String()
        Get
            Return _ATSState_E
        End Get
    End Property

    ''' <summary>
    ''' If _Pressure_C was never assigned, the caller receives Nothing and must check before
    ''' indexing.
    ''' </summary>
    Public Overrides ReadOnly Property Pressure_C As String()
        Get
            Return _Pressure_C
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_TW As String()
        Get
            Return _Pressure_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_E As String()
        Get
            Return _Pressure_E
        End Get
    End Property

    ''' <summary>
    ''' The temperature arrays use the same pass-through getters, and nothing here keeps the _C, _TW
    ''' and _E arrays the same length.
    ''' </summary>
    Public Overrides ReadOnly Property Temperature_C As String()
        Get
            Return _Temperature_C
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_TW As String()
        Get
            Return _Temperature_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_E As String()
        Get
            Return _Temperature_E
        End Get
    End Property

    ''' <summary>
    ''' Alarm text arrays are returned as they are, so their element order is whatever order the
    ''' backing fields were filled in.
    ''' </summary>
    Public Overrides ReadOnly Property PLCAlarmStr_C As String()
        Get
            Return _PLCAlarmStr_C
        End Get
    End Property

    Public Overrides ReadOnly Property PLCAlarmStr_TW As String()
        Get
            Return _PLCAlarmStr_TW
        End Get
    End Property

    Public Overrides ReadOnly Property PLCAlarmStr_E As String()
        Get
            Return _PLCAlarmStr_E
        End Get
    End Property

#End Region

End Class
