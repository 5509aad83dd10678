Imports System.Math

Partial Public Class HGM8110DC_1
    Inherits Controller

#Region "通用"
    ''' <summary>
    ''' Private string for each instance of this class; like any String field, it is Nothing until
    ''' code assigns it.
    ''' </summary>
    Private _ConName As String

#End Region

#Region "Input"

#End Region

#Region "Output"

#End Region

#Region "ATSState"

#End Region

#Region "Pressure"

#End Region

#Region "Temperature"

#End Region

#Region "告警提示"

#Region "PLC告警"

#End Region


#End Region


End Class
