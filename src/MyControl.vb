''' <summary>
''' One setting shown as a caption (CName), a track bar and a number box with its unit (CUnit),
''' a view of the value (CView, shown as hours:minutes:seconds when CViewStyle is 显示时间) and
''' the range text (CRange). CTrackValue is the stored value and sits on the track bar; the
''' number box shows it as CTrackValue * CNTScale / 10 ^ CNumPoint, and either one moves the
''' other. CNumRightMove and CRangeRightMove move the number box and the range text right by that
''' many pixels.
''' </summary>
Public Class MyControl
    Public Enum CVType
        正常显示
        显示时间
    End Enum

    Private m_NTScale As Long = 1
    Private m_NumRightMove As Long
    Private m_RangeRightMove As Long
    Private m_ViewStyle As CVType
    ''' <summary>
    ''' True while one of the two is being set from the other, so they do not echo back.
    ''' </summary>
    Private Syncing As Boolean

    Public Property CName() As String
        Get
            Return LblName.Text
        End Get
        Set(ByVal value As String)
            LblName.Text = value
        End Set
    End Property

    Public Property CUnit() As String
        Get
            Return LblUnit.Text
        End Get
        Set(ByVal value As String)
            LblUnit.Text = value
        End Set
    End Property

    Public Property CView() As String
        Get
            Return LblView.Text
        End Get
        Set(ByVal value As String)
            LblView.Text = value
        End Set
    End Property

    Public Property CViewStyle() As CVType
        Get
            Return m_ViewStyle
        End Get
        Set(ByVal value As CVType)
            m_ViewStyle = value
            ShowView()
        End Set
    End Property

    Public Property CRange() As String
        Get
            Return LblRange.Text
        End Get
        Set(ByVal value As String)
            LblRange.Text = value
        End Set
    End Property

    Public Property CRangeRightMove() As Long
        Get
            Return m_RangeRightMove
        End Get
        Set(ByVal value As Long)
            LblRange.Left += value - m_RangeRightMove
            m_RangeRightMove = value
        End Set
    End Property

    Public Property CTrackMin() As Single
        Get
            Return TrackBar1.Minimum
        End Get
        Set(ByVal value As Single)
            TrackBar1.Minimum = value
        End Set
    End Property

    Public Property CTrackMax() As Integer
        Get
            Return TrackBar1.Maximum
        End Get
        Set(ByVal value As Integer)
            TrackBar1.Maximum = value
        End Set
    End Property

    ''' <summary>
    ''' The stored value, held to CTrackMin..CTrackMax.
    ''' </summary>
    Public Property CTrackValue() As Long
        Get
            Return TrackBar1.Value
        End Get
        Set(ByVal value As Long)
            TrackBar1.Value = Math.Min(Math.Max(value, TrackBar1.Minimum), TrackBar1.Maximum)
            TrackToNum()
        End Set
    End Property

    Public Property CNumMin() As Single
        Get
            Return NumericUpDown1.Minimum
        End Get
        Set(ByVal value As Single)
            NumericUpDown1.Minimum = value
        End Set
    End Property

    Public Property CNumMax() As Integer
        Get
            Return NumericUpDown1.Maximum
        End Get
        Set(ByVal value As Integer)
            NumericUpDown1.Maximum = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal places of the number box.
    ''' </summary>
    Public Property CNumPoint() As Integer
        Get
            Return NumericUpDown1.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            NumericUpDown1.DecimalPlaces = value
            TrackToNum()
        End Set
    End Property

    Public Property CNumIncrement() As Single
        Get
            Return NumericUpDown1.Increment
        End Get
        Set(ByVal value As Single)
            NumericUpDown1.Increment = value
        End Set
    End Property

    Public Property CNumRightMove() As Long
        Get
            Return m_NumRightMove
        End Get
        Set(ByVal value As Long)
            NumericUpDown1.Left += value - m_NumRightMove
            LblUnit.Left += value - m_NumRightMove
            LblView.Left += value - m_NumRightMove
            m_NumRightMove = value
        End Set
    End Property

    ''' <summary>
    ''' Number units per track step, before the decimal point is applied.
    ''' </summary>
    Public Property CNTScale() As Long
        Get
            Return m_NTScale
        End Get
        Set(ByVal value As Long)
            m_NTScale = value
            TrackToNum()
        End Set
    End Property

    Private Sub TrackToNum()
        Dim v As Decimal = CDec(TrackBar1.Value) * m_NTScale / CDec(10 ^ NumericUpDown1.DecimalPlaces)
        Syncing = True
        NumericUpDown1.Value = Math.Min(Math.Max(v, NumericUpDown1.Minimum), NumericUpDown1.Maximum)
        Syncing = False
        ShowView()
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.ValueChanged
        If Not Syncing Then TrackToNum()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
        If Syncing Or m_NTScale = 0 Then Exit Sub
        Dim v As Long = Math.Round(NumericUpDown1.Value * CDec(10 ^ NumericUpDown1.DecimalPlaces) / m_NTScale)
        Syncing = True
        TrackBar1.Value = Math.Min(Math.Max(v, TrackBar1.Minimum), TrackBar1.Maximum)
        Syncing = False
        ShowView()
    End Sub

    ''' <summary>
    ''' With 显示时间 the number is seconds and the view shows it as h:mm:ss, e.g. 3600 as 1:00:00.
    ''' </summary>
    Private Sub ShowView()
        LblView.Visible = (m_ViewStyle = CVType.显示时间)
        If m_ViewStyle = CVType.显示时间 Then
            Dim s As Long = NumericUpDown1.Value
            LblView.Text = (s \ 3600) & ":" & Format((s \ 60) Mod 60, "00") & ":" & Format(s Mod 60, "00")
        End If
    End Sub
End Class
