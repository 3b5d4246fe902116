''' <summary>
''' Exercises the program's controls by hosting each one in a shown form and checking its pixels or
''' properties. A fresh form is created and shown before each test and disposed after it; Hosted
''' adds a control and pumps messages, and Snapshot, Count and Same turn what is drawn into colour
''' counts or bitmap comparisons. Timing depends on Wait, which pumps messages so Windows Forms
''' timers can fire, or on Thread.Sleep where no messages are needed. The fixture runs in a
''' single-threaded apartment, as Windows Forms expects.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlsTests
    Private host As Form

    <SetUp>
    Public Sub Open()
        host = New Form
        ' Shown, so hosted controls get window handles and really paint.
        host.Show()
    End Sub

    <TearDown>
    Public Sub Close()
        host.Dispose()
    End Sub

    Private Function Hosted(Of T As Control)(ByVal c As T) As T
        host.Controls.Add(c)
        ' Pumps pending messages so the new control is created and laid out before the test looks
        ' at it.
        Application.DoEvents()
        Return c
    End Function

    Private Shared Function Snapshot(ByVal c As Control) As Bitmap
        Dim bmp As New Bitmap(c.Width, c.Height)
        ' DrawToBitmap runs the control's own painting, so each snapshot is one more paint, which
        ' flips the flash of a flashing CircleLabel.
        c.DrawToBitmap(bmp, New Rectangle(Point.Empty, c.Size))
        Return bmp
    End Function

    ''' <summary>
    ''' Counts the pixels in which one channel stands out, as a spoke of pure red, green or blue does.
    ''' </summary>
    Private Shared Function Count(ByVal bmp As Bitmap, ByVal channel As Func(Of Color, Integer)) As Integer
        Dim n As Integer = 0
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                Dim p As Color = bmp.GetPixel(x, y)
                ' CInt makes the sum an Integer, so adding three channels cannot overflow a Byte.
                ' Pure green (0,128,0) counts for Green, with 128 > 100 and the other channels
                ' summing to 0; dark gray (169,169,169) counts for no channel, since the others
                ' sum to 338.
                If channel(p) > 100 AndAlso CInt(p.R) + p.G + p.B - channel(p) < 80 Then n += 1
            Next
        Next
        Return n
    End Function

    Private Shared Function Same(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        For x As Integer = 0 To a.Width - 1
            For y As Integer = 0 To a.Height - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    Private Shared ReadOnly Red As Func(Of Color, Integer) = Function(p) p.R
    Private Shared ReadOnly Green As Func(Of Color, Integer) = Function(p) p.G
    Private Shared ReadOnly Blue As Func(Of Color, Integer) = Function(p) p.B

    Private Shared Sub Wait(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        ' DoEvents in the loop lets Windows Forms timers tick while the test waits; Thread.Sleep
        ' would hold them back.
        Do While Now < until
            Application.DoEvents()
        Loop
    End Sub

    <Test>
    Public Sub WaitControlShowsAndAnimatesItsState()
        Dim w As WaitControl = Hosted(New WaitControl)
        ' A new WaitControl is expected to show nothing in strong red, green or blue.
        Assert.AreEqual(0, Count(Snapshot(w.CircleLabel1), Green) + Count(Snapshot(w.CircleLabel1), Red) + Count(Snapshot(w.CircleLabel1), Blue))
        w.InnerValue = CircleLabel.CircleState.Active
        Dim before As Bitmap = Snapshot(w.CircleLabel1)
        Assert.Greater(Count(before, Green), 0)
        ' The timer has to tick at least once in 250 ms for the next snapshot to differ.
        Wait(250)
        Dim after As Bitmap = Snapshot(w.CircleLabel1)
        Assert.IsFalse(Same(before, after), "it turns")
        w.InnerValue = CircleLabel.CircleState.Success
        Assert.Greater(Count(Snapshot(w.CircleLabel1), Blue), 0)
        w.InnerValue = CircleLabel.CircleState.Fail
        Assert.Greater(Count(Snapshot(w.CircleLabel1), Red), 0)
        w.InnerValue = CircleLabel.CircleState.FlashFail
        ' Each snapshot is a paint and each paint flips the flash, so exactly one of two
        ' back-to-back snapshots is expected to show red.
        Assert.AreEqual(1, {Count(Snapshot(w.CircleLabel1), Red), Count(Snapshot(w.CircleLabel1), Red)}.Count(Function(n) n > 0), "it flashes")
        w.InnerValue = CircleLabel.CircleState.None
        ' None keeps the red colour but paints no spokes.
        Assert.AreEqual(0, Count(Snapshot(w.CircleLabel1), Red))
    End Sub

    <Test>
    Public Sub CircleCellShowsItsStateAndRefusesOtherValues()
        Dim grid As DataGridView = Hosted(New DataGridView With {.Size = New Size(200, 120), .AllowUserToAddRows = False})
        grid.Columns.Add(New DataGridViewColumn(New DataGridViewCircleCell))
        grid.Rows.Add(2)
        grid.ClearSelection()
        Dim cell As DataGridViewCell = grid.Rows(1).Cells(0)
        cell.Value = DataGridViewCircleCell.StateEnum.Success
        Assert.AreEqual(DataGridViewCircleCell.StateEnum.Success, cell.Value)
        ' Crops a fresh grid snapshot to the second row's cell, so only colour inside that cell is
        ' counted.
        Dim inCell = Function() Snapshot(grid).Clone(grid.GetCellDisplayRectangle(0, 1, False), Imaging.PixelFormat.Format32bppArgb)
        Assert.Greater(Count(inCell(), Blue), 0, "drawn centred in its own cell")
        cell.Value = "Done"
        ' Assigning a string is expected to leave the stored state unchanged.
        Assert.AreEqual(DataGridViewCircleCell.StateEnum.Success, cell.Value, "a value that is no StateEnum is refused")
        ' A row whose cell was never set reads as None.
        Assert.AreEqual(DataGridViewCircleCell.StateEnum.None, grid.Rows(0).Cells(0).Value)
        Dim threads As New List(Of Integer)
        ' Records the thread of every grid invalidation raised while the cell animates.
        AddHandler grid.Invalidated, Sub() threads.Add(Threading.Thread.CurrentThread.ManagedThreadId)
        cell.Value = DataGridViewCircleCell.StateEnum.Active
        Dim before As Bitmap = Snapshot(grid)
        Assert.Greater(Count(before, Green), 0)
        Wait(250)
        Assert.IsFalse(Same(before, Snapshot(grid)), "it turns")
        ' More than one invalidation has to arrive, and all of them on the test's own thread.
        Assert.IsTrue(threads.Count > 1 AndAlso threads.All(Function(t) t = Threading.Thread.CurrentThread.ManagedThreadId), "the grid is redrawn on its own thread")
        host.Dispose()
        ' The host and grid are disposed while the cell is still Active; pumping afterwards runs
        ' any messages still queued for them inside this test.
        Wait(250)
    End Sub

    <Test>
    Public Sub TypingInTheSearchableGridJumpsToTheNextMatchAndWraps()
        Dim grid As SearchableDatagidView = Hosted(New SearchableDatagidView With {.AllowUserToAddRows = False})
        grid.Columns.Add("Name", "Name")
        For Each name As String In {"Apple", "Banana", "Avocado", "Cherry"}
            grid.Rows.Add(name)
        Next
        grid.CurrentCell = grid.Rows(0).Cells(0)
        Dim type = Sub(c As Char) Raise(grid, "OnKeyPress", New KeyPressEventArgs(c))
        ' From Apple in row 0, the next row below that starts with a is Avocado, row 2.
        type("a"c)
        Assert.AreEqual(2, grid.CurrentRow.Index, "a single letter starts below the current row")
        ' Sleeping past a second makes the next key start a new search text; no pumping is needed
        ' because the keys are raised directly.
        Threading.Thread.Sleep(1100)
        ' From Avocado no row below starts with a, so the search is expected to wrap to Apple.
        type("a"c)
        Assert.AreEqual(0, grid.CurrentRow.Index, "the search wraps to the top")
        Threading.Thread.Sleep(1100)
        type("b"c)
        ' Typed within a second of b, so the search text is ba and Banana stays current.
        type("a"c)
        Assert.AreEqual(1, grid.CurrentRow.Index, "keys within a second extend the text")
        type("x"c)
        Assert.AreEqual(1, grid.CurrentRow.Index, "no row starts with ""bax""")
    End Sub

    <Test>
    Public Sub ProgressReportShowsEachStateOnTheLabelAndTheBar()
        Dim lbl As Label = Hosted(New Label)
        Dim bar As ProgressBar = Hosted(New ProgressBar)
        Dim report As New ProgressReport(New ComponentModel.BackgroundWorker, lbl, bar)
        Dim shows = Sub(caption As String, value As Integer)
                        ' Pumped first, so an update that reaches the controls through a message
                        ' is shown before the check.
                        Application.DoEvents()
                        Assert.AreEqual(caption, lbl.Text)
                        Assert.AreEqual(value, bar.Value, caption)
                    End Sub
        ' SetInit is expected to set the maximum and a value of 0, SetBusy a value, and Increment
        ' one more; SetCancel and SetError keep the value, and SetComplete fills to the maximum.
        report.SetInit("Loading", 50)
        shows("Loading", 0)
        report.SetBusy("Reading", 20)
        shows("Reading", 20)
        Assert.AreEqual(50, bar.Maximum)
        report.Increment("Reading more")
        shows("Reading more", 21)
        report.SetCancel()
        shows("Cancelled", 21)
        report.SetError("Disk full")
        shows("Disk full", 21)
        report.SetComplete()
        shows("Completed", 50)

        ' From the worker's thread, each step is shown as it was when reported.
        Dim worker As New ComponentModel.BackgroundWorker
        Dim steps As New List(Of String)
        report = New ProgressReport(worker, lbl, bar)
        ' With a form already created on this thread, the worker raises ProgressChanged on this
        ' thread, so the handler can read the controls.
        AddHandler worker.ProgressChanged, Sub() steps.Add(lbl.Text & " " & bar.Value & "/" & bar.Maximum)
        Dim reported As New Threading.ManualResetEvent(False)
        AddHandler worker.DoWork, Sub()
                                      report.SetBusy("Reading", 40)
                                      report.SetInit("Writing", 10)
                                      reported.Set()
                                  End Sub
        worker.RunWorkerAsync()
        ' Blocks until DoWork has made both reports; the Wait below then pumps so the posted
        ' ProgressChanged calls run.
        reported.WaitOne()
        Wait(200)
        Assert.AreEqual({"Reading 40/100", "Writing 40/100"}, steps)
    End Sub

    <Test>
    Public Sub ProgressReportKeepsItsValueWithinMax()
        ' Built with no worker, label or bar, so only the value bookkeeping is tested.
        Dim report As New ProgressReport(Nothing, Nothing, Nothing)
        ' 150 is expected to be held at the default Max of 100, and Increment is not to pass it.
        report.SetBusy("Busy", 150)
        Assert.AreEqual(100, report.Value)
        report.Increment("Busy")
        Assert.AreEqual(100, report.Value)
        report.Max = 50
        ' Lowering Max to 50 pulls Value down with it.
        Assert.AreEqual(50, report.Value)
        Assert.IsTrue(report.IsNormal)
        report.SetComplete()
        Assert.IsTrue(report.IsCompleted AndAlso Not report.IsNormal)
        report.SetInit()
        ' After SetInit the value is 0 and IsInit is true.
        Assert.AreEqual({0, 1}, {report.Value, If(report.IsInit, 1, 0)})
    End Sub

    <Test>
    Public Sub EntryWithSLFollowsItsSideAndBookType()
        Dim entry As Conditional.EntryWithSL = Hosted(New Conditional.EntryWithSL)
        Dim raised As Integer = 0
        AddHandler entry.SideChanged, Sub() raised += 1
        Assert.AreEqual(Color.Blue, entry.BackColor)
        ' Index 1 turns the entry red and index 0 turns it blue again; each change raises
        ' SideChanged once, two times in all.
        entry.cmbSide.SelectedIndex = 1
        Assert.AreEqual(Color.Red, entry.BackColor)
        entry.cmbSide.SelectedIndex = 0
        Assert.AreEqual(Color.Blue, entry.BackColor)
        Assert.AreEqual(2, raised)

        Assert.IsFalse(entry.cmbTrigger.Enabled OrElse entry.txtTrigger.Enabled)
        ' Only the Stop Loss book type enables the trigger controls, with the first trigger
        ' selected.
        entry.cmbBookType.SelectedItem = "Stop Loss"
        Assert.IsTrue(entry.cmbTrigger.Enabled AndAlso entry.txtTrigger.Enabled)
        Assert.AreEqual(0, entry.cmbTrigger.SelectedIndex)
        entry.txtTrigger.Text = "12"
        entry.cmbBookType.SelectedItem = "Regular Lot"
        Assert.IsFalse(entry.cmbTrigger.Enabled OrElse entry.txtTrigger.Enabled)
        ' Leaving Stop Loss also clears the trigger text and selection, not only disables them.
        Assert.AreEqual({"", "-1"}, {entry.txtTrigger.Text, entry.cmbTrigger.SelectedIndex.ToString})
    End Sub

    <Test>
    Public Sub TargetAndTrailingStopLossOpenInRupees()
        ' Both entries are expected to open with their amount given In Rupees.
        Assert.AreEqual("In Rupees", Hosted(New Conditional.EntryTarget).cmbTarget.Text)
        Assert.AreEqual("In Rupees", Hosted(New Conditional.EntryTrailingSL).cmbTrailDistance.Text)
    End Sub
End Class
