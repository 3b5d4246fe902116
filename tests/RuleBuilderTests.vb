''' <summary>
''' The rule builder as the example hosts it: panels, context menu, conditions, trash and the
''' expression editor that a double-click opens.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class RuleBuilderTests
    ''' <summary>
    ''' Open gives each test a fresh form and Close disposes it, so no rule or handler carries over
    ''' from one test to the next.
    ''' </summary>
    Private f As ExampleForm
    Private b As RuleBuilder

    <SetUp>
    Public Sub Open()
        ' Show and DoEvents let the form load before its builder is read and driven.
        f = New ExampleForm
        f.Show()
        Application.DoEvents()
        b = f.builder
    End Sub

    <TearDown>
    Public Sub Close()
        ' This also runs after the Finished test, where the form has already closed itself.
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The property is selected first, then the instrument in the single AddOfDropdown of the
    ''' parameter panel, then Add, which turns the choice into a node such as "Close of Future".
    ''' </summary>
    Private Sub Symbol(ByVal name As String, Optional ByVal instrument As String = Nothing)
        b.rdSymbol.Checked = True
        b.cmbProperty.SelectedItem = name
        If instrument IsNot Nothing Then b.pnlParameter.Controls.OfType(Of AddOfDropdown).Single.cmb.SelectedItem = instrument
        b.btnPropertyAdd.PerformClick()
    End Sub

    Private Sub Number(ByVal value As String)
        b.rdNumeric.Checked = True
        b.txtNumeric.Text = value
        b.btnPropertyAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' An open bracket is added with the property button, in an operand's place, while a close
    ''' bracket goes through the operator button because it follows an operand.
    ''' </summary>
    Private Sub OpenBracket()
        b.rdOpenBracket.Checked = True
        b.btnPropertyAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' The trailing underscore keeps the name clear of the Operator keyword.
    ''' </summary>
    Private Sub Operator_(ByVal name As String)
        b.cmbOperator.SelectedItem = name
        b.btnOperatorAdd.PerformClick()
    End Sub

    Private Sub CloseBracket()
        b.rdCloseBracket.Checked = True
        b.btnOperatorAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' Close of Future > 5 AND Volume >= 100 OR Open &lt; 3
    ''' </summary>
    Private Sub BuildThreeConditions()
        ' Only the first symbol takes an instrument, so the interpreted text reads Future.Close
        ' but bare Volume and Open.
        Symbol("Close", "Future")
        Operator_("Greater than")
        Number("5")
        Operator_("AND")
        Symbol("Volume")
        Operator_("Greater than or Equals")
        Number("100")
        Operator_("OR")
        Symbol("Open")
        Operator_("Less than")
        Number("3")
    End Sub

    ''' <summary>
    ''' Clicks Interpret and returns the text MessageOf reports; the expected strings keep the
    ''' trailing space it ends with.
    ''' </summary>
    Private Function Interpreted() As String
        Return MessageOf(Sub() b.InterpretToolStripMenuItem.PerformClick())
    End Function

    ''' <summary>
    ''' Each comparison is drawn as one SelectablePanel; the logical operators between them are
    ''' SelectableComboBox controls directly in the flow panel.
    ''' </summary>
    Private Function Conditions() As List(Of SelectablePanel)
        Return b.fp.Controls.OfType(Of SelectablePanel).ToList
    End Function

    <Test>
    Public Sub BuildsARuleFromThePanelsAndFinishes()
        Dim changes As Integer = 0
        AddHandler b.FinishableStateChanged, Sub() changes += 1
        Symbol("Close", "Future")
        ' A lone symbol has no comparison yet, so Finish stays hidden.
        Assert.IsFalse(b.btnFinish.Visible)
        Operator_("Greater than")
        Number("5")
        Assert.IsTrue(b.btnFinish.Visible AndAlso b.CanFinish)
        Operator_("AND")
        ' The rule now ends on AND, so Finish hides again.
        Assert.IsFalse(b.btnFinish.Visible)
        Symbol("Volume")
        Operator_("Greater than or Equals")
        Number("100")
        Assert.IsTrue(b.btnFinish.Visible)
        ' Finish went hidden to shown, shown to hidden and hidden to shown, which makes at least 3
        ' changes.
        Assert.Greater(changes, 2)
        Assert.AreEqual("( Future.Close > 5 ) and ( Volume >= 100 ) ", Interpreted())

        Dim finished As Boolean = False
        AddHandler b.Finished, Sub() finished = True
        ' The example closes its form on Finished, so the form is disposed once the click returns.
        b.btnFinish.PerformClick()
        Assert.IsTrue(finished)
        Assert.IsTrue(f.IsDisposed, "the example closes on Finished")
    End Sub

    <Test>
    Public Sub BracketsShowTheUnclosedCountAndBlockFinish()
        OpenBracket()
        OpenBracket()
        Symbol("Close")
        ' Take(2) picks the two bracket nodes, and each must show "(" through its own Variable.
        Assert.AreEqual({"(", "("}, b.fp.Nodes.Take(2).Select(Function(n) n.Variable.Text).ToArray, "each bracket keeps its own Variable")
        Operator_("Plus")
        Symbol("Open")
        ' The label counts brackets opened but not yet closed: 2 here, 1 after the next close.
        Assert.AreEqual("Close Bracket "")""   [2 Unclosed]", b.lblCloseBracket.Text)
        CloseBracket()
        Assert.AreEqual("Close Bracket "")""   [1 Unclosed]", b.lblCloseBracket.Text)
        Operator_("Greater than")
        ' Greater than closes the bracket still open, so the label hides.
        Assert.IsFalse(b.lblCloseBracket.Visible, "a comparison closes the brackets before it")
        Number("5")
        Assert.IsTrue(b.btnFinish.Visible)
        Assert.AreEqual("( ( Close + Open ) > 5 ) ", Interpreted())
    End Sub

    <Test>
    Public Sub BracketsThatDoNotWrapTheWholeRunStay()
        OpenBracket()
        OpenBracket()
        ' Display names map back to tokens without spaces, so "Trade Price" of "ATM Weekly Call
        ' Option" is written AtmWeeklyCallOption.TradePrice.
        Symbol("Trade Price", "ATM Weekly Call Option")
        Operator_("Minus")
        Symbol("Average Price")
        CloseBracket()
        Operator_("Multiply")
        Number("2.5")
        CloseBracket()
        Operator_("Greater than")
        Number("10")
        ' Contains checks only that the inner bracket, which wraps part of the run, is kept.
        StringAssert.Contains("( AtmWeeklyCallOption.TradePrice - AveragePrice ) * 2.5", Interpreted())
    End Sub

    <Test>
    Public Sub ParseRebuildsTheRuleAndShowNodesCopiesTheNodeList()
        BuildThreeConditions()
        Dim text As String = Interpreted()
        Assert.AreEqual("( Future.Close > 5 ) and ( Volume >= 100 ) or ( Open < 3 ) ", text)
        Dim before As List(Of RulesFlowLayoutPanel.Node) = b.fp.Nodes
        ' Parse reads the interpreted text back; AreNotSame shows the node list is replaced rather
        ' than changed in place.
        b.ParseToolStripMenuItem.PerformClick()
        Assert.AreNotSame(before, b.fp.Nodes)
        Assert.AreEqual(text, Interpreted())
        ' Show Nodes lists each node text on its own line, each followed by a newline, and also
        ' puts that text on the clipboard.
        Dim nodes As String = String.Join(Environment.NewLine, b.fp.Nodes.Select(Function(n) n.Text)) & Environment.NewLine
        Assert.AreEqual(nodes, MessageOf(Sub() b.ShowNodesToolStripMenuItem.PerformClick()))
        ' Clipboard access needs the STA apartment the fixture runs in.
        Assert.AreEqual(nodes, Clipboard.GetText)
    End Sub

    <Test>
    Public Sub ComboBoxesChangeTheComparisonAndTheLogicalOperator()
        BuildThreeConditions()
        Dim combos As List(Of SelectableComboBox) = b.fp.Controls.OfType(Of SelectableComboBox).ToList
        ' The first flow-panel combo is the AND between the first two conditions, and each
        ' condition panel holds one combo for its comparison.
        combos(0).SelectedItem = "OR"
        Conditions()(0).Controls.OfType(Of SelectableComboBox).Single.SelectedItem = "Equal to"
        Assert.AreEqual("( Future.Close = 5 ) or ( Volume >= 100 ) or ( Open < 3 ) ", Interpreted())
    End Sub

    <Test>
    Public Sub ConditionsAreDeletedByTheirCueOrOnTheTrash()
        BuildThreeConditions()
        ' Deleting Volume >= 100 also removes the OR after it, leaving Close AND Open.
        Conditions()(1).OnDeleteRequest()
        Assert.AreEqual("( Future.Close > 5 ) and ( Open < 3 ) ", Interpreted(), "the operator after it goes too")
        ' Dropping a DataObject that wraps a condition on the trash deletes it together with its
        ' following AND.
        Raise(b.btnTrash, "OnDragDrop", New DragEventArgs(New DataObject(Conditions()(0)), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Assert.AreEqual("( Open < 3 ) ", Interpreted())
    End Sub

    <Test>
    Public Sub DraggingAConditionReordersTheRule()
        BuildThreeConditions()
        Dim dropOn = Sub(moving As SelectablePanel, target As Point)
                         ' DragEventArgs carries screen coordinates, so the target in flow-panel
                         ' coordinates is converted first.
                         Dim p As Point = b.fp.PointToScreen(target)
                         Raise(b.fp, "OnDragDrop", New DragEventArgs(New DataObject(moving), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move))
                     End Sub
        Dim before As List(Of SelectablePanel) = Conditions()
        Dim last As SelectablePanel = Conditions()(2)
        ' Dropping Close on the middle of Open puts it before Open with its AND, giving Volume OR
        ' Close AND Open.
        dropOn(Conditions()(0), New Point(0, last.Top + last.Height \ 2))
        Assert.AreEqual("( Volume >= 100 ) or ( Future.Close > 5 ) and ( Open < 3 ) ", Interpreted())
        last = Conditions()(2)
        ' Dropped below the last condition, Volume moves to the end and its OR now joins Open to
        ' Volume.
        dropOn(Conditions()(0), New Point(0, last.Bottom + 40))
        Assert.AreEqual("( Future.Close > 5 ) and ( Open < 3 ) or ( Volume >= 100 ) ", Interpreted())
        ' Each drop redraws the rule with new panels and disposes the earlier ones.
        Assert.IsTrue(before.All(Function(p) p.IsDisposed), "the controls of an earlier drawing are freed")
    End Sub

    <Test>
    Public Sub TrashClearsTheRuleOnlyAfterYes()
        BuildThreeConditions()
        Assert.AreEqual("Are you sure you want to delete this rule?", MessageOf(Sub() b.btnTrash.PerformClick(), DialogResult.No))
        ' After No, all 11 nodes remain: 3 symbols, 3 comparisons, 3 numbers and 2 logical
        ' operators.
        Assert.AreEqual(11, b.fp.Nodes.Count)
        b.btnRefresh.PerformClick()
        Assert.AreEqual(3, Conditions.Count)
        MessageOf(Sub() b.btnTrash.PerformClick(), DialogResult.Yes)
        Assert.AreEqual(0, b.fp.Nodes.Count)
        ' After Yes the rule is empty, so the property panel shows again and Finish hides.
        Assert.IsTrue(b.pnlProperty.Visible AndAlso Not b.btnFinish.Visible)
    End Sub

    ''' <summary>
    ''' Double-clicks the run button of the first condition while answer works the editor.
    ''' </summary>
    Private Sub EditFirstRun(ByVal answer As Action(Of frmExpressionBuilder))
        ' The first SelectableButton of the first condition is its run.
        Dim run As SelectableButton = Conditions()(0).Controls.OfType(Of SelectableButton).First
        ' The editor is worked from a timer tick, which lets answer run while the double-click is
        ' still being handled; the tick waits until the editor is visible.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim editor As frmExpressionBuilder = Application.OpenForms.OfType(Of frmExpressionBuilder).FirstOrDefault
                               If editor Is Nothing OrElse Not editor.Visible Then Exit Sub
                               ' Stopping before answer keeps a later tick from running answer
                               ' again.
                               t.Stop()
                               answer(editor)
                           End Sub
        t.Start()
        Raise(run, "OnDoubleClick", EventArgs.Empty)
        t.Dispose()
    End Sub

    <Test>
    Public Sub DoubleClickingARunEditsItInTheExpressionBuilder()
        BuildThreeConditions()
        Dim seen As String = Nothing
        EditFirstRun(Sub(editor)
                         ' The editor opens with only the run's own nodes, here "Close of Future".
                         seen = String.Join(" ", editor.builder.fp.Nodes.Select(Function(n) n.Text))
                         editor.builder.cmbOperator.SelectedItem = "Plus"
                         editor.builder.btnOperatorAdd.PerformClick()
                         editor.builder.rdNumeric.Checked = True
                         editor.builder.txtNumeric.Text = "2"
                         editor.builder.btnPropertyAdd.PerformClick()
                         editor.builder.btnFinish.PerformClick()
                     End Sub)
        Assert.AreEqual("Close of Future", seen)
        ' The edited run comes back as Future.Close + 2, bracketed inside the comparison.
        Assert.AreEqual("( ( Future.Close + 2 ) > 5 ) and ( Volume >= 100 ) or ( Open < 3 ) ", Interpreted())

        EditFirstRun(Sub(editor)
                         editor.builder.btnTrash.PerformClick()
                         ' Emptying the editor and leaving it with Esc keeps the earlier run, as
                         ' the assert below checks.
                         Raise(editor, "ProcessCmdKey", New Object() {New Message, Keys.Escape})
                     End Sub)
        Assert.AreEqual("( ( Future.Close + 2 ) > 5 ) and ( Volume >= 100 ) or ( Open < 3 ) ", Interpreted(), "Esc leaves the rule")
    End Sub
End Class
