<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PortfolioEntryTests
    Private f As frmPortfolioEntry

    <SetUp>
    Public Sub Open()
        f = New frmPortfolioEntry
        f.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub Close()
        f.Dispose()
    End Sub

    Private Sub GoToComponents()
        f.Wizard1.btnNext.PerformClick()
        f.Wizard1.btnNext.PerformClick()
    End Sub

    Private Sub AddStock(ByVal symbol As String)
        f.cmbScrip.SelectedItem = symbol
        f.btnAdd.PerformClick()
    End Sub

    Private Function Weight(ByVal row As Integer) As Single
        Return CSng(f.dg.Rows(row).Cells(2).Value)
    End Function

    ''' <summary>
    ''' Types text into a cell and leaves it, which validates the edit; returns the message shown.
    ''' </summary>
    Private Function TypeInto(ByVal row As Integer, ByVal column As Integer, ByVal text As String) As String
        f.dg.CurrentCell = f.dg.Rows(row).Cells(column)
        f.dg.BeginEdit(True)
        f.dg.EditingControl.Text = text
        Return MessageOf(Sub() f.dg.CurrentCell = f.dg.Rows(row).Cells(0))
    End Function

    <Test>
    Public Sub BackAndNextWalkThePages()
        Assert.IsTrue(f.wpComposition.Visible)
        Assert.IsFalse(f.Wizard1.btnBack.Enabled)
        For Each page As WizardPage In {f.wpInformation, f.wpComponents, f.wpSummary}
            f.Wizard1.btnNext.PerformClick()
            Assert.IsTrue(page.Visible, page.Title)
        Next
        Assert.IsFalse(f.Wizard1.btnNext.Enabled)
        Assert.IsTrue(f.Wizard1.btnBack.Enabled, "the last page is backable")
        f.Wizard1.btnBack.PerformClick()
        Assert.IsTrue(f.wpComponents.Visible)
        Assert.IsFalse(f.wpSummary.Visible)
    End Sub

    <Test>
    Public Sub BackIsOffOnTheLastPageUnlessItIsBackable()
        f.Wizard1.IsLastPageBackable = False
        For i As Integer = 1 To 3
            f.Wizard1.btnNext.PerformClick()
        Next
        Assert.IsFalse(f.Wizard1.btnBack.Enabled)
        Assert.IsFalse(f.Wizard1.btnNext.Enabled)
    End Sub

    <Test>
    Public Sub NumberBoxesTakeDigitsOnePointAndALeadingMinus()
        Dim box As Rules.NumbersOnlyPlaceholderTextBox = f.NumbersOnlyPlaceholderTextBox1
        Dim refused = Function(c As Char) As Boolean
                          Dim e As New KeyPressEventArgs(c)
                          Raise(box, "OnKeyPress", e)
                          Return e.Handled
                      End Function
        box.Text = ""
        Assert.IsFalse(refused("-"c))
        Assert.IsFalse(refused("7"c))
        Assert.IsTrue(refused("a"c))
        box.Text = "12"
        box.SelectionStart = 2
        Assert.IsFalse(refused("."c))
        Assert.IsTrue(refused("-"c), "a minus only leads")
        box.Text = "1.5"
        Assert.IsTrue(refused("."c), "one decimal point")

        Dim pressed As Integer = 0
        AddHandler box.KeyPress, Sub() pressed += 1
        refused("7"c)
        Assert.AreEqual(1, pressed, "the form's own KeyPress handlers run")
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Assert.AreEqual(1.5F, box.GetSingle, "the point is the decimal point in any culture")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        box.ClearCutText = ""
        Assert.AreEqual(Color.Gray, box.ForeColor)
        box.ClearCutText = "12"
        Assert.AreEqual(SystemColors.ControlText, box.ForeColor, "a value set in code is no placeholder")
    End Sub

    <Test>
    Public Sub LoadImageShowsThePictureAndDeleteImageClearsIt()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "garreRen-test-image.png")
        Using bmp As New Bitmap(12, 9)
            bmp.Save(path, Imaging.ImageFormat.Png)
        End Using
        f.Wizard1.btnNext.PerformClick()
        ChooseFile(Sub() f.btnLoadImage.PerformClick(), path)
        Assert.AreEqual(New Size(12, 9), f.pbImage.Image.Size)
        f.btnDeleteImage.PerformClick()
        Assert.IsNull(f.pbImage.Image)
    End Sub

    <Test>
    Public Sub AddPutsTheStockInTheGridAndRebalances()
        GoToComponents()
        AddStock("INFY")
        Assert.AreEqual(100.0F, Weight(0))
        Assert.AreEqual("Rs. 650", f.lblMinInvestmentAmount.Text)
        AddStock("TCS")
        Assert.AreEqual(2, f.dg.Rows.Count)
        Assert.AreEqual({99.0F, 1.0F}, {Weight(0), Weight(1)})
        Assert.AreEqual({282, 1}, {f.dg.Rows(0).Cells(4).Value, f.dg.Rows(1).Cells(4).Value})
        Assert.AreEqual("Rs. 185149", f.lblMinInvestmentAmount.Text)
        Assert.AreEqual(100, CSng(f.dg.Rows(0).Cells(5).Value) + CSng(f.dg.Rows(1).Cells(5).Value), 0.001, "the share weightages of the whole shares")

        AddStock("INFY")
        f.cmbScrip.SelectedIndex = -1
        f.btnAdd.PerformClick()
        Assert.AreEqual(2, f.dg.Rows.Count, "a stock already there, or none chosen, adds nothing")
        Assert.AreEqual({99.0F, 1.0F}, {Weight(0), Weight(1)})
    End Sub

    <Test>
    Public Sub TypingAWeightLocksTheStockAndRebalancesTheOthers()
        GoToComponents()
        AddStock("INFY")
        AddStock("TCS")
        AddStock("HDFC")
        Assert.IsNull(TypeInto(1, 2, "30"))
        Assert.AreEqual({69.0F, 30.0F, 1.0F}, {Weight(0), Weight(1), Weight(2)})
        ' TCS is locked now, so the next weight typed moves only the unlocked INFY.
        Assert.IsNull(TypeInto(2, 2, "10"))
        Assert.AreEqual({60.0F, 30.0F, 10.0F}, {Weight(0), Weight(1), Weight(2)})
    End Sub

    <Test>
    Public Sub AWeightThatDoesNotFitShowsItsMessageAndIsCancelled()
        GoToComponents()
        AddStock("INFY")
        AddStock("TCS")
        ' Mono's grid parses the text before it validates, so the text goes straight to the check.
        Dim e As DataGridViewCellValidatingEventArgs = Activator.CreateInstance(GetType(DataGridViewCellValidatingEventArgs), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {2, 1, "abc"}, Nothing)
        Assert.AreEqual("Please enter a valid number", MessageOf(Sub() Raise(f.dg, "OnCellValidating", e)))
        Assert.IsTrue(e.Cancel)
        Assert.AreEqual("Value cannot be more than 100", TypeInto(1, 2, "101"))
        f.dg.CancelEdit()
        Assert.AreEqual("Value cannot be less than 0", TypeInto(1, 2, "0"))
        f.dg.CancelEdit()
        Assert.AreEqual({99.0F, 1.0F}, {Weight(0), Weight(1)})

        Assert.IsNull(TypeInto(0, 2, "70"))
        ' INFY is locked at 70, so TCS can't take 20: nothing is left to absorb the other 10.
        Assert.AreEqual("Invalid Weightage", TypeInto(1, 2, "20"))
        f.dg.CancelEdit()
        Assert.AreEqual({70.0F, 30.0F}, {Weight(0), Weight(1)})
    End Sub

    <Test>
    Public Sub TypingAShareCountSetsEveryWeightFromSharesTimesPrice()
        GoToComponents()
        AddStock("INFY")
        AddStock("TCS")
        Assert.IsNull(TypeInto(0, 4, "2"))
        Assert.AreEqual(41.28, Weight(0), 0.01)
        Assert.AreEqual(58.72, Weight(1), 0.01)
        Assert.AreEqual("Rs. 3149", f.lblMinInvestmentAmount.Text)
    End Sub

    <Test>
    Public Sub ClickingTheLockCellLocksAndUnlocksTheStock()
        GoToComponents()
        AddStock("INFY")
        AddStock("TCS")
        Raise(f.dg, "OnCellContentClick", New DataGridViewCellEventArgs(3, 0))
        Assert.AreEqual("Invalid Weightage", TypeInto(1, 2, "20"), "locked INFY can't absorb the change")
        f.dg.CancelEdit()
        Raise(f.dg, "OnCellContentClick", New DataGridViewCellEventArgs(3, 0))
        Assert.IsNull(TypeInto(1, 2, "20"))
        Assert.AreEqual({80.0F, 20.0F}, {Weight(0), Weight(1)})
    End Sub

    <Test>
    Public Sub DeleteStockRemovesTheRowUnlocksAllAndRebalances()
        GoToComponents()
        AddStock("INFY")
        AddStock("TCS")
        AddStock("HDFC")
        Assert.IsNull(TypeInto(1, 2, "30"))
        f.dg.CurrentCell = f.dg.Rows(0).Cells(0)
        f.btnDelete.PerformClick()
        Assert.AreEqual(2, f.dg.Rows.Count)
        Assert.AreEqual("TATA CONSULTANCY SERVICES LIMITED", f.dg.Rows(0).Cells(0).Value)
        Assert.AreEqual({99.0F, 1.0F}, {Weight(0), Weight(1)})
    End Sub

    <Test>
    Public Sub AStockAddedWhenNoneCanGiveAPointStartsAtZero()
        GoToComponents()
        AddStock("INFY")
        AddStock("HDFC")
        Assert.IsNull(TypeInto(1, 2, "50"))
        f.dg.CurrentCell = f.dg.Rows(1).Cells(0)
        f.btnDelete.PerformClick()
        AddStock("TCS")
        Assert.IsNull(TypeInto(1, 2, "98"))
        AddStock("HDFC")
        Assert.AreEqual({2.0F, 98.0F, 0.0F}, {Weight(0), Weight(1), Weight(2)})
    End Sub

    <Test>
    Public Sub EqualAndMarketCapButtonsReweight()
        GoToComponents()
        AddStock("INFY")
        AddStock("TCS")
        f.btnEquiWeight.PerformClick()
        Assert.AreEqual({50.0F, 50.0F}, {Weight(0), Weight(1)})
        f.btnMarketCapWeighted.PerformClick()
        Assert.AreEqual({53.125F, 46.875F}, {Weight(0), Weight(1)})
    End Sub
End Class
