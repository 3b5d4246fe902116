' Edits an ordered list of expression nodes shown as buttons and combo boxes in a flow layout. The
' user can reorder the nodes by drag and drop, delete them, and edit a variable node's parameters
' in a popup. Moves and deletes change _nodes first and then call Draw, which rebuilds every
' control from the list. A moved or deleted node takes at most one neighbouring math operator with
' it, preferring the one after it, so operands and operators keep alternating. NoOfOpenBrackets
' and CanFinish judge from the same list whether the expression is complete.
Namespace Rules
    Public Class ExpressionFlowLayoutPanel
        Inherits RulesFlowLayoutPanel

        Private _parameterEdit As ParameterEdit
        Private _pePopup As Popup

        Sub New()
            MyBase.New()
            ' One editor and the popup hosting it are created per panel and reused for every
            ' variable node, and the editor keeps a reference back to its popup.
            _parameterEdit = New ParameterEdit
            _pePopup = New Popup(_parameterEdit)
            _parameterEdit.SetPopup(_pePopup)
        End Sub

        Public Overrides Property MyNotations() As Notations
            Get
                Return MyBase.MyNotations
            End Get
            Set(ByVal value As Notations)
                MyBase.MyNotations = value
                ' Forwarded so the parameter editor works with the same notations as the panel.
                _parameterEdit.SetNotations(value)
            End Set
        End Property

        Public Overrides Sub Draw()
            ' _initDrawing marks the rebuild as in progress for the whole pass and is reset only
            ' after the loop and scroll finish.
            _initDrawing = True
            Me.ClearControls()
            DeleteInoperatives()
            Dim pnl As FlowLayoutPanel = Me
            For i As Integer = 0 To _nodes.Count - 1
                Dim nd As Node = _nodes(i)
                ' Each node draws into the panel returned by the node before it, starting with
                ' this one, so a node can redirect later nodes into another panel.
                pnl = nd.DrawExpression(pnl, Me)
            Next i
            ' Scrolling to the full display height brings the last drawn node into view.
            Me.AutoScrollPosition = New Point(0, Me.DisplayRectangle.Height)
            _initDrawing = False
        End Sub

        Public Overrides Sub Clear()
            MyBase.Clear()
        End Sub

        Public Overrides Sub Add(ByVal mText As String, ByVal mVariable As Variable)
            MyBase.Add(mText, mVariable)
        End Sub

        ''' <summary>
        ''' Counts opening minus closing brackets over the whole list, e.g. ( ( A ) gives 2 - 1 = 1;
        ''' more closes than opens gives a negative count.
        ''' </summary>
        Public Overrides Function NoOfOpenBrackets() As Integer
            If _nodes.Count = 0 Then Return 0
            Dim oc As Integer = 0
            Dim cc As Integer = 0
            For i As Integer = 0 To _nodes.Count - 1
                If _nodes(i).IsOpenBracket Then
                    oc += 1
                ElseIf _nodes(i).IsCloseBracket Then
                    cc += 1
                End If
            Next i
            Return oc - cc
        End Function

        ''' <summary>
        ''' The expression is complete only when it is non-empty, the last node is not an operant
        ''' and no bracket is left open; a negative bracket count does not block finishing.
        ''' </summary>
        Public Overrides Function CanFinish() As Boolean
            If _nodes.Count = 0 Then Return False
            Dim nd As Node = _nodes(_nodes.Count - 1)
            If nd.IsOperant Then Return False
            If NoOfOpenBrackets() > 0 Then Return False
            Return True
        End Function

        Protected Overrides Sub ItemDropDownRequest(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Only buttons tagged with a node that has a Variable open the parameter popup;
            ' anything else is ignored.
            If Not TypeOf sender Is SelectableButton Then Exit Sub
            Dim btn As SelectableButton = sender
            If Not TypeOf btn.Tag Is Node Then Exit Sub
            Dim nd As Node = btn.Tag
            If nd.Variable Is Nothing Then Exit Sub
            _parameterEdit.SetValues(nd, Me, btn)
            _pePopup.Show(btn)
        End Sub

        ''' <summary>
        ''' Returns the node right after mNode only if it is a math operator, and Nothing when mNode
        ''' is absent, last, or followed by a non-operator.
        ''' </summary>
        Private Function GetSuffixNodeFor(ByVal mNode As Node) As Node
            Dim ix As Integer = _nodes.IndexOf(mNode)
            If ix = -1 Then Return Nothing
            ix += 1
            If ix >= _nodes.Count Then Return Nothing
            If Not _nodes(ix).IsMathOperator Then Return Nothing
            Return _nodes(ix)
        End Function

        ''' <summary>
        ''' Mirrors GetSuffixNodeFor for the node right before mNode.
        ''' </summary>
        Private Function GetPrefixNodeFor(ByVal mNode As Node) As Node
            Dim ix As Integer = _nodes.IndexOf(mNode)
            If ix = -1 Then Return Nothing
            ix -= 1
            If ix < 0 Then Return Nothing
            If Not _nodes(ix).IsMathOperator Then Return Nothing
            Return _nodes(ix)
        End Function

        ''' <summary>
        ''' Moves the node with its attached operator beside a combo's node: a suffix pair goes
        ''' after the target, a prefix pair before it, and with neither operator nothing moves. E.g.
        ''' A + B * C, moving A (suffix +) onto *: removing A and + leaves B * C, * sits at 1, and
        ''' inserting at 2 gives B * A + C.
        ''' </summary>
        Private Sub DragNodeUponCombo(ByVal ndMoving As Node, ByVal ndSuffix As Node, ByVal ndPrefix As Node, ByVal ndDroppedUpon As Node)
            If Not ndSuffix Is Nothing Then
                ' Dropping a node onto its own operator would leave it in place, so it is ignored.
                If ndSuffix Is ndDroppedUpon Then Exit Sub
                Dim lst As List(Of Node) = New List(Of Node)
                lst.Add(ndMoving)
                lst.Add(ndSuffix)
                For Each nd As Node In lst
                    _nodes.Remove(nd)
                Next
                ' The target index is looked up after removal because removing the pair can shift
                ' the target.
                Dim ix As Integer = _nodes.IndexOf(ndDroppedUpon)
                If ix = -1 Then Exit Sub
                _nodes.InsertRange(ix + 1, lst)

            ElseIf Not ndPrefix Is Nothing Then
                If ndPrefix Is ndDroppedUpon Then Exit Sub
                Dim lst As List(Of Node) = New List(Of Node)
                lst.Add(ndPrefix)
                lst.Add(ndMoving)
                For Each nd As Node In lst
                    _nodes.Remove(nd)
                Next
                Dim ix As Integer = _nodes.IndexOf(ndDroppedUpon)
                If ix = -1 Then Exit Sub
                _nodes.InsertRange(ix, lst)
            End If
        End Sub

        ''' <summary>
        ''' Inserts the moving pair before the target button's node, with the moving node first in
        ''' both cases so the operator sits between it and the target. E.g. A + B, moving B (prefix
        ''' +) onto A: removing B and + leaves A, and inserting at 0 gives B + A.
        ''' </summary>
        Private Sub DragNodeUponPanel(ByVal ndMoving As Node, ByVal ndSuffix As Node, ByVal ndPrefix As Node, ByVal ndDroppedUpon As Node)
            If Not ndSuffix Is Nothing Then
                Dim lst As List(Of Node) = New List(Of Node)
                lst.Add(ndMoving)
                lst.Add(ndSuffix)
                For Each nd As Node In lst
                    _nodes.Remove(nd)
                Next
                Dim ix As Integer = _nodes.IndexOf(ndDroppedUpon)
                If ix = -1 Then Exit Sub
                _nodes.InsertRange(ix, lst)
            ElseIf Not ndPrefix Is Nothing Then

                Dim lst As List(Of Node) = New List(Of Node)

                lst.Add(ndMoving)
                lst.Add(ndPrefix)
                For Each nd As Node In lst
                    _nodes.Remove(nd)
                Next
                Dim ix As Integer = _nodes.IndexOf(ndDroppedUpon)
                If ix = -1 Then Exit Sub
                _nodes.InsertRange(ix, lst)
            End If
        End Sub

        ''' <summary>
        ''' Appends the moving node and its operator at the end in the order that keeps operators
        ''' and operands alternating: after a trailing operator the node comes first, otherwise the
        ''' operator does. E.g. A + B, moving A (suffix +): B is last, removing A and + leaves B,
        ''' and appending gives B + A.
        ''' </summary>
        Private Sub DragNodeOverToEnd(ByVal ndMoving As Node, ByVal ndSuffix As Node, ByVal ndPrefix As Node)
            If _nodes.Count = 0 Then Exit Sub
            ' The last node is read before removal, so it may be the moving node itself; moving B
            ' of A + B this way leaves A + B unchanged.
            Dim ndLast As Node = _nodes(_nodes.Count - 1)
            If ndLast.IsMathOperator Then
                Dim lst As List(Of Node) = New List(Of Node)
                lst.Add(ndMoving)
                If Not ndSuffix Is Nothing Then
                    lst.Add(ndSuffix)
                End If
                If Not ndPrefix Is Nothing Then
                    lst.Add(ndPrefix)
                End If
                For Each nd As Node In lst
                    _nodes.Remove(nd)
                Next
                _nodes.AddRange(lst)
            Else
                Dim lst As List(Of Node) = New List(Of Node)
                If Not ndSuffix Is Nothing Then
                    lst.Add(ndSuffix)
                End If
                If Not ndPrefix Is Nothing Then
                    lst.Add(ndPrefix)
                End If
                lst.Add(ndMoving)
                For Each nd As Node In lst
                    _nodes.Remove(nd)
                Next
                _nodes.AddRange(lst)
            End If
        End Sub

        Private Function GetInnerItemDroppedUpon(ByVal pnl As SelectablePanel, ByVal p As Point) As Control

            ' p arrives relative to pnl's parent, so it is shifted into pnl's own coordinates
            ' before the lookup, and each recursive call repeats this for the next nesting level.
            p = New Point(p.X - pnl.Left, p.Y - pnl.Top)
            Dim ctrlDroppedUpon As Control = pnl.GetChildAtPoint(p)

            If ctrlDroppedUpon Is Nothing Then
                ' Retries 10 pixels lower to catch a drop that falls in the gap above a control.
                ctrlDroppedUpon = pnl.GetChildAtPoint(New Point(p.X, p.Y + 10))
            End If

            If TypeOf ctrlDroppedUpon Is SelectablePanel Then
                ' Nothing tells the caller that the point found no item inside the panel.
                If ctrlDroppedUpon Is pnl Then Return Nothing
                Return GetInnerItemDroppedUpon(ctrlDroppedUpon, p)
            End If

            Return ctrlDroppedUpon
        End Function

        Protected Overrides Sub OnDragDrop(ByVal drgevent As System.Windows.Forms.DragEventArgs)
            MyBase.OnDragDrop(drgevent)
            Dim btn As SelectableButton = drgevent.Data.GetData(GetType(SelectableButton))
            If btn Is Nothing Then Exit Sub
            btn.DisposeDragCursor()
            ' Only buttons dragged from this same layout are reordered here.
            If Not RulesFlowLayoutPanel.GetParentLayout(btn) Is Me Then Exit Sub
            If Not TypeOf btn.Tag Is Node Then Exit Sub
            Dim ndMoving As Node = btn.Tag

            ' The drop X is replaced with the panel's centre, so only the drop height picks the
            ' target.
            Dim centreX As Integer = Me.Width / 2
            Dim pnt As Point = Me.PointToClient(New Point(drgevent.X, drgevent.Y))
            pnt = New Point(centreX, pnt.Y)
            Dim ctrlDroppedUpon As Control = Me.GetChildAtPoint(pnt)
            If ctrlDroppedUpon Is Nothing Then
                ctrlDroppedUpon = Me.GetChildAtPoint(New Point(pnt.X, pnt.Y + 10))
            End If

            If TypeOf ctrlDroppedUpon Is SelectablePanel Then
                ctrlDroppedUpon = GetInnerItemDroppedUpon(ctrlDroppedUpon, pnt)
                If ctrlDroppedUpon Is Nothing Then Exit Sub
            End If

            If TypeOf ctrlDroppedUpon Is SelectableButton Then
                ' Dropping a button onto itself changes nothing.
                If btn Is ctrlDroppedUpon Then Exit Sub
            End If

            ' The suffix operator wins, and the prefix is looked up only when there is no suffix,
            ' so at most one operator moves with the node.
            Dim ndSuffix As Node = GetSuffixNodeFor(ndMoving)
            Dim ndPrefix As Node = Nothing
            If ndSuffix Is Nothing Then
                ndPrefix = GetPrefixNodeFor(ndMoving)
            End If

            If TypeOf ctrlDroppedUpon Is SelectableComboBox Then
                If TypeOf ctrlDroppedUpon.Tag Is Node Then
                    DragNodeUponCombo(ndMoving, ndSuffix, ndPrefix, ctrlDroppedUpon.Tag)
                End If

            ElseIf TypeOf ctrlDroppedUpon Is SelectableButton Then
                If TypeOf ctrlDroppedUpon.Tag Is Node Then
                    DragNodeUponPanel(ndMoving, ndSuffix, ndPrefix, ctrlDroppedUpon.Tag)
                End If

            ElseIf ctrlDroppedUpon Is Nothing Then
                ' When nothing is found under the drop point, the node is appended at the end.
                DragNodeOverToEnd(ndMoving, ndSuffix, ndPrefix)
            End If

            ' The list is redrawn even when no branch moved anything; then the moved node is
            ' selected and its operator deselected.
            Draw()
            SetSelected(ndMoving, True)
            SetSelected(ndSuffix, False)
            SetSelected(ndPrefix, False)
        End Sub

        ''' <summary>
        ''' Removes a node with one neighbouring operator, suffix first and otherwise prefix, and
        ''' returns whether the node was last before deletion; an untagged or foreign button returns
        ''' False with no change. E.g. A + B: deleting A removes + and A, leaving B, while deleting
        ''' B removes + and B, leaving A.
        ''' </summary>
        Private Function DeleteLabel(ByVal lbl As SelectableButton) As Boolean
            If Not TypeOf lbl.Tag Is Node Then Return False
            Dim nd As Node = lbl.Tag
            If Not _nodes.Contains(nd) Then Return False
            Dim wasLast As Boolean = False
            Dim ix As Integer = _nodes.IndexOf(nd)
            If ix = _nodes.Count - 1 Then wasLast = True

            'Remove any neighbouring Math Operator
            Dim ndSuffix As Node = GetSuffixNodeFor(nd)
            If Not ndSuffix Is Nothing Then
                _nodes.Remove(ndSuffix)
            Else
                Dim ndPrefix As Node = GetPrefixNodeFor(nd)
                If Not ndPrefix Is Nothing Then
                    _nodes.Remove(ndPrefix)
                End If
            End If

            _nodes.Remove(nd)

            'Remove leading Math operator
            If _nodes.Count > 0 Then
                Dim nd1 As Node = _nodes(0)
                ' Testing Operant for Nothing first lets nodes without an operant pass the check.
                If Not nd1.Operant Is Nothing AndAlso nd1.Operant.OperantType = Operant.OperantTypeEnum.Math Then
                    _nodes.RemoveAt(0)
                End If
            End If

            Draw()
            Return wasLast
        End Function

        Public Overrides Sub DeleteLabelRequested(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not TypeOf sender Is SelectableButton Then Exit Sub
            ' OnUpdated is raised even if DeleteLabel removed nothing, and DeleteLabel's return
            ' value is not used.
            DeleteLabel(sender)
            OnUpdated()
        End Sub
    End Class

End Namespace
