' Fills a DataGridView with curves read from an XmlDocument, one row per curve. AddData walks the
' first Curve element: each child group's element name sets the curve type, and each grandchild
' with Name and Point children becomes a row whose Tag holds its XML nodes and up to eight parsed
' points.
Imports System.Drawing, System.Windows.Forms, System.Xml

Module Mod_Curve
    Public CurveFileName As String
    Public xmlDoc As XmlDocument = Nothing
    Public selectCurve As CurveInfo
    ''' <summary>
    ''' The three label arrays are indexed by CurveType value, so their order must follow the enum:
    ''' 温度 = 0, 压力 = 1, 液位 = 2.
    ''' </summary>
    Public CurveType_C() As String = {"温度", "压力", "液位"}
    Public CurveType_TW() As String = {"溫度", "壓力", "液位"}
    Public CurveType_E() As String = {"Temperature", "Pressure", "Level"}

    Enum CurveType
        温度
        压力
        液位
    End Enum

    Structure CurveInfo
        Dim CurveTypeNode As XmlNode
        Dim CurveNode As XmlNode
        Dim CurveNameNode As XmlNode
        Dim CurvePointNode As XmlNode
        Dim CurveType As CurveType
        Dim PointXY() As Point
    End Structure

    Public Sub AddData(ByRef xmlD As XmlDocument, ByRef DGV As DataGridView)
        Dim selectCurve As CurveInfo
        If xmlD Is Nothing Then Exit Sub
        DGV.Rows.Clear()
        Dim nodeRoot As XmlNode = xmlD.SelectSingleNode("//" & "Curve")
        If nodeRoot Is Nothing Then Exit Sub
        Dim index As Integer = 0
        Dim ct As CurveType
        For Each xnode As XmlNode In nodeRoot.ChildNodes
            ' Rows for a whole group are added before that group is filled, so index, which keeps
            ' counting across groups, stays in range.
            DGV.RowCount = xnode.ChildNodes.Count + DGV.RowCount
            Select Case xnode.Name
                Case "TempCurve"
                    ct = CurveType.温度
                Case "PressCurve"
                    ct = CurveType.压力
                Case "LevelCurve"
                    ct = CurveType.液位
                Case Else
                    ct = CurveType.温度
            End Select
            For Each childnode As XmlNode In xnode.ChildNodes
                selectCurve.CurveTypeNode = xnode
                DGV.Item(0, index).Value = (index + 1)
                ' InitValue(1) picks the label set: 0 gives CurveType_C, 2 gives CurveType_TW, and
                ' any other value gives CurveType_E.
                If InitValue(1) = 0 Then
                    DGV.Item(1, index).Value = CurveType_C(ct)
                ElseIf InitValue(1) = 2 Then
                    DGV.Item(1, index).Value = CurveType_TW(ct)
                Else
                    DGV.Item(1, index).Value = CurveType_E(ct)
                End If
                DGV.Item(2, index).Value = childnode.Item("Name").InnerText
                DGV.Item(3, index).Value = childnode.Item("Point").InnerText
                ' A new array per row is needed because the structure copied into Tag keeps the
                ' array reference, so reusing one array would make all rows share points.
                selectCurve.PointXY = New Point(7) {}
                Dim kk As Byte = 0
                For Each xxnode As XmlNode In childnode.Item("Point").ChildNodes
                    If kk > 7 Then Exit For
                    Dim pp() As String = xxnode.InnerText.Split(","c)
                    ' A point text such as "(12,340)" splits into "(12" and "340)", giving X = 12
                    ' and Y = 340; fewer than eight points leave the rest at (0,0).
                    selectCurve.PointXY(kk).X = CInt(pp(0).Replace("(", ""))
                    selectCurve.PointXY(kk).Y = CInt(pp(1).Replace(")", ""))
                    kk += 1
                Next
                selectCurve.CurveNode = childnode
                selectCurve.CurveNameNode = childnode.Item("Name")
                selectCurve.CurvePointNode = childnode.Item("Point")
                selectCurve.CurveType = ct
                DGV.Rows(index).Tag = selectCurve
                index += 1
            Next
        Next
        DGV.Rows(0).Selected = False
    End Sub

    ''' <summary>
    ''' Returns the first element with that name anywhere in the document, or Nothing when there is
    ''' no document or no match.
    ''' </summary>
    Public Function GetNode(ByRef xmlD As XmlDocument, ByVal NodeName As String) As XmlNode
        If xmlD Is Nothing Then
            Return Nothing
        Else
            Return xmlD.SelectSingleNode("//" & NodeName)
        End If
    End Function

End Module
