''' <summary>
''' Builds a stock portfolio in a grid from a fixed in-memory catalogue, keeping the stock weights
''' summing to 100 and deriving whole share counts from them. Adding, deleting and the equal-weight
''' or market-cap buttons set weights and then call RecalculateWeightage. That method spreads any
''' leftover weight over the unlocked stocks other than the changed one, then calls
''' RecalculateAllShares to turn the weights into integer shares and the minimum investment. Editing
''' a shares cell goes through RecalculateShares instead, which works the other way and derives the
''' weights from the share counts. _constituents maps each grid row to its Stock and is the state
''' all these methods share.
''' </summary>
Public Class frmPortfolioEntry

    ''' <summary>
    ''' Instances come from _allStocks and are shared with _constituents rather than copied, so any
    ''' change made through a row also changes the catalogue entry.
    ''' </summary>
    Private Class Stock
        Public Symbol As String
        Public Name As String
        Public Price As Single
        Public MarketCap As Single
        ''' <summary>
        ''' Percent of the portfolio, from 0 to 100. After RecalculateWeightage succeeds, these
        ''' values sum to 100 across _constituents.
        ''' </summary>
        Public Weightage As Single = 0
        Public Shares As Integer = 0
        ''' <summary>
        ''' The grid row that shows this stock. The same row is its key in _constituents.
        ''' </summary>
        Public Row As DataGridViewRow = Nothing
        Public IsLocked As Boolean = False   'whether weightage is locked or not
        Public TempShares As Single          'used by RecalculateAllShares function
        Public Amount As Single              'used by RecalculateAllShares function
        Public ShareWeightage As Single      'used by RecalculateAllShares function
    End Class

    ''' <summary>
    ''' Catalogue keyed by symbol. It is filled once on load and supplies the combo list.
    ''' </summary>
    Private _allStocks As New Dictionary(Of String, Stock)
    ''' <summary>
    ''' Stocks in the portfolio, keyed by their grid row so that grid events can find the Stock
    ''' straight away. A symbol appears at most once, because btnAdd checks ContainsStock first.
    ''' </summary>
    Private _constituents As New Dictionary(Of DataGridViewRow, Stock)
    Private _isEditing As Boolean = False


    Private Sub frmPortfolioEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillStocks()

        cmbScrip.Items.AddRange(_allStocks.Keys.ToArray)
        ' Starts with no selection, so btnAdd does nothing until a symbol is picked.
        cmbScrip.SelectedIndex = -1
    End Sub


    ''' <summary>
    ''' Price and MarketCap are the only inputs that share counts and market-cap weighting use.
    ''' </summary>
    Private Sub FillStocks()
        _allStocks("INFY") = New Stock With {.Symbol = "INFY", .Name = "INFOSYS LIMITED", .Price = 650, .MarketCap = 425}
        _allStocks("TCS") = New Stock With {.Symbol = "TCS", .Name = "TATA CONSULTANCY SERVICES LIMITED", .Price = 1849, .MarketCap = 375}
        _allStocks("HDFC") = New Stock With {.Symbol = "HDFC", .Name = "HDFC LIMITED", .Price = 1667.25, .MarketCap = 172.9}
        _allStocks("RELIANCE") = New Stock With {.Symbol = "RELIANCE", .Name = "RELIANCE LIMITED", .Price = 1398.5, .MarketCap = 633}
        _allStocks("ICICI") = New Stock With {.Symbol = "ICICI", .Name = "ICICI BANK LIMITED", .Price = 355.6, .MarketCap = 647.2}
        _allStocks("SBIN") = New Stock With {.Symbol = "SBIN", .Name = "STATE BANK OF INDIA", .Price = 182.35, .MarketCap = 892}
        _allStocks("ITC") = New Stock With {.Symbol = "ITC", .Name = "ITC LIMITED", .Price = 178.45, .MarketCap = 1229.2}
        _allStocks("IOC") = New Stock With {.Symbol = "IOC", .Name = "INDIAN OIL CORP LIMITED", .Price = 80.25, .MarketCap = 941.4}
        _allStocks("COALINDIA") = New Stock With {.Symbol = "COALINDIA", .Name = "COAL INDIA LIMITED", .Price = 137.45, .MarketCap = 616.3}
        _allStocks("TITAN") = New Stock With {.Symbol = "TITAN", .Name = "TITAN COMPANY LIMITED", .Price = 924.5, .MarketCap = 88.8}
        _allStocks("CIPLA") = New Stock With {.Symbol = "CIPLA", .Name = "CIPLA INDIA LIMITED", .Price = 594.05, .MarketCap = 80.6}
    End Sub


    Private Sub dg_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellContentClick
        If (e.RowIndex < 0) Then Return

        ' Column 3 holds the lock image. Toggling it changes only which stocks a later rebalance
        ' may move; no weights are recomputed here.
        If (e.ColumnIndex = 3) Then   'Lock Unlock Column
            Dim row As DataGridViewRow = dg.Rows(e.RowIndex)
            Dim cell As DataGridViewCell = row.Cells(e.ColumnIndex)

            If Not _constituents.ContainsKey(row) Then Return
            Dim st As Stock = _constituents(row)

            If (st.IsLocked) Then
                st.IsLocked = False
                cell.Value = My.Resources.lock_unlock
            Else
                st.IsLocked = True
                cell.Value = My.Resources.lock
            End If
        End If
    End Sub

    ''' <summary>
    ''' A linear scan by symbol is needed because _constituents is keyed by row.
    ''' </summary>
    Private Function ContainsStock(mSymbol As String) As Boolean
        For Each st As Stock In _constituents.Values
            If st.Symbol = mSymbol Then Return True
        Next

        Return False
    End Function

    ''' <summary>
    ''' Sums price times whole shares, which is the cost of one lot at the current share counts.
    ''' With no stocks the label shows 0.
    ''' </summary>
    Private Sub ShowMinInvestment()
        Dim min As Single = 0

        For Each st As Stock In _constituents.Values
            min += st.Price * st.Shares
        Next

        lblMinInvestmentAmount.Text = "Rs. " & min.ToString("0#")
    End Sub

    ''' <summary>
    ''' Sets changed to newWeightage and moves the difference onto the unlocked stocks other than
    ''' changed, in dictionary order, clamping each to the range 0 to 100 before moving on. Locked
    ''' stocks keep their weights. When changed is Nothing, only the other stocks are balanced back
    ''' to 100. Throws if the locked weights plus the new weight go over 100, or if the unlocked
    ''' stocks cannot absorb the whole difference.
    ''' </summary>
    Private Sub RecalculateWeightage(changed As Stock, newWeightage As Single, lockChanged As Boolean)
        If _constituents.Count = 0 Then Return

        Dim diff As Single
        Dim lockedTotal As Single = 0
        Dim variableTotal As Single = 0

        For Each st As Stock In _constituents.Values
            If (st Is changed) Then
                'do nothing
            ElseIf (st.IsLocked) Then
                lockedTotal += st.Weightage
            Else
                variableTotal += st.Weightage
            End If
        Next

        ' Locked weights plus the new weight must leave room within 100 for the other stocks.
        If (newWeightage + lockedTotal - 100) > 1.4E-43F Then
            Throw New Exception("Invalid Weightage")
        End If

        ' diff is what the unlocked stocks must gain or lose. Example: unlocked A at 60 and B at
        ' 40, with a newly added C set to 30, gives lockedTotal 0, variableTotal 100 and diff -30,
        ' so A drops to 30 and the loop stops.
        diff = 100 - (lockedTotal + variableTotal + newWeightage)

        For Each st As Stock In _constituents.Values
            If (st IsNot changed) AndAlso (Not st.IsLocked) Then
                ' A stock that would fall below 0 is set to 0 and the rest of diff passes to the
                ' next stock. For example, A at 10 with diff -30 ends at 0 and leaves diff at -20.
                If (st.Weightage + diff < 0) Then
                    Dim x As Single = st.Weightage
                    st.Weightage = 0
                    diff += x                          'note diff is negative here
                ElseIf (st.Weightage + diff > 100) Then
                    Dim x As Single = 100 - st.Weightage
                    st.Weightage = 100
                    diff -= x                          'note diff is positive here
                Else
                    st.Weightage = st.Weightage + diff
                    diff = 0
                    Exit For
                End If
            End If
        Next

        ' A leftover diff means the unlocked stocks could not take it, for example when every
        ' other stock is locked.
        If Math.Abs(diff) > 1.4E-43F Then      'check|diff|<epsilon
            Throw New Exception("Invalid Weightage")
        End If

        'set the weightage for changed stock to user entered value
        If (changed IsNot Nothing) Then
            ' changed is written only after the balance succeeds, so after a throw it keeps its
            ' previous weight.
            changed.Weightage = newWeightage
            ' A typed weight locks its stock so that later edits to other rows do not move it.
            ' Adds pass False.
            If (lockChanged) Then changed.IsLocked = True
        End If

        For Each st As Stock In _constituents.Values
            If (st IsNot changed) AndAlso (Not st.IsLocked) Then
                ' Only the stocks the balance may move are written back. The changed stock's cell
                ' already holds the edited value, or btnAdd writes it afterwards.
                st.Row.Cells(2).Value = st.Weightage             'set weightage
            End If
        Next

        RecalculateAllShares()
    End Sub

    ''' <summary>
    ''' The smallest positive weight anchors one share. Every other stock gets weight times that
    ''' stock's price over its weight, and if any stock ends below one share, all counts are scaled
    ''' up so that it holds exactly one. Stocks with weight 0 get 0 shares.
    ''' </summary>
    Private Sub RecalculateAllShares()
        Dim scaleStock As Stock
        Dim shareToAmountFactor As Single

        ' 200 is above any valid weight, so the first positive weight replaces it.
        Dim minWeightage As Single = 200
        Dim minShareStock As Stock = Nothing

        For Each st As Stock In _constituents.Values
            st.Amount = 0
            st.TempShares = 0
            If (st.Weightage > 0) AndAlso (st.Weightage < minWeightage) Then
                minWeightage = st.Weightage
                minShareStock = st
            End If
        Next

        ' When every weight is 0 there is no anchor, so share counts and cells are left as they
        ' were.
        If (minShareStock Is Nothing) Then Return
        If (minWeightage = 200) Then Return
        If (minShareStock.Weightage = 0) Then Return

        minShareStock.Amount = minShareStock.Price        'investment in minShareStock = price of one share
        minShareStock.Shares = 1                          'no of shares of minShareStock = 1
        minShareStock.TempShares = 1                      'maintain temp value of shares to show fractional shares also

        scaleStock = Nothing
        Dim totalAmount As Single = 0

        For Each st As Stock In _constituents.Values
            ' Worked example: anchor A has weight 20 and price 100, so its amount is 100. B has
            ' weight 40 and price 1000, so its amount is 200 and its TempShares is 0.2. B becomes
            ' scaleStock and the factor is 5, giving A 5 shares and B 1.
            st.Amount = st.Weightage * minShareStock.Amount / minShareStock.Weightage        'total amount for this stock
            st.TempShares = st.Amount / st.Price                                             'total temp shares for this stock

            'This step is to find a stock which will determine the scale factor
            'eg if a stock has no of shares = 0.5 then this stock will require shareToAmountFactor = 2 
            If (st.TempShares < 1) AndAlso (st.TempShares > 0) Then
                If (scaleStock Is Nothing) Then
                    scaleStock = st
                ElseIf (st.TempShares < scaleStock.TempShares) Then
                    scaleStock = st
                End If
            End If
        Next

        shareToAmountFactor = 1        'scale factor
        If (scaleStock IsNot Nothing) Then
            ' The smallest fractional holding is scaled to exactly 1, and every other positive
            ' holding becomes at least 1.
            shareToAmountFactor = 1 / scaleStock.TempShares
        End If

        ' The share weightages are taken against the value of the whole shares, so they sum to 100.
        For Each st As Stock In _constituents.Values
            st.TempShares *= shareToAmountFactor
            ' CInt rounds to the nearest integer, with halves going to even, so a count can differ
            ' from TempShares by up to half a share.
            st.Shares = CInt(st.TempShares)
            totalAmount += st.Shares * st.Price
        Next

        For Each st As Stock In _constituents.Values
            ' ShareWeightage comes from the rounded counts, so it shows the weight the whole
            ' shares actually give.
            If (totalAmount = 0) Then
                st.ShareWeightage = 0
            Else
                ' Continuing the example above, A with 5 shares at 100 and B with 1 share at 1000
                ' give a total of 1500, so A shows 33.3 and B shows 66.7.
                st.ShareWeightage = 100.0F * st.Shares * st.Price / totalAmount
            End If

            st.Row.Cells(4).Value = st.Shares
            st.Row.Cells(5).Value = st.ShareWeightage

            Dim bmp As Bitmap = My.Resources.lock_unlock
            If (st.IsLocked) Then
                bmp = My.Resources.lock
            End If
            ' The lock image is rewritten for every row so that it always matches IsLocked.
            st.Row.Cells(3).Value = bmp            'lock column
        Next

        ShowMinInvestment()
    End Sub

    ''' <summary>
    ''' Runs when a shares cell is edited. It takes the share counts as given and sets each weight
    ''' to that stock's share of the total value, so weights and share weights become equal; locks
    ''' are left as they are. Example: A with 2 shares at 100 and B with 1 share at 300 give 40 and
    ''' 60.
    ''' </summary>
    Private Sub RecalculateShares(changed As Stock, newShares As Integer)
        changed.Shares = newShares
        Dim minAmount As Single = 0

        For Each st As Stock In _constituents.Values
            minAmount += st.Shares * st.Price
        Next

        For Each st As Stock In _constituents.Values
            ' When all counts are 0 the total is 0, so every weight is set to 0 instead of being
            ' divided by it.
            If minAmount = 0 Then
                st.Weightage = 0
                st.ShareWeightage = 0
            Else
                st.Weightage = 100 * (st.Shares * st.Price) / minAmount
                st.ShareWeightage = st.Weightage
            End If

            'show the weightage here
            st.Row.Cells(2).Value = st.Weightage
            st.Row.Cells(5).Value = st.ShareWeightage
        Next

        ShowMinInvestment()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Ignores clicks while a new row is being filled below.
        If (_isEditing) Then Return
        If (cmbScrip.SelectedIndex = -1) Then Return
        Dim mStockSymbol As String = cmbScrip.Text

        ' The combo's text is used, so it is checked against the catalogue keys.
        If Not _allStocks.ContainsKey(mStockSymbol) Then Return 'invalid stock selected
        If ContainsStock(mStockSymbol) Then Return 'stock already added
        Dim st As Stock = _allStocks(mStockSymbol)

        ' The weight is set before the row exists. The stock is then added to _constituents so the
        ' rebalance treats it as the changed stock. With no stock to take a point from, it starts
        ' at 0 rather than at a weight left from an earlier add.
        If Not SetNewWeightage(st) Then st.Weightage = 0 'set the new weightage for stock here
        Dim index As Integer = dg.Rows.Add()
        Dim row As DataGridViewRow = dg.Rows(index)
        st.Row = row
        _constituents(st.Row) = st

        ' The stock's own weight is passed as the new value, so the other stocks are balanced
        ' around it. For the first stock diff is 0, and only the shares are computed.
        RecalculateWeightage(st, st.Weightage, False)
        _isEditing = True
        ' The cells are written after the balance so that they show the final weight and share
        ' count.
        row.SetValues(st.Name, st.Price, st.Weightage, My.Resources.lock_unlock, st.Shares)
        _isEditing = False
    End Sub

    ''' <summary>
    ''' Gives a new stock its starting weight and reports whether one was found. The first stock
    ''' gets 100 and one share; when every other stock is locked it gets 0; otherwise it takes 1
    ''' from the first unlocked stock above 2. Returns False when no unlocked stock is above 2.
    ''' </summary>
    Private Function SetNewWeightage(st As Stock) As Boolean
        st.IsLocked = False
        If _constituents.Count = 0 Then
            st.Weightage = 100
            st.Shares = 1
            Return True
        End If

        Dim lst As List(Of Stock) = (From t In _constituents.Values Where (Not t.IsLocked)).ToList

        'if all stocks are locked, the new stock gets no weightage
        If lst.Count = 0 Then
            st.Weightage = 0
            st.Shares = 0
            Return True
        End If

        For Each z As Stock In lst
            ' Only a stock above 2 gives up a point, so the donor keeps more than 1.
            If z.Weightage > 2 Then
                z.Weightage = z.Weightage - 1
                st.Weightage = 1
                Return True
            End If
        Next

        Return False
    End Function

    Private Sub dg_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dg.CellValidating
        If (e.RowIndex < 0) Then Return
        Dim row As DataGridViewRow
        Dim cell As DataGridViewCell
        row = dg.Rows(e.RowIndex)
        cell = row.Cells(e.ColumnIndex)

        If Not _constituents.ContainsKey(row) Then Return
        Dim st As Stock = _constituents(row)

        ' Column 2 holds the weight and column 4 the shares. Setting e.Cancel keeps the user in
        ' the cell until a valid value is entered.
        Select Case e.ColumnIndex
            Case 2 'Weights
                If e.FormattedValue Is Nothing Then
                    MsgBox("Please enter a valid number", MsgBoxStyle.Critical, "Invalid Weightage")
                    e.Cancel = True
                    Return
                End If

                Dim weightage As Single

                If Not Single.TryParse(e.FormattedValue.ToString, weightage) Then
                    MsgBox("Please enter a valid number", MsgBoxStyle.Critical, "Invalid Weightage")
                    e.Cancel = True
                    Return
                End If

                If weightage > 100 Then
                    MsgBox("Value cannot be more than 100", MsgBoxStyle.Critical, "Invalid Weightage")
                    e.Cancel = True
                    Return
                End If

                ' Zero is rejected too, so a typed weight is always above 0.
                If weightage <= 0 Then
                    MsgBox("Value cannot be less than 0", MsgBoxStyle.Critical, "Invalid Weightage")
                    e.Cancel = True
                    Return
                End If

                Try
                    ' The stored weight is rounded to two decimals before the comparison, so a
                    ' value that matches it at two decimals counts as unchanged and neither locks
                    ' the stock nor rebalances.
                    Dim cur As Single = Single.Parse(st.Weightage.ToString("N2"))
                    If (cur = weightage) Then Return

                    ' On failure RecalculateWeightage throws before setting this stock, and the
                    ' catch cancels the edit.
                    RecalculateWeightage(st, weightage, True)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Invalid Weightage")
                    e.Cancel = True
                    Return
                End Try
            Case 4
                If e.FormattedValue Is Nothing Then
                    MsgBox("Please enter a valid number", MsgBoxStyle.Critical, "Invalid Shares")
                    e.Cancel = True
                    Return
                End If

                Dim shares As Integer
                If Not Integer.TryParse(e.FormattedValue.ToString, shares) Then
                    MsgBox("Please enter a valid number", MsgBoxStyle.Critical, "Invalid Shares")
                    e.Cancel = True
                    Return
                End If

                If shares < 0 Then
                    MsgBox("Value cannot be less than 0", MsgBoxStyle.Critical, "Invalid Shares")
                    e.Cancel = True
                    Return
                End If

                Try
                    ' An unchanged count returns early. Any other count recomputes every weight
                    ' from the shares.
                    If (shares = st.Shares) Then Return
                    RecalculateShares(st, shares)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Invalid Shares")
                    e.Cancel = True
                    Return
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Removes the current row and unlocks all remaining stocks, then rebalances with no changed
    ''' stock, so the freed weight goes to the first stocks in dictionary order.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If (dg.CurrentRow Is Nothing) Then Return
        Dim row As DataGridViewRow = dg.CurrentRow
        _constituents.Remove(row)
        dg.Rows.Remove(row)

        'remove the lock setting for other stocks now
        For Each st As Stock In _constituents.Values
            st.IsLocked = False
        Next

        ' diff equals the removed stock's weight. For example, removing C at 30 from A 40, B 30
        ' and C 30 lifts A to 70. When no rows remain, this call returns at once.
        RecalculateWeightage(Nothing, 0, False)
    End Sub

    Private Sub btnEquiWeight_Click(sender As Object, e As EventArgs) Handles btnEquiWeight.Click
        If (_constituents.Count = 0) Then Return

        ' With three stocks, each gets about 33.333, and the rebalance moves any small float
        ' shortfall from 100 onto the first stock.
        Dim weight As Single = 100 / _constituents.Count
        'make unlocked here
        For Each st As Stock In _constituents.Values
            st.IsLocked = False
            st.Weightage = weight
        Next

        RecalculateWeightage(Nothing, 0, False)
    End Sub

    Private Sub btnMarketCapWeighted_Click(sender As Object, e As EventArgs) Handles btnMarketCapWeighted.Click
        If (_constituents.Count = 0) Then Return

        Dim total As Single = 0

        For Each st As Stock In _constituents.Values
            total += st.MarketCap
        Next
        ' A zero total would divide by zero, so the weights are left unchanged.
        If (total = 0) Then Return

        For Each st As Stock In _constituents.Values
            st.IsLocked = False
            ' Example: caps of 425 and 375 give weights of 53.125 and 46.875.
            st.Weightage = 100 * st.MarketCap / total
        Next

        RecalculateWeightage(Nothing, 0, False)
    End Sub

    Private Sub btnLoadImage_Click(sender As Object, e As EventArgs) Handles btnLoadImage.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = "Image Files (*.bmp;*.jpg;*.jpeg,*.png)|*.BMP;*.JPG;*.JPEG;*.PNG"

            If (ofd.ShowDialog <> DialogResult.OK) Then Exit Sub

            Try
                ' The new image is loaded first, so a failed load leaves the current picture in
                ' place.
                Dim img As Image = Image.FromFile(ofd.FileName)
                ' The previous image is disposed before it is replaced, which releases its file.
                If pbImage.Image IsNot Nothing Then pbImage.Image.Dispose()
                pbImage.Image = img
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub btnDeleteImage_Click(sender As Object, e As EventArgs) Handles btnDeleteImage.Click
        ' The image is released, so its file is no longer held open.
        If pbImage.Image IsNot Nothing Then pbImage.Image.Dispose()
        ' Clearing the reference stops the box from drawing the disposed image.
        pbImage.Image = Nothing
    End Sub
End Class
