' Declares the string-array fields of a partial controller class, in _C, _TW and _E sets for
' inputs, outputs, pressure, temperature and PLC alarms.
Option Strict Off
Option Explicit On
Partial Public Class HGM8151Z
    Inherits HGM8100N.Controller
    Dim _ConName As String
    ''' <summary>
    ''' The single As String types every name in the list, so each field is a String array and stays
    ''' Nothing until assigned.
    ''' </summary>
    Dim _Input_C(), _Input_TW(), _Input_E() As String
    Dim _Output_C(), _Output_TW(), _Output_E() As String
    Dim _PLCOutput_C(), _PLCOutput_TW(), _PLCOutput_E() As String
    Dim _ATSState_C(), _ATSState_TW(), _ATSState_E() As String
    Dim _Pressure_C(), _Pressure_TW(), _Pressure_E() As String
    Dim _Temperature_C(), _Temperature_TW(), _Temperature_E() As String
    'PLC报警
    Public _PLCAlarmStr_C(), _PLCAlarmStr_TW(), _PLCAlarmStr_E() As String


End Class
