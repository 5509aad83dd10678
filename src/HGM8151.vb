''' <summary>
''' HGM8151 (model code 8151). It takes the tables of HGM8151Z, the Z form of the same model: the
''' same input, output, PLC output, breaker-state, sensor-curve and alarm lists with the same
''' codes. Only the name differs, and that comes in through New as for every model.
''' </summary>
Partial Public Class HGM8151
    Inherits HGM8151Z

    Public Sub New(ByVal strName As String)
        MyBase.New(strName)
    End Sub

End Class
