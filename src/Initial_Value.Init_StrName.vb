' Fills in default display names for the eight programmable sensors of the extended AIN8 module in
' `Define.Config_string`, choosing the default text by the language code in `Define.InitValue(1)`.
' Each name is checked on its own: a name that is already set is kept, and only unset names get a
' numbered default. The defaults are plain Chinese for code 0, Traditional-script Chinese for code
' 2 and English for code 1. Any other code matches no case and leaves every name unchanged.
Partial Module Initial_Value

#Region "初始化语言时赋值调用 工程模式编辑语言的关键函数"
    Sub Init_StrName()
        ' The language code is read as a string, and `Select Case` compares it against the numeric
        ' case values below, so it only selects a branch when it converts to 0, 1 or 2.
        Dim language As String = Define.InitValue(1)

        Select Case language
            Case 0
                ' With VB string comparison, `= Nothing` is true for both a null and an empty
                ' string, so either gets the default. `IIf` evaluates both of its arguments and
                ' returns Object, which is converted back to String on assignment. For example, an
                ' empty sensor 1 name becomes "AIN8传感器1", while a name like "Tank" stays as it is.
                Define.Config_string.扩展AIN8模块可编程传感器1显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器1显示字符串 = Nothing, "AIN8传感器1", Define.Config_string.扩展AIN8模块可编程传感器1显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器2显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器2显示字符串 = Nothing, "AIN8传感器2", Define.Config_string.扩展AIN8模块可编程传感器2显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器3显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器3显示字符串 = Nothing, "AIN8传感器3", Define.Config_string.扩展AIN8模块可编程传感器3显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器4显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器4显示字符串 = Nothing, "AIN8传感器4", Define.Config_string.扩展AIN8模块可编程传感器4显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器5显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器5显示字符串 = Nothing, "AIN8传感器5", Define.Config_string.扩展AIN8模块可编程传感器5显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器6显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器6显示字符串 = Nothing, "AIN8传感器6", Define.Config_string.扩展AIN8模块可编程传感器6显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器7显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器7显示字符串 = Nothing, "AIN8传感器7", Define.Config_string.扩展AIN8模块可编程传感器7显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器8显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器8显示字符串 = Nothing, "AIN8传感器8", Define.Config_string.扩展AIN8模块可编程传感器8显示字符串)

            Case 2
                ' Same keep-or-default rule as code 0, with the default text in Traditional
                ' script; sensor 1's null or empty name becomes "AIN8傳感器1".
                Define.Config_string.扩展AIN8模块可编程传感器1显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器1显示字符串 = Nothing, "AIN8傳感器1", Define.Config_string.扩展AIN8模块可编程传感器1显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器2显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器2显示字符串 = Nothing, "AIN8傳感器2", Define.Config_string.扩展AIN8模块可编程传感器2显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器3显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器3显示字符串 = Nothing, "AIN8傳感器3", Define.Config_string.扩展AIN8模块可编程传感器3显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器4显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器4显示字符串 = Nothing, "AIN8傳感器4", Define.Config_string.扩展AIN8模块可编程传感器4显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器5显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器5显示字符串 = Nothing, "AIN8傳感器5", Define.Config_string.扩展AIN8模块可编程传感器5显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器6显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器6显示字符串 = Nothing, "AIN8傳感器6", Define.Config_string.扩展AIN8模块可编程传感器6显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器7显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器7显示字符串 = Nothing, "AIN8傳感器7", Define.Config_string.扩展AIN8模块可编程传感器7显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器8显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器8显示字符串 = Nothing, "AIN8傳感器8", Define.Config_string.扩展AIN8模块可编程传感器8显示字符串)

            Case 1
                ' English defaults follow the same rule. If sensor 3's name is empty under code 1,
                ' it becomes "AIN8 Sensor 3".
                Define.Config_string.扩展AIN8模块可编程传感器1显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器1显示字符串 = Nothing, "AIN8 Sensor 1", Define.Config_string.扩展AIN8模块可编程传感器1显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器2显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器2显示字符串 = Nothing, "AIN8 Sensor 2", Define.Config_string.扩展AIN8模块可编程传感器2显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器3显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器3显示字符串 = Nothing, "AIN8 Sensor 3", Define.Config_string.扩展AIN8模块可编程传感器3显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器4显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器4显示字符串 = Nothing, "AIN8 Sensor 4", Define.Config_string.扩展AIN8模块可编程传感器4显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器5显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器5显示字符串 = Nothing, "AIN8 Sensor 5", Define.Config_string.扩展AIN8模块可编程传感器5显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器6显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器6显示字符串 = Nothing, "AIN8 Sensor 6", Define.Config_string.扩展AIN8模块可编程传感器6显示字符串)
                Define.Config_string.扩展AIN8模块可编程传感器7显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器7显示字符串 = Nothing, "AIN8 Sensor 7", Define.Config_string.扩展AIN8模块可编程传感器7显示字符串)
                ' Sensor 8 is the last one filled in. A later call with any of the three codes
                ' leaves names that are already set alone, so running this again does not
                ' overwrite names the user entered.
                Define.Config_string.扩展AIN8模块可编程传感器8显示字符串 = IIf(Define.Config_string.扩展AIN8模块可编程传感器8显示字符串 = Nothing, "AIN8 Sensor 8", Define.Config_string.扩展AIN8模块可编程传感器8显示字符串)

        End Select
    End Sub

#End Region

End Module
