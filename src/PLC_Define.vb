''' <summary>
''' The PLC alarm texts of the current model in the current language.
''' </summary>
Public Module PLC_Define
    ''' <summary>
    ''' ConfigControl's PLC alarm table in the language of InitValue(1); Nothing while the model
    ''' has none.
    ''' </summary>
    Public PLCAlarmStr() As String

    ''' <summary>
    ''' Takes the table again; called when the model (Works, SetCurrentControl) or the language
    ''' changes. Any language other than the two Chinese ones gets English, as in Common.Info.
    ''' </summary>
    Public Sub InitPLCAlarmStr()
        If InitValue(1) = ModuleLanguage.Chinese_S Then
            PLCAlarmStr = ConfigControl.PLCAlarmStr_C
        ElseIf InitValue(1) = ModuleLanguage.Chinese_t Then
            PLCAlarmStr = ConfigControl.PLCAlarmStr_TW
        Else
            PLCAlarmStr = ConfigControl.PLCAlarmStr_E
        End If
    End Sub
End Module
