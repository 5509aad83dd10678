''' <summary>
''' Lets the user edit an eight-point sensor curve, both on a TeeChart and in sixteen spinners, and
''' then writes it into IndataConfig. On load, Initial_Caure fills DisCurve.Points either from
''' built-in tables chosen by Curve_Type or from IndataConfig at Sensor_Addr. Refurbish_display then
''' plots those points, sets the axis ranges and copies the values into XNums and YNums. Dragging a
''' point with the mouse and typing into a spinner each update the chart series and the other view;
''' X stays in non-decreasing order, and a dragged Y is held to a lower limit. Button3 cycles the
''' displayed unit and rescales the series, and Button1 converts the series back to the stored unit,
''' saves it and closes the form.
''' </summary>
Public Class Frm_curve8

    ''' <summary>
    ''' Filled by Initial_Caure as a two-by-sixteen table: row 0 holds X strings and row 1 holds Y
    ''' strings, one column per Curve_CommBox index, and each string packs eight right-aligned
    ''' five-character numbers.
    ''' </summary>
    Public Edit_OilIn_Curve(,) As String
    Public Edit_TemIn_Curve(,) As String
    Public Edit_FuelIn_Curve(,) As String

    ''' <summary>
    ''' Index 0 to 7 of the point being dragged on the chart, or -1 when no drag is active; the
    ''' mouse handlers read it and OnMouseUp resets it.
    ''' </summary>
    Private CurrentPoint As Short

    Private MaxX As Integer        '曲线的最大的X
    Private MinX As Integer        '曲线的最小的X
    ''' <summary>
    ''' The Y range last applied to the left axis by the Y spinner handler, compared there so the
    ''' axis is only rescaled when the range changes.
    ''' </summary>
    Private MaxY As Integer
    Private MinY As Integer

    ''' <summary>
    ''' Element i is the spinner for point i, so XNums(i) and YNums(i) mirror series point i on the
    ''' chart.
    ''' </summary>
    Private XNums() As NumericUpDown
    Private YNums() As NumericUpDown

    ''' <summary>
    ''' Stays False until Form_Load has filled the spinners, so the ValueChanged handlers ignore the
    ''' values written during loading.
    ''' </summary>
    Private IsLoad As Boolean = False

    ''' <summary>
    ''' Both Button1 and Button2 end in Close, so this re-enables FrmMain whichever way the form is
    ''' left.
    ''' </summary>
    Private Sub Frm_curve8_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        FrmMain.Enabled = True
    End Sub

    Private Sub Frm_curve8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Array order sets the point index: NumericUpDown1 to 8 are X of points 0 to 7, and
        ' NumericUpDown9 to 16 are Y of points 0 to 7.
        XNums = New NumericUpDown() {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4, NumericUpDown5, NumericUpDown6, NumericUpDown7, NumericUpDown8}
        YNums = New NumericUpDown() {NumericUpDown9, NumericUpDown10, NumericUpDown11, NumericUpDown12, NumericUpDown13, NumericUpDown14, NumericUpDown15, NumericUpDown16}
        ' Y may be negative, down to the lowest value Button1_Click can store through Cuint16.
        For Each YNum As NumericUpDown In YNums
            YNum.Minimum = Short.MinValue
        Next

        Sensor_Addr1 = FlexSensor8
        ' Each sensor owns a 35-entry block starting at &H9BA; its eight X values sit at offsets
        ' &H13 to &H1A and its eight Y values at &H1B to &H22, so sensor 2 starts at &H9BA + 70.
        Sensor_Addr = &H9BA + FlexSensor8 * 35
        Button1.Visible = True
        ' InitValue(1) picks the caption language: 0 simplified Chinese, 1 English, 2 traditional
        ' Chinese; any other value keeps the designer captions.
        If InitValue(1) = 0 Then
            Button3.Text = "单位"
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf InitValue(1) = 1 Then
            Button3.Text = "Unit"
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        ElseIf InitValue(1) = 2 Then
            Button3.Text = "單位"
            Button1.Text = "確定"
            Button2.Text = "取消"
        End If
        '调用曲线初值的函数
        Call Initial_Caure()

        ' No point is being dragged until the user clicks on one.
        CurrentPoint = -1

        ' Must run before IsLoad is set, because it writes every spinner value and those writes
        ' would otherwise feed back into the series through the ValueChanged handlers.
        Call Refurbish_display()

        IsLoad = True
    End Sub

    '曲线刷新的函数代码
    Private Sub Refurbish_display()
        ' Clears the old series first, so reopening the form or refreshing again never stacks a
        ' second set of eight points.
        AxTChart1.ClipPoints = True
        AxTChart1.Series(0).Clear()

        Text = Curve_Caption
        AxTChart1.Header.Text(0) = Curve_CommBox.SelectedItem

        Dim ii As Byte
        ' Y values above 60000 are taken as negative numbers stored in 16 bits; for example, 65476
        ' becomes 65476 - 65536 = -60.
        For ii = 0 To 7 Step 1
            If (DisCurve.Points(ii).Y > 60000) Then
                DisCurve.Points(ii).Y = DisCurve.Points(ii).Y - 65536
            End If
        Next

        ' These start at 0, so the computed range always includes 0, and each axis minimum is at
        ' most 0 * 0.9 - 5 = -5.
        Dim MaxXD As Integer
        Dim MinXD As Integer
        Dim MaxYD As Integer
        Dim MinYD As Integer

        For ii = 0 To 7 Step 1
            AxTChart1.Series(0).AddXY(DisCurve.Points(ii).X, DisCurve.Points(ii).Y, "", 255)

            If MaxXD < DisCurve.Points(ii).X Then
                MaxXD = DisCurve.Points(ii).X
            End If

            If MinXD > DisCurve.Points(ii).X Then
                MinXD = DisCurve.Points(ii).X
            End If

            If MaxYD < DisCurve.Points(ii).Y Then
                MaxYD = DisCurve.Points(ii).Y
            End If

            If MinYD > DisCurve.Points(ii).Y Then
                MinYD = DisCurve.Points(ii).Y
            End If
            '---------控件更改
            XNums(ii).Value = DisCurve.Points(ii).X
            YNums(ii).Value = DisCurve.Points(ii).Y
        Next

        ' Pads the ranges around the data. For example, X values 0 to 480 give a bottom axis of -5
        ' to 528, and Y values 35 to 163 give a left axis of -5 to 195.6, since MinYD stays 0.
        AxTChart1.Axis.Bottom.SetMinMax(MinXD * 0.9 - 5, MaxXD * 1.1)
        AxTChart1.Axis.Left.SetMinMax(MinYD * 0.9 - 5, MaxYD * 1.2)

        AxTChart1.Series(0).Cursor = 2020

    End Sub

    Private Sub AxTChart1_OnMouseDown(sender As Object, e As AxTeeChart.ITChartEvents_OnMouseDownEvent) Handles AxTChart1.OnMouseDown
        ' Clicked gives the index of the series point under the cursor, or -1 for empty chart
        ' area, and that index becomes the drag target for OnMouseMove.
        CurrentPoint = AxTChart1.Series(0).Clicked(e.x, e.y)

        ' Zoom stays enabled only when empty space is clicked, so dragging a point does not also
        ' draw a zoom rectangle.
        If (CurrentPoint < 0) Then
            AxTChart1.Zoom.Enable = True
        Else
            AxTChart1.Zoom.Enable = False
        End If
    End Sub

    Private Sub AxTChart1_OnMouseMove(ByVal sender As System.Object, ByVal e As AxTeeChart.ITChartEvents_OnMouseMoveEvent) Handles AxTChart1.OnMouseMove
        ' Does nothing unless OnMouseDown picked a point; otherwise it moves that point to the
        ' cursor and clamps it to the limits below.
        Dim _Series As TeeChart.ISeries = AxTChart1.Series(0)

        If (CurrentPoint > -1) Then
            ' The order of these checks matters. The axis maximum is checked first, then the 0 or
            ' -60 floor, and last the visible axis minimum. For example, a non-temperature curve
            ' dragged to -3 gets 0, and a temperature curve dragged to -75 gets -60.
            If (_Series.YScreenToValue(e.y) > AxTChart1.Axis.Left.Maximum) Then
                _Series.PointValue(CurrentPoint) = AxTChart1.Axis.Left.Maximum
            Else

                ' Temperature curves are recognised only by the form caption containing the sensor
                ' name in one of three languages. They may go down to -60, and all other curves
                ' stop at 0. Only then is Y held at the visible axis minimum.
                If _Series.YScreenToValue(e.y) < 0 And Not (Text.Contains("温度传感器") Or Text.Contains("溫度傳感器") Or Text.Contains("Temperature Sensor")) Then
                    '温度传感器曲线设置最小量程为-60
                    _Series.PointValue(CurrentPoint) = 0
                ElseIf _Series.YScreenToValue(e.y) < -60 And (Text.Contains("温度传感器") Or Text.Contains("溫度傳感器") Or Text.Contains("Temperature Sensor")) Then
                    _Series.PointValue(CurrentPoint) = -60
                ElseIf (_Series.YScreenToValue(e.y) < AxTChart1.Axis.Left.Minimum) Then
                    _Series.PointValue(CurrentPoint) = AxTChart1.Axis.Left.Minimum
                Else
                    _Series.PointValue(CurrentPoint) = _Series.YScreenToValue(e.y)
                End If
            End If

            ' X is rounded to a whole number through Format before each comparison. Above the axis
            ' it snaps to the maximum; below the axis it snaps to the minimum, but not under 0;
            ' otherwise a negative X becomes 0.
            If (Format(_Series.XScreenToValue(e.x), "0") > AxTChart1.Axis.Bottom.Maximum) Then
                _Series.ValueLists(0).Value(CurrentPoint) = AxTChart1.Axis.Bottom.Maximum
            ElseIf (Format(_Series.XScreenToValue(e.x), "0") < AxTChart1.Axis.Bottom.Minimum) Then
                _Series.ValueLists(0).Value(CurrentPoint) = Math.Max(0, AxTChart1.Axis.Bottom.Minimum)
            ElseIf Format(_Series.XScreenToValue(e.x), "0") < 0 Then
                _Series.ValueLists(0).Value(CurrentPoint) = 0
            Else
                _Series.ValueLists(0).Value(CurrentPoint) = Format(_Series.XScreenToValue(e.x), "0")
            End If

            ' The point may not pass its neighbours, so X stays non-decreasing along the curve.
            ' Dragging point 3 left of point 2's X pins it to point 2's X.
            If ((CurrentPoint > 0) AndAlso (_Series.ValueLists(0).Value(CurrentPoint - 1) > Format(_Series.XScreenToValue(e.x), "0"))) Then
                _Series.ValueLists(0).Value(CurrentPoint) = _Series.ValueLists(0).Value(CurrentPoint - 1)
            ElseIf ((CurrentPoint < 7) AndAlso (_Series.ValueLists(0).Value(CurrentPoint + 1) < Format(_Series.XScreenToValue(e.x), "0"))) Then
                _Series.ValueLists(0).Value(CurrentPoint) = _Series.ValueLists(0).Value(CurrentPoint + 1)
            End If

            ' Series values changed through PointValue and ValueLists are only shown after this
            ' repaint.
            AxTChart1.Repaint()

            '添加控件变换的
            XNums(CurrentPoint).Value = _Series.ValueLists(0).Value(CurrentPoint)
            YNums(CurrentPoint).Value = _Series.PointValue(CurrentPoint)
        End If
        _Series = Nothing
    End Sub

    ''' <summary>
    ''' Applies the Y floor once more at the release position and ends the drag, so later mouse
    ''' moves leave every point in place.
    ''' </summary>
    Private Sub AxTChart1_OnMouseUp(sender As Object, e As AxTeeChart.ITChartEvents_OnMouseUpEvent) Handles AxTChart1.OnMouseUp
        Dim _Series As TeeChart.ISeries = AxTChart1.Series(0)

        If (CurrentPoint > -1) Then
            ' The check on the caption's three language variants matches OnMouseMove, so both
            ' handlers use the same rule for temperature curves.
            If Text.Contains("温度传感器") Or Text.Contains("溫度傳感器") Or Text.Contains("Temperature Sensor") Then
                '如果是温度传感器。则进行曲线的最小量程-60的限制
                If (_Series.YScreenToValue(e.y) < -60) Then
                    _Series.PointValue(CurrentPoint) = -60
                End If
            Else
                If (_Series.YScreenToValue(e.y) < 0) Then
                    _Series.PointValue(CurrentPoint) = 0
                End If
            End If
        End If

        _Series = Nothing

        ' Leaving CurrentPoint set would let OnMouseMove keep dragging the point after the button
        ' is released.
        CurrentPoint = -1

        AxTChart1.Repaint()
    End Sub

    '  曲线初值的函数
    Private Sub Initial_Caure()
        ' Every string below is parsed by Mid(s, ii * 5 + 1, 5) with Val, so each field must be
        ' exactly five characters wide. For example, "  100  108 ..." yields 100 for point 0 and
        ' 108 for point 1.
        ReDim Edit_TemIn_Curve(1, 15)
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
        Edit_TemIn_Curve(0, 10) = "  100  108  116  124  132  140  148  156"
        Edit_TemIn_Curve(0, 11) = "  100  108  116  124  132  140  148  156"
        Edit_TemIn_Curve(0, 12) = "  100  108  116  124  132  140  148  156"
        Edit_TemIn_Curve(0, 13) = "  100  108  116  124  132  140  148  156"
        Edit_TemIn_Curve(0, 14) = "  100  108  116  124  132  140  148  156"
        Edit_TemIn_Curve(0, 15) = "  100  108  116  124  132  140  148  156"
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
        Edit_TemIn_Curve(1, 10) = "    0   20   40   60   80  100  120  140"
        Edit_TemIn_Curve(1, 11) = "    0   20   40   60   80  100  120  140"
        Edit_TemIn_Curve(1, 12) = "    0   20   40   60   80  100  120  140"
        Edit_TemIn_Curve(1, 13) = "    0   20   40   60   80  100  120  140"
        Edit_TemIn_Curve(1, 14) = "    0   20   40   60   80  100  120  140"
        Edit_TemIn_Curve(1, 15) = "    0   20   40   60   80  100  120  140"

        ' Pressure tables used by Curve_Type 1 and 10: row 0 gives X and row 1 gives Y, with the
        ' column picked by Curve_CommBox.SelectedIndex.
        ReDim Edit_OilIn_Curve(1, 15)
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
        Edit_OilIn_Curve(0, 10) = "   5   45   45   45   45   45   45   45"
        Edit_OilIn_Curve(0, 11) = "   5   45   45   45   45   45   45   45"
        Edit_OilIn_Curve(0, 12) = "  15   30   50   86  100  132  168  200"
        Edit_OilIn_Curve(0, 13) = "  15   30   50   86  100  132  168  200"
        Edit_OilIn_Curve(0, 14) = "  15   30   50   86  100  132  168  200"
        Edit_OilIn_Curve(0, 15) = "  15   30   50   86  100  132  168  200"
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

        ' Fuel level tables for Curve_Type 3, laid out the same way as the other two.
        ReDim Edit_FuelIn_Curve(1, 15)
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
        Edit_FuelIn_Curve(0, 10) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 11) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 12) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 13) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 14) = "    0   20   40   80  100  120  160  200"
        Edit_FuelIn_Curve(0, 15) = "    0   20   40   80  100  120  160  200"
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
        Edit_FuelIn_Curve(1, 10) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 11) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 12) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 13) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 14) = "    0   10   20   40   50   60   80  100"
        Edit_FuelIn_Curve(1, 15) = "    0   10   20   40   50   60   80  100"

        Dim CurveNum As Byte

        ' The selected entry picks the table column; for some indices, listed below, it picks the
        ' saved configuration instead.
        CurveNum = Curve_CommBox.SelectedIndex

        ' When True, points come from IndataConfig, which Button1 last wrote, rather than from the
        ' built-in tables. Curve_Type 10 has no branch here, so it keeps False and always starts
        ' from the tables.
        Dim isValueType As Boolean

        If (Curve_Type = 1) Then '油压
            If Curve_CommBox.SelectedIndex = 2 Or Curve_CommBox.SelectedIndex = 10 Then
                isValueType = True
            Else
                isValueType = False
            End If
        ElseIf (Curve_Type = 2) Then
            If Curve_CommBox.SelectedIndex = 2 Or Curve_CommBox.SelectedIndex = 10 Then
                isValueType = True
            Else
                isValueType = False
            End If
        ElseIf (Curve_Type = 3) Then
            If Curve_CommBox.SelectedIndex = 1 Or Curve_CommBox.SelectedIndex = 2 Or Curve_CommBox.SelectedIndex = 10 Then
                isValueType = True
            Else
                isValueType = False
            End If
        End If

        Label1.BackColor = Color.FromArgb(129, 255, 255)

        Label1.Width = 20
        ' This label text is the default; only the mA, V, 0.1mA and 0.1V cases below replace it.
        Label1.Text = Chr_New(937)
        ' Resizes to exactly eight points, which every loop in this class assumes (indices 0 to
        ' 7).
        ReDim DisCurve.Points(7)
        Dim ii As Byte
        If (Curve_Type = 1) Then
            Button3.Visible = True

            If (isValueType = False) Then
                If (Curve_CommBox.SelectedIndex = 1) Then
                    Label1.Width = 30
                    Label1.Text = "mA"
                    For ii = 0 To 7
                        DisCurve.Points(ii).X = Val(Mid(Edit_OilIn_Curve(0, CurveNum), ii * 5 + 1, 5))
                        ' For the mA entry, Y comes from X: (X - 4) * TrackBar9.Value / 16. With
                        ' table values 4 to 20 and a track bar value of 16, point 0 gets 0 and a
                        ' value of 20 gets 16.
                        DisCurve.Points(ii).Y = (Val(Mid(Edit_OilIn_Curve(0, CurveNum), ii * 5 + 1, 5)) - 4) * (Frm_EXPSensorAIN8_8100Z.TrackBar9.Value / 16)
                    Next
                ElseIf (Curve_CommBox.SelectedIndex = 10 Or Curve_CommBox.SelectedIndex = 11) Then
                    Label1.Width = 20
                    Label1.Text = "V"

                    For ii = 0 To 7
                        DisCurve.Points(ii).X = Val(Mid(Edit_OilIn_Curve(0, CurveNum), ii * 5 + 1, 5))
                        DisCurve.Points(ii).Y = Val(Mid(Edit_OilIn_Curve(1, CurveNum), ii * 5 + 1, 5))    '电压
                    Next
                Else
                    For ii = 0 To 7
                        DisCurve.Points(ii).X = Val(Mid(Edit_OilIn_Curve(0, CurveNum), ii * 5 + 1, 5))
                        DisCurve.Points(ii).Y = Val(Mid(Edit_OilIn_Curve(1, CurveNum), ii * 5 + 1, 5))
                    Next
                End If
            Else
                If Curve_CommBox.SelectedIndex = 10 Then
                    Label1.Width = 20
                    Label1.Text = "V"
                End If

                For ii = 0 To 7
                    ' Reads the eight saved X values at offsets &H13 to &H1A and the eight Y
                    ' values at &H1B to &H22 of this sensor's block.
                    DisCurve.Points(ii).X = IndataConfig(Sensor_Addr + &H13 + ii)
                    DisCurve.Points(ii).Y = IndataConfig(Sensor_Addr + &H1B + ii)
                Next
            End If
            ' Button1_Click and Button3_Click both branch on this annotation text, so it must be
            ' one of the exact unit strings they test for.
            AxTChart1.Tools(1).asAnnotation.Text = "kPa"
        ElseIf (Curve_Type = 10) Then
            Button3.Visible = True

            If (isValueType = False) Then
                If (Curve_CommBox.SelectedIndex = 1) Then
                    Label1.Width = 30
                    Label1.Text = "mA"
                    For ii = 0 To 7
                        DisCurve.Points(ii).X = Val(Mid(Edit_OilIn_Curve(0, CurveNum), ii * 5 + 1, 5))
                        DisCurve.Points(ii).Y = (Val(Mid(Edit_OilIn_Curve(0, CurveNum), ii * 5 + 1, 5)) - 4) * (Frm_EXPSensorAIN8_8100Z.TrackBar9.Value / 16)
                    Next
                Else
                    For ii = 0 To 7
                        DisCurve.Points(ii).X = Val(Mid(Edit_OilIn_Curve(0, CurveNum), ii * 5 + 1, 5))
                        DisCurve.Points(ii).Y = Val(Mid(Edit_OilIn_Curve(1, CurveNum), ii * 5 + 1, 5))    '电阻值
                    Next
                End If
            Else
                For ii = 0 To 7
                    DisCurve.Points(ii).X = IndataConfig(Sensor_Addr + &H13 + ii)
                    DisCurve.Points(ii).Y = IndataConfig(Sensor_Addr + &H1B + ii)
                Next
            End If

            ' Curve_Type 10 starts in °C, so Button3 toggles it between °C and °F.
            AxTChart1.Tools(1).asAnnotation.Text = "°C"
        ElseIf (Curve_Type = 2) Then '连续参数温度
            Button3.Visible = True

            If (isValueType = False) Then
                For ii = 0 To 7
                    DisCurve.Points(ii).X = Val(Mid(Edit_TemIn_Curve(0, CurveNum), ii * 5 + 1, 5))
                    DisCurve.Points(ii).Y = Val(Mid(Edit_TemIn_Curve(1, CurveNum), ii * 5 + 1, 5))
                Next
            Else
                For ii = 0 To 7
                    DisCurve.Points(ii).X = IndataConfig(Sensor_Addr + &H13 + ii)
                    DisCurve.Points(ii).Y = IndataConfig(Sensor_Addr + &H1B + ii)
                Next
            End If

            AxTChart1.Tools(1).asAnnotation.Text = "°C"
        ElseIf (Curve_Type = 3) Then '连续参数燃油液位
            ' Button3.Visible is not set in this branch, and Button3_Click has no branch for the
            ' "％" unit, so pressing it leaves the values unchanged.
            If (isValueType = False) Then
                If (Curve_CommBox.SelectedIndex = 1) Then
                    Label1.Width = 51
                    Label1.Text = "0.1mA"

                    For ii = 0 To 7
                        DisCurve.Points(ii).X = Val(Mid(Edit_FuelIn_Curve(0, CurveNum), ii * 5 + 1, 5))
                        DisCurve.Points(ii).Y = (Val(Mid(Edit_FuelIn_Curve(0, CurveNum), ii * 5 + 1, 5)) - 4) * (Frm_EXPSensorAIN8_8100Z.TrackBar9.Value / 16)
                    Next
                Else
                    For ii = 0 To 7
                        DisCurve.Points(ii).X = Val(Mid(Edit_FuelIn_Curve(0, CurveNum), ii * 5 + 1, 5))
                        DisCurve.Points(ii).Y = Val(Mid(Edit_FuelIn_Curve(1, CurveNum), ii * 5 + 1, 5))
                    Next
                End If
            Else
                If Curve_CommBox.SelectedIndex = 1 Then
                    Label1.Width = 51
                    Label1.Text = "0.1mA"

                    For ii = 0 To 7
                        DisCurve.Points(ii).X = IndataConfig(Sensor_Addr + &H13 + ii)
                        DisCurve.Points(ii).Y = IndataConfig(Sensor_Addr + &H1B + ii)
                    Next
                ElseIf Curve_CommBox.SelectedIndex = 10 Then
                    Label1.Width = 51
                    Label1.Text = "0.1V"

                    For ii = 0 To 7
                        DisCurve.Points(ii).X = IndataConfig(Sensor_Addr + &H13 + ii)
                        DisCurve.Points(ii).Y = IndataConfig(Sensor_Addr + &H1B + ii)
                    Next
                Else
                    For ii = 0 To 7
                        DisCurve.Points(ii).X = IndataConfig(Sensor_Addr + &H13 + ii)
                        DisCurve.Points(ii).Y = IndataConfig(Sensor_Addr + &H1B + ii)
                    Next
                End If
            End If

            ' The unit here is the full-width percent sign, which matches none of the unit strings
            ' Button1_Click and Button3_Click test for.
            AxTChart1.Tools(1).asAnnotation.Text = "％"
        End If
    End Sub

    '取消按钮
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '确定按钮Click事件
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ii As Byte

        ' X values are saved as they are; Y values are converted from the displayed unit back to
        ' the stored unit before they are written.
        If Curve_Type = 1 Then
            If AxTChart1.Tools(1).asAnnotation.Text = "Psi" Then
                For ii = 0 To 7
                    IndataConfig(Sensor_Addr + &H13 + ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)

                    'Y值
                    If AxTChart1.Series(0).PointValue(ii) < 0 Then
                        IndataConfig(Sensor_Addr + &H1B + ii) = 0
                    Else
                        ' Psi to stored kPa: 14.5 psi * 100 / 14.5 = 100. Negative pressures are
                        ' saved as 0.
                        IndataConfig(Sensor_Addr + &H1B + ii) = AxTChart1.Series(0).PointValue(ii) * 100 / 14.5
                    End If
                Next
            ElseIf AxTChart1.Tools(1).asAnnotation.Text = "kPa" Then
                For ii = 0 To 7
                    IndataConfig(Sensor_Addr + &H13 + ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)

                    ''Y值
                    If AxTChart1.Series(0).PointValue(ii) < 0 Then
                        IndataConfig(Sensor_Addr + &H1B + ii) = 0
                    Else
                        IndataConfig(Sensor_Addr + &H1B + ii) = AxTChart1.Series(0).PointValue(ii)
                    End If
                Next
            ElseIf AxTChart1.Tools(1).asAnnotation.Text = "Bar" Then
                For ii = 0 To 7
                    IndataConfig(Sensor_Addr + &H13 + ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)

                    ''Y值
                    If AxTChart1.Series(0).PointValue(ii) < 0 Then
                        IndataConfig(Sensor_Addr + &H1B + ii) = 0
                    Else
                        ' Bar to stored kPa: 1.5 bar * 100 = 150.
                        IndataConfig(Sensor_Addr + &H1B + ii) = AxTChart1.Series(0).PointValue(ii) * 100
                    End If
                Next
            End If
        ElseIf Curve_Type = 10 Then
            For ii = 0 To 7
                IndataConfig(Sensor_Addr + &H13 + ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)

                ''Y值
                If AxTChart1.Tools(1).asAnnotation.Text = "°F" Then
                    ' °F to stored °C: (212 - 32) / 1.8 = 100. Temperatures are not clamped at 0,
                    ' unlike pressure and level.
                    IndataConfig(Sensor_Addr + &H1B + ii) = Cuint16((AxTChart1.Series(0).PointValue(ii) - 32) / 1.8)
                Else
                    IndataConfig(Sensor_Addr + &H1B + ii) = Cuint16(AxTChart1.Series(0).PointValue(ii))
                End If
            Next
        ElseIf Curve_Type = 2 Then
            For ii = 0 To 7
                IndataConfig(Sensor_Addr + &H13 + ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)

                ''Y值
                If AxTChart1.Tools(1).asAnnotation.Text = "°F" Then
                    IndataConfig(Sensor_Addr + &H1B + ii) = Cuint16((AxTChart1.Series(0).PointValue(ii) - 32) / 1.8)
                Else
                    IndataConfig(Sensor_Addr + &H1B + ii) = Cuint16(AxTChart1.Series(0).PointValue(ii))
                End If
            Next
        ElseIf Curve_Type = 3 Then
            For ii = 0 To 7
                IndataConfig(Sensor_Addr + &H13 + ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)

                ''Y值
                If AxTChart1.Series(0).PointValue(ii) < 0 Then
                    IndataConfig(Sensor_Addr + &H1B + ii) = 0
                Else
                    IndataConfig(Sensor_Addr + &H1B + ii) = AxTChart1.Series(0).PointValue(ii)
                End If
            Next
        End If

        ' Moves the selector to the index that Initial_Caure treats as saved data, so the next
        ' opening reads the values just written instead of the built-in table.
        If (Curve_Type = 1) Then '油压
            If Curve_CommBox.SelectedIndex = 10 Or Curve_CommBox.SelectedIndex = 11 Then
                Curve_CommBox.SelectedIndex = 10
            Else
                Curve_CommBox.SelectedIndex = 2
            End If
        ElseIf (Curve_Type = 2) Then
            If Curve_CommBox.SelectedIndex = 10 Or Curve_CommBox.SelectedIndex = 11 Then
                Curve_CommBox.SelectedIndex = 10
            Else
                Curve_CommBox.SelectedIndex = 2
            End If
        ElseIf (Curve_Type = 3) Then
            ' For the level curve, indices 1 and 10 are kept because each has its own label in
            ' Initial_Caure's saved-data path; every other index falls back to 2.
            If Curve_CommBox.SelectedIndex = 1 Then
                Curve_CommBox.SelectedIndex = 1
            ElseIf Curve_CommBox.SelectedIndex = 10 Then
                Curve_CommBox.SelectedIndex = 10
            Else
                Curve_CommBox.SelectedIndex = 2
            End If
        End If

        Me.Close()
    End Sub

    '单位的修改
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Each press moves one step around the cycle Psi to kPa to Bar to Psi, or toggles between
        ' °C and °F. The values, the left axis range and the number format change together, so the
        ' series and the axis stay in step.
        If AxTChart1.Tools(1).asAnnotation.Text = "Psi" Then
            AxTChart1.Tools(1).asAnnotation.Text = "kPa"

            For ii As Integer = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)
                ' Psi to kPa: 14.5 / 14.5 * 100 = 100.
                AxTChart1.Series(0).PointValue(ii) = AxTChart1.Series(0).PointValue(ii) / 14.5 * 100
            Next

            ' Adds back the 5 padding before converting the minimum, then subtracts 5 again, so
            ' the padding stays in display units.
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 5) / 14.5 * 100 - 5, AxTChart1.Axis.Left.Maximum / 14.5 * 100)
            AxTChart1.Series(0).ValueFormat = "0"
        ElseIf AxTChart1.Tools(1).asAnnotation.Text = "kPa" Then
            AxTChart1.Tools(1).asAnnotation.Text = "Bar"

            For ii As Integer = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)
                ' kPa to Bar: 150 / 100 = 1.5. The format below allows two decimals, since Bar
                ' values are small.
                AxTChart1.Series(0).PointValue(ii) = AxTChart1.Series(0).PointValue(ii) / 100
            Next
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 5) / 100 - 1, AxTChart1.Axis.Left.Maximum / 100)
            AxTChart1.Series(0).ValueFormat = "##0.##"
        ElseIf AxTChart1.Tools(1).asAnnotation.Text = "Bar" Then
            AxTChart1.Tools(1).asAnnotation.Text = "Psi"

            For ii As Integer = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)
                ' Bar to Psi: 1 * 14.5 = 14.5.
                AxTChart1.Series(0).PointValue(ii) = AxTChart1.Series(0).PointValue(ii) * 14.5
            Next

            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 1) * 14.5 - 5, AxTChart1.Axis.Left.Maximum * 14.5)
            AxTChart1.Series(0).ValueFormat = "0"
        ElseIf AxTChart1.Tools(1).asAnnotation.Text = "°C" Then
            AxTChart1.Tools(1).asAnnotation.Text = "°F"
            For ii As Integer = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)
                ' °C to °F: 100 * 1.8 + 32 = 212.
                AxTChart1.Series(0).PointValue(ii) = AxTChart1.Series(0).PointValue(ii) * 1.8 + 32
            Next
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 1) * 1.8 + 32 - 5, AxTChart1.Axis.Left.Maximum * 1.8 + 32)
            AxTChart1.Series(0).ValueFormat = "##0.##"
        ElseIf AxTChart1.Tools(1).asAnnotation.Text = "°F" Then
            AxTChart1.Tools(1).asAnnotation.Text = "°C"
            For ii As Integer = 0 To 7
                AxTChart1.Series(0).ValueLists(0).Value(ii) = AxTChart1.Series(0).ValueLists(0).Value(ii)
                ' °F to °C: (212 - 32) / 1.8 = 100.
                AxTChart1.Series(0).PointValue(ii) = (AxTChart1.Series(0).PointValue(ii) - 32) / 1.8
            Next
            AxTChart1.Axis.Left.SetMinMax((AxTChart1.Axis.Left.Minimum + 1 - 32) / 1.8 - 5, (AxTChart1.Axis.Left.Maximum - 32) / 1.8)
            AxTChart1.Series(0).ValueFormat = "##0.##"
        End If

        '修改控件显示
        For ii As Integer = 0 To 7
            ' These writes raise the spinner handlers. They copy the same values back into the
            ' series, and they reset the axes with their own padding whenever the spinner range
            ' differs from the stored one.
            XNums(ii).Value = AxTChart1.Series(0).ValueLists(0).Value(ii)
            YNums(ii).Value = AxTChart1.Series(0).PointValue(ii)
        Next
    End Sub

    Private Sub NumericUpDown8_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown8.ValueChanged, NumericUpDown7.ValueChanged, NumericUpDown6.ValueChanged, NumericUpDown5.ValueChanged, NumericUpDown4.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown1.ValueChanged
        ' Skips the writes Refurbish_display makes during loading.
        If Not IsLoad Then Exit Sub

        Dim ValIndex As Byte
        ' The last character of the spinner name gives the point: NumericUpDown3 becomes index 2.
        ' This works only while X spinners are numbered 1 to 9.
        ValIndex = Strings.Right(DirectCast(sender, NumericUpDown).Name, 1) - 1

        ' Clamps X between its neighbours so the curve stays ordered. Assigning Value here raises
        ' this handler again with the clamped value, which then passes the checks.
        If ValIndex > 0 And ValIndex < 7 Then
            If XNums(ValIndex).Value < XNums(ValIndex - 1).Value Then XNums(ValIndex).Value = XNums(ValIndex - 1).Value
            If XNums(ValIndex).Value > XNums(ValIndex + 1).Value Then XNums(ValIndex).Value = XNums(ValIndex + 1).Value
        End If
        If ValIndex = 0 Then
            If XNums(ValIndex).Value > XNums(ValIndex + 1).Value Then XNums(ValIndex).Value = XNums(ValIndex + 1).Value
        End If
        If ValIndex = 7 Then
            If XNums(ValIndex).Value < XNums(ValIndex - 1).Value Then XNums(ValIndex).Value = XNums(ValIndex - 1).Value
        End If
        Dim _Series As TeeChart.ISeries = AxTChart1.Series(0)
        _Series.ValueLists(0).Value(ValIndex) = Convert.ToDouble(XNums(ValIndex).Value)
        _Series = Nothing
        ' These locals hide the fields of the same names, so the comparison below uses Me. to
        ' reach the stored range. Both start at 0, so the range always includes 0.
        Dim MaxX, MinX As Integer
        For ValIndex = 0 To 7
            If CDec(MaxX) < XNums(ValIndex).Value Then MaxX = XNums(ValIndex).Value
            If CDec(MinX) > XNums(ValIndex).Value Then MinX = XNums(ValIndex).Value
        Next
        If Not (Me.MaxX = MaxX) Or Not (Me.MinX = MinX) Then
            Me.MaxX = MaxX
            Me.MinX = MinX
            ' Uses the same padding as Refurbish_display: with X values from 0 to 200, the bottom
            ' axis runs from -5 to 220.
            AxTChart1.Axis.Bottom.SetMinMax(Me.MinX * 0.9 - 5, Me.MaxX * 1.1)
        End If
        AxTChart1.Repaint()
    End Sub

    Private Sub NumericUpDown16_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown16.ValueChanged, NumericUpDown15.ValueChanged, NumericUpDown14.ValueChanged, NumericUpDown13.ValueChanged, NumericUpDown12.ValueChanged, NumericUpDown11.ValueChanged, NumericUpDown10.ValueChanged, NumericUpDown9.ValueChanged
        If Not IsLoad Then Exit Sub
        Dim obj As NumericUpDown = DirectCast(sender, NumericUpDown)
        ' Takes the digits after the 13-character prefix: NumericUpDown12 gives "12" - 9 = 3.
        Dim ValIndex As Byte = Mid(obj.Name, 14, Len(obj.Name) - 13) - 9
        ' Y has no neighbour ordering and no lower floor here; only the spinner's own Minimum and
        ' Maximum limit it.
        AxTChart1.Series(0).PointValue(ValIndex) = Convert.ToDouble(YNums(ValIndex).Value)

        Dim MaxY, MinY As Integer
        For ValIndex = 0 To 7
            If CDec(MaxY) < YNums(ValIndex).Value Then MaxY = YNums(ValIndex).Value
            If CDec(MinY) > YNums(ValIndex).Value Then MinY = YNums(ValIndex).Value
        Next
        If Not (Me.MaxY = MaxY) Or Not (Me.MinY = MinY) Then
            Me.MaxY = MaxY
            Me.MinY = MinY
            ' Uses 1.1 as the upper factor, where Refurbish_display uses 1.2, so typing a Y value
            ' can reset the top of the left axis.
            AxTChart1.Axis.Left.SetMinMax(Me.MinY * 0.9 - 5, Me.MaxY * 1.1)
        End If
        AxTChart1.Repaint()
    End Sub

    Private Sub NumericUpDown8_KeyUp(sender As Object, e As KeyEventArgs) Handles NumericUpDown8.KeyUp, NumericUpDown7.KeyUp, NumericUpDown6.KeyUp, NumericUpDown5.KeyUp, NumericUpDown4.KeyUp, NumericUpDown3.KeyUp, NumericUpDown2.KeyUp, NumericUpDown1.KeyUp
        ' Enter moves focus from point i's X spinner to its Y spinner and selects the text from
        ' the start, so typing overwrites it.
        If e.KeyCode = Keys.Return Then
            Dim ValIndex As Byte
            ValIndex = Strings.Right(DirectCast(sender, NumericUpDown).Name, 1) - 1
            YNums(ValIndex).Focus()
            YNums(ValIndex).Select(0, Len(YNums(ValIndex).Value))
        End If
    End Sub

    Private Sub NumericUpDown16_KeyUp(sender As Object, e As KeyEventArgs) Handles NumericUpDown16.KeyUp, NumericUpDown15.KeyUp, NumericUpDown14.KeyUp, NumericUpDown13.KeyUp, NumericUpDown12.KeyUp, NumericUpDown11.KeyUp, NumericUpDown10.KeyUp, NumericUpDown9.KeyUp
        If e.KeyCode = Keys.Return Then
            Dim obj As NumericUpDown = DirectCast(sender, NumericUpDown)
            Dim ValIndex As Byte = Mid(obj.Name, 14, Len(obj.Name) - 13) - 9
            ' Enter on a Y spinner jumps to the next point's X spinner; on the last point, 7,
            ' focus stays where it is.
            If ValIndex < 7 Then
                XNums(ValIndex + 1).Focus()
                XNums(ValIndex + 1).Select(0, Len(XNums(ValIndex + 1).Value))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the X and Y start addresses in IndataConfig for FlexSensor, using the same base, block
    ''' size and offsets as Sensor_Addr. The eight enum members map to blocks 0 to 7, and any other
    ''' value leaves both arguments unchanged.
    ''' </summary>
    Private Sub SetXY(ByRef StrTempX As Integer, ByRef StrTempY As Integer)
        Select Case FlexSensor
            '传感器15
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器15
                StrTempX = &H9BA + 0 * 35 + &H13   '内存的起始地址
                StrTempY = &H9BA + 0 * 35 + &H1B

                '传感器16
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器16
                StrTempX = &H9BA + 1 * 35 + &H13
                StrTempY = &H9BA + 1 * 35 + &H1B

                '传感器17
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器17
                StrTempX = &H9BA + 2 * 35 + &H13
                StrTempY = &H9BA + 2 * 35 + &H1B

                '传感器18
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器18
                StrTempX = &H9BA + 3 * 35 + &H13
                StrTempY = &H9BA + 3 * 35 + &H1B

                '传感器19
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器19
                StrTempX = &H9BA + 4 * 35 + &H13
                StrTempY = &H9BA + 4 * 35 + &H1B

                '传感器20
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器20
                StrTempX = &H9BA + 5 * 35 + &H13
                StrTempY = &H9BA + 5 * 35 + &H1B

                '传感器21
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器21
                StrTempX = &H9BA + 6 * 35 + &H13
                StrTempY = &H9BA + 6 * 35 + &H1B

                '传感器22
            Case FlexibleSensor_Num.扩展AIN24模块1可编程传感器22
                StrTempX = &H9BA + 7 * 35 + &H13
                StrTempY = &H9BA + 7 * 35 + &H1B
        End Select
    End Sub
End Class
