''' <summary>
''' Lets the user view and edit an eight-point sensor calibration curve, either by dragging points
''' on a TeeChart plot or by typing into eight X and eight Y NumericUpDown boxes. On load,
''' Initial_Caure fills the shared DisCurve points. They come from built-in default tables picked by
''' Curve_CommBox.SelectedIndex, or from the sensor's block in IndataConfig. Refurbish_display then
''' copies them into the chart series and the boxes. From then on the chart series is the working
''' copy: mouse drags and box edits both write into it and keep each other in step, and Button3
''' converts its Y values between display units. OK converts the series back to base units, writes
''' it into IndataConfig at Sensor_Addr, moves the combo box to the stored-curve entry and closes;
''' Cancel only closes.
''' </summary>
Public Class Frm_curve8_8100Z
    ''' <summary>
    ''' Default curve tables, two rows by sixteen columns each: row 0 holds the X string and row 1
    ''' the Y string, and the column is the Curve_CommBox index. Initial_Caure rebuilds all three
    ''' every time the form loads.
    ''' </summary>
    Public Edit_OilIn_Curve(,) As String
    Public Edit_TemIn_Curve(,) As String
    Public Edit_FuelIn_Curve(,) As String

    ''' <summary>
    ''' Index of the series point being dragged, or -1 when none. Mouse down sets it, and mouse up
    ''' and Load reset it; mouse move does nothing while it is -1.
    ''' </summary>
    Private CurrentPoint As Int16
    ''' <summary>
    ''' Last X and Y extents the box handlers used to scale the axes. They start at 0 and let the
    ''' handlers skip rescaling when a box edit leaves the extents unchanged.
    ''' </summary>
    Private MaxX, MinX, MaxY, MinY As Integer

    ''' <summary>
    ''' XNums(i) and YNums(i) show the X and Y of series point i, in the same order as the chart
    ''' points; both are built in Frm_curve8_Load.
    ''' </summary>
    Private XNums() As NumericUpDown
    Private YNums() As NumericUpDown

    ''' <summary>
    ''' Stays False until Load has finished, so the ValueChanged handlers ignore the values
    ''' Refurbish_display pushes into the boxes during loading.
    ''' </summary>
    Private IsLoad As Boolean = False
    Private Sub Frm_curve8_FormClosing(ByVal sender As System.Object, _
                                       ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                       Handles Me.FormClosing
        ' FrmMain is re-enabled on every close, whether through OK, Cancel or the window's close
        ' box.
        FrmMain.Enabled = True
    End Sub

    Private Sub Frm_curve8_Load(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles MyBase.Load
        ' Boxes 1 to 8 map to X of points 0 to 7 and boxes 9 to 16 to Y of points 0 to 7; the
        ' handlers below rely on these name-to-index pairings.
        XNums = New NumericUpDown() {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4, _
                     NumericUpDown5, NumericUpDown6, NumericUpDown7, NumericUpDown8}
        YNums = New NumericUpDown() {NumericUpDown9, NumericUpDown10, NumericUpDown11, NumericUpDown12, _
                     NumericUpDown13, NumericUpDown14, NumericUpDown15, NumericUpDown16}
        ' Y may be negative, down to the lowest value Button1_Click can store through CShort.
        For Each YNum As NumericUpDown In YNums
            YNum.Minimum = Short.MinValue
        Next

        Sensor_Addr1 = FlexSensor8
        ' Each sensor's block is 35 entries apart. Point X values sit at Sensor_Addr+19..+26 and Y
        ' values at +27..+34. For FlexSensor8 = 2 the base is 2560, so X starts at 2579 and Y at
        ' 2587.
        Sensor_Addr = 2490 + FlexSensor8 * 35
        Button1.Visible = True
        ' InitValue(1) picks the button language; any other value leaves the designer's captions
        ' unchanged.
        If InitValue(1) = 0 Then '中文
            Button3.Text = "单位"
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf InitValue(1) = 1 Then  '英文
            Button3.Text = "Unit"
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        ElseIf InitValue(1) = 2 Then  '台湾
            Button3.Text = "單位"
            Button1.Text = "確定"
            Button2.Text = "取消"
        End If

        ' Must run before Refurbish_display, because it sizes and fills DisCurve.Points and sets
        ' the unit annotation that the display and the buttons read.
        Initial_Caure()

        CurrentPoint = -1
        Refurbish_display()

        ' Set last, so later box edits start updating the chart.
        IsLoad = True
    End Sub

    '刷新显示
    Private Sub Refurbish_display()
        Dim i As Byte
        ' These extents start at 0 rather than at the first point, so the computed range always
        ' includes 0 on both axes.
        Dim StrMaxX, StrMaxY, StrMinX, StrMinY As Integer

        AxTChart1.ClipPoints = True
        ' Cleared first so the series holds exactly the eight points added below, with indexes 0
        ' to 7 matching the boxes.
        AxTChart1.Series(0).Clear()
        Me.Text = Curve_Caption
        AxTChart1.Header.Text(0) = Curve_CommBox.SelectedItem

        ' Values read back from 16-bit storage come in as unsigned. Anything above 60000 is
        ' treated as a negative two's-complement value, so 65476 becomes -60.
        For i = 0 To 7
            If DisCurve.Points(i).Y > 60000 Then
                DisCurve.Points(i).Y = DisCurve.Points(i).Y - 65536
            End If
        Next
        '刷新分辨率
        i = 0
        With AxTChart1
            While (i <= 7)
                ' Point i of the series is DisCurve point i. Later code addresses X through
                ' ValueLists(0) and Y through PointValue using this same index.
                .Series(0).AddXY(DisCurve.Points(i).X, DisCurve.Points(i).Y, "", &HFF)
                If StrMaxX < DisCurve.Points(i).X Then StrMaxX = DisCurve.Points(i).X
                If StrMinX > DisCurve.Points(i).X Then StrMinX = DisCurve.Points(i).X

                If StrMaxY < DisCurve.Points(i).Y Then StrMaxY = DisCurve.Points(i).Y

                If (StrMinY > DisCurve.Points(i).Y) Then
                    StrMinY = DisCurve.Points(i).Y
                End If

                ' NumericUpDown throws when Value is set outside Minimum..Maximum, so every X must
                ' lie within 0..60000 and every Y within the Y boxes' range set in Frm_curve8_Load.
                XNums(i).Value = DisCurve.Points(i).X
                YNums(i).Value = DisCurve.Points(i).Y

                i += 1
            End While
            ' The axes are padded around the extents: X from 15 to 200 gives a bottom axis of -5
            ' to 220, because the minimum starts at 0.
            .Axis.Bottom.SetMinMax(StrMinX * 0.9 - 5, StrMaxX * 1.1)
            ' Y from 0 to 1000 gives a left axis of -5 to 1200. The box handler later uses 1.1
            ' rather than 1.2 for the top.
            .Axis.Left.SetMinMax(StrMinY * 0.9 - 5, StrMaxY * 1.2)
            .Series(0).Cursor = &H7EC
        End With

    End Sub

    Private Sub AxTChart1_OnMouseDown(ByVal sender As Object, _
                                      ByVal e As AxTeeChart.ITChartEvents_OnMouseDownEvent) _
                                      Handles AxTChart1.OnMouseDown
        With AxTChart1
            ' A negative result means the click missed every point, so the chart is left free to
            ' zoom.
            CurrentPoint = .Series(0).Clicked(e.x, e.y)

            If CurrentPoint < 0 Then
                .Zoom.Enable = True
            Else
                ' Zoom is turned off while a point is held, so dragging moves the point instead of
                ' drawing a zoom rectangle.
                .Zoom.Enable = False
            End If
        End With
    End Sub

    Private Sub AxTChart1_OnMouseMove(ByVal sender As Object, _
                                      ByVal e As AxTeeChart.ITChartEvents_OnMouseMoveEvent) _
                                      Handles AxTChart1.OnMouseMove
        With AxTChart1.Series(0)
            ' Y is clamped to the visible axis maximum and the sensor floor first, then to the
            ' visible axis minimum. The floor is 0 for most curves and -60 for temperature curves.
            ' Temperature curves are recognised only from the window caption in three languages, so
            ' changing the Curve_Caption text changes which floor applies.
            If CurrentPoint > -1 Then
                '曲线向上超过上限时，用上限值
                If .YScreenToValue(e.y) > AxTChart1.Axis.Left.Maximum Then
                    .PointValue(CurrentPoint) = AxTChart1.Axis.Left.Maximum
                    '机油、     流量      曲线    不能小于0
                ElseIf (.YScreenToValue(e.y) < 0) And _
                        (Not (Me.Text.Contains("温度传感器")) And _
                         Not (Me.Text.Contains("溫度傳感器")) And _
                         Not (Me.Text.Contains("Temperature Sensor"))) Then
                    .PointValue(CurrentPoint) = 0
                    '温度、压力曲线    不能小于-60
                ElseIf (.YScreenToValue(e.y) < -60) And _
                        ((Me.Text.Contains("温度传感器")) Or _
                         (Me.Text.Contains("溫度傳感器")) Or _
                         (Me.Text.Contains("Temperature Sensor"))) Then
                    .PointValue(CurrentPoint) = -60
                    '曲线向下超过下限时，用下限值
                ElseIf .YScreenToValue(e.y) < AxTChart1.Axis.Left.Minimum Then
                    .PointValue(CurrentPoint) = AxTChart1.Axis.Left.Minimum
                Else : .PointValue(CurrentPoint) = .YScreenToValue(e.y)
                End If
                '曲线向右超过右轴时，用右轴值
                If Format(.XScreenToValue(e.x), "0") > AxTChart1.Axis.Bottom.Maximum Then
                    .ValueLists(0).Value(CurrentPoint) = AxTChart1.Axis.Bottom.Maximum
                    '曲线向左超过左轴时，用左轴值
                ElseIf Format(.XScreenToValue(e.x), "0") < AxTChart1.Axis.Bottom.Minimum Then
                    ' When the bottom axis starts below zero (it starts at -5 when the lowest X is
                    ' 0), the point is held at 0 instead of the axis minimum.
                    .ValueLists(0).Value(CurrentPoint) = Math.Max(0, AxTChart1.Axis.Bottom.Minimum)
                Else
                    If Format(.XScreenToValue(e.x), "0") < 0 Then
                        .ValueLists(0).Value(CurrentPoint) = 0
                    Else
                        .ValueLists(0).Value(CurrentPoint) = Format(.XScreenToValue(e.x), "0")
                    End If
                End If

                ' Keeps the X order of the points: a point cannot pass its neighbours. With
                ' neighbours at 20 and 40, a cursor X of 45 puts the point at 40.
                If (CurrentPoint > 0) AndAlso _
                    (.ValueLists(0).Value(CurrentPoint - 1) > Format(.XScreenToValue(e.x), "0")) Then
                    .ValueLists(0).Value(CurrentPoint) = .ValueLists(0).Value(CurrentPoint - 1)
                ElseIf (CurrentPoint < 7) AndAlso _
                    (.ValueLists(0).Value(CurrentPoint + 1) < Format(.XScreenToValue(e.x), "0")) Then
                    .ValueLists(0).Value(CurrentPoint) = .ValueLists(0).Value(CurrentPoint + 1)
                End If

                AxTChart1.Repaint()

                ' Writing the boxes raises their ValueChanged handlers, which write the same
                ' values back into the series and may rescale the axes.
                XNums(CurrentPoint).Value = .ValueLists(0).Value(CurrentPoint)
                YNums(CurrentPoint).Value = .PointValue(CurrentPoint)
            End If
        End With
    End Sub

    Private Sub AxTChart1_OnMouseUp(ByVal sender As Object, _
                                    ByVal e As AxTeeChart.ITChartEvents_OnMouseUpEvent) _
                                    Handles AxTChart1.OnMouseUp
        With AxTChart1.Series(0)
            If CurrentPoint > -1 Then
                ' The Y floor is applied again for the release position, using the same caption
                ' test as the mouse-move handler.
                If (Me.Text.Contains("温度传感器")) Or (Me.Text.Contains("溫度傳感器")) Or (Me.Text.Contains("Temperature Sensor")) Then
                    If (.YScreenToValue(e.y) < -60) Then .PointValue(CurrentPoint) = -60
                ElseIf (.YScreenToValue(e.y) < 0) Then
                    .PointValue(CurrentPoint) = 0
                End If

            End If
        End With
        ' Reset on every mouse up, even when no point was held, so the next move does nothing
        ' until a point is clicked.
        CurrentPoint = -1
        AxTChart1.Repaint()
    End Sub


    '---------------------------------------------------------------
    '---------------------------------------------------------------
    Private Sub Initial_Caure()

        ' Each table entry is eight right-aligned fields, each five characters wide, read below
        ' with Mid and Val.
        Edit_TemIn_Curve = New String(1, 15) {}

        Edit_TemIn_Curve(0, 0) = "  100  108  116  124  132  140  148  156"
        Edit_TemIn_Curve(0, 1) = "  100  108  116  124  132  140  148  156"
        Edit_TemIn_Curve(0, 2) = "  100  108  116  124  132  140  148  156"
        Edit_TemIn_Curve(0, 3) = "    0   32   64   96  128  192  256  480"
        Edit_TemIn_Curve(0, 4) = "    0   47   77  133  246  480  480  480"
        Edit_TemIn_Curve(0, 5) = "   13   18   23   32   41   61  102  220"
        Edit_TemIn_Curve(0, 6) = "   55   76  106  197  426  952  952  952"
        Edit_TemIn_Curve(0, 7) = "    0   21   28   39   56  116  258  300"
        Edit_TemIn_Curve(0, 8) = "    0   17   28   36   64  128  288  732"
        Edit_TemIn_Curve(0, 9) = "   19   32   56   77  106  217  327  508"
        Edit_TemIn_Curve(0, 10) = "  100  108  116  124  132  140  148  156" '预留
        Edit_TemIn_Curve(0, 11) = "  100  108  116  124  132  140  148  156" '预留
        Edit_TemIn_Curve(0, 12) = "  100  108  116  124  132  140  148  156" '预留
        Edit_TemIn_Curve(0, 13) = "  100  108  116  124  132  140  148  156" '预留
        Edit_TemIn_Curve(0, 14) = "  100  108  116  124  132  140  148  156" '预留
        Edit_TemIn_Curve(0, 15) = "  100  108  116  124  132  140  148  156" '预留

        Edit_TemIn_Curve(1, 0) = "    0   20   40   60   80  100  120  140"
        Edit_TemIn_Curve(1, 1) = "    0   20   40   60   80  100  120  140"
        Edit_TemIn_Curve(1, 2) = "    0   20   40   60   80  100  120  140"
        Edit_TemIn_Curve(1, 3) = "  163  110   85   73   64   53   44   35"
        Edit_TemIn_Curve(1, 4) = "  140  120  100   80   60   35   35   35"
        Edit_TemIn_Curve(1, 5) = "  120  110  100   90   80   70   60   40"
        Edit_TemIn_Curve(1, 6) = "  140  120  100   80   60   40   40   40"
        Edit_TemIn_Curve(1, 7) = "  140  110  100   90   80   60   40   20"
        Edit_TemIn_Curve(1, 8) = "  180  130  110  100   80   60   40   20"
        Edit_TemIn_Curve(1, 9) = "  140  120  100   90   80   60   50   40"
        Edit_TemIn_Curve(1, 10) = "    0   20   40   60   80  100  120  140" '预留
        Edit_TemIn_Curve(1, 11) = "    0   20   40   60   80  100  120  140" '预留
        Edit_TemIn_Curve(1, 12) = "    0   20   40   60   80  100  120  140" '预留
        Edit_TemIn_Curve(1, 13) = "    0   20   40   60   80  100  120  140" '预留
        Edit_TemIn_Curve(1, 14) = "    0   20   40   60   80  100  120  140" '预留
        Edit_TemIn_Curve(1, 15) = "    0   20   40   60   80  100  120  140" '预留 

        ' Curve_Type 1 and 10 read their defaults from this table.
        Edit_OilIn_Curve = New String(1, 15) {}
        Edit_OilIn_Curve(0, 0) = "   15   30   50   86  100  132  168  200"
        Edit_OilIn_Curve(0, 1) = "    4    6    8   10   14   16   18   20"
        Edit_OilIn_Curve(0, 2) = "   15   30   50   86  100  132  168  200"
        Edit_OilIn_Curve(0, 3) = "    0   16   32   48   64   96  128  176"
        Edit_OilIn_Curve(0, 4) = "    0   10   49   88  119  149  178  240"
        Edit_OilIn_Curve(0, 5) = "   12   58   93  124  152  184  250  251"
        Edit_OilIn_Curve(0, 6) = "    0   38   62  101  127  160  206  207"
        Edit_OilIn_Curve(0, 7) = "   15   30   50   86  100  132  168  200"
        Edit_OilIn_Curve(0, 8) = "   15   24   48   88  119  149  177  200"
        Edit_OilIn_Curve(0, 9) = "   25   35   59   98  134  162  192  200"
        Edit_OilIn_Curve(0, 10) = "   5   45   45   45   45   45   45   45" '预留
        Edit_OilIn_Curve(0, 11) = "   5   45   45   45   45   45   45   45" '预留
        Edit_OilIn_Curve(0, 12) = "  15   30   50   86  100  132  168  200" '预留
        Edit_OilIn_Curve(0, 13) = "  15   30   50   86  100  132  168  200" '预留
        Edit_OilIn_Curve(0, 14) = "  15   30   50   86  100  132  168  200" '预留
        Edit_OilIn_Curve(0, 15) = "  15   30   50   86  100  132  168  200" '预留

        Edit_OilIn_Curve(1, 0) = "    0  100  200  400  500  700 1000 1000"
        Edit_OilIn_Curve(1, 1) = "    0  125  250  375  625  750  875 1000"
        Edit_OilIn_Curve(1, 2) = "    0  100  200  400  500  700 1000 1000"
        Edit_OilIn_Curve(1, 3) = "    0    0  179  241  338  503  703 1034"
        Edit_OilIn_Curve(1, 4) = "    0    0  200  400  600  800 1000 1000"
        Edit_OilIn_Curve(1, 5) = "    0  200  400  600  800 1000 1000    0"
        Edit_OilIn_Curve(1, 6) = " 1034 1034  758  483  345  207   69    0"
        Edit_OilIn_Curve(1, 7) = "    0  100  200  400  500  700 1000 1000"
        Edit_OilIn_Curve(1, 8) = "    0    0  200  400  600  800 1000 1000"
        Edit_OilIn_Curve(1, 9) = "    0    0  200  400  600  800 1000 1000"
        Edit_OilIn_Curve(1, 10) = "    0 1000 1000 1000 1000 1000 1000 1000"
        Edit_OilIn_Curve(1, 11) = "    0 1000 1000 1000 1000 1000 1000 1000"
        Edit_OilIn_Curve(1, 12) = "    0  100  200  400  500  700 1000 1000"
        Edit_OilIn_Curve(1, 13) = "    0  100  200  400  500  700 1000 1000"
        Edit_OilIn_Curve(1, 14) = "    0  100  200  400  500  700 1000 1000"
        Edit_OilIn_Curve(1, 15) = "    0  100  200  400  500  700 1000 1000"


        ' Curve_Type 3 reads its defaults from this table.
        Edit_FuelIn_Curve = New String(1, 15) {}
        Edit_FuelIn_Curve(0, 0) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 1) = "    4    6    8   10   14   16   18   20"
        Edit_FuelIn_Curve(0, 2) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 3) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 4) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 5) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 6) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 7) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 8) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 9) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 10) = "    0   20   40   80  100  120  160  200" '预留
        Edit_FuelIn_Curve(0, 11) = "    0   20   40   80  100  120  160  200" '预留
        Edit_FuelIn_Curve(0, 12) = "    0   20   40   80  100  120  160  200" '预留 
        Edit_FuelIn_Curve(0, 13) = "    0   20   40   80  100  120  160  200" '预留 
        Edit_FuelIn_Curve(0, 14) = "    0   20   40   80  100  120  160  200" '预留 
        Edit_FuelIn_Curve(0, 15) = "    0   20   40   80  100  120  160  200" '预留 

        Edit_FuelIn_Curve(1, 0) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 1) = "    0  125  250  375  625  750  875 1000"
        Edit_FuelIn_Curve(1, 2) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 3) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 4) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 5) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 6) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 7) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 8) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 9) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 10) = "    0   10   20   40   50   60   80  100" '预留
        Edit_FuelIn_Curve(1, 11) = "    0   10   20   40   50   60   80  100" '预留
        Edit_FuelIn_Curve(1, 12) = "    0   10   20   40   50   60   80  100" '预留
        Edit_FuelIn_Curve(1, 13) = "    0   10   20   40   50   60   80  100" '预留
        Edit_FuelIn_Curve(1, 14) = "    0   10   20   40   50   60   80  100" '预留
        Edit_FuelIn_Curve(1, 15) = "    0   10   20   40   50   60   80  100" '预留


        ' The selected combo index is also the table column, so it must lie within 0 to 15.
        Dim num As Byte = Curve_CommBox.SelectedIndex
        Dim SiteResist As Boolean
        ' Index 2 or 10 loads the curve already stored in IndataConfig instead of a default table.
        ' Button1_Click switches the combo to one of these two before closing.
        If (Curve_CommBox.SelectedIndex = 2) Or (Curve_CommBox.SelectedIndex = 10) Then
            SiteResist = True
        Else
            SiteResist = False
        End If

        Label1.BackColor = Color.FromArgb(129, 255, 255)
        Label1.Width = 20
        Label1.Text = Chr_New(937)


        ' Exactly eight points; every loop in the form runs over indexes 0 to 7.
        ReDim DisCurve.Points(7)

        Dim i As Byte
        ' Curve_Type picks the table, the parsing rule and the unit annotation, which
        ' Button1_Click and Button3_Click later read to decide conversions.
        If Curve_Type = 1 Then
            Button3.Visible = True
            If Not (SiteResist) Then
                If Curve_CommBox.SelectedIndex = 1 Then  '电流
                    Label1.Width = 30
                    Label1.Text = "mA"
                    For i = 0 To 7
                        ' Field i starts at character i*5+1, so for i = 1 Mid reads characters 6
                        ' to 10.
                        DisCurve.Points(i).X = Val(Mid(Edit_OilIn_Curve(0, num), (i * 5) + 1, 5))
                        ' In this branch Y comes from X, not from row 1: (X - 4) times the
                        ' TrackBar9 value divided by 16. With X = 20 and a track bar of 160, Y =
                        ' 16 * 10 = 160.
                        DisCurve.Points(i).Y = (Val(Mid(Edit_OilIn_Curve(0, num), (i * 5) + 1, 5)) - 4) * _
                                                 (Frm_EXPSensorAIN8.TrackBar9.Value / 16) '十六位AD
                    Next
                ElseIf (Curve_CommBox.SelectedIndex = 10) Or (Curve_CommBox.SelectedIndex = 11) Then  '1V 5V
                    Label1.Width = 20
                    Label1.Text = "V"
                    For i = 0 To 7
                        DisCurve.Points(i).X = Val(Mid(Edit_OilIn_Curve(0, num), (i * 5) + 1, 5))
                        DisCurve.Points(i).Y = Val(Mid(Edit_OilIn_Curve(1, num), (i * 5) + 1, 5))
                    Next
                Else
                    For i = 0 To 7
                        DisCurve.Points(i).X = Val(Mid(Edit_OilIn_Curve(0, num), (i * 5) + 1, 5))
                        DisCurve.Points(i).Y = Val(Mid(Edit_OilIn_Curve(1, num), (i * 5) + 1, 5))
                    Next
                End If
            Else '电阻
                If Curve_CommBox.SelectedIndex = 10 Then
                    Label1.Width = 20
                    Label1.Text = "V"
                End If
                For i = 0 To 7
                    ' Stored curves are read straight from the sensor's block: X from
                    ' Sensor_Addr+19 onward and Y from Sensor_Addr+27 onward.
                    DisCurve.Points(i).X = IndataConfig(Sensor_Addr + 19 + i)
                    DisCurve.Points(i).Y = IndataConfig(Sensor_Addr + 27 + i)
                Next
            End If
            ' Pressure curves always open in kPa; Button3 then cycles the unit.
            AxTChart1.Tools(1).asAnnotation.Text = "kPa"
        ElseIf Curve_Type = 10 Then  '温度
            Button3.Visible = True
            If Not (SiteResist) Then
                If Curve_CommBox.SelectedIndex = 1 Then  '电流
                    Label1.Width = 30
                    Label1.Text = "mA"

                    For i = 0 To 7
                        DisCurve.Points(i).X = Val(Mid(Edit_OilIn_Curve(0, num), (i * 5) + 1, 5))
                        DisCurve.Points(i).Y = (Val(Mid(Edit_OilIn_Curve(0, num), (i * 5) + 1, 5)) - 4) * _
                                                 (Frm_EXPSensorAIN8.TrackBar9.Value / 16) '十六位AD
                    Next
                Else
                    For i = 0 To 7
                        DisCurve.Points(i).X = Val(Mid(Edit_OilIn_Curve(0, num), (i * 5) + 1, 5))
                        DisCurve.Points(i).Y = Val(Mid(Edit_OilIn_Curve(1, num), (i * 5) + 1, 5))
                    Next
                End If
            Else
                For i = 0 To 7
                    DisCurve.Points(i).X = IndataConfig(Sensor_Addr + 19 + i)
                    DisCurve.Points(i).Y = IndataConfig(Sensor_Addr + 27 + i)
                Next
            End If
            AxTChart1.Tools(1).asAnnotation.Text = "°C"
        ElseIf Curve_Type = 2 Then
            Button3.Visible = True
            If Not (SiteResist) Then
                For i = 0 To 7
                    ' Curve_Type 2 takes both rows from the TemIn table and has no current-input
                    ' special case.
                    DisCurve.Points(i).X = Val(Mid(Edit_TemIn_Curve(0, num), (i * 5) + 1, 5))
                    DisCurve.Points(i).Y = Val(Mid(Edit_TemIn_Curve(1, num), (i * 5) + 1, 5))
                Next
            Else
                For i = 0 To 7
                    DisCurve.Points(i).X = IndataConfig(Sensor_Addr + 19 + i)
                    DisCurve.Points(i).Y = IndataConfig(Sensor_Addr + 27 + i)
                Next
            End If
            AxTChart1.Tools(1).asAnnotation.Text = "°C"
        ElseIf Curve_Type = 3 Then '液位
            ' This branch leaves Button3 as the designer set it, and its "％" annotation matches no
            ' branch of Button3_Click.
            If Not (SiteResist) Then
                If Curve_CommBox.SelectedIndex = 1 Then  '电流
                    Label1.Width = 30
                    Label1.Text = "mA"

                    For i = 0 To 7
                        DisCurve.Points(i).X = Val(Mid(Edit_FuelIn_Curve(0, num), (i * 5) + 1, 5))
                        DisCurve.Points(i).Y = (Val(Mid(Edit_FuelIn_Curve(0, num), (i * 5) + 1, 5)) - 4) * _
                                                 (Frm_EXPSensorAIN8.TrackBar9.Value / 16) '十六位AD
                    Next
                Else
                    For i = 0 To 7
                        DisCurve.Points(i).X = Val(Mid(Edit_FuelIn_Curve(0, num), (i * 5) + 1, 5))
                        DisCurve.Points(i).Y = Val(Mid(Edit_FuelIn_Curve(1, num), (i * 5) + 1, 5))
                    Next
                End If
            Else
                For i = 0 To 7
                    DisCurve.Points(i).X = IndataConfig(Sensor_Addr + 19 + i)
                    DisCurve.Points(i).Y = IndataConfig(Sensor_Addr + 27 + i)
                Next
            End If
            AxTChart1.Tools(1).asAnnotation.Text = "％"
        End If

    End Sub

    '取消
    Private Sub Button2_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '确定
    Private Sub Button1_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Byte
        If Curve_Type = 1 Then
            ' Every unit is converted back to kPa before storing. For Psi, 29 * 100 / 14.5 = 200.
            ' Negative pressures are stored as 0.
            If (AxTChart1.Tools(1).asAnnotation.Text = "Psi") Then
                For i = 0 To 7
                    ' X values are stored as shown; only Y depends on the display unit.
                    IndataConfig(Sensor_Addr + 19 + i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                    If AxTChart1.Series(0).PointValue(i) < 0 Then
                        IndataConfig(Sensor_Addr + 27 + i) = 0
                    Else
                        IndataConfig(Sensor_Addr + 27 + i) = AxTChart1.Series(0).PointValue(i) * 100 / 14.5
                    End If
                Next
            ElseIf (AxTChart1.Tools(1).asAnnotation.Text = "kPa") Then
                For i = 0 To 7
                    Dim a = AxTChart1.Series(0).ValueLists(0).Value(i)
                    IndataConfig(Sensor_Addr + 19 + i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                    If AxTChart1.Series(0).PointValue(i) < 0 Then
                        IndataConfig(Sensor_Addr + 27 + i) = 0
                    Else
                        IndataConfig(Sensor_Addr + 27 + i) = AxTChart1.Series(0).PointValue(i)
                    End If
                Next
            ElseIf (AxTChart1.Tools(1).asAnnotation.Text = "Bar") Then
                For i = 0 To 7
                    IndataConfig(Sensor_Addr + 19 + i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                    If AxTChart1.Series(0).PointValue(i) < 0 Then
                        IndataConfig(Sensor_Addr + 27 + i) = 0
                    Else
                        IndataConfig(Sensor_Addr + 27 + i) = AxTChart1.Series(0).PointValue(i) * 100
                    End If
                Next
            End If
        ElseIf Curve_Type = 10 Then
            For i = 0 To 7
                IndataConfig(Sensor_Addr + 19 + i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                ' Fahrenheit is converted back to Celsius before storing: 212 °F gives (212 - 32)
                ' / 1.8 = 100.
                If (AxTChart1.Tools(1).asAnnotation.Text = "°F") Then
                    ' CShort rounds to a whole number and keeps the sign, which allows the
                    ' negative temperatures the drag floor permits. It throws if the value falls
                    ' outside -32768 to 32767.
                    IndataConfig(Sensor_Addr + 27 + i) = Cuint16(CShort((AxTChart1.Series(0).PointValue(i) - 32) / 1.8))
                Else
                    IndataConfig(Sensor_Addr + 27 + i) = Cuint16(CShort(AxTChart1.Series(0).PointValue(i)))
                End If
            Next
        ElseIf Curve_Type = 2 Then
            For i = 0 To 7
                IndataConfig(Sensor_Addr + 19 + i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                ' Curve_Type 2 stores Y without any unit conversion, because Button3_Click never
                ' changes its "°C" annotation here.
                IndataConfig(Sensor_Addr + 27 + i) = Cuint16(CShort(AxTChart1.Series(0).PointValue(i)))
            Next
        ElseIf Curve_Type = 3 Then
            For i = 0 To 7
                IndataConfig(Sensor_Addr + 19 + i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                ' Curve_Type 3 stores negative Y values as 0, like pressure.
                If AxTChart1.Series(0).PointValue(i) < 0 Then
                    IndataConfig(Sensor_Addr + 27 + i) = 0
                Else
                    IndataConfig(Sensor_Addr + 27 + i) = AxTChart1.Series(0).PointValue(i)
                End If
            Next
        End If
        ' Moves the combo to 10 or 2, the indexes Initial_Caure reads from IndataConfig, so the
        ' curve just saved is what it loads next time.
        If (Curve_CommBox.SelectedIndex = 10) Or (Curve_CommBox.SelectedIndex = 11) Then
            Curve_CommBox.SelectedIndex = 10
        Else
            Curve_CommBox.SelectedIndex = 2
        End If

        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Button3.Click
        Dim i As Integer
        ' Pressure cycles kPa to Bar to Psi and back to kPa, and temperature toggles between °C
        ' and °F. Each step rescales the Y values and the left axis together. For example, 200 kPa
        ' becomes 2 Bar, then 29 Psi, then 200 kPa again.
        If (AxTChart1.Tools(1).asAnnotation.Text = "Psi") Then
            AxTChart1.Tools(1).asAnnotation.Text = "kPa"
            For i = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                AxTChart1.Series(0).PointValue(i) = AxTChart1.Series(0).PointValue(i) / 14.5 * 100
            Next
            ' The axis minimum was set as a value minus 5. The 5 is added back before converting
            ' and subtracted afterwards, so a minimum of -5 Psi stays at -5.
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 5) / 14.5 * 100 - 5, AxTChart1.Axis.Left.Maximum / 14.5 * 100)
            AxTChart1.Series(0).ValueFormat = "0"
        ElseIf (AxTChart1.Tools(1).asAnnotation.Text = "kPa") Then
            AxTChart1.Tools(1).asAnnotation.Text = "Bar"
            For i = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                AxTChart1.Series(0).PointValue(i) = AxTChart1.Series(0).PointValue(i) / 100
            Next
            ' In Bar the lower padding becomes 1 instead of 5, to suit the smaller numbers; the
            ' Psi step below adds that 1 back.
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 5) / 100 - 1, AxTChart1.Axis.Left.Maximum / 100)
            AxTChart1.Series(0).ValueFormat = "##0.##"
        ElseIf (AxTChart1.Tools(1).asAnnotation.Text = "Bar") Then
            AxTChart1.Tools(1).asAnnotation.Text = "Psi"
            For i = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                AxTChart1.Series(0).PointValue(i) = AxTChart1.Series(0).PointValue(i) * 14.5
            Next
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 1) * 14.5 - 5, AxTChart1.Axis.Left.Maximum * 14.5)
            AxTChart1.Series(0).ValueFormat = "0"

            '摄氏温度 华氏温度  正转换： T(°F) = 32.0 + 1.8 T(°C)   反转换：T(°C) = (T(°F) – 32.0) / 1.8  
        ElseIf (AxTChart1.Tools(1).asAnnotation.Text = "°C") Then
            AxTChart1.Tools(1).asAnnotation.Text = "°F"
            For i = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                AxTChart1.Series(0).PointValue(i) = AxTChart1.Series(0).PointValue(i) * 1.8 + 32
            Next
            ' The axis bounds use the same formula as the points, T(°F) = 1.8 * T(°C) + 32, with
            ' the padding added back first.
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 1) * 1.8 + 32 - 5, AxTChart1.Axis.Left.Maximum * 1.8 + 32)
            AxTChart1.Series(0).ValueFormat = "##0.##"
        ElseIf (AxTChart1.Tools(1).asAnnotation.Text = "°F") Then
            AxTChart1.Tools(1).asAnnotation.Text = "°C"
            For i = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(i) = AxTChart1.Series(0).ValueLists(0).Value(i)
                AxTChart1.Series(0).PointValue(i) = (AxTChart1.Series(0).PointValue(i) - 32) / 1.8
            Next
            ' Undoes the °F step: the padding of 1 is added back, the inverse formula is applied,
            ' and 5 is subtracted again.
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 1 - 32) / 1.8 - 5, (AxTChart1.Axis.Left.Maximum - 32) / 1.8)
            AxTChart1.Series(0).ValueFormat = "##0.##"
            ' T(°C) = (T(°F) – 32.0) / 1.8
        End If
        ' The boxes are refreshed from the converted series. Their ValueChanged handlers then
        ' write the same values back and may rescale the axes by their own rule.
        For i = 0 To 7
            XNums(i).Value = AxTChart1.Series(0).ValueLists(0).Value(i)
            YNums(i).Value = AxTChart1.Series(0).PointValue(i)
        Next
    End Sub

    '---------------------------------------------------------------
    '---------------------------------------------------------------
    Private Sub NumericUpDown8_ValueChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles NumericUpDown8.ValueChanged, _
                                                    NumericUpDown7.ValueChanged, _
                                                    NumericUpDown6.ValueChanged, _
                                                    NumericUpDown5.ValueChanged, _
                                                    NumericUpDown4.ValueChanged, _
                                                    NumericUpDown3.ValueChanged, _
                                                    NumericUpDown2.ValueChanged, _
                                                    NumericUpDown1.ValueChanged
        ' Values set during Load are ignored here; Refurbish_display has already put them in the
        ' chart.
        If IsLoad = False Then Exit Sub

        ' Uses the last character of the box name, so NumericUpDown3 gives point 2; this works
        ' only because the X boxes are numbered 1 to 8.
        Dim num As Byte = Strings.Right(CType(sender, NumericUpDown).Name, 1) - 1
        ' Inner points are kept between their neighbours, and the end points are checked against
        ' their one neighbour. Setting Value here raises this handler again with the corrected
        ' value.
        If (num > 0) And (num < 7) Then
            '与左边点比较
            If XNums(num).Value < XNums(num - 1).Value Then
                XNums(num).Value = XNums(num - 1).Value
            End If
            '与右边点比较
            If XNums(num).Value > XNums(num + 1).Value Then
                XNums(num).Value = XNums(num + 1).Value
            End If
        End If
        If num = 0 Then
            If XNums(num).Value > XNums(num + 1).Value Then
                XNums(num).Value = XNums(num + 1).Value
            End If
        End If
        If num = 7 Then
            If XNums(num).Value < XNums(num - 1).Value Then
                XNums(num).Value = XNums(num - 1).Value
            End If
        End If

        Dim MaxXTemp, MinXTemp As Integer
        With AxTChart1.Series(0)
            ' Only the edited point's X goes into the series.
            .ValueLists(0).Value(num) = XNums(num).Value
        End With

        ' num is reused as the loop index. The extents again start at 0, so the axis always covers
        ' 0.
        For num = 0 To 7
            If MaxXTemp < XNums(num).Value Then MaxXTemp = XNums(num).Value
            If MinXTemp > XNums(num).Value Then MinXTemp = XNums(num).Value
        Next
        ' The bottom axis is rescaled only when the extents change, using the same padding as
        ' Refurbish_display.
        If (MaxX <> MaxXTemp) Or (MinX <> MinXTemp) Then
            MaxX = MaxXTemp
            MinX = MinXTemp
            AxTChart1.Axis.Bottom.SetMinMax(MinX * 0.9 - 5, MaxX * 1.1)
        End If
        AxTChart1.Repaint()
    End Sub

    Private Sub NumericUpDown16_ValueChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) _
                                             Handles NumericUpDown16.ValueChanged, _
                                                     NumericUpDown15.ValueChanged, _
                                                     NumericUpDown14.ValueChanged, _
                                                     NumericUpDown13.ValueChanged, _
                                                     NumericUpDown12.ValueChanged, _
                                                     NumericUpDown11.ValueChanged, _
                                                     NumericUpDown10.ValueChanged, _
                                                     NumericUpDown9.ValueChanged
        If IsLoad = False Then Exit Sub
        Dim sender_f As NumericUpDown = sender
        ' "NumericUpDown" is 13 characters, so the digits start at character 14; NumericUpDown12
        ' gives 12 - 9 = 3.
        Dim num As Byte = Mid(sender_f.Name, 14, Len(sender_f.Name) - 13) - 9

        ' Y edits are not ordered against neighbours; only X keeps its order.
        AxTChart1.Series(0).PointValue(num) = YNums(num).Value

        Dim MaxYTemp, MinYTemp As Integer
        For num = 0 To 7
            If MaxYTemp < YNums(num).Value Then MaxYTemp = YNums(num).Value
            If MinYTemp > YNums(num).Value Then MinYTemp = YNums(num).Value
        Next
        If (MaxY <> MaxYTemp) Or (MinY <> MinYTemp) Then
            MaxY = MaxYTemp
            MinY = MinYTemp
            ' The top here is MaxY * 1.1, while Refurbish_display uses 1.2, so the first Y edit
            ' that changes the extents can shrink the top of the axis.
            AxTChart1.Axis.Left.SetMinMax(MinY * 0.9 - 5, MaxY * 1.1)
        End If
        AxTChart1.Repaint()
    End Sub
    '---------------------------------------------------------------
    '---------------------------------------------------------------
    Private Sub NumericUpDown8_KeyUp(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.KeyEventArgs) _
                                     Handles NumericUpDown8.KeyUp, _
                                             NumericUpDown7.KeyUp, _
                                             NumericUpDown6.KeyUp, _
                                             NumericUpDown5.KeyUp, _
                                             NumericUpDown4.KeyUp, _
                                             NumericUpDown3.KeyUp, _
                                             NumericUpDown2.KeyUp, _
                                             NumericUpDown1.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter in an X box moves focus to the Y box of the same point.
            Dim num As Byte = Strings.Right(CType(sender, NumericUpDown).Name, 1) - 1
            YNums(num).Focus()
            ' Selects as many characters as the value has when written as text, so typing replaces
            ' the whole number.
            YNums(num).Select(0, Len(YNums(num).Value))
        End If
    End Sub

    Private Sub NumericUpDown16_KeyUp(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.KeyEventArgs) _
                                      Handles NumericUpDown16.KeyUp, _
                                              NumericUpDown15.KeyUp, _
                                              NumericUpDown14.KeyUp, _
                                              NumericUpDown13.KeyUp, _
                                              NumericUpDown12.KeyUp, _
                                              NumericUpDown11.KeyUp, _
                                              NumericUpDown10.KeyUp, _
                                              NumericUpDown9.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim sender_f As NumericUpDown = sender
            ' Enter in a Y box moves to the next point's X box. At the last point (num = 7) focus
            ' stays where it is.
            Dim num As Byte = Mid(sender_f.Name, 14, Len(sender_f.Name) - 13) - 9
            If num < 7 Then
                XNums(num + 1).Focus()
                XNums(num + 1).Select(0, Len(XNums(num + 1).Value))
            End If
        End If
    End Sub
    '---------------------------------------------------------------
    '---------------------------------------------------------------

    Private Sub SetXY(ByRef StrTempX As Integer, ByRef StrTempY As Integer)
        ' Gives the X and Y start addresses for the eight sensor choices. Each case is 35 above
        ' the one before, and Y is 8 above X. The first case, 2509 and 2517, equals 2490 + 19 and
        ' 2490 + 27, the same layout Load computes from Sensor_Addr. Any other FlexSensor value
        ' leaves both ByRef arguments unchanged.
        Select Case FlexSensor
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器15
                StrTempX = 2509 '定义压力 曲线中X
                StrTempY = 2517 '定义压力 曲线中Y
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器16
                StrTempX = 2544 '定义压力 曲线中X
                StrTempY = 2552 '定义压力 曲线中Y
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器17
                StrTempX = 2579 '定义压力 曲线中X
                StrTempY = 2587 '定义压力 曲线中Y
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器18
                StrTempX = 2614 '定义压力 曲线中X
                StrTempY = 2622 '定义压力 曲线中Y
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器19
                StrTempX = 2649 '定义压力 曲线中X
                StrTempY = 2657 '定义压力 曲线中Y
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器20
                StrTempX = 2684 '定义压力 曲线中X
                StrTempY = 2692 '定义压力 曲线中Y
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器21
                StrTempX = 2719 '定义压力 曲线中X
                StrTempY = 2727 '定义压力 曲线中Y
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器22
                StrTempX = 2754 '定义压力 曲线中X
                StrTempY = 2762 '定义压力 曲线中Y
        End Select
    End Sub
End Class
