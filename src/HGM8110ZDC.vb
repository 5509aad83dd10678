Partial Public Class HGM8110ZDC
    Inherits Controller


#Region "Fields定义"

    ''' <summary>
    ''' Starts as Nothing until assigned, since String is a reference type.
    ''' </summary>
    Private _ConName As String

#Region "PLC信号"
#End Region

#Region "报警"

#End Region

#End Region

End Class
