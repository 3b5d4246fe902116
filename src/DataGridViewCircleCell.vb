' Draws an animated ring of spokes inside a DataGridView cell to show a state that the cell holds
' itself rather than in the grid's data. A StateEnum given to SetValue goes to InnerValue, which
' picks the colour, radii, flashing and whether the System.Threading.Timer runs. Those setters
' rebuild the colour palette and ask the grid to repaint the cell. While the timer runs, each tick
' advances m_ProgressValue on a thread-pool thread and marshals an invalidation to the grid. Paint
' then draws each spoke with a colour rotated by that index, so m_Colors and m_Angles must hold
' one entry per spoke.
Imports System.Threading
Imports System.Drawing.Drawing2D

Partial Public Class DataGridViewCircleCell
    Inherits DataGridViewCell

    ''' <summary>
    ''' Returns the cell's own stored state and ignores the value and row passed in, so the
    ''' formatted value is the StateEnum itself.
    ''' </summary>
    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object
        Return _innerValue
    End Function

    ''' <summary>
    ''' The result is _innerValue for any rowIndex, so the state belongs to this cell instance and
    ''' not to the grid's data source.
    ''' </summary>
    Protected Overrides Function GetValue(ByVal rowIndex As Integer) As Object

        Return _innerValue
    End Function

#Region "Constants"

    Private Const NumberOfDegreesInCircle As Double = 360

    ''' <summary>
    ''' Used to turn degrees into radians in GetCoordinate (π × degrees / 180).
    ''' </summary>
    Private Const NumberOfDegreesInHalfCircle As Double = 180

    ''' <summary>
    ''' These defaults are restored by InnerValue and by the Custom preset, and the property getters
    ''' put them back when a field reads zero.
    ''' </summary>
    Friend Const DefaultInnerCircleRadius As Integer = 5

    Friend Const DefaultOuterCircleRadius As Integer = 7

    Friend Const DefaultNumberOfSpoke As Integer = 10

    Friend Const DefaultSpokeThickness As Integer = 2

    Private ReadOnly DefaultColor As Color = Color.DarkGray

#End Region

#Region "Member"

    ''' <summary>
    ''' Created stopped in the constructor; ActiveTimer either starts it with m_TimerInterval as its
    ''' period or stops it.
    ''' </summary>
    Private m_Timer As System.Threading.Timer

    Private m_IsTimerActive As Boolean = False

    ''' <summary>
    ''' Period in milliseconds between ticks, read only when ActiveTimer starts the timer.
    ''' </summary>
    Private m_TimerInterval As Integer = 100

    Private m_NumberOfSpoke As Integer = DefaultNumberOfSpoke

    Private m_SpokeThickness As Integer = DefaultSpokeThickness

    ''' <summary>
    ''' Angle index that receives the base colour. Ticks advance it modulo the spoke count, and
    ''' stopping the timer resets it to 0.
    ''' </summary>
    Private m_ProgressValue As Integer

    Private m_OuterCircleRadius As Integer = DefaultOuterCircleRadius

    Private m_InnerCircleRadius As Integer = DefaultInnerCircleRadius

    ''' <summary>
    ''' Recomputed from the cell bounds on each paint, before any spoke is drawn.
    ''' </summary>
    Private m_CenterPoint As PointF

    Private m_Color As Color = DefaultColor

    ''' <summary>
    ''' One colour per spoke, indexed by spoke number while painting. It is rebuilt when the base
    ''' colour, the spoke count or the timer state changes.
    ''' </summary>
    Private m_Colors() As Color

    ''' <summary>
    ''' One angle in degrees per spoke position, rebuilt when the spoke count changes.
    ''' </summary>
    Private m_Angles() As Double

    Private m_StylePreset As StylePresets

    ''' <summary>
    ''' InnerValue sets this to true only for FlashFail. While it is true the palette is uniform,
    ''' and painting alternates between drawing the spokes and leaving the cell blank.
    ''' </summary>
    Private m_IsFlashing As Boolean = True

    ''' <summary>
    ''' Flipped on each paint while flashing, so the spokes show on every other repaint.
    ''' </summary>
    Private m_FlashOn As Boolean = False

    Public Enum StylePresets

        MacOSX
        Firefox
        IE7
        Custom

    End Enum

#End Region


    Private _innerValue As StateEnum
    ''' <summary>
    ''' m_IsFlashing is assigned before the Color and Active setters run because palette generation
    ''' reads it. Active is assigned after Color because the Active setter rebuilds the palette with
    ''' the new timer state, while the palette built by the Color setter still used the old one.
    ''' </summary>
    Private Property InnerValue() As StateEnum
        Get
            Return _innerValue
        End Get

        Set(ByVal value As StateEnum)
            _innerValue = value

            ' By default disable flashing, if required enable below 
            m_IsFlashing = False

            Select Case value
                Case StateEnum.Active
                    ' Ensure radius back to default
                    m_InnerCircleRadius = DefaultInnerCircleRadius
                    m_OuterCircleRadius = DefaultOuterCircleRadius

                    Me.Color = Color.Green
                    Me.Active = True

                Case StateEnum.Success
                    m_InnerCircleRadius = DefaultInnerCircleRadius
                    m_OuterCircleRadius = DefaultOuterCircleRadius

                    Me.Color = Color.Blue
                    Me.Active = False

                Case StateEnum.Fail
                    m_InnerCircleRadius = DefaultInnerCircleRadius
                    m_OuterCircleRadius = DefaultOuterCircleRadius

                    Me.Color = Color.Red
                    Me.Active = False

                Case StateEnum.FlashFail
                    m_IsFlashing = True

                    m_InnerCircleRadius = DefaultInnerCircleRadius
                    ' FlashFail draws red spokes one pixel longer than the other states (outer
                    ' radius 8 instead of 7). The timer runs to keep repainting, and since the
                    ' palette is uniform while flashing, no rotation is visible.
                    m_OuterCircleRadius = DefaultOuterCircleRadius + 1

                    Me.Color = Color.Red
                    Me.Active = True

                Case Else
                    ' None and any number with no matching member end up here. Paint reads the
                    ' radius fields directly, so the spokes collapse to the centre; reading either
                    ' public property later puts the default back into the field.
                    Me.InnerCircleRadius = 0
                    Me.OuterCircleRadius = 0
                    Me.Active = False

            End Select


        End Set
    End Property

    ' handles the conversion of user provided value    
    ' to the cell's Value property.  
    Protected Overrides Function SetValue(ByVal rowIndex As Integer, ByVal value As Object) As Boolean

        ' confirm the user has provided an Integer

        Dim validValue As Boolean = False
        Try
            ' CType passes a number with no matching member, which then takes InnerValue's Case
            ' Else like None, and Nothing converts to 0, which is None. Any conversion exception
            ' is caught and the method returns False.
            Me.InnerValue = CType(value, StateEnum)
            validValue = True

        Catch ex As Exception
            ' Simply return false for an invalid value  

        End Try
        Return validValue

    End Function

#Region "Property"


    ''' <summary>
    ''' Every palette entry is derived from this base colour, so the setter rebuilds m_Colors before
    ''' invalidating.
    ''' </summary>
    Property Color() As Color
        Get
            Return m_Color
        End Get
        Set(ByVal value As Color)
            m_Color = value
            ' Precalculate the color pallet
            GenerateColorsPallet()
            Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' A zero field is replaced by the default when read; for example, after state None stores 0,
    ''' reading gives 7 and stores it.
    ''' </summary>
    Property OuterCircleRadius() As Integer
        Get
            If m_OuterCircleRadius = 0 Then
                m_OuterCircleRadius = DefaultOuterCircleRadius
            End If
            Return m_OuterCircleRadius
        End Get
        Set(ByVal value As Integer)
            m_OuterCircleRadius = value
            Invalidate()
        End Set
    End Property


    Property InnerCircleRadius() As Integer
        Get
            If m_InnerCircleRadius = 0 Then
                m_InnerCircleRadius = DefaultInnerCircleRadius
            End If

            Return m_InnerCircleRadius
        End Get
        Set(ByVal value As Integer)
            m_InnerCircleRadius = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The setter only acts when the count changes and the current count is positive. It then
    ''' rebuilds both colours and angles, so their lengths match the count Paint loops over.
    ''' </summary>
    Property NumberSpoke() As Integer
        Get
            If m_NumberOfSpoke = 0 Then
                m_NumberOfSpoke = DefaultNumberOfSpoke
            End If

            Return m_NumberOfSpoke
        End Get
        Set(ByVal value As Integer)
            If m_NumberOfSpoke <> value AndAlso m_NumberOfSpoke > 0 Then
                m_NumberOfSpoke = value
                ' Precalculate the color pallet
                GenerateColorsPallet()
                ' Get the rotating angles for each spokes
                GetSpokesAngles()

                Invalidate()
            End If
        End Set
    End Property


    ''' <summary>
    ''' Assigning this starts or stops the timer and rebuilds the palette, because shading depends
    ''' on whether the timer runs.
    ''' </summary>
    Property Active() As Boolean
        Get
            Return m_IsTimerActive
        End Get
        Set(ByVal value As Boolean)
            m_IsTimerActive = value
            ' enables or disables  the timer
            ActiveTimer()
        End Set
    End Property


    ''' <summary>
    ''' A thickness of zero or less reads as the default 2 and is stored.
    ''' </summary>
    Property SpokeThickness() As Integer
        Get
            If m_SpokeThickness <= 0 Then
                m_SpokeThickness = DefaultSpokeThickness
            End If
            Return m_SpokeThickness
        End Get
        Set(ByVal value As Integer)
            m_SpokeThickness = value
            Invalidate()
        End Set
    End Property

    Property RotationSpeed() As Integer
        Get
            Return m_TimerInterval
        End Get
        Set(ByVal value As Integer)
            ' Values of zero or less are ignored. A new period reaches a running timer only the
            ' next time ActiveTimer runs, for example on the next Active assignment.
            If value > 0 Then
                m_TimerInterval = value
            End If
        End Set
    End Property


    Property StylePreset() As DataGridViewCircleCell.StylePresets
        Get
            Return m_StylePreset
        End Get
        Set(ByVal value As DataGridViewCircleCell.StylePresets)
            m_StylePreset = value

            ' Each preset hands fixed values to SetCircleAppearance. MacOSX gives 12 spokes of
            ' thickness 2 from radius 5 to 11, and Custom restores 10 spokes of thickness 2 from
            ' radius 5 to 7.
            Select Case m_StylePreset

                Case StylePresets.MacOSX
                    SetCircleAppearance(MacOSXNumberOfSpoke, MacOSXSpokeThickness, MacOSXInnerCircleRadius, MacOSXOuterCircleRadius)

                Case StylePresets.Firefox
                    SetCircleAppearance(FireFoxNumberOfSpoke, FireFoxSpokeThickness, FireFoxInnerCircleRadius, FireFoxOuterCircleRadius)

                Case StylePresets.IE7
                    SetCircleAppearance(IE7NumberOfSpoke, IE7SpokeThickness, IE7InnerCircleRadius, IE7OuterCircleRadius)
                Case StylePresets.Custom
                    SetCircleAppearance(DefaultNumberOfSpoke, DefaultSpokeThickness, DefaultInnerCircleRadius, DefaultOuterCircleRadius)
            End Select

        End Set
    End Property
#End Region

#Region "Method"

    ''' <summary>
    ''' The arrays are built before anything paints. The timer must exist before ActiveTimer and the
    ''' InnerValue assignment, since both reach m_Timer.Change. m_IsTimerActive is still False, so
    ''' ActiveTimer leaves the timer stopped, and state None then zeroes the radii.
    ''' </summary>
    Public Sub New()
        ' Precalculate the color pallet
        GenerateColorsPallet()
        ' Get the rotating angles for each spokes
        GetSpokesAngles()
        m_Timer = New System.Threading.Timer(AddressOf TimerTick, Nothing, Timeout.Infinite, Timeout.Infinite)
        ' Start the timer when the control is loaded
        ActiveTimer()
        InnerValue = StateEnum.None
    End Sub

    Private Sub TimerTick(ByVal state As Object)
        ' Runs on a thread-pool thread. Steps the highlight one spoke and wraps around: with 12
        ' spokes, 11 becomes 0. The grid is invalidated on its own thread.
        m_ProgressValue = Interlocked.Increment(m_ProgressValue) Mod m_NumberOfSpoke
        Dim grid As DataGridView = Me.DataGridView
        ' When the cell is not in a grid, the Else branch reaches Invalidate, which then does
        ' nothing.
        If grid IsNot Nothing AndAlso grid.InvokeRequired Then
            grid.BeginInvoke(New MethodInvoker(AddressOf Invalidate))
        Else
            Invalidate()
        End If
    End Sub

    Private Sub aTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        m_ProgressValue = Interlocked.Increment(m_ProgressValue) Mod m_NumberOfSpoke
        Invalidate()
    End Sub

    ''' <summary>
    ''' Asks the owning grid to repaint just this cell, and does nothing while the cell has no grid.
    ''' Every state change reaches the screen through here.
    ''' </summary>
    Private Sub Invalidate()
        If Not Me.DataGridView Is Nothing Then
            Me.DataGridView.InvalidateCell(Me)
        End If
    End Sub

    Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal cellState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)

        ' cellBounds is passed in as OnPaint's clipBounds, so the whole cell is cleared and the
        ' ring is centred in the cell.
        Me.OnPaint(graphics, cellBounds)

    End Sub

    Private Sub OnPaint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle)

        Try
            ' The background follows the grid's default cell style and the row's selection, not
            ' the cellStyle given to Paint. If the cell has no row or grid, the resulting
            ' exception ends the paint through the Catch below.
            Dim backColor As Color = If(Me.OwningRow.Selected, Me.DataGridView.DefaultCellStyle.SelectionBackColor, Me.DataGridView.DefaultCellStyle.BackColor)

            ' Let's be sure to repaint a clean background
            graphics.SmoothingMode = SmoothingMode.HighQuality
            Using objBackgroundBrush As New SolidBrush(backColor)
                graphics.FillRectangle(objBackgroundBrush, clipBounds)
            End Using
            ' Let's draw spokes which are inside the clipBounds
            ' sets the relative position of the spoke

            If m_IsFlashing Then
                ' Spokes are drawn on one paint and skipped on the next. With the default 100 ms
                ' period, each tick flips the state, giving about 200 ms per on-off cycle, though
                ' any other repaint also flips it.
                If m_FlashOn Then
                    GetControlCenterPoint(clipBounds)

                    ' Spoke k is drawn at angle index (m_ProgressValue + k) mod n with colour k.
                    Dim intSpokePosition As Integer = m_ProgressValue
                    For intSpokeNumber As Integer = 0 To m_NumberOfSpoke - 1
                        ' Resets the spoke position 
                        intSpokePosition = intSpokePosition Mod m_NumberOfSpoke

                        ' Draws the spoke
                        DrawLine(graphics, GetCoordinate(m_CenterPoint, m_InnerCircleRadius, m_Angles(intSpokePosition)), GetCoordinate(m_CenterPoint, m_OuterCircleRadius, m_Angles(intSpokePosition)), m_Colors(intSpokeNumber), m_SpokeThickness)
                        intSpokePosition += 1
                    Next

                    m_FlashOn = False
                Else
                    m_FlashOn = True
                End If

            Else
                ' A zero count draws nothing; the field is read directly here, not through the
                ' NumberSpoke getter.
                If m_NumberOfSpoke > 0 Then
                    GetControlCenterPoint(clipBounds)

                    ' Spoke k gets angle index (m_ProgressValue + k) mod n and colour k, so the
                    ' colours turn one position per tick. With 10 spokes and progress 3, the base
                    ' colour sits at index 3 (144°) and colour 9 at index 2 (108°).
                    Dim intSpokePosition As Integer = m_ProgressValue
                    For intSpokeNumber As Integer = 0 To m_NumberOfSpoke - 1
                        ' Resets the spoke position 
                        intSpokePosition = intSpokePosition Mod m_NumberOfSpoke

                        ' Draws the spoke
                        DrawLine(graphics, GetCoordinate(m_CenterPoint, m_InnerCircleRadius, m_Angles(intSpokePosition)), GetCoordinate(m_CenterPoint, m_OuterCircleRadius, m_Angles(intSpokePosition)), m_Colors(intSpokeNumber), m_SpokeThickness)
                        intSpokePosition += 1
                    Next

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Function GetPreferredSize(ByVal graphics As System.Drawing.Graphics _
       , ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle _
       , ByVal rowIndex As Integer _
       , ByVal constraintSize As System.Drawing.Size) As System.Drawing.Size

        Dim proposedSize As Size = MyBase.GetPreferredSize(graphics, cellStyle, rowIndex, constraintSize)

        Return proposedSize


    End Function

    Private Function OnGetPreferredSize(ByVal proposedSize As Size) As Size

        ' setup/calculate your preferredSize
        proposedSize.Width = (m_OuterCircleRadius + m_SpokeThickness) * 2

        Return proposedSize

    End Function

    ''' <summary>
    ''' Keeps the red, green and blue of the colour and replaces only its alpha, so a lower value
    ''' gives a fainter spoke over the background.
    ''' </summary>
    Private Function Darken(ByVal _objColor As Color, ByVal _intAlpha As Integer) As Color
        Dim red As Integer = _objColor.R

        Dim green As Integer = _objColor.G

        Dim blue As Integer = _objColor.B

        Return Color.FromArgb(_intAlpha, Math.Min(red, 255), Math.Min(green, 255), Math.Min(blue, 255))

    End Function

    ''' <summary>
    ''' Shading is requested only while the timer is active, using the current field count.
    ''' </summary>
    Private Sub GenerateColorsPallet()
        m_Colors = GenerateColorsPallet(m_Color, Active, m_NumberOfSpoke)

    End Sub

    ''' <summary>
    ''' While active and not flashing, entry 0 keeps the base colour and each later entry raises
    ''' alpha by 255 / spoke count converted to Byte. For 10 spokes that step is 26 (25.5 rounds to
    ''' even), giving alphas 26, 52 … 234 for entries 1 to 9; otherwise every entry is the base
    ''' colour. Byte sums are overflow-checked, so they must stay within 255; the preset counts
    ''' reach 231, 224 and 253.
    ''' </summary>
    Private Function GenerateColorsPallet(ByVal _objColor As Color, ByVal _blnShadeColor As Boolean, ByVal _intNbSpoke As Integer) As Color()
        Dim objColors(Me.NumberSpoke - 1) As Color

        ' Define how much color should be faded from the base color   
        Dim byDifference As Byte = 255 / Me.NumberSpoke

        Dim byFading As Byte = 0

        For intSpokeNumber As Integer = 0 To Me.NumberSpoke - 1

            If _blnShadeColor And Not m_IsFlashing Then

                If intSpokeNumber = 0 OrElse intSpokeNumber < Me.NumberSpoke - _intNbSpoke Then
                    ' The first color is always the base color   
                    objColors(intSpokeNumber) = _objColor
                Else

                    ' We don't want to surpass 255 for a color level    
                    byFading += byDifference

                    If byFading > 255 Then
                        byFading = 255
                    End If

                    objColors(intSpokeNumber) = Me.Darken(_objColor, byFading)

                End If
            Else
                objColors(intSpokeNumber) = _objColor
            End If

        Next

        Return objColors

    End Function

    Friend Shared Sub DrawLine(ByVal _objGraphics As Graphics, ByVal _objPointOne As PointF, ByVal _objPointTwo As PointF, ByVal _objColor As Color, ByVal _intLineThickness As Integer)
        Using objPen As New Pen(_objColor, _intLineThickness)
            objPen.StartCap = LineCap.Round
            objPen.EndCap = LineCap.Round

            _objGraphics.DrawLine(objPen, _objPointOne, _objPointTwo)
        End Using

    End Sub

    ''' <summary>
    ''' Converts degrees to radians and offsets the centre by radius·cos and radius·sin. Screen Y
    ''' grows downward, so larger angles turn clockwise; centre (50, 11), radius 7 and 90° give
    ''' about (50, 18).
    ''' </summary>
    Friend Shared Function GetCoordinate(ByVal _objCircleCenter As PointF, ByVal _intRadius As Integer, ByVal _dblAngle As Double) As PointF
        Dim dblAngleInRadians As Double = Math.PI * _dblAngle / NumberOfDegreesInHalfCircle

        Dim objCoordinates As New PointF(_objCircleCenter.X + _intRadius * CType(Math.Cos(dblAngleInRadians), Single), _objCircleCenter.Y + _intRadius * CType(Math.Sin(dblAngleInRadians), Single))

        Return objCoordinates

    End Function

    Private Sub GetSpokesAngles()
        m_Angles = GetSpokesAngles(Me.NumberSpoke)
    End Sub

    ''' <summary>
    ''' Angles run from 360/n up to exactly 360 in steps of 360/n; for 10 spokes they are 36, 72 …
    ''' 360, and the last one points right like 0°.
    ''' </summary>
    Friend Shared Function GetSpokesAngles(ByVal _intNumberSpoke As Integer) As Double()
        Dim dblAngles(_intNumberSpoke - 1) As Double
        Dim dblOffSet As Double = NumberOfDegreesInCircle / _intNumberSpoke
        For intSpokeNumber As Integer = 0 To _intNumberSpoke - 1
            If intSpokeNumber = 0 Then
                dblAngles(intSpokeNumber) = dblOffSet
            Else
                dblAngles(intSpokeNumber) = dblAngles(intSpokeNumber - 1) + dblOffSet
            End If
        Next
        Return dblAngles
    End Function



    ''' <summary>
    ''' For example, bounds at (0, 0) sized 100 × 22 give the centre (50, 11).
    ''' </summary>
    Private Sub GetControlCenterPoint(ByVal bounds As Rectangle)
        m_CenterPoint = New PointF(bounds.Left + bounds.Width / 2.0F, bounds.Top + bounds.Height / 2.0F)
    End Sub

    ''' <summary>
    ''' Starting uses a due time of 0, so the first tick comes at once and then repeats every
    ''' m_TimerInterval ms. Stopping resets progress so the next start puts the base colour at index
    ''' 0, and the palette is rebuilt either way because shading depends on m_IsTimerActive.
    ''' </summary>
    Private Sub ActiveTimer()
        If m_IsTimerActive Then
            m_Timer.Change(0, m_TimerInterval)
        Else
            m_Timer.Change(Timeout.Infinite, Timeout.Infinite)
            m_ProgressValue = 0
        End If

        GenerateColorsPallet()
        Invalidate()
    End Sub

    ''' <summary>
    ''' Goes through the property setters, so the spoke count changes only under NumberSpoke's rule.
    ''' Zero radii or a non-positive thickness are stored but replaced by defaults on the next
    ''' getter read.
    ''' </summary>
    Public Sub SetCircleAppearance(ByVal numberSpoke As Integer, ByVal spokeThickness As Integer, ByVal innerCircleRadius As Integer, ByVal outerCircleRadius As Integer)
        Me.NumberSpoke = numberSpoke
        Me.SpokeThickness = spokeThickness
        Me.InnerCircleRadius = innerCircleRadius
        Me.OuterCircleRadius = outerCircleRadius
        Invalidate()
    End Sub

#End Region

    'Value Set
    Public Enum StateEnum
        ''' <summary>
        ''' Declared first, so None is 0, the value of an unassigned field and of a converted
        ''' Nothing.
        ''' </summary>
        None
        Active
        Success
        Fail
        FlashFail
    End Enum

    ''' <summary>
    ''' Radii, spoke count and thickness for each preset, used by StylePreset.
    ''' </summary>
    Friend Const MacOSXInnerCircleRadius As Integer = 5

    Friend Const MacOSXOuterCircleRadius As Integer = 11

    Friend Const MacOSXNumberOfSpoke As Integer = 12

    Friend Const MacOSXSpokeThickness As Integer = 2

    Friend Const FireFoxInnerCircleRadius As Integer = 6

    Friend Const FireFoxOuterCircleRadius As Integer = 7

    Friend Const FireFoxNumberOfSpoke As Integer = 9

    Friend Const FireFoxSpokeThickness As Integer = 4

    Friend Const IE7InnerCircleRadius As Integer = 8

    Friend Const IE7OuterCircleRadius As Integer = 9

    Friend Const IE7NumberOfSpoke As Integer = 24

    Friend Const IE7SpokeThickness As Integer = 4
End Class
