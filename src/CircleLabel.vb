''' <summary>
''' A label that shows a state as the circle of spokes that DataGridViewCircleCell paints, centred
''' in its client area. While Active, a Windows Forms timer turns it every RotationSpeed
''' milliseconds.
''' </summary>
Public Class CircleLabel
    Inherits Label

    ''' <summary>
    ''' The states of DataGridViewCircleCell.StateEnum.
    ''' </summary>
    Public Enum CircleState
        None
        Active
        Success
        Fail
        ''' <summary>
        ''' FlashFail keeps the timer running like Active, but every spoke gets the same red, so the
        ''' ticks only serve to repaint and OnPaint shows the spokes on every other paint.
        ''' </summary>
        FlashFail
    End Enum

    ''' <summary>
    ''' The StylePreset setter copies the matching spoke count, thickness and radii from
    ''' DataGridViewCircleCell; Custom copies the cell's defaults rather than keeping the current
    ''' values.
    ''' </summary>
    Public Enum StylePresets
        MacOSX
        Firefox
        IE7
        Custom
    End Enum

    ''' <summary>
    ''' Its Enabled flag is the Active property and its Interval is RotationSpeed; as a Windows
    ''' Forms timer it ticks on the UI thread, so aTimer_Tick can call Invalidate directly.
    ''' </summary>
    Private WithEvents aTimer As New Timer With {.Interval = 100}
    ''' <summary>
    ''' Index of the spoke that gets colour 0; each tick moves it on by one modulo the spoke count,
    ''' and stopping puts it back to 0.
    ''' </summary>
    Private m_ProgressValue As Integer
    Private m_NumberOfSpoke As Integer = DataGridViewCircleCell.DefaultNumberOfSpoke
    Private m_SpokeThickness As Integer = DataGridViewCircleCell.DefaultSpokeThickness
    Private m_InnerCircleRadius As Integer = DataGridViewCircleCell.DefaultInnerCircleRadius
    Private m_OuterCircleRadius As Integer = DataGridViewCircleCell.DefaultOuterCircleRadius
    Private m_Color As Color = Color.DarkGray
    ''' <summary>
    ''' One colour per spoke in drawing order, so its length has to match m_NumberOfSpoke;
    ''' GenerateColorsPallet rebuilds it whenever the colour, the spoke count or Active changes.
    ''' </summary>
    Private m_Colors() As Color
    ''' <summary>
    ''' Spoke angles in spoke order; only the NumberSpoke setter recomputes them.
    ''' </summary>
    Private m_Angles() As Double = DataGridViewCircleCell.GetSpokesAngles(DataGridViewCircleCell.DefaultNumberOfSpoke)
    Private m_StylePreset As StylePresets
    Private m_IsFlashing As Boolean = False
    ''' <summary>
    ''' Flipped by every paint while flashing, so a paint caused by a resize also moves the flash
    ''' on.
    ''' </summary>
    Private m_FlashOn As Boolean = False
    Private _innerValue As CircleState = CircleState.None

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        ' The timer is still off here, so every spoke starts with the base colour.
        GenerateColorsPallet()
    End Sub

    ''' <summary>
    ''' Active spins green, Success shows blue, Fail red, FlashFail flashes red; None shows nothing.
    ''' </summary>
    Public Property InnerValue() As CircleState
        Get
            Return _innerValue
        End Get
        Set(ByVal value As CircleState)
            _innerValue = value
            ' Set first because the Color and Active setters below both rebuild the palette, which
            ' reads this flag.
            m_IsFlashing = value = CircleState.FlashFail
            ' The radii go straight to the fields without Invalidate; the Color or Active setter
            ' below repaints. FlashFail draws one pixel further out than the other states.
            m_InnerCircleRadius = DataGridViewCircleCell.DefaultInnerCircleRadius
            m_OuterCircleRadius = DataGridViewCircleCell.DefaultOuterCircleRadius + If(m_IsFlashing, 1, 0)
            Select Case value
                Case CircleState.Active
                    Color = Color.Green
                Case CircleState.Success
                    Color = Color.Blue
                Case CircleState.Fail, CircleState.FlashFail
                    Color = Color.Red
                Case Else
                    ' None keeps the previous colour and zeroes both radii; OnPaint draws nothing
                    ' for None anyway, and reading either property later turns the 0 back into the
                    ' default.
                    InnerCircleRadius = 0
                    OuterCircleRadius = 0
            End Select
            ' Only Active and FlashFail start the timer; any other state stops it, resets the
            ' rotation and repaints through the Active setter.
            Active = value = CircleState.Active OrElse m_IsFlashing
        End Set
    End Property

    Public Property Color() As Color
        Get
            Return m_Color
        End Get
        Set(ByVal value As Color)
            m_Color = value
            ' The palette is rebuilt before the repaint so the new colour is what gets drawn.
            GenerateColorsPallet()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' A stored 0 reads back as the default, as in the cell.
    ''' </summary>
    Public Property OuterCircleRadius() As Integer
        Get
            ' The default is written back into the field, so reading the property changes its
            ' state.
            If m_OuterCircleRadius = 0 Then m_OuterCircleRadius = DataGridViewCircleCell.DefaultOuterCircleRadius
            Return m_OuterCircleRadius
        End Get
        Set(ByVal value As Integer)
            m_OuterCircleRadius = value
            Invalidate()
        End Set
    End Property

    Public Property InnerCircleRadius() As Integer
        Get
            If m_InnerCircleRadius = 0 Then m_InnerCircleRadius = DataGridViewCircleCell.DefaultInnerCircleRadius
            Return m_InnerCircleRadius
        End Get
        Set(ByVal value As Integer)
            m_InnerCircleRadius = value
            Invalidate()
        End Set
    End Property

    Public Property NumberSpoke() As Integer
        Get
            If m_NumberOfSpoke = 0 Then m_NumberOfSpoke = DataGridViewCircleCell.DefaultNumberOfSpoke
            Return m_NumberOfSpoke
        End Get
        Set(ByVal value As Integer)
            ' Only a different value takes effect; the palette and the angles are both rebuilt for
            ' the new count before the repaint, since OnPaint indexes both by spoke.
            If m_NumberOfSpoke <> value AndAlso m_NumberOfSpoke > 0 Then
                m_NumberOfSpoke = value
                GenerateColorsPallet()
                m_Angles = DataGridViewCircleCell.GetSpokesAngles(NumberSpoke)
                Invalidate()
            End If
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return aTimer.Enabled
        End Get
        Set(ByVal value As Boolean)
            aTimer.Enabled = value
            ' Stopping resets the rotation, so the next start begins from the first spoke.
            If Not value Then m_ProgressValue = 0
            ' The alpha ramp depends on Active, so the palette is rebuilt on every start and stop.
            GenerateColorsPallet()
            Invalidate()
        End Set
    End Property

    Public Property SpokeThickness() As Integer
        Get
            ' Unlike the radii, any value at or below 0, not only 0, is replaced by the default on
            ' read.
            If m_SpokeThickness <= 0 Then m_SpokeThickness = DataGridViewCircleCell.DefaultSpokeThickness
            Return m_SpokeThickness
        End Get
        Set(ByVal value As Integer)
            m_SpokeThickness = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Milliseconds between turns; 0 or below is ignored.
    ''' </summary>
    Public Property RotationSpeed() As Integer
        Get
            Return aTimer.Interval
        End Get
        Set(ByVal value As Integer)
            If value > 0 Then aTimer.Interval = value
        End Set
    End Property

    Public Property StylePreset() As StylePresets
        Get
            Return m_StylePreset
        End Get
        Set(ByVal value As StylePresets)
            m_StylePreset = value
            Select Case value
                Case StylePresets.MacOSX
                    SetCircleAppearance(DataGridViewCircleCell.MacOSXNumberOfSpoke, DataGridViewCircleCell.MacOSXSpokeThickness, DataGridViewCircleCell.MacOSXInnerCircleRadius, DataGridViewCircleCell.MacOSXOuterCircleRadius)
                Case StylePresets.Firefox
                    SetCircleAppearance(DataGridViewCircleCell.FireFoxNumberOfSpoke, DataGridViewCircleCell.FireFoxSpokeThickness, DataGridViewCircleCell.FireFoxInnerCircleRadius, DataGridViewCircleCell.FireFoxOuterCircleRadius)
                Case StylePresets.IE7
                    SetCircleAppearance(DataGridViewCircleCell.IE7NumberOfSpoke, DataGridViewCircleCell.IE7SpokeThickness, DataGridViewCircleCell.IE7InnerCircleRadius, DataGridViewCircleCell.IE7OuterCircleRadius)
                Case StylePresets.Custom
                    SetCircleAppearance(DataGridViewCircleCell.DefaultNumberOfSpoke, DataGridViewCircleCell.DefaultSpokeThickness, DataGridViewCircleCell.DefaultInnerCircleRadius, DataGridViewCircleCell.DefaultOuterCircleRadius)
            End Select
        End Set
    End Property

    Private Sub SetCircleAppearance(ByVal numberSpoke As Integer, ByVal spokeThickness As Integer, ByVal innerCircleRadius As Integer, ByVal outerCircleRadius As Integer)
        ' Each assignment goes through its property, so each one repaints, and the spoke count is
        ' skipped when it already equals the preset's.
        Me.NumberSpoke = numberSpoke
        Me.SpokeThickness = spokeThickness
        Me.InnerCircleRadius = innerCircleRadius
        Me.OuterCircleRadius = outerCircleRadius
    End Sub

    ''' <summary>
    ''' As in the cell: while active and not flashing, the first spoke has the base colour and each
    ''' next one a higher alpha; otherwise every spoke has the base colour.
    ''' </summary>
    Private Sub GenerateColorsPallet()
        ReDim m_Colors(NumberSpoke - 1)
        ' Alpha step between spokes, rounded by CInt: with 12 spokes it is CInt(21.25) = 21, so
        ' spoke 1 gets alpha 21 and spoke 11 gets 231, while spoke 0 keeps the base colour's own
        ' alpha; Math.Min keeps the product within 255.
        Dim byDifference As Integer = CInt(255 / NumberSpoke)
        For i As Integer = 0 To NumberSpoke - 1
            ' Active reads the timer, so inside the InnerValue setter the Color setter builds a
            ' palette for the old Active state and the Active setter then builds it again.
            If Active AndAlso Not m_IsFlashing AndAlso i > 0 Then
                m_Colors(i) = Color.FromArgb(Math.Min(255, i * byDifference), m_Color)
            Else
                m_Colors(i) = m_Color
            End If
        Next
    End Sub

    Private Sub aTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles aTimer.Tick
        ' Mod keeps the index within 0 to m_NumberOfSpoke - 1; with 12 spokes, 11 wraps to 0.
        m_ProgressValue = (m_ProgressValue + 1) Mod m_NumberOfSpoke
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If _innerValue = CircleState.None Then Exit Sub
        ' While flashing, the spokes show only on every other paint.
        If m_IsFlashing Then
            m_FlashOn = Not m_FlashOn
            If Not m_FlashOn Then Exit Sub
        End If
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        ' The spokes are centred in the client area whatever the label's text alignment.
        Dim centre As New PointF(ClientSize.Width / 2.0F, ClientSize.Height / 2.0F)
        ' Colour 0 goes on spoke m_ProgressValue, colour 1 on the next one, wrapping past the last.
        For i As Integer = 0 To m_NumberOfSpoke - 1
            ' With 12 spokes and m_ProgressValue 10, colours 0 and 1 land on spokes 10 and 11, and
            ' colour 2 on spoke 0.
            Dim angle As Double = m_Angles((m_ProgressValue + i) Mod m_NumberOfSpoke)
            ' Each spoke runs from the inner to the outer radius along its angle, drawn with the
            ' cell's own helpers so the label looks like the cell.
            DataGridViewCircleCell.DrawLine(e.Graphics, DataGridViewCircleCell.GetCoordinate(centre, m_InnerCircleRadius, angle), DataGridViewCircleCell.GetCoordinate(centre, m_OuterCircleRadius, angle), m_Colors(i), m_SpokeThickness)
        Next
    End Sub
End Class
