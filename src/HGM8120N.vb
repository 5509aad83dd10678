''' <summary>
''' HGM8120V/L/CAN (model code 8120): one generating set, with mains (LoadTree_HGM8120N has a Mains
''' node). It takes the tables of HGM8152Z, the present class with the mains functions. Why
''' HGM8151Z/HGM8152Z and not the DC classes: Initial_Value.AlarmName gives this model the
''' generator wording of their alarm table, not the AC/DC wording of the DC classes, and WorkMain
''' handles code 8120 with the AC codes 8151/8152/8651/8652, apart from the DC codes.
''' </summary>
Partial Public Class HGM8120N
    Inherits HGM8152Z

    Public Sub New(ByVal strName As String)
        MyBase.New(strName)
    End Sub

End Class
