' Declares part of a Controller subclass: a _ConName string and six sets of string arrays, each
' set split into _C, _TW and _E variants.
Imports Talrinor.DevicePara.DeviceClass
Imports Talrinor.Device
Imports System.Data.SqlClient
Imports Talrinor.GlobalClass
Partial Public Class HGM8110DC
    Inherits Controller
    Dim _ConName As String
    ''' <summary>
    ''' These arrays have no declared size, so each stays Nothing until assigned.
    ''' </summary>
    Private _Input_C() As String
    Private _Input_TW() As String
    Private _Input_E() As String
    Private _Output_C() As String
    Private _Output_TW() As String
    Private _Output_E() As String
    Private _ATSState_C() As String
    Private _ATSState_TW() As String
    Private _ATSState_E() As String
    Private _Pressure_C() As String
    Private _Pressure_TW() As String
    Private _Pressure_E() As String
    Private _Temperature_C() As String
    Private _Temperature_TW() As String
    Private _Temperature_E() As String
    ''' <summary>
    ''' Unlike the arrays above, these three are Public, so code outside the class can read or
    ''' replace them.
    ''' </summary>
    Public _PLCAlarmStr_C() As String
    Public _PLCAlarmStr_TW() As String
    Public _PLCAlarmStr_E() As String
End Class
