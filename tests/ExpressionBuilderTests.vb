''' <summary>
''' The expression editor as frmExpressionBuilder hosts it: building, the parameter popup, the
''' trash and the drag reorder of nodes.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ExpressionBuilderTests
    Private form As frmExpressionBuilder
    Private b As ExpressionBuilder

    <SetUp>
    Public Sub Open()
        form = New frmExpressionBuilder(New List(Of RulesFlowLayoutPanel.Node), NotationsFactory.GetNotations(NotationsFactory.Intent.Radar))
        form.Show()
        Application.DoEvents()
        b = form.builder
    End Sub

    <TearDown>
    Public Sub Close()
        form.Dispose()
    End Sub

    Private Sub Symbol(ByVal name As String)
        b.rdSymbol.Checked = True
        b.cmbProperty.SelectedItem = name
        b.btnPropertyAdd.PerformClick()
    End Sub

    Private Sub Operator_(ByVal name As String)
        b.cmbOperator.SelectedItem = name
        b.btnOperatorAdd.PerformClick()
    End Sub

    Private Sub OpenBracket()
        b.rdOpenBracket.Checked = True
        b.btnPropertyAdd.PerformClick()
    End Sub

    Private Sub CloseBracket()
        b.rdCloseBracket.Checked = True
        b.btnOperatorAdd.PerformClick()
    End Sub

    Private Function Nodes() As String
        Return String.Join(" ", b.fp.Nodes.Select(Function(n) n.Text))
    End Function

    Private Function ButtonOf(ByVal text As String) As SelectableButton
        Return GetAll(b.fp).OfType(Of SelectableButton).First(Function(btn) CType(btn.Tag, RulesFlowLayoutPanel.Node).Text = text)
    End Function

    Private Shared Function GetAll(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(child) GetAll(child).Concat({child}))
    End Function

    ''' <summary>
    ''' Close + Open * High
    ''' </summary>
    Private Sub BuildThreeTerms()
        Symbol("Close")
        Operator_("Plus")
        Symbol("Open")
        Operator_("Multiply")
        Symbol("High")
    End Sub

    ''' <summary>
    ''' ( Close Plus Open ) Multiply High
    ''' </summary>
    Private Sub BuildBracketedTerms()
        OpenBracket()
        Symbol("Close")
        Operator_("Plus")
        Symbol("Open")
        CloseBracket()
        Operator_("Multiply")
        Symbol("High")
    End Sub

    <Test>
    Public Sub BuildsAnExpressionWithBrackets()
        OpenBracket()
        Symbol("Close")
        Operator_("Plus")
        Symbol("Open")
        Assert.IsFalse(b.btnFinish.Visible, "a bracket is open")
        CloseBracket()
        Operator_("Multiply")
        b.rdNumeric.Checked = True
        b.txtNumeric.Text = "2"
        b.btnPropertyAdd.PerformClick()
        Assert.AreEqual("( Close Plus Open ) Multiply 2", Nodes())
        Assert.IsTrue(b.btnFinish.Visible)
        Assert.AreEqual("(", b.fp.Nodes(0).Variable.Text, "the bracket keeps its own Variable")
    End Sub

    Private Function Panels(ByVal c As Control) As List(Of SelectablePanel)
        Return c.Controls.OfType(Of SelectablePanel).ToList
    End Function

    <Test>
    Public Sub ClickingElsewhereDeselectsABracketAndTheBracketsInIt()
        OpenBracket()
        BuildBracketedTerms()
        Dim outer As SelectablePanel = Panels(b.fp).Single
        Dim inner As SelectablePanel = Panels(outer).Single
        Raise(outer, "OnClick", EventArgs.Empty)
        Assert.AreEqual(SystemColors.GradientInactiveCaption, outer.BackColor)
        Raise(ButtonOf("High"), "OnClick", EventArgs.Empty)
        Assert.AreEqual({b.fp.BackColor, b.fp.BackColor}, {outer.BackColor, inner.BackColor})
    End Sub

    <Test>
    Public Sub TheDropDownCueReplacesANodeThroughTheParameterPopup()
        BuildThreeTerms()
        Dim edit As ParameterEdit = CType(Field(b.fp, "_parameterEdit"), ParameterEdit)
        Dim popup As Popup = CType(Field(b.fp, "_pePopup"), Popup)
        Raise(ButtonOf("Open"), "OnHitBoxClicked", New Object() {})
        Assert.IsTrue(popup.Visible)
        Assert.AreEqual("Open", edit.pnlParameter.ToString)
        edit.rdNumeric.Checked = True
        edit.btnReplace.PerformClick()
        Assert.IsTrue(popup.Visible, "nothing chosen leaves the node")
        edit.rdSymbol.Checked = True
        edit.cmbProperty.SelectedItem = "Low"
        edit.pnlParameter.Controls.OfType(Of AddOfDropdown).Single.cmb.SelectedItem = "Asset"
        edit.btnReplace.PerformClick()
        Assert.IsFalse(popup.Visible)
        Assert.AreEqual("Close Plus Low of Asset Multiply High", Nodes())
    End Sub

    <Test>
    Public Sub TheCueOffersBooleansOnlyForABooleanNode()
        form.Dispose()
        Dim radar As Notations = NotationsFactory.GetNotations(NotationsFactory.Intent.Radar)
        form = New frmExpressionBuilder(radar.Parse("IsFuture"), radar)
        form.Show()
        b = form.builder
        Dim edit As ParameterEdit = CType(Field(b.fp, "_parameterEdit"), ParameterEdit)
        Raise(ButtonOf("Is Future"), "OnHitBoxClicked", New Object() {})
        Assert.AreEqual(radar.BooleanSymbols, edit.cmbProperty.Items.Cast(Of String).ToArray)
        b.btnTrash.PerformClick()
        Symbol("Close")
        Raise(ButtonOf("Close"), "OnHitBoxClicked", New Object() {})
        Assert.AreEqual(radar.SymbolsWithoutBoolean, edit.cmbProperty.Items.Cast(Of String).ToArray)
    End Sub

    <Test>
    Public Sub TheCueOnANumberShowsItsNumber()
        Symbol("Close")
        Operator_("Multiply")
        b.rdNumeric.Checked = True
        b.txtNumeric.Text = "0.25"
        b.btnPropertyAdd.PerformClick()
        Raise(ButtonOf("0.25"), "OnHitBoxClicked", New Object() {})
        Assert.AreEqual("0.25", CType(Field(b.fp, "_parameterEdit"), ParameterEdit).pnlParameter.ToString)
    End Sub

    <Test>
    Public Sub TheTrashDeletesADraggedNodeWithItsOperator()
        BuildThreeTerms()
        Raise(b.btnTrash, "OnDragDrop", New DragEventArgs(New DataObject(ButtonOf("Open")), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Assert.AreEqual("Close Plus High", Nodes())
        Raise(b.btnTrash, "OnDragDrop", New DragEventArgs(New DataObject(ButtonOf("High")), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Assert.AreEqual("Close", Nodes(), "the last node takes the operator before it")
    End Sub

    <Test>
    Public Sub DraggingANodeMovesItWithItsOperator()
        BuildThreeTerms()
        Dim dropOn = Sub(text As String, target As Control, below As Integer)
                         Dim p As Point = target.PointToScreen(New Point(0, target.Height \ 2 + below))
                         Raise(b.fp, "OnDragDrop", New DragEventArgs(New DataObject(ButtonOf(text)), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move))
                     End Sub
        dropOn("Close", ButtonOf("High"), 0)
        Assert.AreEqual("Open Multiply Close Plus High", Nodes())
        dropOn("Open", ButtonOf("High"), 60)
        Assert.AreEqual("Close Plus High Multiply Open", Nodes())
    End Sub

    <Test>
    Public Sub ADropInAGapOfABracketLandsOnTheNodeBelow()
        BuildBracketedTerms()
        Dim close As SelectableButton = ButtonOf("Close")
        Dim p As Point = close.PointToScreen(New Point(0, close.Height + 2))
        Raise(b.fp, "OnDragDrop", New DragEventArgs(New DataObject(ButtonOf("High")), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move))
        Assert.AreEqual("( Close Multiply High Plus Open )", Nodes())
    End Sub
End Class
