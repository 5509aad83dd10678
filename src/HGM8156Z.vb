''' <summary>
''' HGM8156Z (model code 8656). It takes the tables of HGM8152Z through HGM8156, whose Z form it
''' is, and with them HGM8156's AlarmStr_C/_TW/_E, which Initial_Value.AlarmName reads as
''' HGM8156Z.AlarmStr_C(j - 16). Only the name differs.
''' </summary>
Partial Public Class HGM8156Z
    Inherits HGM8156

    Public Sub New(ByVal strName As String)
        MyBase.New(strName)
    End Sub

End Class
