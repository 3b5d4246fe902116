' A flat button that toggles a selected state on each click and can draw a 14-pixel action icon
' near its right edge. A click toggles the selection through SetSelection and then, if the cursor
' is inside the icon's hitbox, raises DropDownRequest or EditRequest according to ActionCue.
' OnPaint draws the icon and records in _isCueHighlighted whether it drew the highlighted version;
' OnMouseMove compares that flag with the cursor position to decide when to repaint. When
' IsDraggable is set, a mouse press also clicks the button and starts a move drag with a cursor
' kept in DragCursor until DisposeDragCursor releases it.
Namespace Rules
    ''' <summary>
    ''' Class is colored appropriately when selected and deselected.
    ''' </summary>
    ''' <remarks>
    ''' Changes made for ver. 1.0.0.4: class flattened.
    ''' </remarks>
    Public Class SelectableButton
        Inherits Button
        Implements Rules.ISelectable

        ''' <summary>
        ''' Side of the square hitbox and of the cue images, in pixels.
        ''' </summary>
        Private Const _hitboxWidth = 14
        Private _isSelected As Boolean = False
        Private _isDraggable As Boolean = False

        ''' <summary>
        ''' Combines one icon flag (DropDown or Edit) with optional display conditions; None turns
        ''' off both cue drawing and hitbox clicks.
        ''' </summary>
        Private _actionCue As ActionCueType = ActionCueType.None
        ''' <summary>
        ''' True when the last paint drew the highlighted icon, so OnMouseMove can repaint only when
        ''' the cursor crosses the hitbox edge.
        ''' </summary>
        Private _isCueHighlighted As Boolean = False

        Public Event DropDownRequest As EventHandler
        Public Event EditRequest As EventHandler
        Public Event DeleteRequest As EventHandler
        Public DragCursor As Cursor = Cursors.Default

        ''' <summary>
        ''' Low values pick the icon and the event; 1024 and 2048 are conditions that must both hold
        ''' for the icon to be drawn, but OnClick does not check them before raising a hitbox event.
        ''' </summary>
        <Flags()> Public Enum ActionCueType
            None = 0
            DropDown = 1
            Edit = 2
            CueOnlyOnMouseEnter = 1024
            CueOnlyOnSelected = 2048
        End Enum

        'Ver.1.0.0.4 Flattened
        Sub New()
            MyBase.New()
            ' Makes the control raise Click and DoubleClick through the standard mouse handling.
            SetStyle(ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)

            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderColor = SystemColors.ControlDark
            FlatAppearance.MouseOverBackColor = SystemColors.GradientInactiveCaption
        End Sub

        Public Property IsDraggable As Boolean
            Get
                Return _isDraggable
            End Get
            Set(ByVal mIsDraggable As Boolean)
                _isDraggable = mIsDraggable

            End Set
        End Property

        Public Property ActionCue As ActionCueType
            Get
                Return _actionCue
            End Get
            Set(ByVal value As ActionCueType)
                _actionCue = value
            End Set
        End Property

        Public ReadOnly Property IsSelected As Boolean Implements Rules.ISelectable.IsSelected
            Get
                Return _isSelected
            End Get
        End Property

        Public Sub SetSelection(ByVal mIsSelected As Boolean) Implements Rules.ISelectable.SetSelection
            ' Returns early when the state is unchanged, so repeated calls do not recolour.
            ' Deselecting copies Parent.BackColor, so the button must already be on a parent.
            If mIsSelected = _isSelected Then Exit Sub
            If mIsSelected Then
                BackColor = SystemColors.GradientInactiveCaption
            Else
                BackColor = Parent.BackColor
            End If

            _isSelected = mIsSelected
        End Sub

        Public Sub DisposeDragCursor()
            Try
                ' Only a cursor tagged with the string "Disposable" is disposed, and each early
                ' exit also leaves the field as it is, so DragCursor is set to Nothing only after
                ' a disposal was attempted or a check threw.
                If DragCursor Is Nothing Then Exit Sub
                If DragCursor = Cursors.Default Then Exit Sub
                If Not TypeOf DragCursor.Tag Is String Then Exit Sub
                If CStr(DragCursor.Tag) <> "Disposable" Then Exit Sub
                Try
                    DragCursor.Dispose()
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
            DragCursor = Nothing
        End Sub

        'Ver. 1.0.0.4 Flattened
        Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseDown(e)

            If _isDraggable Then
                ' A press on a draggable button counts as a click, so it toggles selection and can
                ' fire a hitbox event before the drag starts; the previous drag cursor is released
                ' before a new one replaces it.
                OnClick(EventArgs.Empty)
                DisposeDragCursor()

                DragCursor = ControlToCursor(Me, BackColor, e)

                ' DoDragDrop returns only when the drag ends, so this call blocks until the drop
                ' or cancel.
                DoDragDrop(Me, DragDropEffects.Move)
            End If

        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _actionCue = ActionCueType.None Then
                Exit Sub
            End If
            Dim hb As Rectangle = getHitbox()
            Dim cursorPos As Point = PointToClient(New Point(Cursor.Position.X, Cursor.Position.Y))
            ' Repaint only when the cursor is on the other side of the hitbox edge from what was
            ' last painted.
            If hb.Contains(cursorPos) Then
                If _isCueHighlighted Then Exit Sub
            Else
                If Not _isCueHighlighted Then Exit Sub
            End If

            Refresh()
        End Sub

        Protected Overrides Sub OnGiveFeedback(ByVal gfbevent As System.Windows.Forms.GiveFeedbackEventArgs)
            MyBase.OnGiveFeedback(gfbevent)
            ' Turning off the default cursors lets the drag show DragCursor instead of the system
            ' move cursor.
            gfbevent.UseDefaultCursors = False
            Cursor.Current = DragCursor
        End Sub

        Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
            ' The selection flips before base OnClick, so Click handlers already see the new
            ' state; the hitbox test below uses the live cursor position, not event arguments.
            SetSelection(Not _isSelected)
            MyBase.OnClick(e)

            If _actionCue = ActionCueType.None Then Exit Sub

            If getHitbox.Contains(PointToClient(New Point(Cursor.Position.X, Cursor.Position.Y))) Then OnHitBoxClicked()

        End Sub

        Private Function getHighlightedImage() As Image
            ' DropDown takes precedence when both DropDown and Edit are set; with neither, no
            ' image is drawn.
            Return If((_actionCue And ActionCueType.DropDown) = ActionCueType.DropDown, My.Resources.movedown_highlight, If((_actionCue And ActionCueType.Edit) = ActionCueType.Edit, My.Resources.edit_highlight, Nothing))
        End Function

        Private Function getUnHighlightedImage() As Image
            Return If((_actionCue And ActionCueType.DropDown) = ActionCueType.DropDown, My.Resources.movedown_14, If((_actionCue And ActionCueType.Edit) = ActionCueType.Edit, My.Resources.edit_blue, Nothing))
        End Function

        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)

            If _actionCue = ActionCueType.None Then Exit Sub

            Dim doAction As Boolean = True
            ' Both conditions must pass: with CueOnlyOnMouseEnter the cursor must be inside the
            ' button, and with CueOnlyOnSelected the button must be selected.
            If (_actionCue And ActionCueType.CueOnlyOnMouseEnter) = ActionCueType.CueOnlyOnMouseEnter Then
                If Not ClientRectangle.Contains(PointToClient(New Point(Cursor.Position.X, Cursor.Position.Y))) Then doAction = False
            End If

            If (_actionCue And ActionCueType.CueOnlyOnSelected) = ActionCueType.CueOnlyOnSelected Then
                If Not _isSelected Then doAction = False
            End If

            If Not doAction Then Exit Sub

            Dim hb = getHitbox()

            If hb.Contains(PointToClient(New Point(Cursor.Position.X, Cursor.Position.Y))) Then
                If Not getHighlightedImage() Is Nothing Then e.Graphics.DrawImage(getHighlightedImage, hb.X, hb.Y)
                _isCueHighlighted = True
            Else
                If Not getUnHighlightedImage() Is Nothing Then e.Graphics.DrawImage(getUnHighlightedImage, hb.X, hb.Y)
                _isCueHighlighted = False
            End If

        End Sub

        Private Sub OnHitBoxClicked()
            ' Mirrors the image choice: DropDown wins over Edit, so one click raises at most one
            ' event.
            If (_actionCue And ActionCueType.DropDown) = ActionCueType.DropDown Then
                RaiseEvent DropDownRequest(Me, EventArgs.Empty)
            ElseIf (_actionCue And ActionCueType.Edit) = ActionCueType.Edit Then
                RaiseEvent EditRequest(Me, EventArgs.Empty)
            End If
        End Sub

        '3 extra widths to start x and hitbox centred vertically
        Private Function getHitbox() As Rectangle
            ' The icon sits 3 pixels from the right edge and is centred vertically. Example: Width
            ' 100, Height 30 gives x = 100 - 14 - 3 = 83 and y = 30 - 14 - 8 = 8, leaving 8 pixels
            ' above and below; with Height 31, CInt(8.5) rounds to 8 and y is 9.
            Return New Rectangle(Width - _hitboxWidth - 3, Height - _hitboxWidth - CInt(0.5 * (Height - _hitboxWidth)), _hitboxWidth, _hitboxWidth)
        End Function

        'Ver.1.0.0.4 Disposes drag cursor before event is raised to avoid memory leaks
        Public Sub OnDeleteRequest()
            ' The drag cursor is released before any DeleteRequest handler runs.
            DisposeDragCursor()
            RaiseEvent DeleteRequest(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
