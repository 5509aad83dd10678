''' <summary>
''' HGM8110LT (model code 8310): one generating set, no mains (LoadTree_HGM8110LT has no Mains
''' node). It takes the tables of HGM8151Z, the present class without mains functions. Why
''' HGM8151Z/HGM8152Z and not the DC classes: Initial_Value.AlarmName gives this model the
''' generator wording of their alarm table, not the AC/DC wording of the DC classes, and WorkMain
''' handles code 8310 with the AC codes 8151/8152/8651/8652, apart from the DC codes.
''' </summary>
Partial Public Class HGM8110LT
    Inherits HGM8151Z

    Public Sub New(ByVal strName As String)
        MyBase.New(strName)
    End Sub

End Class
