''' <summary>
''' The rules that the builders rest on.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class RulesTests
    ''' <summary>
    ''' Every panel and parse in this fixture uses the Radar notations.
    ''' </summary>
    Private ReadOnly radar As Notations = NotationsFactory.GetNotations(NotationsFactory.Intent.Radar)

    Private Function Panel(ByVal text As String) As RulesFlowLayoutPanel
        ' MyNotations is set in the initializer, before SetNodes fills the panel.
        Dim fp As New RulesFlowLayoutPanel With {.MyNotations = radar, .Size = New Size(250, 300)}
        fp.SetNodes(radar.Parse(text))
        Return fp
    End Function

    <Test>
    Public Sub ParseReadsTokensAndInterpretWritesThemBack()
        Dim nodes As List(Of RulesFlowLayoutPanel.Node) = radar.Parse("Close>=5 and(Volume<>3)or Open<=High")
        ' Parse splits tokens without spaces, as in "and(" and ")or", and maps them to display
        ' names: 13 nodes, with >= as "Greater than or Equals" and <> as "Not Equal to".
        Assert.AreEqual({"Close", "Greater than or Equals", "5", "AND", "(", "Volume", "Not Equal to", "3", ")", "OR", "Open", "Less than or Equals", "High"}, nodes.Select(Function(n) n.Text).ToArray)
        Dim fp As RulesFlowLayoutPanel = Panel("Close>=5 and(Volume<>3)or Open<=High")
        ' Each comparison is bracketed once, and the brackets around Volume<>3 appear as a single
        ' pair.
        Assert.AreEqual("( Close >= 5 ) and ( Volume <> 3 ) or ( Open <= High ) ", radar.Interpret(fp.Formulae))
        fp = Panel("(Close + Open) * (High - Low) > 5")
        Assert.AreEqual("( ( ( Close + Open ) * ( High - Low ) ) > 5 ) ", radar.Interpret(fp.Formulae), "two bracketed groups keep their brackets")
    End Sub

    <Test>
    Public Sub DottedInstrumentsBecomeDisplayNamesAndComeBack()
        ' A dotted path reads from right to left, the last part being the property.
        Dim node As RulesFlowLayoutPanel.Node = radar.Parse("Future.AtmCallOption.Close")(0)
        Assert.AreEqual("Close of ATM Call Option of Future", node.Text)
        Dim fp As RulesFlowLayoutPanel = Panel("AtmCallOption.Close > 5")
        Assert.AreEqual("( AtmCallOption.Close > 5 ) ", radar.Interpret(fp.Formulae))
    End Sub

    <Test>
    Public Sub UnknownWordsAreRefused()
        Assert.AreEqual("Unknown Token Foo", Assert.Throws(Of Exception)(Sub() radar.Parse("Close > Foo")).Message)
        ' Lowercase "and" parses, but the display name AND is refused.
        Assert.AreEqual("Unknown Token AND", Assert.Throws(Of Exception)(Sub() radar.Parse("Close AND Open")).Message, "display names are no tokens")
        ' The message names the whole dotted word.
        Assert.AreEqual("Unknown Token Future.Foo", Assert.Throws(Of Exception)(Sub() radar.Parse("Future.Foo")).Message)
    End Sub

    <Test>
    Public Sub ARuleFinishesOnlyWhenCompleteAndClosed()
        Assert.IsFalse(Panel("Close > ").CanFinish, "ends on an operator")
        Assert.IsFalse(Panel("Close + Open").CanFinish, "no comparison")
        ' IsFuture after "and" needs no comparison and still completes the rule.
        Assert.IsTrue(Panel("Close > 5 and IsFuture").CanFinish, "a boolean stands alone")
        Dim fp As RulesFlowLayoutPanel = Panel("( ( Close + Open")
        Assert.AreEqual(2, fp.NoOfOpenBrackets)
        ' One close bracket leaves one open, and Greater than closes it; both brackets wrapped the
        ' whole run, so both nodes are removed.
        fp.Add(")", Nothing)
        fp.Add("Greater than", Nothing)
        Assert.AreEqual("Close Plus Open Greater than", String.Join(" ", fp.Nodes.Select(Function(n) n.Text)), "a comparison closes every open bracket, and brackets around a whole run go")
        fp.Add("5", New RulesFlowLayoutPanel.Variable(Nothing, radar))
        Assert.IsTrue(fp.CanFinish)
    End Sub

    <Test>
    Public Sub TheParameterPanelChainsInstrumentsAndFollowsItsContent()
        Dim pnl As New ParameterPanel With {.Width = 160, .MinimumHeight = 26, .MaximumHeight = 40}
        Dim addOf As AddOfDropdown = pnl.Controls.OfType(Of AddOfDropdown).Single
        Dim heights As Integer = 0
        AddHandler pnl.HeightChanged, Sub() heights += 1
        pnl.AddInstruments(radar.Instruments)
        pnl.IsAutoHeight = True
        ' The variable is set before its text, and OverWriteInstrument shows the + OF dropdown for
        ' a symbol.
        pnl.Variable = New RulesFlowLayoutPanel.Variable(Nothing, radar)
        pnl.Variable.SetText("Close")
        pnl.OverWriteInstrument("Close")
        Assert.IsTrue(addOf.Visible)
        addOf.cmb.SelectedItem = "Future"
        ' Each selection adds another "of" part, so two give "Close of Future of ATM Weekly Call
        ' Option".
        addOf.cmb.SelectedItem = "ATM Weekly Call Option"
        Assert.AreEqual("Close of Future of ATM Weekly Call Option", pnl.ToString)
        Assert.IsTrue(addOf.Visible, "+ OF stays while the variable takes instruments")
        Assert.AreEqual(40, pnl.Height, "grows with its text up to MaximumHeight")
        Assert.Greater(heights, 0)
        pnl.Variable.SetText("5")
        ' A number takes no instrument, so + OF hides and the height falls back to MinimumHeight,
        ' 26.
        pnl.OverWriteNonInstrument("5")
        Assert.IsFalse(addOf.Visible)
        Assert.AreEqual(26, pnl.Height)
    End Sub

    <Test>
    Public Sub TheDragCursorIsAPictureOfTheControlThatCanBeFreed()
        Dim btn As New SelectableButton With {.Size = New Size(90, 30), .Text = "Close"}
        ' The cursor is a picture of the button, and the tag "Disposable" marks it as one that
        ' DisposeDragCursor may free.
        Dim cursor As Cursor = ControlToCursor(btn, Color.White, New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
        Assert.AreEqual("Disposable", cursor.Tag)
        ' The width of 90 rounds up to 96, the next multiple of 8, while the height stays 30.
        Assert.AreEqual(New Size(96, 30), cursor.Size, "as wide as the button, in whole bytes")
        btn.DragCursor = cursor
        btn.DisposeDragCursor()
        ' Freeing the cursor also clears DragCursor to Nothing.
        Assert.IsNull(btn.DragCursor)
    End Sub
End Class
