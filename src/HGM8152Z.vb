' Declares string array fields for the controller as part of a partial class, with one group per
' signal kind and three parallel arrays per group marked by the suffixes C, TW and E.
Partial Public Class HGM8152Z
    Inherits Controller

#Region "定义和常量"

    Private _ConName As String

    '-----------------------------------------------------------
    Private _Input_C() As String        'PLC开入
    ''' <summary>
    ''' Each array stays Nothing until it is assigned, so it must be checked before it is indexed or
    ''' its length is read.
    ''' </summary>
    Private _Input_TW() As String
    Private _Input_E() As String
    '输出
    Private _Output_C() As String       'PLC开出
    Private _Output_TW() As String
    Private _Output_E() As String
    'PLC输出
    Private _PLCOutput_C() As String    'PLC逻辑输出
    Private _PLCOutput_TW() As String
    Private _PLCOutput_E() As String

    'ATS状态量
    Private _ATSState_C() As String     'ATS状态量
    Private _ATSState_TW() As String
    Private _ATSState_E() As String
    '压力
    Private _Pressure_C() As String     '压力
    Private _Pressure_TW() As String
    Private _Pressure_E() As String
    '温度
    Private _Temperature_C() As String
    Private _Temperature_TW() As String
    Private _Temperature_E() As String

    ''' <summary>
    ''' These arrays are Public, unlike the others, so code outside the class can read or replace
    ''' them directly.
    ''' </summary>
    Public _PLCAlarmStr_C() As String   'PLC告警描述
    Public _PLCAlarmStr_TW() As String
    Public _PLCAlarmStr_E() As String

#End Region

#Region "字段"


#End Region

#Region "属性"

#End Region


End Class
