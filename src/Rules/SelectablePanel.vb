' A flow-layout panel that toggles a selected state on click, deselects its selectable children,
' and can draw a close icon in its top-right corner. A click on that icon, when ActionCue includes
' Close, goes through OnDeleteRequest, which releases the drag cursor and raises DeleteRequest.
' Painting records in _isCueHighlighted whether the highlighted icon was drawn, and mouse moves,
' entries and exits use that flag or the CueOnlyOnMouseEnter setting to trigger repaints.
' SetHeight resizes the panel and then walks up through enclosing selectable panels so each grows
' to contain its child.
Namespace Rules
    ''' <summary>
    ''' Changes made for ver. 1.0.0.4: class is now based on FlowLayoutPanel and not just Panel.
    ''' </summary>
    Public Class SelectablePanel
        Inherits FlowLayoutPanel

        Private _isSelected As Boolean = False
        Private _isDraggable As Boolean = False
        Private _isCueHighlighted As Boolean = False

        Private _hitboxWidth As Integer = 14
        ''' <summary>
        ''' Defaults to None, so no icon is drawn and hitbox clicks are ignored until a cue is set.
        ''' </summary>
        Private _actionCue As ActionCueType

        Public Event DeleteRequest As EventHandler
        ''' <summary>
        ''' Private here, and replaced on every mouse press while the panel is draggable.
        ''' </summary>
        Dim DragCursor As Cursor = Cursors.Default

        ''' <summary>
        ''' Close picks the icon and the delete action; 1024 and 2048 are display conditions only
        ''' and do not block a hitbox click.
        ''' </summary>
        <Flags()> Public Enum ActionCueType
            None = 0
            Close = 1
            CueOnlyOnMouseEnter = 1024
            CueOnlyOnSelected = 2048
        End Enum

        Public ReadOnly Property IsSelected As Boolean
            Get
                Return _isSelected
            End Get
        End Property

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

        ''' <summary>
        ''' The panel takes its new colour first, then every direct selectable child is deselected,
        ''' whichever way this panel goes, and nested panels repeat this for their own children.
        ''' Deselecting reads Parent.BackColor, so the panel must already have a parent.
        ''' </summary>
        Public Sub SetSelection(ByVal mIsSelected As Boolean)

            If mIsSelected Then
                BackColor = SystemColors.GradientInactiveCaption
            Else
                BackColor = Parent.BackColor
            End If

            For Each c As Object In Controls
                If TypeOf c Is SelectableButton Then CType(c, SelectableButton).SetSelection(False)
                If TypeOf c Is SelectablePanel Then CType(c, SelectablePanel).SetSelection(False)
                If TypeOf c Is SelectableComboBox Then CType(c, SelectableComboBox).SetSelected(False)
            Next

            _isSelected = mIsSelected

        End Sub

        Public Sub SetHeight(ByVal newHeight As Integer)
            ' Each level adds 5 pixels of margin. Example: a child at Top 10 given SetHeight(40)
            ' becomes 45 high with Bottom 55, so its parent gets SetHeight(60) and becomes 65
            ' high, and so on upward while parents are SelectablePanels; the height can shrink as
            ' well as grow.
            Height = newHeight + 5
            Dim c As Control = Parent
            If TypeOf c Is SelectablePanel Then
                Dim f As SelectablePanel = CType(c, SelectablePanel)
                f.SetHeight(Bottom + 5)
            End If
        End Sub

        Public Sub DisposeDragCursor()
            Try
                ' Same rule as the button's version: only a cursor tagged "Disposable" is
                ' disposed, and every early exit keeps the field as it was, so it is cleared only
                ' after a disposal attempt.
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

        Private Function getHighlightedImage() As Image
            If (_actionCue And ActionCueType.Close) = ActionCueType.Close Then Return My.Resources.cancel_highlight
            Return Nothing
        End Function

        Private Function getUnHighlightedImage() As Image
            If (_actionCue And ActionCueType.Close) = ActionCueType.Close Then Return My.Resources.cancel_black
            Return Nothing
        End Function

        Private Function getHitbox() As Rectangle
            ' Top-right square, 1 pixel in from the right edge and flush with the top. Example:
            ' Width 200 gives x = 185, covering x 185 to 198 and y 0 to 13.
            Return New Rectangle(Width - _hitboxWidth - 1, 0, _hitboxWidth, _hitboxWidth)
        End Function

        Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseDown(e)

            If _isDraggable Then
                ' The mouse arguments are passed on as the click's EventArgs, so a press on a
                ' draggable panel toggles selection and can trigger the close icon before the drag
                ' starts; DoDragDrop then blocks until the drag ends.
                OnClick(e)
                DisposeDragCursor() 'Ver.1.0.0.4 Prevents memory leaks
                DragCursor = ControlToCursor(Me, BackColor, e)

                DoDragDrop(Me, DragDropEffects.Move)
            End If

        End Sub

        Protected Overrides Sub OnGiveFeedback(gfbevent As System.Windows.Forms.GiveFeedbackEventArgs)
            MyBase.OnGiveFeedback(gfbevent)
            ' Lets DragCursor replace the system cursor for the whole drag.
            gfbevent.UseDefaultCursors = False
            Cursor.Current = DragCursor
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
            MyBase.OnMouseEnter(e)
            ' Repaints on entry and exit so the icon appears and disappears with the cursor;
            ' OnPaint does the actual position test.
            If (_actionCue And ActionCueType.CueOnlyOnMouseEnter) = ActionCueType.CueOnlyOnMouseEnter Then
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
            MyBase.OnMouseLeave(e)
            If (_actionCue And ActionCueType.CueOnlyOnMouseEnter) = ActionCueType.CueOnlyOnMouseEnter Then
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
            ' Toggling happens before base OnClick, so Click handlers see the new state, and
            ' clicking a selected panel deselects it.
            SetSelection(Not _isSelected)
            MyBase.OnClick(e)

            If _actionCue = ActionCueType.None Then Exit Sub

            If getHitbox.Contains(PointToClient(New Point(Cursor.Position.X, Cursor.Position.Y))) Then
                OnHitBoxClicked()
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)

            If _actionCue = ActionCueType.None Then Exit Sub

            Dim doAction As Boolean = True
            If (_actionCue And ActionCueType.CueOnlyOnMouseEnter) = ActionCueType.CueOnlyOnMouseEnter Then
                ' With CueOnlyOnMouseEnter the cursor must be inside the panel, and with
                ' CueOnlyOnSelected the panel must be selected; either failing skips the icon.
                If Not ClientRectangle.Contains(PointToClient(New Point(Cursor.Position.X, Cursor.Position.Y))) Then doAction = False
            End If

            If (_actionCue And ActionCueType.CueOnlyOnSelected) = ActionCueType.CueOnlyOnSelected Then
                If Not _isSelected Then doAction = False
            End If

            If Not doAction Then Exit Sub

            Dim hb = getHitbox()

            ' When drawing is skipped above, the flag keeps its last value.
            If hb.Contains(PointToClient(New Point(Cursor.Position.X, Cursor.Position.Y))) Then
                If Not getHighlightedImage() Is Nothing Then e.Graphics.DrawImage(getHighlightedImage, hb.X, hb.Y)
                _isCueHighlighted = True
            Else
                If Not getUnHighlightedImage() Is Nothing Then e.Graphics.DrawImage(getUnHighlightedImage, hb.X, hb.Y)
                _isCueHighlighted = False
            End If
        End Sub


        Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _actionCue = ActionCueType.None Then
                Exit Sub
            End If
            Dim hb As Rectangle = getHitbox()
            Dim cursorPos As Point = PointToClient(New Point(Cursor.Position.X, Cursor.Position.Y))
            ' A repaint is needed only when the cursor has crossed the hitbox edge relative to the
            ' last drawn state.
            If hb.Contains(cursorPos) Then
                If _isCueHighlighted Then Exit Sub
            Else
                If Not _isCueHighlighted Then Exit Sub
            End If

            Refresh()
        End Sub

        Private Sub OnHitBoxClicked()

            ' Without Close in ActionCue, a hitbox click does nothing beyond the ordinary click.
            If (_actionCue And ActionCueType.Close) = ActionCueType.Close Then
                OnDeleteRequest()
            End If
        End Sub

        Public Sub OnDeleteRequest()
            ' Public, so callers can request deletion directly; the drag cursor is released before
            ' handlers run.
            DisposeDragCursor() 'Ver.1.0.0.4 To prevent memory leaks
            RaiseEvent DeleteRequest(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
