''' <summary>
''' Stand-in for the ActiveX chart (AxTeeChart.AxTChart, TeeChart.ISeries) that Frm_curve8 and
''' Frm_curve8_8100Z use: there is no COM here. A plain Control with the members those forms
''' call. It keeps the points of each series, draws them as a line on its own surface, converts
''' between pixels and axis values, raises OnMouseDown/OnMouseMove/OnMouseUp with the pixel
''' position, and with Zoom.Enable a box dragged down and right zooms in, one dragged up and left
''' zooms back out. Series and tools are made when first asked for (the designer's OcxState is
''' kept but not read).
''' </summary>
Namespace AxTeeChart
    Public Class AxTChart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Shadows Event OnMouseDown(ByVal sender As Object, ByVal e As ITChartEvents_OnMouseDownEvent)
        Public Shadows Event OnMouseMove(ByVal sender As Object, ByVal e As ITChartEvents_OnMouseMoveEvent)
        Public Shadows Event OnMouseUp(ByVal sender As Object, ByVal e As ITChartEvents_OnMouseUpEvent)

        Public OcxState As AxHost.State
        ''' <summary>
        ''' When True, the series are drawn only inside the axes' rectangle.
        ''' </summary>
        Public ClipPoints As Boolean
        Public ReadOnly Axis As TeeChart.Axes
        Public ReadOnly Header As TeeChart.Titles
        Public ReadOnly Zoom As New TeeChart.Zoom
        Private SeriesList As New List(Of TeeChart.ISeries)
        Private ToolList As New List(Of TeeChart.Tool)

        Private Zooming As Boolean
        Private ZoomFrom, ZoomTo As Point
        ''' <summary>
        ''' Bottom and left minimum and maximum before the first zoom; Nothing when not zoomed.
        ''' </summary>
        Private Unzoom() As Double

        Public Sub New()
            Axis = New TeeChart.Axes(Me)
            Header = New TeeChart.Titles(Me)
            BackColor = Color.White
            DoubleBuffered = True
        End Sub

        Public Function Series(ByVal SeriesIndex As Integer) As TeeChart.ISeries
            Do While SeriesList.Count <= SeriesIndex
                SeriesList.Add(New TeeChart.ISeries(Me))
            Loop
            Return SeriesList(SeriesIndex)
        End Function

        Public Function Tools(ByVal Index As Integer) As TeeChart.Tool
            Do While ToolList.Count <= Index
                ToolList.Add(New TeeChart.Tool(Me))
            Loop
            Return ToolList(Index)
        End Function

        Public Sub Repaint()
            Refresh()
        End Sub

        ''' <summary>
        ''' The rectangle inside the axes, in pixels.
        ''' </summary>
        Friend Function PlotRect() As Rectangle
            Return New Rectangle(55, 30, Math.Max(Width - 75, 1), Math.Max(Height - 60, 1))
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ResumeLayout()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = PlotRect()
            Dim YFormat As String = "0.##"
            If SeriesList.Count > 0 Then YFormat = SeriesList(0).ValueFormat

            TextRenderer.DrawText(g, Header.AllText, Font, New Rectangle(0, 5, Width, 20), ForeColor, TextFormatFlags.HorizontalCenter)
            g.DrawRectangle(Pens.Gray, r)
            ' Five steps on each axis, with the value at each tick.
            For i As Integer = 0 To 5
                Dim x As Single = r.Left + r.Width * i / 5
                Dim y As Single = r.Bottom - r.Height * i / 5
                g.DrawLine(Pens.Gainsboro, x, r.Top, x, r.Bottom)
                g.DrawLine(Pens.Gainsboro, r.Left, y, r.Right, y)
                TextRenderer.DrawText(g, Format(Axis.Bottom.ToValue(x), "0.##"), Font, New Point(x - 15, r.Bottom + 4), ForeColor)
                TextRenderer.DrawText(g, Format(Axis.Left.ToValue(y), YFormat), Font, New Rectangle(0, y - 8, r.Left - 4, 16), ForeColor, TextFormatFlags.Right)
            Next
            For Each t As TeeChart.Tool In ToolList
                TextRenderer.DrawText(g, t.asAnnotation.Text, Font, New Point(r.Left + 5, r.Top + 5), ForeColor)
            Next

            If ClipPoints Then g.SetClip(r)
            For Each s As TeeChart.ISeries In SeriesList
                Dim pts(s.XValues.Count - 1) As PointF
                For i As Integer = 0 To pts.Length - 1
                    pts(i) = New PointF(Axis.Bottom.ToPos(s.XValues(i)), Axis.Left.ToPos(s.YValues(i)))
                Next
                If pts.Length > 1 Then g.DrawLines(Pens.Blue, pts)
                For i As Integer = 0 To pts.Length - 1
                    Using b As New SolidBrush(s.Colors(i))
                        g.FillRectangle(b, pts(i).X - 3, pts(i).Y - 3, 7, 7)
                    End Using
                Next
            Next
            g.ResetClip()

            If Zooming Then
                g.DrawRectangle(Pens.Black, Math.Min(ZoomFrom.X, ZoomTo.X), Math.Min(ZoomFrom.Y, ZoomTo.Y), Math.Abs(ZoomTo.X - ZoomFrom.X), Math.Abs(ZoomTo.Y - ZoomFrom.Y))
            End If
        End Sub

        Private Sub AxTChart_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
            RaiseEvent OnMouseDown(Me, New ITChartEvents_OnMouseDownEvent(e.Button, ModifierKeys, e.X, e.Y))
            ' Read after the event, whose handler decides whether this press may zoom.
            If Zoom.Enable And e.Button = MouseButtons.Left Then
                Zooming = True
                ZoomFrom = e.Location
                ZoomTo = e.Location
            End If
        End Sub

        Private Sub AxTChart_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
            RaiseEvent OnMouseMove(Me, New ITChartEvents_OnMouseMoveEvent(ModifierKeys, e.X, e.Y))
            ' A series' Cursor is shown while the mouse is over one of its points.
            Cursor = Cursors.Default
            For Each s As TeeChart.ISeries In SeriesList
                If s.Cursor <> 0 AndAlso s.Clicked(e.X, e.Y) >= 0 Then Cursor = Cursors.Hand
            Next
            If Zooming Then
                ZoomTo = e.Location
                Invalidate()
            End If
        End Sub

        Private Sub AxTChart_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
            RaiseEvent OnMouseUp(Me, New ITChartEvents_OnMouseUpEvent(e.Button, ModifierKeys, e.X, e.Y))
            If Not Zooming Then Exit Sub
            Zooming = False
            If ZoomTo.X > ZoomFrom.X + 3 And ZoomTo.Y > ZoomFrom.Y + 3 Then
                If Unzoom Is Nothing Then Unzoom = New Double() {Axis.Bottom.Minimum, Axis.Bottom.Maximum, Axis.Left.Minimum, Axis.Left.Maximum}
                Axis.Bottom.SetMinMax(Axis.Bottom.ToValue(ZoomFrom.X), Axis.Bottom.ToValue(ZoomTo.X))
                Axis.Left.SetMinMax(Axis.Left.ToValue(ZoomTo.Y), Axis.Left.ToValue(ZoomFrom.Y))
            ElseIf ZoomTo.X < ZoomFrom.X And ZoomTo.Y < ZoomFrom.Y And Unzoom IsNot Nothing Then
                Axis.Bottom.SetMinMax(Unzoom(0), Unzoom(1))
                Axis.Left.SetMinMax(Unzoom(2), Unzoom(3))
                Unzoom = Nothing
            End If
            Invalidate()
        End Sub
    End Class

    Public Class ITChartEvents_OnMouseDownEvent
        Public button As MouseButtons
        Public shift As Keys
        Public x As Integer
        Public y As Integer
        Public Sub New(ByVal button As MouseButtons, ByVal shift As Keys, ByVal x As Integer, ByVal y As Integer)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    Public Class ITChartEvents_OnMouseMoveEvent
        Public shift As Keys
        Public x As Integer
        Public y As Integer
        Public Sub New(ByVal shift As Keys, ByVal x As Integer, ByVal y As Integer)
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    ''' <summary>The same members as a press.</summary>
    Public Class ITChartEvents_OnMouseUpEvent
        Inherits ITChartEvents_OnMouseDownEvent
        Public Sub New(ByVal button As MouseButtons, ByVal shift As Keys, ByVal x As Integer, ByVal y As Integer)
            MyBase.New(button, shift, x, y)
        End Sub
    End Class
End Namespace

Namespace TeeChart
    ''' <summary>
    ''' One series: its points' X values (ValueLists(0)), Y values (PointValue, ValueLists(1)) and
    ''' colours, in the order they were added.
    ''' </summary>
    Public Class ISeries
        Private Chart As AxTeeChart.AxTChart
        Friend XValues As New List(Of Double)
        Friend YValues As New List(Of Double)
        Friend Colors As New List(Of Color)
        ''' <summary>
        ''' Non-zero: the chart shows a hand over this series' points.
        ''' </summary>
        Public Cursor As Integer
        ''' <summary>
        ''' Format of the values on the left axis.
        ''' </summary>
        Public ValueFormat As String = "0.##"

        Friend Sub New(ByVal Chart As AxTeeChart.AxTChart)
            Me.Chart = Chart
        End Sub

        ''' <summary>
        ''' Adds a point and returns its index. Value is the point's colour as an OLE colour (255 is
        ''' red); the label is not shown.
        ''' </summary>
        Public Function AddXY(ByVal AX As Double, ByVal AY As Double, ByVal AXLabel As String, ByVal Value As Integer) As Integer
            XValues.Add(AX)
            YValues.Add(AY)
            Colors.Add(ColorTranslator.FromOle(Value))
            Chart.Invalidate()
            Return XValues.Count - 1
        End Function

        Public Sub Clear()
            XValues.Clear()
            YValues.Clear()
            Colors.Clear()
            Chart.Invalidate()
        End Sub

        Public Property PointValue(ByVal Index As Integer) As Double
            Get
                Return YValues(Index)
            End Get
            Set(ByVal value As Double)
                YValues(Index) = value
                Chart.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' 0 gives the X values, 1 the Y values.
        ''' </summary>
        Public ReadOnly Property ValueLists(ByVal Index As Integer) As ValueList
            Get
                Return New ValueList(Chart, If(Index = 0, XValues, YValues))
            End Get
        End Property

        ''' <summary>
        ''' Index of the point drawn within 4 pixels of (X, Y), or -1.
        ''' </summary>
        Public Function Clicked(ByVal X As Integer, ByVal Y As Integer) As Integer
            For i As Integer = 0 To XValues.Count - 1
                If Math.Abs(Chart.Axis.Bottom.ToPos(XValues(i)) - X) <= 4 And Math.Abs(Chart.Axis.Left.ToPos(YValues(i)) - Y) <= 4 Then Return i
            Next
            Return -1
        End Function

        Public Function XScreenToValue(ByVal ScreenPos As Integer) As Double
            Return Chart.Axis.Bottom.ToValue(ScreenPos)
        End Function

        Public Function YScreenToValue(ByVal ScreenPos As Integer) As Double
            Return Chart.Axis.Left.ToValue(ScreenPos)
        End Function
    End Class

    Public Class ValueList
        Private Chart As Control
        Private Values As List(Of Double)

        Friend Sub New(ByVal Chart As Control, ByVal Values As List(Of Double))
            Me.Chart = Chart
            Me.Values = Values
        End Sub

        Public Property Value(ByVal Index As Integer) As Double
            Get
                Return Values(Index)
            End Get
            Set(ByVal v As Double)
                Values(Index) = v
                Chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class Axes
        Public ReadOnly Left As Axis
        Public ReadOnly Bottom As Axis

        Friend Sub New(ByVal Chart As AxTeeChart.AxTChart)
            Left = New Axis(Chart, False)
            Bottom = New Axis(Chart, True)
        End Sub
    End Class

    ''' <summary>
    ''' One axis: its value range, laid over the chart's PlotRect left to right (bottom axis) or
    ''' bottom to top (left axis).
    ''' </summary>
    Public Class Axis
        Private Chart As AxTeeChart.AxTChart
        Private Horizontal As Boolean
        Private m_Minimum As Double
        Private m_Maximum As Double = 100

        Friend Sub New(ByVal Chart As AxTeeChart.AxTChart, ByVal Horizontal As Boolean)
            Me.Chart = Chart
            Me.Horizontal = Horizontal
        End Sub

        Public ReadOnly Property Minimum() As Double
            Get
                Return m_Minimum
            End Get
        End Property

        Public ReadOnly Property Maximum() As Double
            Get
                Return m_Maximum
            End Get
        End Property

        Public Sub SetMinMax(ByVal AMin As Double, ByVal AMax As Double)
            m_Minimum = AMin
            m_Maximum = AMax
            Chart.Invalidate()
        End Sub

        ''' <summary>
        ''' The pixel where Value lies.
        ''' </summary>
        Friend Function ToPos(ByVal Value As Double) As Single
            Dim r As Rectangle = Chart.PlotRect()
            Dim f As Double = (Value - m_Minimum) / Span()
            If Horizontal Then Return r.Left + f * r.Width
            Return r.Bottom - f * r.Height
        End Function

        ''' <summary>
        ''' The value at pixel Pos.
        ''' </summary>
        Friend Function ToValue(ByVal Pos As Double) As Double
            Dim r As Rectangle = Chart.PlotRect()
            If Horizontal Then Return m_Minimum + (Pos - r.Left) / r.Width * Span()
            Return m_Minimum + (r.Bottom - Pos) / r.Height * Span()
        End Function

        Private Function Span() As Double
            If m_Maximum = m_Minimum Then Return 1
            Return m_Maximum - m_Minimum
        End Function
    End Class

    ''' <summary>
    ''' The chart's title lines, Text(0) first.
    ''' </summary>
    Public Class Titles
        Private Chart As Control
        Private Lines As New List(Of String)

        Friend Sub New(ByVal Chart As Control)
            Me.Chart = Chart
        End Sub

        Public Property Text(ByVal Index As Integer) As String
            Get
                Return Lines(Index)
            End Get
            Set(ByVal value As String)
                Do While Lines.Count <= Index
                    Lines.Add("")
                Loop
                Lines(Index) = value
                Chart.Invalidate()
            End Set
        End Property

        Friend Function AllText() As String
            Return String.Join(vbCrLf, Lines)
        End Function
    End Class

    Public Class Zoom
        Public Enable As Boolean
    End Class

    Public Class Tool
        Public ReadOnly asAnnotation As Annotation

        Friend Sub New(ByVal Chart As Control)
            asAnnotation = New Annotation(Chart)
        End Sub
    End Class

    ''' <summary>
    ''' A text drawn in the top left corner inside the axes.
    ''' </summary>
    Public Class Annotation
        Private Chart As Control
        Private m_Text As String = ""

        Friend Sub New(ByVal Chart As Control)
            Me.Chart = Chart
        End Sub

        Public Property Text() As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
                Chart.Invalidate()
            End Set
        End Property
    End Class
End Namespace
