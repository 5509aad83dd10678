Imports HGM8100N

''' <summary>
''' The model classes as the monitoring pages reach them: the controller reports its model code,
''' Check_MonitoringControl creates that model's class, and DInItemStr / OutItemStr name the
''' configured input and output functions from its tables.
''' </summary>
Public Class ModelTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Program.Stop())
    End Sub

    <Fact>
    Public Sub OneModelOfEachFamilyNamesAnInputAndAnOutputFromItsTables()
        Ui.Run(Sub()
                   Program.Start(language:="1")
                   ' Input 15 and output 31 are mains functions of the models with mains; the
                   ' single-set models have input 19 (static parallel) in their place.
                   Dim families = {
                       (8110, "HGM8110N", "Reserved", "Static Parallel", "Reserved"),
                       (8152, "HGM8152", "Mains Closed Aux", "Reserved", "Close Mains Output"),
                       (8656, "HGM8156Z", "Mains Closed Aux", "Reserved", "Close Mains Output"),
                       (8310, "HGM8110LT", "Reserved", "Static Parallel", "Reserved"),
                       (8420, "HGM8120Z", "Mains Closed Aux", "Reserved", "Close Mains Output")}
                   For Each f In families
                       Define.RealTimeData(170) = f.Item1
                       Check_MonitoringControl()
                       Assert.Equal(f.Item2, Define.MonitoringControl.GetType().Name)
                       Assert.Equal({f.Item3, f.Item4, f.Item5}, {DInItemStr(15), DInItemStr(19), OutItemStr(31)})
                   Next
                   ' The language picks the table.
                   Define.InitValue(1) = 0
                   Assert.Equal({"市电合闸状态输入", "市电合闸输出"}, {DInItemStr(15), OutItemStr(31)})
                   Define.InitValue(1) = 2
                   Assert.Equal({"市電合閘狀態輸入", "市電合閘輸出"}, {DInItemStr(15), OutItemStr(31)})
               End Sub)
    End Sub
End Class
