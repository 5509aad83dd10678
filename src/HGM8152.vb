''' <summary>
''' HGM8152 (model code 8152). It takes the tables of HGM8152Z, the Z form of the same model: the
''' same lists with the same codes, including the mains functions. Only the name differs, and that
''' comes in through New as for every model.
''' </summary>
Partial Public Class HGM8152
    Inherits HGM8152Z

    Public Sub New(ByVal strName As String)
        MyBase.New(strName)
    End Sub

End Class
