' Builds and edits a rule expression as a flat list of tokens, and shows it as a column of
' selectable controls. Add, Edit, SetNodes, DeletePanel and drag-and-drop change only the flat
' _nodes list. Draw then rebuilds everything from that list: DeleteInoperatives prunes redundant
' brackets and stray leading operators, CreateSupers groups runs of variable, math and bracket
' tokens into SuperNodes split at comparison and logical tokens, and CreateFormulae groups those
' into Formula objects that draw their own controls. Each drawn control carries its model object
' in Tag, which the click, edit, delete and drop handlers use to map user actions back to nodes. A
' shared Notations instance supplies operator lists and classifies every token's text.
Namespace Rules
Public Class RulesFlowLayoutPanel
    Inherits FlowLayoutPanel

#Region "Class-Level Fields"

    ''' <summary>
    ''' Read once when the type is initialised and shared by all instances; DrawLogical subtracts it
    ''' when centring a logical combo so the combo stays centred beside the vertical scroll bar.
    ''' </summary>
    Public Shared ScrollWidth As Integer = SystemInformation.VerticalScrollBarWidth
    ''' <summary>
    ''' Top and bottom margin given to every drawn button.
    ''' </summary>
    Public Const VerticalMargin As Integer = 5
    ''' <summary>
    ''' Left and right padding given to every drawn button and combo.
    ''' </summary>
    Public Const HorizontalPadding As Integer = 15
    ''' <summary>
    ''' The single source of truth for the expression; _supers and _formulae are thrown away and
    ''' rebuilt from it on every Draw, so any change meant to survive a redraw must be made here.
    ''' </summary>
    Protected _nodes As New List(Of RulesFlowLayoutPanel.Node)
    ''' <summary>
    ''' Derived by CreateSupers; NoOfOpenBrackets reads only its last entry, so it reflects the
    ''' state at the last Draw.
    ''' </summary>
    Private _supers As New List(Of RulesFlowLayoutPanel.SuperNode)
    ''' <summary>
    ''' Derived by CreateFormulae in display order; GetSuffixFor and GetPrefixFor rely on
    ''' neighbouring positions here to find a clause's logical connector.
    ''' </summary>
    Private _formulae As New List(Of RulesFlowLayoutPanel.Formula)
    Protected _notations As New Notations
    ''' <summary>
    ''' Shared character limit used by TruncateLongText, so changing it affects every instance.
    ''' </summary>
    Protected Shared _longestText As Integer = 30
    ''' <summary>
    ''' True only while Draw runs, so that size changes caused by adding controls, such as the
    ''' scroll bar appearing, do not start a nested Draw from OnSizeChanged.
    ''' </summary>
    Protected _initDrawing As Boolean = False
    ''' <summary>
    ''' Filled and emptied only by ClearControls and Dispose.
    ''' </summary>
    Private _cleared As New List(Of Control)

#End Region

#Region "Events"

    ''' <summary>
    ''' Raised through OnUpdated by DeletePanelRequested, Edit and Clear; Add, SetNodes and
    ''' drag-and-drop redraw without raising it.
    ''' </summary>
    Public Event Updated As EventHandler

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()
        Me.BackColor = SystemColors.Window
        Me.BorderStyle = BorderStyle.Fixed3D
        Me.FlowDirection = FlowDirection.TopDown
        ' AutoScroll is switched off while the horizontal scroll bar is disabled, hidden and given
        ' a zero maximum, then switched back on, leaving vertical scrolling for the tall column of
        ' clauses.
        Me.AutoScroll = False
        Me.HorizontalScroll.Enabled = False
        Me.HorizontalScroll.Visible = False
        Me.HorizontalScroll.Maximum = 0
        Me.AutoScroll = True
        Me.WrapContents = False
        ' Needed for OnDragEnter and OnDragDrop, which let the user reorder clause panels by
        ' dragging.
        Me.AllowDrop = True
    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Returns the live list; a caller that edits it must call Draw afterwards for the derived
    ''' lists and controls to catch up.
    ''' </summary>
    Public ReadOnly Property Nodes() As List(Of RulesFlowLayoutPanel.Node)
        Get
            Return _nodes
        End Get
    End Property

    ''' <summary>
    ''' Walks backwards from the last token and stops at the first comparison or logical operator,
    ''' so it answers whether the clause being typed since the last logical operator already has its
    ''' comparison. For [a, &gt;, b] it meets "&gt;" and returns True; for [a, &gt;, b, AND, c] it
    ''' meets AND first and returns False.
    ''' </summary>
    Public Overridable Function IsComparisonDone() As Boolean
        If Me._nodes.Count = 0 Then Return False
        For c As Integer = Me._nodes.Count - 1 To 0 Step -1
            If Me._nodes(c).IsComparisonOperator Then Return True
            If Me._nodes(c).IsLogicalOperator Then Return False
        Next
        Return False
    End Function

    ''' <summary>
    ''' Skips trailing ")" tokens and reports whether the last real token is an operator, so [a, +,
    ''' (, b, ), )] stops at b and gives False.
    ''' </summary>
    Private Function IsLastOperant() As Boolean
        For c As Integer = Me._nodes.Count - 1 To 0 Step -1
            If Not Me._nodes(c).IsCloseBracket Then
                Return Me._nodes(c).IsOperant
            End If
        Next
    End Function

    ''' <summary>
    ''' Decides whether the expression may be finished: it must be non-empty, must not end in an
    ''' operator even behind closing brackets, must have no bracket left open, and the current
    ''' clause must either contain a comparison or end in a boolean variable. [a, &gt;, 5] gives
    ''' True; [a, &gt;] and [(, a, &gt;, 5] give False.
    ''' </summary>
    Public Overridable Function CanFinish() As Boolean
        If Me._nodes.Count = 0 Then Return False
        Dim last As RulesFlowLayoutPanel.Node = Me._nodes(Me._nodes.Count - 1)
        If last.IsOperant Then Return False
        ' The previous line sees only the very last token; this catches an operator hidden behind
        ' trailing ")" tokens, such as [(, a, +, )].
        If Me.IsLastOperant() Then Return False
        ' Counts only the last SuperNode, that is, the side currently being typed.
        If Me.NoOfOpenBrackets > 0 Then Return False
        If Me.IsComparisonDone OrElse last.IsBoolean Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Boolean symbols are offered only where a clause can start, at the very beginning or right
    ''' after a logical operator; elsewhere the list without booleans is returned.
    ''' </summary>
    Public Overridable Function GetSymbols() As String()
        If Me._nodes.Count = 0 Then Return Me.MyNotations.Symbols
        Dim last As RulesFlowLayoutPanel.Node = Me._nodes(Me._nodes.Count - 1)
        If last.IsLogicalOperator Then Return Me.MyNotations.Symbols
        Return Me.MyNotations.SymbolsWithoutBoolean
    End Function

    ''' <summary>
    ''' Chooses which operators may follow: after a boolean variable only logical ones, once the
    ''' clause has a comparison math and logical ones, and otherwise, including on an empty
    ''' expression, math and comparison ones.
    ''' </summary>
    Public Overridable Function GetOperators() As String()
        If Me._nodes.Count = 0 Then Return Me.MyNotations.MathAndComparisonOperators
        Dim last As RulesFlowLayoutPanel.Node = Me._nodes(Me._nodes.Count - 1)
        If last.IsBoolean Then Return Me.MyNotations.LogicalOperators
        If Me.IsComparisonDone Then Return Me.MyNotations.MathAndLogicalOperators
        Return Me.MyNotations.MathAndComparisonOperators
    End Function

    ''' <summary>
    ''' Returns Nothing when the expression is empty rather than throwing.
    ''' </summary>
    Public Function GetLastNode() As RulesFlowLayoutPanel.Node
        If Me._nodes.Count = 0 Then Return Nothing
        Return Me._nodes(Me._nodes.Count - 1)
    End Function

    ''' <summary>
    ''' Replacing the Notations does not reclassify existing nodes; each Node and Operant keeps the
    ''' Notations it was built with.
    ''' </summary>
    Public Overridable Property MyNotations() As Notations
        Get
            Return Me._notations
        End Get
        Set(value As Notations)
            Me._notations = value
        End Set
    End Property

    ''' <summary>
    ''' Live list replaced with new Formula objects on every Draw, so a Formula held across a redraw
    ''' no longer matches by reference; IsEquivalent and FindEquivalentPanel exist to match it by
    ''' node identity instead.
    ''' </summary>
    Public ReadOnly Property Formulae() As List(Of RulesFlowLayoutPanel.Formula)
        Get
            Return Me._formulae
        End Get
    End Property

#End Region

#Region "Events"

    ''' <summary>
    ''' Overridable hook so derived panels can react before or instead of raising Updated.
    ''' </summary>
    Protected Overridable Sub OnUpdated()
        RaiseEvent Updated(Me, EventArgs.Empty)
    End Sub

#End Region

    ''' <summary>
    ''' Recursively collects every descendant. At each level the children's own descendants come
    ''' first and the children themselves last, so for children A and B the order is A's
    ''' descendants, B's descendants, A, B. The result is a lazy query that walks the tree again
    ''' each time it is enumerated.
    ''' </summary>
    Protected Function GetAllControls(ByVal control As Control) As IEnumerable(Of Control)
        Dim controls = control.Controls.Cast(Of Control)()
        Return controls.SelectMany(Function(ctrl) GetAllControls(ctrl)) _
                       .Concat(controls)
    End Function

    ''' <summary>
    ''' Returns the first selected button in GetAllControls order, or Nothing.
    ''' </summary>
    Public Function GetSelectedButton() As SelectableButton
        For Each ctrl As Control In Me.GetAllControls(Me)
            If TypeOf (ctrl) Is SelectableButton AndAlso CType(ctrl, SelectableButton).IsSelected Then Return CType(ctrl, SelectableButton)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same search as GetSelectedButton but for panels.
    ''' </summary>
    Public Function GetSelectedPanel() As SelectablePanel
        For Each ctrl As Control In Me.GetAllControls(Me)
            If TypeOf (ctrl) Is SelectablePanel AndAlso CType(ctrl, SelectablePanel).IsSelected Then Return CType(ctrl, SelectablePanel)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Makes the clicked button the only selected button or panel: every other SelectableButton and
    ''' SelectablePanel is cleared and then the sender is selected. Combos are left unchanged.
    ''' </summary>
    Private Sub ItemClicked(sender As Object, e As EventArgs)
        ' The sender must implement ISelectable because it is cast to that interface at the end.
        If Not TypeOf (sender) Is ISelectable Then Exit Sub
        For Each ctrl As Control In Me.GetAllControls(Me)
            If ctrl IsNot sender Then
                If TypeOf (ctrl) Is SelectableButton Then
                    CType(ctrl, SelectableButton).SetSelection(False)
                ElseIf TypeOf (ctrl) Is SelectablePanel Then
                    CType(ctrl, SelectablePanel).SetSelection(False)
                End If
            End If
        Next
        CType(sender, ISelectable).SetSelection(True)
    End Sub

    ''' <summary>
    ''' Wired to both DoubleClick and EditRequest of side buttons drawn by SuperNode.Draw; Edit
    ''' ignores buttons that do not carry a variable-side SuperNode.
    ''' </summary>
    Protected Overridable Sub ItemEditRequest(sender As Object, e As EventArgs)
        If Not TypeOf (sender) Is SelectableButton Then Exit Sub
        Dim btn As SelectableButton = CType(sender, SelectableButton)
        Edit(btn)
    End Sub

    ''' <summary>
    ''' Empty here; wired to DropDownRequest of node and side buttons so a derived panel can react.
    ''' </summary>
    Protected Overridable Sub ItemDropDownRequest(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Control sizes and centring margins are computed from the panel width, so a resize redraws
    ''' everything, except while Draw itself is running.
    ''' </summary>
    Protected Overrides Sub OnSizeChanged(e As System.EventArgs)
        MyBase.OnSizeChanged(e)
        If Me._initDrawing = False Then Me.Draw()
    End Sub

    ''' <summary>
    ''' Unlike ItemClicked it clears the sender too before selecting it, giving the same outcome:
    ''' one selected panel and no selected buttons.
    ''' </summary>
    Private Sub PanelClicked(sender As Object, e As EventArgs)
        If Not TypeOf (sender) Is SelectablePanel Then Exit Sub
        For Each ctrl As Control In Me.GetAllControls(Me)
            If TypeOf (ctrl) Is SelectableButton Then
                CType(ctrl, SelectableButton).SetSelection(False)
            ElseIf TypeOf (ctrl) Is SelectablePanel Then
                CType(ctrl, SelectablePanel).SetSelection(False)
            End If
        Next
        CType(sender, SelectablePanel).SetSelection(True)
    End Sub

    ''' <summary>
    ''' Wired to each clause panel's DeleteRequest; the returned flag from DeletePanel is not used
    ''' here.
    ''' </summary>
    Public Sub DeletePanelRequested(sender As Object, e As EventArgs)
        If Not TypeOf (sender) Is SelectablePanel Then Exit Sub
        DeletePanel(CType(sender, SelectablePanel))
        Me.OnUpdated()
    End Sub
    ''' <summary>
    ''' Empty here; wired to DeleteRequest of node buttons drawn by Node.DrawExpression so a derived
    ''' panel can handle it.
    ''' </summary>
    Public Overridable Sub DeleteLabelRequested(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Removes a clause's tokens from _nodes and redraws. Returns True when the clause was the last
    ''' entry in _formulae. Returns False without changing anything when the panel's Tag is not a
    ''' Formula from the current list.
    ''' </summary>
    Private Function DeletePanel(ByVal pnl As SelectablePanel) As Boolean
        If Not TypeOf (pnl.Tag) Is RulesFlowLayoutPanel.Formula Then Return False
        Dim fml As Formula = CType(pnl.Tag, Formula)
        If Not _formulae.Contains(fml) Then Return False
        Dim index As Integer
        Dim lastFinished As Boolean = False

        index = Me._formulae.IndexOf(fml)
        If index = Me._formulae.Count - 1 Then
            lastFinished = True
        End If

        ' Also removes the token right after the clause, the logical operator that joined it to
        ' the next clause. In [a, >, 1, AND, b, <, 2], deleting the first clause finds "1" at
        ' index 2 and removes AND at index 3. A clause whose last token sits at index 0 keeps its
        ' follower here.
        Dim n As RulesFlowLayoutPanel.Node = fml.GetLastNode

        If n IsNot Nothing Then
            Dim f As Integer = Me._nodes.IndexOf(n)
            If f > 0 Then
                f = f + 1
                If Me._nodes.Count > f Then Me._nodes.RemoveAt(f)
            End If
        End If

        ' Tokens are removed by reference, one side at a time.
        If Not fml.Variables1 Is Nothing Then
            For Each nde As RulesFlowLayoutPanel.Node In fml.Variables1.Nodes
                Me._nodes.Remove(nde)
            Next
        End If

        If Not fml.Comparison Is Nothing Then
            For Each nde As RulesFlowLayoutPanel.Node In fml.Comparison.Nodes
                Me._nodes.Remove(nde)
            Next
        End If

        If Not fml.Variables2 Is Nothing Then
            For Each nde As RulesFlowLayoutPanel.Node In fml.Variables2.Nodes
                Me._nodes.Remove(nde)
            Next
        End If

        If Not fml.Logical Is Nothing Then
            For Each nde As RulesFlowLayoutPanel.Node In fml.Logical.Nodes
                Me._nodes.Remove(nde)
            Next
        End If

        ' Handles a logical operator left at the front. In [flag, AND, b, <, 2], deleting flag
        ' skips the step above because its index is 0, leaves [AND, b, <, 2], and this step
        ' removes AND.
        If Me._nodes.Count > 0 Then
            Dim nde As RulesFlowLayoutPanel.Node = Me._nodes(0)
            If Not nde.Operant Is Nothing AndAlso nde.Operant.OperantType = RulesFlowLayoutPanel.Operant.OperantTypeEnum.Logical Then
                Me._nodes.RemoveAt(0)
            End If
        End If

        Me.Draw()
        Return lastFinished
    End Function

    ''' <summary>
    ''' A non-null Variable makes a variable node; otherwise Notations classifies the text as an
    ''' operator or bracket. Before a comparison operator, every bracket still open on the current
    ''' side is closed, so [(, a, +, (, b] followed by "&gt;" becomes [(, a, +, (, b, ), ), &gt;].
    ''' NoOfOpenBrackets reads the SuperNodes from the last Draw, which each Add keeps current by
    ''' ending with Draw.
    ''' </summary>
    Public Overridable Sub Add(ByVal mText As String, mVariable As RulesFlowLayoutPanel.Variable)
        Dim to_add As New Node(mText, mVariable, Me.MyNotations)
        If to_add.IsComparisonOperator Then
            Dim bracket_count As Integer = Me.NoOfOpenBrackets
            If bracket_count > 0 Then
                For c As Integer = 0 To bracket_count - 1
                    Dim nde As New Node(")", Nothing, Me.MyNotations)
                    Me._nodes.Add(nde)
                Next
            End If
        End If
        Me._nodes.Add(to_add)
        Me.Draw()
    End Sub

    ''' <summary>
    ''' Surplus of "(" over ")" in the last SuperNode only; it can be negative when that side has
    ''' more closing brackets.
    ''' </summary>
    Public Overridable Function NoOfOpenBrackets() As Integer
        If Me._supers.Count = 0 Then Return 0
        Dim last As RulesFlowLayoutPanel.SuperNode = Me._supers(Me._supers.Count - 1)
        Dim open_bck_count As Integer = 0
        Dim close_bck_count As Integer = 0
        For c As Integer = 0 To last.Nodes.Count - 1
            If last.Nodes(c).IsOpenBracket Then
                open_bck_count += 1
            ElseIf last.Nodes(c).IsCloseBracket Then
                close_bck_count += 1
            End If
        Next
        Return open_bck_count - close_bck_count
    End Function

    ''' <summary>
    ''' Returns the formula after the given one, which for a clause is normally its logical
    ''' connector, or Nothing when the formula is last or not in the list.
    ''' </summary>
    Private Function GetSuffixFor(ByVal mFormula As RulesFlowLayoutPanel.Formula) As RulesFlowLayoutPanel.Formula
        Dim idx As Integer = Me._formulae.IndexOf(mFormula)
        If idx = -1 Then Return Nothing
        idx = idx + 1
        If idx >= Me._formulae.Count Then Return Nothing
        Return Me._formulae(idx)
    End Function

    ''' <summary>
    ''' Returns the formula before the given one, or Nothing when it is first or not in the list.
    ''' </summary>
    Private Function GetPrefixFor(ByVal mFormula As RulesFlowLayoutPanel.Formula) As RulesFlowLayoutPanel.Formula
        Dim idx As Integer = Me._formulae.IndexOf(mFormula)
        If idx = -1 Then Return Nothing
        idx = idx - 1
        If idx < 0 Then Return Nothing
        Return Me._formulae(idx)
    End Function

    ''' <summary>
    ''' Opens the expression builder for one variable side and, on OK, replaces that side's tokens
    ''' in place with the builder's result.
    ''' </summary>
    Private Sub Edit(ByVal btn As SelectableButton)
        If btn Is Nothing Then Exit Sub
        If Not TypeOf (btn.Tag) Is RulesFlowLayoutPanel.SuperNode Then Exit Sub
        Dim sn As RulesFlowLayoutPanel.SuperNode = CType(btn.Tag, RulesFlowLayoutPanel.SuperNode)
        ' Comparison and logical SuperNodes are changed through their combos, not here.
        If sn.SuperNodeType <> RulesFlowLayoutPanel.Operant.OperantTypeEnum.None Then Exit Sub

        Using builder As New frmExpressionBuilder(sn.Nodes, Me.MyNotations)
            If builder.ShowDialog <> DialogResult.OK Then Exit Sub
            ' New tokens go where the old side began; if its first token is not found in _nodes,
            ' they are appended at the end.
            Dim insertPoint As Integer = Me._nodes.Count
            If sn.Nodes.Count > 0 Then
                Dim idx As Integer = Me._nodes.IndexOf(sn.Nodes(0))
                If idx >= 0 Then insertPoint = idx
            End If
            For Each nde As RulesFlowLayoutPanel.Node In sn.Nodes
                Me._nodes.Remove(nde)
            Next
            ' The builder's resulting nodes are inserted where the old tokens were removed.
            Me._nodes.InsertRange(insertPoint, builder.builder.fp.Nodes)
        End Using
        ' A cancelled dialog leaves through Exit Sub inside the Using block, so neither the redraw
        ' nor Updated happens.
        Me.Draw()
        Me.OnUpdated()
    End Sub

    ''' <summary>
    ''' Empties the tokens and both derived lists, removes the drawn controls and raises Updated.
    ''' </summary>
    Public Overridable Sub Clear()
        Me._nodes.Clear()
        Me._supers.Clear()
        Me._formulae.Clear()
        Me.ClearControls()
        Me.OnUpdated()
    End Sub

    ''' <summary>
    ''' Removes the drawn controls. They are disposed, freeing their window handles, at the next
    ''' clearing or with the panel, because the control whose click or drag led here may still be
    ''' busy with it.
    ''' </summary>
    Protected Sub ClearControls()
        _cleared.ForEach(Sub(c) c.Dispose())
        ' ToList snapshots the children before Controls.Clear empties the collection.
        _cleared = Me.Controls.Cast(Of Control).ToList
        Me.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Disposes the controls parked by the last ClearControls; controls still on the panel are
    ''' disposed by the base class.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then _cleared.ForEach(Sub(c) c.Dispose())
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Adopts the caller's list itself, not a copy, so later changes by either side affect both,
    ''' and Draw may prune it.
    ''' </summary>
    Public Sub SetNodes(ByVal lst As List(Of RulesFlowLayoutPanel.Node))
        Me._nodes = lst
        Me.Draw()
    End Sub

    ''' <summary>
    ''' Strips a bracket pair that encloses a whole side, repeating until none is left; the nodes
    ''' leave both the side and _nodes. [(, (, a, +, b, ), )] becomes [a, +, b], while [(, a, ), +,
    ''' (, b, )] is kept because the first bracket closes at index 2.
    ''' </summary>
    Private Sub DeleteInoperatives(ByVal sn As RulesFlowLayoutPanel.SuperNode)
        If sn.Nodes.Count < 2 Then Exit Sub
        If (sn.Nodes(0).IsOpenBracket AndAlso sn.Nodes(sn.Nodes.Count - 1).IsCloseBracket) Then
            ' The pair is dropped only when the first "(" closes at the last node.
            Dim depth As Integer = 0
            For c As Integer = 0 To sn.Nodes.Count - 1
                If sn.Nodes(c).IsOpenBracket Then depth += 1
                If sn.Nodes(c).IsCloseBracket Then depth -= 1
                If depth = 0 AndAlso c < sn.Nodes.Count - 1 Then Exit Sub
            Next
            ' A side whose brackets do not balance keeps them, such as [(, (, a, )].
            If depth <> 0 Then Exit Sub
            Dim nde1 As RulesFlowLayoutPanel.Node = sn.Nodes(0)
            Dim nde2 As RulesFlowLayoutPanel.Node = sn.Nodes(sn.Nodes.Count - 1)
            Me._nodes.Remove(nde1)
            Me._nodes.Remove(nde2)
            sn.Nodes.Remove(nde1)
            sn.Nodes.Remove(nde2)
            DeleteInoperatives(sn)
        End If
    End Sub
    ''' <summary>
    ''' Strips a "(" opening the left side together with a ")" closing the right side, that is,
    ''' brackets wrapping a whole comparison, and repeats while HasSurroundingBracket still holds.
    ''' [(, a] &gt; [b, )] becomes a &gt; b.
    ''' </summary>
    Private Sub DeleteInoperatives(ByVal fml As RulesFlowLayoutPanel.Formula)
        If Not fml.HasSurroundingBracket Then Exit Sub
        Dim nde1 As RulesFlowLayoutPanel.Node = fml.Variables1.Nodes(0)
        Dim nde2 As RulesFlowLayoutPanel.Node = fml.Variables2.Nodes(fml.Variables2.Nodes.Count - 1)
        If nde1.IsOpenBracket AndAlso nde2.IsCloseBracket Then
            Me._nodes.Remove(nde1)
            fml.Variables1.Nodes.Remove(nde1)
            Me._nodes.Remove(nde2)
            fml.Variables2.Nodes.Remove(nde2)
            DeleteInoperatives(fml)
        End If
    End Sub
    ''' <summary>
    ''' Pass one removes empty pairs "( )"; pass two removes brackets around a single token "( x )";
    ''' finally at most one leading math, closing-bracket, logical or comparison token is dropped.
    ''' [(, ), a, &gt;, (, 5, )] becomes [a, &gt;, (, 5, )] after pass one and [a, &gt;, 5] after
    ''' pass two.
    ''' </summary>
    Protected Overridable Sub DeleteInoperatives()
        Dim lst As New List(Of RulesFlowLayoutPanel.Node)
        ' Matches are collected first and removed afterwards so the index scan is not disturbed;
        ' Remove takes the first occurrence, and Node does not override Equals here, so that is
        ' the first occurrence of the same object.
        For c As Integer = 0 To Me._nodes.Count - 2
            If Me._nodes(c).IsOpenBracket AndAlso Me._nodes(c + 1).IsCloseBracket Then
                lst.Add(Me._nodes(c))
                lst.Add(Me._nodes(c + 1))
            End If
        Next
        For Each nde As RulesFlowLayoutPanel.Node In lst
            Me._nodes.Remove(nde)
        Next
        For c As Integer = 0 To Me._nodes.Count - 3
            If Me._nodes(c).IsOpenBracket AndAlso Me._nodes(c + 2).IsCloseBracket Then
                lst.Add(Me._nodes(c))
                lst.Add(Me._nodes(c + 2))
            End If
        Next
        For Each nde As RulesFlowLayoutPanel.Node In lst
            Me._nodes.Remove(nde)
        Next
        ' Handles a single leading token that cannot start an expression, such as one left behind
        ' by a deletion.
        If Me._nodes.Count > 0 Then
            Dim nde As RulesFlowLayoutPanel.Node = Me._nodes(0)
            If nde.IsMathOperator Then Me._nodes.Remove(nde) : Exit Sub
            If nde.IsCloseBracket Then Me._nodes.Remove(nde) : Exit Sub
            If nde.IsLogicalOperator Then Me._nodes.Remove(nde) : Exit Sub
            If nde.IsComparisonOperator Then Me._nodes.Remove(nde) : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The order matters: tokens are pruned first, then SuperNodes are built, which may prune more,
    ''' then formulae, which may prune more, and only then are controls rebuilt from the final
    ''' model.
    ''' </summary>
    Public Overridable Sub Draw()
        Me._initDrawing = True
        Me.DeleteInoperatives()
        Me.CreateSupers()
        Me.CreateFormulae()
        ' Old controls go only after the model is rebuilt; each Formula then adds its controls
        ' straight to this panel.
        Me.ClearControls()
        For c As Integer = 0 To Me._formulae.Count - 1
            Me._formulae(c).Draw(Me)
        Next
        ' Asking for a position at the full display height scrolls to the bottom, so the newest
        ' tokens stay in view.
        Me.AutoScrollPosition = New Point(0, Me.DisplayRectangle.Height)
        Me._initDrawing = False
    End Sub

    ''' <summary>
    ''' Joins consecutive variable, math and bracket tokens into one SuperNode and gives each
    ''' comparison or logical token its own. Before every such separator, the pending run is added
    ''' even when empty. [a, +, b, &gt;, 5, AND, c] gives [a, +, b], [&gt;], [5], [AND], [c].
    ''' </summary>
    Private Sub CreateSupers()
        Me._supers.Clear()
        Dim current_list As New List(Of RulesFlowLayoutPanel.Node)
        For c As Integer = 0 To Me._nodes.Count - 1
            Dim nde As Node = Me._nodes(c)
            If nde.IsPartOfVariable Then
                current_list.Add(nde)
            Else
                ' The SuperNode constructor copies the list, so clearing current_list afterwards
                ' leaves the added SuperNode intact.
                Me._supers.Add(New SuperNode(current_list, Me.MyNotations))
                current_list.Clear()
                current_list.Add(nde)
                Me._supers.Add(New SuperNode(current_list, Me.MyNotations))
                current_list.Clear()
            End If
        Next
        If current_list.Count > 0 Then
            Me._supers.Add(New SuperNode(current_list, Me.MyNotations))
            current_list.Clear()
        End If
        ' Each call may remove bracket nodes from both the SuperNode and _nodes.
        For Each sn As SuperNode In Me._supers
            DeleteInoperatives(sn)
        Next
    End Sub
    ''' <summary>
    ''' Variable-type SuperNodes fill Variables1 and then Variables2, a comparison sets Comparison,
    ''' and a logical SuperNode closes the current formula and adds a separate formula holding only
    ''' that connector. The example from CreateSupers gives {[a, +, b], &gt;, [5]}, {AND}, {[c]}, so
    ''' clauses and connectors alternate in _formulae.
    ''' </summary>
    Private Sub CreateFormulae()
        Me._formulae.Clear()
        Dim current As New Formula
        For c As Integer = 0 To Me._supers.Count - 1
            Dim sn As SuperNode = Me._supers(c)
            Select Case sn.SuperNodeType
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.None
                    current.AddVariable(sn)
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Comparison
                    current.Comparison = sn
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Logical
                    Me._formulae.Add(current)
                    Dim fml As New Formula
                    fml.Logical = sn
                    Me._formulae.Add(fml)
                    current = New Formula
                Case Else
            End Select
        Next
        ' A trailing formula is added only if it received at least one part.
        If Not current.IsNothing Then Me._formulae.Add(current)
        For Each fml As Formula In Me._formulae
            DeleteInoperatives(fml)
        Next
    End Sub

    ''' <summary>
    ''' Moves the dragged clause together with its connector to sit around a SuperNode tagged on the
    ''' combo it was dropped on. With a following connector, the clause and connector go right after
    ''' the target's last node; otherwise the preceding connector and the clause go right before the
    ''' target's first node.
    ''' </summary>
    Private Sub DragUponCombo(fmlMoving As RulesFlowLayoutPanel.Formula, fmlSuffix As RulesFlowLayoutPanel.Formula, fmlPrefix As RulesFlowLayoutPanel.Formula, snDroppedUpon As RulesFlowLayoutPanel.SuperNode)
        If snDroppedUpon.Nodes.Count = 0 Then Exit Sub
        If Not fmlSuffix Is Nothing Then
            Dim lst As New List(Of RulesFlowLayoutPanel.Node)
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlMoving.GetAllSuperNodes
                lst.AddRange(mSn.Nodes)
            Next
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlSuffix.GetAllSuperNodes
                ' Leaving before anything is removed means dropping a clause onto its own
                ' connector changes nothing.
                If mSn Is snDroppedUpon Then Exit Sub
                lst.AddRange(mSn.Nodes)
            Next
            For Each nde As RulesFlowLayoutPanel.Node In lst
                Me._nodes.Remove(nde)
            Next
            ' The anchor is located after the removal, so its index already accounts for the nodes
            ' taken out.
            Dim prevNde As Node = snDroppedUpon.Nodes(snDroppedUpon.Nodes.Count - 1)
            Dim index As Integer = Me._nodes.IndexOf(prevNde)
            If index = -1 Then Exit Sub
            Me._nodes.InsertRange(index + 1, lst)
        ElseIf Not fmlPrefix Is Nothing Then
            Dim lst As New List(Of RulesFlowLayoutPanel.Node)
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlPrefix.GetAllSuperNodes
                If mSn Is snDroppedUpon Then Exit Sub
                lst.AddRange(mSn.Nodes)
            Next
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlMoving.GetAllSuperNodes
                lst.AddRange(mSn.Nodes)
            Next
            For Each nde As RulesFlowLayoutPanel.Node In lst
                Me._nodes.Remove(nde)
            Next
            Dim nxtNde As Node = snDroppedUpon.Nodes(0)
            Dim index As Integer = Me._nodes.IndexOf(nxtNde)
            If index = -1 Then Exit Sub
            Me._nodes.InsertRange(index, lst)
        End If
    End Sub

    ''' <summary>
    ''' Moves the dragged clause and its connector to just before the first token of the clause it
    ''' was dropped on. In [a, &gt;, 1, AND, b, &lt;, 2, OR, c, =, 3], dragging the first clause
    ''' onto the third gives [b, &lt;, 2, OR, a, &gt;, 1, AND, c, =, 3].
    ''' </summary>
    Private Sub DragUponPanel(fmlMoving As RulesFlowLayoutPanel.Formula, fmlSuffix As RulesFlowLayoutPanel.Formula, fmlPrefix As RulesFlowLayoutPanel.Formula, fmlDroppedUpon As RulesFlowLayoutPanel.Formula)
        Dim nde As RulesFlowLayoutPanel.Node = fmlDroppedUpon.GetFirstNode
        ' A connector formula has no first node, so dropping onto one does nothing here.
        If nde Is Nothing Then Exit Sub
        If Not fmlSuffix Is Nothing Then
            Dim lst As New List(Of RulesFlowLayoutPanel.Node)
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlMoving.GetAllSuperNodes
                lst.AddRange(mSn.Nodes)
            Next
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlSuffix.GetAllSuperNodes
                lst.AddRange(mSn.Nodes)
            Next
            For Each mNDE As RulesFlowLayoutPanel.Node In lst
                Me._nodes.Remove(mNDE)
            Next
            Dim index As Integer = Me._nodes.IndexOf(nde)
            If index = -1 Then Exit Sub
            Me._nodes.InsertRange(index, lst)
        ElseIf Not fmlPrefix Is Nothing Then
            Dim lst As New List(Of RulesFlowLayoutPanel.Node)
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlMoving.GetAllSuperNodes
                lst.AddRange(mSn.Nodes)
            Next
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlPrefix.GetAllSuperNodes
                lst.AddRange(mSn.Nodes)
            Next
            For Each mNDE As RulesFlowLayoutPanel.Node In lst
                Me._nodes.Remove(mNDE)
            Next
            Dim index As Integer = Me._nodes.IndexOf(nde)
            If index = -1 Then Exit Sub
            Me._nodes.InsertRange(index, lst)
        End If
    End Sub

    ''' <summary>
    ''' Moves the dragged clause and its connector to the end of _nodes. If the expression already
    ''' ends in a logical operator, the clause goes first, followed by its connector. Otherwise the
    ''' connector goes first so it joins the moved clause to the current last one: dragging the
    ''' first clause of [a, &gt;, 1, AND, b, &lt;, 2] gives [b, &lt;, 2, AND, a, &gt;, 1].
    ''' </summary>
    Private Sub DragOverToEnd(fmlMoving As RulesFlowLayoutPanel.Formula, fmlSuffix As RulesFlowLayoutPanel.Formula, fmlPrefix As RulesFlowLayoutPanel.Formula)
        If Me._formulae.Count = 0 Then Exit Sub
        Dim last As Formula = Me._formulae(Me._formulae.Count - 1)
        If Not last.Logical Is Nothing Then
            Dim lst As New List(Of RulesFlowLayoutPanel.Node)
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlMoving.GetAllSuperNodes
                lst.AddRange(mSn.Nodes)
            Next
            ' OnDragDrop passes a prefix only when there is no suffix, so at most one connector is
            ' gathered.
            If Not fmlSuffix Is Nothing Then
                For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlSuffix.GetAllSuperNodes
                    lst.AddRange(mSn.Nodes)
                Next
            End If
            If Not fmlPrefix Is Nothing Then
                For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlPrefix.GetAllSuperNodes
                    lst.AddRange(mSn.Nodes)
                Next
            End If
            For Each nde As RulesFlowLayoutPanel.Node In lst
                Me._nodes.Remove(nde)
            Next
            Me._nodes.AddRange(lst)
        Else
            Dim lst As New List(Of RulesFlowLayoutPanel.Node)
            If Not fmlSuffix Is Nothing Then
                For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlSuffix.GetAllSuperNodes
                    lst.AddRange(mSn.Nodes)
                Next
            End If
            If Not fmlPrefix Is Nothing Then
                For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlPrefix.GetAllSuperNodes
                    lst.AddRange(mSn.Nodes)
                Next
            End If
            For Each mSn As RulesFlowLayoutPanel.SuperNode In fmlMoving.GetAllSuperNodes
                lst.AddRange(mSn.Nodes)
            Next
            For Each nde As RulesFlowLayoutPanel.Node In lst
                Me._nodes.Remove(nde)
            Next
            Me._nodes.AddRange(lst)
        End If
    End Sub

    ''' <summary>
    ''' After a redraw the Formula objects are new, so the panel is found by comparing node identity
    ''' through IsEquivalent.
    ''' </summary>
    Private Function FindEquivalentPanel(ByVal fml As RulesFlowLayoutPanel.Formula) As SelectablePanel
        For Each ctrl As Control In Me.GetAllControls(Me)
            If TypeOf (ctrl) Is SelectablePanel AndAlso TypeOf (ctrl.Tag) Is RulesFlowLayoutPanel.Formula Then
                Dim mfml As Formula = CType(ctrl.Tag, Formula)
                If fml.IsEquivalent(mfml) Then
                    Return CType(ctrl, SelectablePanel)
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Accepts only a clause panel that is a direct child of this panel. It finds the control under
    ''' the drop point, takes the clause's connector, moves the tokens, redraws and reselects the
    ''' moved clause. GetChildAtPoint looks only at direct children, so the target is a clause
    ''' panel, a logical combo or nothing.
    ''' </summary>
    Protected Overrides Sub OnDragDrop(drgevent As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragDrop(drgevent)

        Dim mPanel As SelectablePanel = DirectCast(drgevent.Data.GetData(GetType(SelectablePanel)), SelectablePanel)
        If mPanel Is Nothing Then Exit Sub
        If Not mPanel.Parent Is Me Then Exit Sub
        mPanel.DisposeDragCursor()
        If Not TypeOf (mPanel.Tag) Is RulesFlowLayoutPanel.Formula Then Exit Sub
        Dim fml As Formula = CType(mPanel.Tag, Formula)

        ' Children are centred with large side margins, so the hit test uses the horizontal middle
        ' rather than the cursor's X.
        Dim midX As Integer = (Me.Width / 2)
        Dim drgPT As Point = Me.PointToClient(New Point(drgevent.X, drgevent.Y))
        drgPT = New Point(midX, drgPT.Y)
        Dim ctrl As Control = Me.GetChildAtPoint(drgPT)

        ' Retries 10 pixels lower in case the drop fell in the margin gap between two children.
        If ctrl Is Nothing Then
            drgPT = New Point(drgPT.X, drgPT.Y + 10)
            ctrl = Me.GetChildAtPoint(drgPT)
        End If

        ' With False, GetChildIndex returns -1 for a control that is not a child, including
        ' Nothing, instead of throwing.
        Dim ctrlIndex As Integer = Me.Controls.GetChildIndex(ctrl, False)
        Dim pnlIndex As Integer = Me.Controls.GetChildIndex(mPanel, False)

        ' Dropping a panel onto itself changes nothing.
        If ctrlIndex = pnlIndex Then Exit Sub

        ' The connector is the formula after the clause, or failing that the one before; a lone
        ' clause has neither, and only its own tokens move.
        Dim sfml As Formula = GetSuffixFor(fml)
        Dim pfml As Formula = Nothing
        If sfml Is Nothing Then
            pfml = GetPrefixFor(fml)
        End If

        If TypeOf ctrl Is SelectableComboBox Then
            If TypeOf (ctrl.Tag) Is RulesFlowLayoutPanel.SuperNode Then
                DragUponCombo(fml, sfml, pfml, CType(ctrl.Tag, RulesFlowLayoutPanel.SuperNode))
            End If
        ElseIf TypeOf ctrl Is SelectablePanel Then
            If TypeOf (ctrl.Tag) Is RulesFlowLayoutPanel.Formula Then
                DragUponPanel(fml, sfml, pfml, CType(ctrl.Tag, RulesFlowLayoutPanel.Formula))
            End If
        ElseIf ctrl Is Nothing Then
            DragOverToEnd(fml, sfml, pfml)
        End If

        ' The redraw replaces every Formula, so the moved clause and its connector are reselected
        ' by equivalence; the False passed to SetSelected only stops it scrolling.
        Me.Draw()
        Dim mPnl As SelectablePanel = Me.FindEquivalentPanel(fml)
        If Not mPnl Is Nothing Then mPnl.SetSelection(True)
        If Not sfml Is Nothing Then Me.SetSelected(sfml, False)
        If Not pfml Is Nothing Then Me.SetSelected(pfml, False)
    End Sub

    ''' <summary>
    ''' Finds the first control, in GetAllControls order, whose Tag is the given object. For a
    ''' Formula, it also matches a control whose Formula has the same nodes, or a combo whose
    ''' SuperNode matches the formula's only comparison or logical part. Buttons and combos are
    ''' marked selected; a matching panel is returned but not marked. Returns Nothing when nothing
    ''' matches.
    ''' </summary>
    Public Function SetSelected(ByVal tag As Object, scrollTo As Boolean) As Control
        If tag Is Nothing Then Return Nothing
        For Each ctrl As Control In Me.GetAllControls(Me)
            Dim found_it As Boolean = False
            If ctrl.Tag Is tag Then
                found_it = True
            ElseIf TypeOf (tag) Is RulesFlowLayoutPanel.Formula Then
                If TypeOf (ctrl.Tag) Is RulesFlowLayoutPanel.Formula Then
                    If CType(tag, Formula).IsEquivalent(CType(ctrl.Tag, Formula)) Then
                        found_it = True
                    End If
                ElseIf TypeOf (ctrl.Tag) Is RulesFlowLayoutPanel.SuperNode Then
                    If CType(tag, Formula).IsEquivalent(CType(ctrl.Tag, SuperNode)) Then
                        found_it = True
                    End If
                End If
            End If
            If found_it = True Then
                If TypeOf ctrl Is SelectableButton Then
                    CType(ctrl, SelectableButton).SetSelection(True)
                ElseIf TypeOf ctrl Is SelectableComboBox Then
                    CType(ctrl, SelectableComboBox).SetSelected(True)
                End If
                If scrollTo Then Me.ScrollControlIntoView(ctrl)
                Return ctrl
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Shows a move cursor for any data; OnDragDrop decides what is accepted.
    ''' </summary>
    Protected Overrides Sub OnDragEnter(drgevent As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragEnter(drgevent)
        drgevent.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Wraps rather than cuts: it breaks at the last space within the first _longestText + 1
    ''' characters and repeats on the rest. With the limit of 30, "alpha beta gamma delta epsilon
    ''' zeta eta" (39 characters) breaks at the space at index 30, giving "alpha beta gamma delta
    ''' epsilon" and then "zeta eta", which is short enough to be returned trimmed.
    ''' </summary>
    Public Shared Function TruncateLongText(ByVal mText As String) As String
        If mText.Count < _longestText Then Return mText.Trim
        Try
            Dim idx As Integer = -1
            For c As Integer = 0 To Math.Min(_longestText, mText.Count - 1)
                If mText(c) = " "c Then
                    idx = c
                End If
            Next
            ' Text with no space in range is returned whole, however long.
            If idx = -1 Then Return mText
            Dim text1 As String = mText.Substring(0, idx)
            If idx + 1 > mText.Count Then Return mText
            Dim text2 As String = TruncateLongText(mText.Substring(idx + 1))
            Return text1 & ControlChars.NewLine & text2

        Catch ex As Exception
        End Try
        Return mText
    End Function

    ''' <summary>
    ''' Walks up the Parent chain, starting with ctrl itself, to the nearest RulesFlowLayoutPanel,
    ''' returning Nothing at the top.
    ''' </summary>
    Public Shared Function GetParentLayout(ByVal ctrl As Control) As RulesFlowLayoutPanel
        If ctrl Is Nothing Then Return Nothing
        If TypeOf ctrl Is RulesFlowLayoutPanel Then
            Return CType(ctrl, RulesFlowLayoutPanel)
        End If
        Return RulesFlowLayoutPanel.GetParentLayout(ctrl.Parent)
    End Function

    ''' <summary>
    ''' Lists one token text per line. It is declared Overloads, not Overrides, so a call through an
    ''' Object or Control reference returns the base text instead.
    ''' </summary>
    Public Overloads Function ToString() As String
        Dim sb As New System.Text.StringBuilder
        For Each nde As Node In Me._nodes
            sb.AppendLine(nde.Text)
        Next
        Return sb.ToString
    End Function

#Region "Node Class"

    ''' <summary>
    ''' A single token: either a Variable, or operator or bracket text classified by an Operant.
    ''' </summary>
    Public Class Node

    #Region "Class-Level Fields"

        Private _text As String
        Private _variable As Variable = Nothing
        Private _operant As Operant = Nothing

    #End Region

    #Region "Constructors"
        ''' <summary>
        ''' An Operant is built only when there is no Variable, so a variable node has Operant
        ''' Nothing and all operator checks return False for it.
        ''' </summary>
        Public Sub New(ByVal mText As String, mvariable As RulesFlowLayoutPanel.Variable, mNotations As Notations)
            If mvariable Is Nothing Then
                Dim ope As New Operant(mText, mNotations)
                Me._operant = ope
            End If
            Me._text = mText
            Me._variable = mvariable
        End Sub

    #End Region

    #Region "Public Properties"
        ''' <summary>
        ''' Variables, math operators and brackets belong to a side; comparison and logical tokens,
        ''' as well as text Notations does not recognise, act as separators in CreateSupers.
        ''' </summary>
        Public Function IsPartOfVariable() As Boolean
            If Not Me._variable Is Nothing Then Return True
            If Not Me._operant Is Nothing AndAlso Me._operant.OperantType = Operant.OperantTypeEnum.Math Then Return True
            If Not Me._operant Is Nothing AndAlso Me._operant.OperantType = Operant.OperantTypeEnum.Bracket Then Return True
            Return False
        End Function
        Public ReadOnly Property Variable() As RulesFlowLayoutPanel.Variable
            Get
                Return Me._variable
            End Get
        End Property

        Public ReadOnly Property Operant() As RulesFlowLayoutPanel.Operant
            Get
                Return Me._operant
            End Get
        End Property

        Public ReadOnly Property Text() As String
            Get
                Return Me._text
            End Get
        End Property

        Public ReadOnly Property DisplayText() As String
            Get
                ' Math operators are framed with dashes, so "+" shows as "--+--", setting them
                ' apart from operand lines in a side's button text.
                If Me.IsMathOperator Then Return String.Format("--{0}--", Me.Text)
                Return Me.Text
            End Get
        End Property

        Public ReadOnly Property IsOpenBracket() As Boolean
            Get
                ' Decided by text alone, so a variable whose text is "(" also counts as a bracket.
                Return Me._text = "("
            End Get
        End Property

        Public ReadOnly Property IsCloseBracket() As Boolean
            Get
                Return Me._text = ")"
            End Get
        End Property

        Public ReadOnly Property IsComparisonOperator() As Boolean
            Get
                If Me._operant Is Nothing Then Return False
                Return (Me._operant.OperantType = Operant.OperantTypeEnum.Comparison)
            End Get
        End Property

        Public ReadOnly Property IsLogicalOperator() As Boolean
            Get
                If Me._operant Is Nothing Then Return False
                Return (Me._operant.OperantType = Operant.OperantTypeEnum.Logical)
            End Get
        End Property

        Public ReadOnly Property IsMathOperator() As Boolean
            Get
                If Me._operant Is Nothing Then Return False
                Return (Me._operant.OperantType = Operant.OperantTypeEnum.Math)
            End Get
        End Property

        Public ReadOnly Property IsNumeric() As Boolean
            Get
                Dim txt As String = Me.Text
                Dim flt As Single = 0
                ' Single.TryParse uses the current culture, so the decimal separator accepted
                ' depends on the machine settings.
                Return Single.TryParse(txt, flt)
            End Get
        End Property

        Public ReadOnly Property IsOperant() As Boolean
            Get
                If Not Me._operant Is Nothing Then
                    ' Math, comparison and logical operators count; brackets and unrecognised text
                    ' do not.
                    For Each c As Operant.OperantTypeEnum In {Operant.OperantTypeEnum.Math, Operant.OperantTypeEnum.Comparison, Operant.OperantTypeEnum.Logical}
                        If c = Me._operant.OperantType Then Return True
                    Next
                End If
                Return False
            End Get
        End Property

        Public ReadOnly Property IsBoolean() As Boolean
            Get
                ' Only variable nodes can be boolean, and Notations decides which symbols are.
                If Me._variable Is Nothing Then
                    Return False
                Else
                    Return Me._variable.IsBoolean
                End If
            End Get
        End Property

    #End Region

    #Region "Public Methods"

        Public Sub ResetOperant(ByVal mText As String)
            If Me._operant Is Nothing Then Exit Sub
            ' The node text changes only when the Operant accepts the new text, which must be in
            ' the same category.
            If Me._operant.Reset(mText) Then Me._text = mText
        End Sub
        Public Sub ResetVariable(ByVal mVar As RulesFlowLayoutPanel.Variable)
            ' Turns the node into a variable node: the operant is dropped, so every operator check
            ' now returns False.
            Me._text = mVar.Text
            Me._variable = mVar
            Me._operant = Nothing
        End Sub

    #End Region

    #Region "Overrides"

        ''' <summary>
        ''' Writes the chosen operator back into this node when its combo changes; nothing is
        ''' redrawn and Updated is not raised.
        ''' </summary>
        Private Sub ComboSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not TypeOf (sender) Is SelectableComboBox Then Exit Sub
            Dim cmb As SelectableComboBox = CType(sender, SelectableComboBox)
            If Not TypeOf (cmb.Tag) Is RulesFlowLayoutPanel.Node Then Exit Sub
            Dim nde As RulesFlowLayoutPanel.Node = CType(cmb.Tag, RulesFlowLayoutPanel.Node)
            If Not nde Is Me Then Exit Sub
            Me.ResetOperant(cmb.Text)
        End Sub

        ''' <summary>
        ''' Draws one token into pnl and returns the panel the next token should go into. "(" adds a
        ''' nested bordered panel and returns it, ")" returns the parent to step back out, and other
        ''' tokens add a control and return pnl unchanged. The caller must pass the returned panel
        ''' to the next call for nesting to work.
        ''' </summary>
        Public Function DrawExpression(ByVal pnl As FlowLayoutPanel, ByVal mTopParent As RulesFlowLayoutPanel) As FlowLayoutPanel
            If Me.IsOpenBracket Then
                Dim nested As New SelectablePanel
                AddHandler nested.Click, AddressOf mTopParent.PanelClicked
                nested.Tag = Me
                nested.FlowDirection = Windows.Forms.FlowDirection.TopDown
                nested.WrapContents = False
                ' A nested panel on the top-level panel leaves room for the vertical scroll bar;
                ' deeper ones only lose 8 pixels.
                If pnl Is mTopParent Then
                    nested.Size = New System.Drawing.Size(pnl.Size.Width - 10 - SystemInformation.VerticalScrollBarWidth, 10)
                Else
                    nested.Size = New System.Drawing.Size(pnl.Size.Width - 8, 10)
                End If
                nested.BorderStyle = BorderStyle.FixedSingle
                pnl.Controls.Add(nested)
                Return nested
            ElseIf Me.IsCloseBracket Then
                Dim parent As Control = pnl.Parent
                If TypeOf (parent) Is FlowLayoutPanel Then
                    Return parent
                Else
                    Return mTopParent
                End If
            Else
                If Me.IsOperant Then
                    Dim nwCmb As New SelectableComboBox
                    nwCmb.DropDownStyle = ComboBoxStyle.DropDownList
                    nwCmb.FlatStyle = FlatStyle.Flat
                    ' The combo is filled with the math operators, and this node's text is
                    ' preselected.
                    nwCmb.AutoSetItemsAndWidth(mTopParent.MyNotations.MathOperators, Me.Text, mTopParent.MyNotations.ComboWidthForMathOperators)
                    nwCmb.Tag = Me
                    pnl.Controls.Add(nwCmb)
                    nwCmb.Padding = New Windows.Forms.Padding(RulesFlowLayoutPanel.HorizontalPadding, 0, RulesFlowLayoutPanel.HorizontalPadding, 0)
                    Dim wDif As Integer
                    If TypeOf (pnl) Is SelectablePanel Then
                        ' Equal left and right margins centre the control; a 300-pixel
                        ' SelectablePanel with an 80-pixel combo gives 110 on each side.
                        wDif = (pnl.Width - nwCmb.Width) / 2
                    Else
                        wDif = (pnl.Width - nwCmb.Width - SystemInformation.VerticalScrollBarWidth) / 2
                    End If
                    nwCmb.Margin = New Windows.Forms.Padding(wDif, 0, wDif, 0)
                    AddHandler nwCmb.SelectedIndexChanged, AddressOf Me.ComboSelectedIndexChanged
                    If TypeOf (pnl) Is SelectablePanel Then
                        ' The enclosing panel grows to the bottom of the new control.
                        CType(pnl, SelectablePanel).SetHeight(nwCmb.Bottom)
                    End If
                Else
                    ' Other tokens become draggable buttons showing the wrapped text, with a
                    ' drop-down cue shown on mouse enter.
                    Dim nwBtn As New SelectableButton
                    AddHandler nwBtn.Click, AddressOf mTopParent.ItemClicked
                    AddHandler nwBtn.DropDownRequest, AddressOf mTopParent.ItemDropDownRequest
                    AddHandler nwBtn.DeleteRequest, AddressOf mTopParent.DeleteLabelRequested
                    nwBtn.Tag = Me
                    nwBtn.Text = RulesFlowLayoutPanel.TruncateLongText(Me.Text)
                    nwBtn.Padding = New Windows.Forms.Padding(RulesFlowLayoutPanel.HorizontalPadding, 0, RulesFlowLayoutPanel.HorizontalPadding, 0)
                    nwBtn.AutoSize = True
                    nwBtn.TextAlign = ContentAlignment.MiddleCenter
                    nwBtn.ActionCue = SelectableButton.ActionCueType.DropDown Or SelectableButton.ActionCueType.CueOnlyOnMouseEnter
                    pnl.Controls.Add(nwBtn)
                    nwBtn.IsDraggable = True
                    Dim wDif As Integer
                    If TypeOf (pnl) Is SelectablePanel Then
                        wDif = (pnl.Width - nwBtn.Width) / 2
                    Else
                        wDif = (pnl.Width - nwBtn.Width - SystemInformation.VerticalScrollBarWidth) / 2
                    End If
                    nwBtn.Margin = New Windows.Forms.Padding(wDif, RulesFlowLayoutPanel.VerticalMargin, wDif, RulesFlowLayoutPanel.VerticalMargin)
                    If TypeOf (pnl) Is SelectablePanel Then
                        CType(pnl, SelectablePanel).SetHeight(nwBtn.Bottom)
                    End If
                End If
                Return pnl
            End If
        End Function
    #End Region

    #Region "Clone"

        ''' <summary>
        ''' Parameterless and private so Clone can build an empty node and fill its fields.
        ''' </summary>
        Private Sub New()
        End Sub
        ''' <summary>
        ''' Copies the text and clones the Variable and Operant, so changing the copy leaves the
        ''' original untouched.
        ''' </summary>
        Public Function Clone() As RulesFlowLayoutPanel.Node
            Dim nde As New RulesFlowLayoutPanel.Node
            nde._text = Me._text
            Dim vr As Variable = Nothing
            If Not Me._variable Is Nothing Then vr = Me._variable.Clone
            nde._variable = vr
            Dim op As Operant = Nothing
            If Not Me._operant Is Nothing Then op = Me._operant.Clone
            nde._operant = op
            Return nde
        End Function

    #End Region

    End Class

#End Region

#Region "SuperNode Class"

    Public Class SuperNode
        'This class represents a list of nodes that make 
        'up either a complete or part of a variable

        #Region "Class-Level Fields"

        ''' <summary>
        ''' Holds its own list, separate from _nodes, although the Node objects are shared with it.
        ''' </summary>
        Private _nodes As List(Of RulesFlowLayoutPanel.Node)
        Private _notations As Notations

        #End Region

        #Region "Constructor"

        ''' <summary>
        ''' Copies the given list, so the caller may clear or reuse its list afterwards, as
        ''' CreateSupers does.
        ''' </summary>
        Public Sub New(mList As List(Of RulesFlowLayoutPanel.Node), mNotations As Notations)
            Me._notations = mNotations
            Dim lst As New List(Of RulesFlowLayoutPanel.Node)
            For c As Integer = 0 To mList.Count - 1
                lst.Add(mList(c))
            Next
            Me._nodes = lst

        End Sub

        #End Region

        #Region "Property"

        Public ReadOnly Property Nodes() As List(Of RulesFlowLayoutPanel.Node)
            Get
                Return Me._nodes
            End Get
        End Property

        ''' <summary>
        ''' A single variable gives None and a single comparison or logical token gives that type.
        ''' Any run of two or more tokens gives None, and so does an empty list, since Nothing for
        ''' an enum is its zero value. A lone math or bracket token reaches the end of the getter
        ''' and also yields the default None.
        ''' </summary>
        Public ReadOnly Property SuperNodeType() As Operant.OperantTypeEnum
            Get
                If Me._nodes.Count = 0 Then Return Nothing
                If Me._nodes.Count = 1 Then
                    Dim nde As Node = Me._nodes(0)
                    If Not nde.Variable Is Nothing Then
                        Return Operant.OperantTypeEnum.None
                    Else
                        If nde.Operant.OperantType = Operant.OperantTypeEnum.Comparison Then
                            Return Operant.OperantTypeEnum.Comparison
                        ElseIf nde.Operant.OperantType = Operant.OperantTypeEnum.Logical Then
                            Return Operant.OperantTypeEnum.Logical
                        End If
                    End If
                Else
                    Return Operant.OperantTypeEnum.None
                End If
            End Get
        End Property

        #End Region

        #Region "Public Methods"

        ''' <summary>
        ''' Inside brackets, the next piece stays on the same line and ")" is appended directly; all
        ''' other pieces start a new line. [(, a, +, b, )] gives "(a", "--+--" and "b)" on three
        ''' lines.
        ''' </summary>
        Public Overrides Function ToString() As String
            If Me._nodes.Count = 1 Then
                Return Me._nodes(0).DisplayText
            Else
                Dim mStr As String = ""
                For c As Integer = 0 To Me._nodes.Count - 1
                    If c = 0 Then
                        mStr = RulesFlowLayoutPanel.TruncateLongText(Me._nodes(c).DisplayText)
                    Else
                        If Me._nodes(c - 1).Text = "(" Then
                            mStr = mStr & RulesFlowLayoutPanel.TruncateLongText(Me._nodes(c).DisplayText)
                        ElseIf Me._nodes(c).Text = ")" Then
                            mStr = mStr & Me._nodes(c).DisplayText
                        Else
                            mStr = mStr & ControlChars.NewLine & RulesFlowLayoutPanel.TruncateLongText(Me._nodes(c).DisplayText)
                        End If
                    End If
                Next
                Return mStr
            End If
        End Function

        ''' <summary>
        ''' Draws the whole side as one button carrying the SuperNode; double-click or the edit cue
        ''' opens Edit.
        ''' </summary>
        Public Sub Draw(ByVal pnl As FlowLayoutPanel, ByVal mParent As RulesFlowLayoutPanel)
            Dim btn As New SelectableButton
            AddHandler btn.Click, AddressOf mParent.ItemClicked
            AddHandler btn.DoubleClick, AddressOf mParent.ItemEditRequest
            AddHandler btn.EditRequest, AddressOf mParent.ItemEditRequest
            AddHandler btn.DropDownRequest, AddressOf mParent.ItemDropDownRequest
            btn.Tag = Me
            btn.Text = RulesFlowLayoutPanel.TruncateLongText(Me.ToString)
            btn.Padding = New Windows.Forms.Padding(RulesFlowLayoutPanel.HorizontalPadding, 0, RulesFlowLayoutPanel.HorizontalPadding, 0)
            btn.AutoSize = True
            btn.TextAlign = ContentAlignment.MiddleCenter
            btn.ActionCue = SelectableButton.ActionCueType.Edit Or SelectableButton.ActionCueType.CueOnlyOnMouseEnter
            pnl.Controls.Add(btn)
            ' Centres the button with equal side margins, as in Node.DrawExpression.
            Dim wDif As Integer = (pnl.Width - btn.Width) / 2
            btn.Margin = New Windows.Forms.Padding(wDif, RulesFlowLayoutPanel.VerticalMargin, wDif, RulesFlowLayoutPanel.VerticalMargin)
            ' Grows the clause panel to fit the button plus 5 pixels.
            pnl.Height = btn.Bottom + 5
        End Sub

        ''' <summary>
        ''' Changes the single logical token only when this is a logical SuperNode, the text is a
        ''' logical operator and there is exactly one node.
        ''' </summary>
        Public Sub ResetLogical(ByVal mText As String)
            If Me.SuperNodeType <> Operant.OperantTypeEnum.Logical Then Exit Sub
            If Not Me._notations.IsLogicalOperator(mText) Then Exit Sub
            If Me._nodes.Count <> 1 Then Exit Sub
            Dim nde As Node = Me._nodes(0)
            nde.ResetOperant(mText)
        End Sub
        ''' <summary>
        ''' Same guards as ResetLogical, for a comparison token.
        ''' </summary>
        Public Sub ResetComparison(ByVal mText As String)
            If Me.SuperNodeType <> Operant.OperantTypeEnum.Comparison Then Exit Sub
            If Not Me._notations.IsComparisonOperator(mText) Then Exit Sub
            If Me._nodes.Count <> 1 Then Exit Sub
            Dim nde As Node = Me._nodes(0)
            nde.ResetOperant(mText)
        End Sub

        ''' <summary>
        ''' True only for a side made of exactly one boolean variable.
        ''' </summary>
        Public Function IsBooleanExpression() As Boolean
            If Me._nodes.Count <> 1 Then Return False
            Dim nde As Node = Me._nodes(0)
            Return nde.IsBoolean
        End Function


        ''' <summary>
        ''' Surplus of "(" over ")" in this side; negative when closing brackets outnumber opening
        ''' ones.
        ''' </summary>
        Public Function NoOfOpenBrackets() As Integer
            Dim open_bck_count As Integer = 0
            Dim close_bck_count As Integer = 0
            For c As Integer = 0 To Me._nodes.Count - 1
                If Me._nodes(c).IsOpenBracket Then
                    open_bck_count += 1
                ElseIf Me._nodes(c).IsCloseBracket Then
                    close_bck_count += 1
                End If
            Next
            Return open_bck_count - close_bck_count
        End Function

        ''' <summary>
        ''' A side is complete when it is non-empty, does not end in an operator and leaves no
        ''' bracket open.
        ''' </summary>
        Public Function CanFinish() As Boolean
            If Me._nodes.Count = 0 Then Return False
            Dim last As RulesFlowLayoutPanel.Node = Me._nodes(Me._nodes.Count - 1)
            If last.IsOperant Then Return False
            If Me.NoOfOpenBrackets > 0 Then Return False
            Return True
        End Function
        ''' <summary>
        ''' Compares node objects in order, not their text, so SuperNodes from different Draw passes
        ''' match when built from the same tokens.
        ''' </summary>
        Public Function IsEquivalent(ByVal other As SuperNode) As Boolean
            If other Is Nothing Then Return False
            If Me._nodes.Count <> other.Nodes.Count Then Return False
            For c As Integer = 0 To Me._nodes.Count - 1
                If Not Me._nodes(c) Is other._nodes(c) Then Return False
            Next
            Return True
        End Function


        #End Region

    End Class

#End Region

#Region "Variable Class"

    ''' <summary>
    ''' A symbol optionally followed by instruments; Text joins them with " of ", so symbol "price"
    ''' with instruments x and y reads "price of x of y".
    ''' </summary>
    Public Class Variable

        #Region "Class-Level Fields"

        Private _symbol As String = ""
        Private _myInstruments As New List(Of String)
        ''' <summary>
        ''' Optional button made visible only while Text is non-empty; Clone passes Nothing.
        ''' </summary>
        Private _btnDone As System.Windows.Forms.Button = Nothing
        Private _notations As Notations
#End Region

        #Region "Constructor"

        Public Sub New(ByVal mBtnDone As System.Windows.Forms.Button, mNotations As Notations)
            Me._notations = mNotations
            Me._btnDone = mBtnDone
            Me.ShowLabel()
        End Sub
        Private Sub ShowLabel()
            If Not Me._btnDone Is Nothing Then
                If Me.Text = "" Then
                    Me._btnDone.Visible = False
                Else
                    Me._btnDone.Visible = True
                End If
            End If
        End Sub
        ''' <summary>
        ''' Replaces the symbol, drops every instrument and updates the button.
        ''' </summary>
        Public Sub SetText(ByVal mText As String)
            'Set the text in the variable
            Me._myInstruments.Clear()
            Me._symbol = mText
            Me.ShowLabel()
        End Sub
        #End Region

        #Region "Properties"

        Public ReadOnly Property IsBoolean() As Boolean
            Get
                Return Me._notations.IsBoolean(Me._symbol)
            End Get
        End Property

        Public ReadOnly Property IsNumeric() As Boolean
            Get
                Dim flt As Single = 0
                Return Single.TryParse(Me._symbol, flt)
            End Get
        End Property

        Public ReadOnly Property IsUnary() As Boolean
            Get
                Return Me._notations.IsUnary(Me._symbol)
            End Get
        End Property

        Public ReadOnly Property IsOpenBracket() As Boolean
            Get
                Return Me._symbol = "("
            End Get
        End Property
        ''' <summary>
        ''' Ignored for numeric, unary or boolean symbols; otherwise appended and the button is
        ''' updated.
        ''' </summary>
        Public Sub AddInstrument(ByVal instr As String)
            If Me.IsNumeric Then Exit Sub
            If Me.IsUnary Then Exit Sub
            If Me.IsBoolean Then Exit Sub
            Me._myInstruments.Add(instr)
            Me.ShowLabel()
        End Sub

        Public ReadOnly Property Text() As String
            Get
                Dim mStr As String = Me._symbol
                For c As Integer = 0 To Me._myInstruments.Count - 1
                    mStr = mStr & " of " & Me._myInstruments(c)
                Next
                Return mStr
            End Get
        End Property

        ''' <summary>
        ''' False for unary, numeric, boolean, empty and "(" symbols. With no instruments yet, it is
        ''' True unless Notations lists the symbol as one without an instrument. With instruments,
        ''' it returns instrumentHasInstrument, which returns True.
        ''' </summary>
        Public ReadOnly Property HasInstrument() As Boolean
            Get
                If Me.IsUnary Then Return False
                If Me.IsNumeric Then Return False
                If Me.IsBoolean Then Return False
                If Me._symbol = "" Then Return False
                If Me._symbol = "(" Then Return False
                If Me._myInstruments.Count = 0 Then
                    If Me._notations.IsSymbolWithoutInstrument(Me._symbol) Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return instrumentHasInstrument()
                End If
            End Get
        End Property

        Private Function instrumentHasInstrument() As Boolean
            Return True

        End Function

        ''' <summary>
        ''' Empties the symbol and instruments without touching the button.
        ''' </summary>
        Public Sub Clear()
            Me._myInstruments.Clear()
            Me._symbol = ""
        End Sub

        ''' <summary>
        ''' Returns the live list, so changes made through it bypass the button update in
        ''' AddInstrument.
        ''' </summary>
        Public ReadOnly Property MyInstruments() As List(Of String)
            Get
                Return Me._myInstruments
            End Get
        End Property

        ''' <summary>
        ''' Copies the symbol and instruments into a Variable with no button.
        ''' </summary>
        Public Function Clone() As RulesFlowLayoutPanel.Variable
            Dim vr As New RulesFlowLayoutPanel.Variable(Nothing, Me._notations)
            vr._symbol = Me._symbol
            For Each s As String In Me._myInstruments
                vr._myInstruments.Add(s)
            Next
            Return vr
        End Function

        Public ReadOnly Property Symbol() As String
            Get
                Return Me._symbol
            End Get
        End Property

        #End Region

    End Class

#End Region

#Region "Operant Class"

    ''' <summary>
    ''' Classifies operator text into a category and only allows replacement text from that same
    ''' category.
    ''' </summary>
    Public Class Operant

        #Region "Enumerations"

        ''' <summary>
        ''' None marks text that Notations does not recognise as an operator and that is not a
        ''' bracket.
        ''' </summary>
        Enum OperantTypeEnum
            None = 0
            Math = 1
            Comparison = 2
            Logical = 3
            Bracket = 4
        End Enum

        #End Region

        #Region "Class-Level Fields"

        Private _text As String
        Private _operantType As OperantTypeEnum = RulesFlowLayoutPanel.Operant.OperantTypeEnum.None
        Private _notations As Notations

        #End Region

        #Region "Constructor"

        Public Sub New(ByVal mText As String, mNotations As Notations)
            Me._notations = mNotations
            Me._text = mText
            ' Checks run in order math, comparison, logical, bracket, so text recognised in more
            ' than one category takes the first match.
            If Me._notations.IsMathOperator(mText) Then
                Me._operantType = OperantTypeEnum.Math
            ElseIf Me._notations.IsComparisonOperator(mText) Then
                Me._operantType = OperantTypeEnum.Comparison
            ElseIf Me._notations.IsLogicalOperator(mText) Then
                Me._operantType = OperantTypeEnum.Logical
            ElseIf mText = "(" Then
                Me._operantType = OperantTypeEnum.Bracket
            ElseIf mText = ")" Then
                Me._operantType = OperantTypeEnum.Bracket
            End If
        End Sub

        #End Region

        #Region "Properties"

        Public ReadOnly Property Text() As String
            Get
                Return Me._text
            End Get
        End Property
        Public ReadOnly Property OperantType() As OperantTypeEnum
            Get
                Return Me._operantType
            End Get
        End Property

        #End Region

        #Region "Member Methods"

        ''' <summary>
        ''' Accepts new text only from the same category and reports whether it did; brackets and
        ''' None never change. Node.ResetOperant uses the result to keep its own text in step.
        ''' </summary>
        Public Function Reset(ByVal mText As String) As Boolean
            Select Case Me._operantType
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Logical
                    If Not Me._notations.IsLogicalOperator(mText) Then Return False
                    Me._text = mText
                    Return True
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Comparison
                    If Not Me._notations.IsComparisonOperator(mText) Then Return False
                    Me._text = mText
                    Return True
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Math
                    If Not Me._notations.IsMathOperator(mText) Then Return False
                    Me._text = mText
                    Return True
                Case Else
                    Return False
            End Select

        End Function

        Public Function Clone() As RulesFlowLayoutPanel.Operant
            ' Rebuilds from text and Notations, so the category is worked out again rather than
            ' copied.
            Return New RulesFlowLayoutPanel.Operant(Me._text, Me._notations)
        End Function
        #End Region

    End Class

#End Region

#Region "Formula Class"

    ''' <summary>
    ''' One clause, left side, comparison and right side, or a connector holding only Logical;
    ''' CreateFormulae never mixes the two.
    ''' </summary>
    Public Class Formula

        #Region "Class-Level Fields"

        Public Variables1 As RulesFlowLayoutPanel.SuperNode
        Public Comparison As RulesFlowLayoutPanel.SuperNode
        Public Variables2 As RulesFlowLayoutPanel.SuperNode
        Public Logical As RulesFlowLayoutPanel.SuperNode

        #End Region

        #Region "Constructor"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The first side fills Variables1; any later side replaces Variables2.
        ''' </summary>
        Public Sub AddVariable(ByVal sn As RulesFlowLayoutPanel.SuperNode)
            If Me.Variables1 Is Nothing Then
                Me.Variables1 = sn
            Else
                Me.Variables2 = sn
            End If
        End Sub

        ''' <summary>
        ''' True when no part has been set; CreateFormulae uses this to skip an empty trailing
        ''' formula.
        ''' </summary>
        Public Function IsNothing() As Boolean
            If Not Me.Variables1 Is Nothing Then Return False
            If Not Me.Comparison Is Nothing Then Return False
            If Not Me.Variables2 Is Nothing Then Return False
            If Not Me.Logical Is Nothing Then Return False
            Return True
        End Function

        #End Region

        #Region "Drawing"

        Public Sub Draw(ByVal fp As RulesFlowLayoutPanel)
            ' Connectors draw as a combo directly on the panel; clauses draw as a bordered panel.
            If Not Me.Logical Is Nothing Then
                Me.DrawLogical(fp)
            Else
                Me.DrawExpression(fp)
            End If
        End Sub

        ''' <summary>
        ''' The combo is tagged with the Logical SuperNode, which lets SetSelected and OnDragDrop
        ''' recognise it.
        ''' </summary>
        Private Sub DrawLogical(ByVal fp As RulesFlowLayoutPanel)

            Dim cmb As New SelectableComboBox
            cmb.DropDownStyle = ComboBoxStyle.DropDownList
            cmb.FlatStyle = FlatStyle.Flat
            cmb.AutoSetItemsAndWidth(fp.MyNotations.LogicalOperators, Me.Logical.ToString, fp.MyNotations.ComboWidthForLogicalOperators)
            cmb.Tag = Me.Logical

            fp.Controls.Add(cmb)
            cmb.Padding = New Windows.Forms.Padding(RulesFlowLayoutPanel.HorizontalPadding, 0, RulesFlowLayoutPanel.HorizontalPadding, 0)
            Dim wDif As Integer = (fp.Width - cmb.Width - RulesFlowLayoutPanel.ScrollWidth) / 2
            cmb.Margin = New Windows.Forms.Padding(wDif, 0, wDif, 0)
            AddHandler cmb.SelectedIndexChanged, AddressOf Me.ComboSelectedIndexChanged
        End Sub

        ''' <summary>
        ''' Writes the chosen operator into the tagged comparison or logical SuperNode; nothing is
        ''' redrawn and Updated is not raised.
        ''' </summary>
        Private Sub ComboSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not TypeOf (sender) Is SelectableComboBox Then Exit Sub
            Dim cmb As SelectableComboBox = CType(sender, SelectableComboBox)
            If Not TypeOf (cmb.Tag) Is RulesFlowLayoutPanel.SuperNode Then Exit Sub
            Dim sn As RulesFlowLayoutPanel.SuperNode = CType(cmb.Tag, RulesFlowLayoutPanel.SuperNode)
            If sn.SuperNodeType = RulesFlowLayoutPanel.Operant.OperantTypeEnum.Logical Then
                sn.ResetLogical(cmb.Text)
            ElseIf sn.SuperNodeType = RulesFlowLayoutPanel.Operant.OperantTypeEnum.Comparison Then
                sn.ResetComparison(cmb.Text)
            End If

        End Sub

        ''' <summary>
        ''' Builds a draggable, deletable panel 10 pixels plus the scroll bar width narrower than
        ''' fp; its height starts at 10 and grows as each part is added. Variables1 is drawn
        ''' unconditionally; CreateSupers emits a side, possibly empty, ahead of every comparison
        ''' token, so formulae from CreateFormulae have one.
        ''' </summary>
        Private Sub DrawExpression(ByVal fp As RulesFlowLayoutPanel)
            Dim pnl As New SelectablePanel
            pnl.IsDraggable = True
            pnl.ActionCue = SelectablePanel.ActionCueType.Close Or SelectablePanel.ActionCueType.CueOnlyOnMouseEnter
            AddHandler pnl.Click, AddressOf fp.PanelClicked
            AddHandler pnl.DeleteRequest, AddressOf fp.DeletePanelRequested
            pnl.Tag = Me
            pnl.FlowDirection = Windows.Forms.FlowDirection.TopDown
            pnl.WrapContents = False
            pnl.Size = New System.Drawing.Size(fp.Size.Width - 10 - SystemInformation.VerticalScrollBarWidth, 10)
            pnl.BorderStyle = BorderStyle.FixedSingle
            fp.Controls.Add(pnl)
            Me.Variables1.Draw(pnl, fp)
            If Not Me.Comparison Is Nothing Then
                Dim cmb As New SelectableComboBox
                cmb.DropDownStyle = ComboBoxStyle.DropDownList
                cmb.FlatStyle = FlatStyle.Flat
                cmb.AutoSetItemsAndWidth(fp.MyNotations.ComparisonOperators, Me.Comparison.ToString, fp.MyNotations.ComboWidthForComparisonOperators)
                cmb.Tag = Me.Comparison
                pnl.Controls.Add(cmb)
                cmb.Padding = New Windows.Forms.Padding(RulesFlowLayoutPanel.HorizontalPadding, 0, RulesFlowLayoutPanel.HorizontalPadding, 0)
                Dim wDif As Integer = (pnl.Width - cmb.Width) / 2
                cmb.Margin = New Windows.Forms.Padding(wDif, 0, wDif, 0)
                AddHandler cmb.SelectedIndexChanged, AddressOf Me.ComboSelectedIndexChanged
                ' The height is set after the combo is placed, and Variables2.Draw then raises it
                ' again.
                pnl.Height = cmb.Bottom + 5
                If Not Me.Variables2 Is Nothing Then
                    Me.Variables2.Draw(pnl, fp)
                End If
            End If
        End Sub

        #End Region

        #Region "Public Methods"

        ''' <summary>
        ''' Skips empty parts and ignores Logical, so a connector returns Nothing.
        ''' </summary>
        Public Function GetFirstNode() As RulesFlowLayoutPanel.Node
            If Me.Variables1 IsNot Nothing AndAlso Me.Variables1.Nodes.Count > 0 Then Return Me.Variables1.Nodes(0)
            If Me.Comparison IsNot Nothing AndAlso Me.Comparison.Nodes.Count > 0 Then Return Me.Comparison.Nodes(0)
            If Me.Variables2 IsNot Nothing AndAlso Me.Variables2.Nodes.Count > 0 Then Return Me.Variables2.Nodes(0)
            Return Nothing
        End Function

        ''' <summary>
        ''' Mirror of GetFirstNode, searching from the right side back to the left.
        ''' </summary>
        Public Function GetLastNode() As RulesFlowLayoutPanel.Node
            If Me.Variables2 IsNot Nothing AndAlso Me.Variables2.Nodes.Count > 0 Then Return Me.Variables2.Nodes(Me.Variables2.Nodes.Count - 1)
            If Me.Comparison IsNot Nothing AndAlso Me.Comparison.Nodes.Count > 0 Then Return Me.Comparison.Nodes(Me.Comparison.Nodes.Count - 1)
            If Me.Variables1 IsNot Nothing AndAlso Me.Variables1.Nodes.Count > 0 Then Return Me.Variables1.Nodes(Me.Variables1.Nodes.Count - 1)
            Return Nothing
        End Function

        ''' <summary>
        ''' A connector yields only its Logical; a clause yields its sides and comparison in order,
        ''' which keeps moved tokens in sequence when the drag methods gather them.
        ''' </summary>
        Public Function GetAllSuperNodes() As List(Of RulesFlowLayoutPanel.SuperNode)
            Dim lst As New List(Of RulesFlowLayoutPanel.SuperNode)
            If Not Me.Logical Is Nothing Then
                lst.Add(Me.Logical)
            Else
                If Not Me.Variables1 Is Nothing Then lst.Add(Me.Variables1)
                If Not Me.Comparison Is Nothing Then lst.Add(Me.Comparison)
                If Not Me.Variables2 Is Nothing Then lst.Add(Me.Variables2)
            End If
            Return lst
        End Function

        ''' <summary>
        ''' True only for a formula without sides whose comparison or logical part has the same
        ''' nodes as other; SetSelected uses it to find a connector's combo.
        ''' </summary>
        Public Function IsEquivalent(ByVal other As SuperNode) As Boolean
            If Not Me.Variables1 Is Nothing Then Return False
            If Not Me.Variables2 Is Nothing Then Return False
            Select Case other.SuperNodeType
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Logical
                    If Not Me.Comparison Is Nothing Then Return False
                    If Me.Logical Is Nothing Then Return False
                    Return Me.Logical.IsEquivalent(other)
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Comparison
                    If Not Me.Logical Is Nothing Then Return False
                    If Me.Comparison Is Nothing Then Return False
                    Return Me.Comparison.IsEquivalent(other)
                Case Else
                    Return False
            End Select
        End Function
        ''' <summary>
        ''' Each part must be unset in both formulas or hold the same node objects; a part set here
        ''' but unset in other fails through SuperNode.IsEquivalent.
        ''' </summary>
        Public Function IsEquivalent(ByVal other As Formula) As Boolean
            If Me.Variables1 Is Nothing Then
                If Not other.Variables1 Is Nothing Then Return False
            Else
                If Not Me.Variables1.IsEquivalent(other.Variables1) Then Return False
            End If
            If Me.Comparison Is Nothing Then
                If Not other.Comparison Is Nothing Then Return False
            Else
                If Not Me.Comparison.IsEquivalent(other.Comparison) Then Return False
            End If
            If Me.Variables2 Is Nothing Then
                If Not other.Variables2 Is Nothing Then Return False
            Else
                If Not Me.Variables2.IsEquivalent(other.Variables2) Then Return False
            End If
            If Me.Comparison Is Nothing Then
                If Not other.Comparison Is Nothing Then Return False
            Else
                If Not Me.Comparison.IsEquivalent(other.Comparison) Then Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' True when all three parts exist, the left side starts with "(" and has surplus opening
        ''' brackets, and the right side ends with ")" and has surplus closing ones. [(, a] &gt; [b,
        ''' )] qualifies with counts 1 and -1.
        ''' </summary>
        Public Function HasSurroundingBracket() As Boolean
            If Me.Variables1 Is Nothing Then Return False
            If Me.Comparison Is Nothing Then Return False
            If Me.Variables2 Is Nothing Then Return False
            If Me.Variables1.Nodes.Count < 2 Then Return False
            If Not Me.Variables1.Nodes(0).IsOpenBracket Then Return False
            If Me.Variables2.Nodes.Count < 2 Then Return False
            If Not Me.Variables2.Nodes(Me.Variables2.Nodes.Count - 1).IsCloseBracket Then Return False
            If Me.Variables1.NoOfOpenBrackets <= 0 Then Return False
            If Me.Variables2.NoOfOpenBrackets >= 0 Then Return False
            Return True
        End Function

        #End Region

    End Class

#End Region

End Class
End Namespace
