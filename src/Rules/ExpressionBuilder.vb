' Builds an expression one token at a time by switching between two panels: pnlProperty takes an
' operand (a symbol from cmbProperty, a number from txtNumeric, or an open bracket) and
' pnlOperaror takes a math operator or a close bracket. Each Add button passes the token text to
' fp.Add, with the operand's RulesFlowLayoutPanel.Variable or Nothing, and then shows the panel
' for the next token. ResetAll rebuilds that panel choice from fp.GetLastNode, and it runs when fp
' raises Updated or Refresh is clicked. Finish is shown only when fp.CanFinish is true, and the
' Finished and Cancelled events are left for the host to handle.
Namespace Rules
Public Class ExpressionBuilder
    Inherits System.Windows.Forms.UserControl

    Public Event Finished As EventHandler
    Public Event Cancelled As EventHandler

    Public Sub New()
        InitializeComponent()
        cmbProperty.Items.AddRange(fp.MyNotations.SymbolsWithoutBoolean)
        cmbOperator.Items.AddRange(fp.MyNotations.MathOperators)


        btnPropertyAdd.Visible = False
        btnFinish.Visible = False


        ' Centers the operator panel horizontally over the property panel, for example widths 400
        ' and 300 give an offset of 50; CInt rounds halves to even, so 101/2 becomes 50.
        Dim mOffsetX = CInt((pnlProperty.Width - pnlOperaror.Width) / 2)
        pnlOperaror.Location = New Point(pnlProperty.Location.X + mOffsetX, pnlProperty.Location.Y)

        pnlOperaror.Visible = False
        pnlProperty.Visible = True

        pnlParameter.Variable = New RulesFlowLayoutPanel.Variable(btnPropertyAdd, fp.MyNotations)
        pnlParameter.AddInstruments(fp.MyNotations.Instruments)
        pnlParameter.IsAutoHeight = True
        rdSymbol.Checked = True

        ' The horizontal scroll settings are changed while AutoScroll is off and it is switched
        ' back on afterwards, so that only vertical scrolling remains.
        fp.AutoScroll = False
        fp.HorizontalScroll.Enabled = False
        fp.HorizontalScroll.Visible = False
        fp.HorizontalScroll.Maximum = 0
        fp.AutoScroll = True

        ' The handler is attached here with AddHandler because it has no Handles clause.
        AddHandler pnlParameter.HeightChanged, AddressOf pnlParameter_HeightChanged
    End Sub
    ''' <summary>
    ''' The lists are cleared first because the constructor has already filled them, so new
    ''' notations replace the old entries instead of being appended, and a fresh Variable is bound
    ''' to the new notations.
    ''' </summary>
    Public Sub SetNotations(ByVal mNotations As Notations)
        fp.MyNotations = mNotations

        cmbProperty.Items.Clear()
        cmbOperator.Items.Clear()
        cmbProperty.Items.AddRange(fp.MyNotations.SymbolsWithoutBoolean)
        cmbOperator.Items.AddRange(fp.MyNotations.MathOperators)

        pnlParameter.Variable = New RulesFlowLayoutPanel.Variable(btnPropertyAdd, fp.MyNotations)
        pnlParameter.AddInstruments(fp.MyNotations.Instruments)

    End Sub


    Private Sub cmbProperty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProperty.SelectedIndexChanged
        ' Several handlers set SelectedIndex to -1, which raises this event again; this guard
        ' stops an empty text from being written into the Variable.
        If cmbProperty.SelectedIndex = -1 Then
            Exit Sub
        End If

        Dim mVariable = pnlParameter.Variable

        If Not mVariable Is Nothing Then
            mVariable.SetText(cmbProperty.Text)

            ' The panel text is overwritten in a different way depending on whether the Variable
            ' carries an instrument.
            If mVariable.HasInstrument Then
                pnlParameter.OverWriteInstrument(cmbProperty.Text)
            Else
                pnlParameter.OverWriteNonInstrument(cmbProperty.Text)
            End If
        End If

    End Sub
    Private Sub ResetCloseBrackets()
        Dim nobs = fp.NoOfOpenBrackets
        ' The close bracket choice is offered only while brackets are open, for example 2 open
        ' brackets give the label Close Bracket ")"   [2 Unclosed]; the doubled quotes produce a
        ' literal quote mark.
        If nobs > 0 Then
            rdCloseBracket.Visible = True
            lblCloseBracket.Text = String.Format("Close Bracket "")""   [{0} Unclosed]", nobs.ToString)
            lblCloseBracket.Visible = True
        Else
            rdCloseBracket.Visible = False
            lblCloseBracket.Text = String.Format("Close Bracket "")"" ")
            lblCloseBracket.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' Moves to the operator step and resets the operand inputs; the new Variable keeps the next
    ''' operand from reusing the one just added.
    ''' </summary>
    Private Sub HidePropertyPanel()
        pnlProperty.Visible = False
        cmbProperty.SelectedIndex = -1
        pnlParameter.Variable = New RulesFlowLayoutPanel.Variable(btnPropertyAdd, fp.MyNotations)
        rdSymbol.Checked = True
        pnlParameter.Clear()
        pnlOperaror.Visible = True
        rdOperator.Checked = True
        ResetCloseBrackets()


    End Sub
    Private Sub HideOperatorPanel()
        pnlOperaror.Visible = False
        pnlProperty.Visible = True
        ' Finish is hidden whenever the operand step is shown and only SetFinish shows it again.
        btnFinish.Visible = False
    End Sub
    Private Sub btnPropertyAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropertyAdd.Click
        Dim mVariable = pnlParameter.Variable
        fp.Add(pnlParameter.ToString, mVariable)
        ' After "(" an operand is still needed, so the property panel stays open; any other
        ' operand moves on to the operator step.
        If Not mVariable Is Nothing AndAlso mVariable.IsOpenBracket Then
            ' The "(" node keeps its Variable, and the next operand is built in a new one.
            pnlParameter.Variable = New RulesFlowLayoutPanel.Variable(btnPropertyAdd, fp.MyNotations)
            rdSymbol.Checked = True
            pnlParameter.Clear()

        Else
            HidePropertyPanel()
            SetFinish()
        End If

    End Sub
    Private Sub SetFinish()
        If fp.CanFinish Then
            btnFinish.Visible = True
        Else
            btnFinish.Visible = False
        End If
    End Sub
    Private Sub btnOperatorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperatorAdd.Click
        ' After ")" another operator or ")" may follow, so the operator panel stays open and only
        ' the bracket count and Finish are refreshed.
        If rdCloseBracket.Checked Then
            fp.Add(")", Nothing)
            rdOperator.Checked = True
            ResetCloseBrackets()
            SetFinish()
        Else
            ' Nothing is added when no operator is selected.
            If cmbOperator.SelectedIndex = -1 Then
                Exit Sub
            End If

            fp.Add(cmbOperator.Text, Nothing)
            HideOperatorPanel()
        End If


    End Sub
    Private Sub rdNumeric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdNumeric.CheckedChanged
        Dim mVariable = pnlParameter.Variable
        ' These handlers can run while pnlParameter.Variable is still Nothing, for example before
        ' the constructor assigns it, so they return early.
        If mVariable Is Nothing Then
            Exit Sub
        End If

        If rdNumeric.Checked Then
            cmbProperty.Enabled = False
            cmbProperty.SelectedIndex = -1
            lblOpenBracket.Enabled = False
            txtNumeric.Enabled = True
            ' The current numeric text is written into the Variable at once, so switching to
            ' numeric without typing still updates the panel.
            mVariable.SetText(txtNumeric.ClearCutText)
            pnlParameter.OverWriteNonInstrument(txtNumeric.ClearCutText)
            txtNumeric.Focus()
        Else
            txtNumeric.Enabled = False
            txtNumeric.ClearCutText = ""
        End If

    End Sub

    Private Sub rdOpenBracket_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdOpenBracket.CheckedChanged
        Dim mVariable = pnlParameter.Variable

        If mVariable Is Nothing Then
            Exit Sub
        End If

        If rdOpenBracket.Checked Then
            cmbProperty.Enabled = False
            cmbProperty.SelectedIndex = -1
            lblOpenBracket.Enabled = True
            txtNumeric.Enabled = False
            txtNumeric.ClearCutText = ""
            ' The open bracket is stored as the Variable's text, which btnPropertyAdd_Click later
            ' detects with IsOpenBracket.
            mVariable.SetText("(")
            pnlParameter.OverWriteNonInstrument("(")
        Else
            lblOpenBracket.Enabled = False
        End If
    End Sub
    Private Sub rdSymbol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSymbol.CheckedChanged
        If rdSymbol.Checked = True Then
            txtNumeric.Enabled = False
            txtNumeric.ClearCutText = ""
            lblOpenBracket.Enabled = False
            cmbProperty.Enabled = True
        Else
            ' Clearing the selection raises cmbProperty_SelectedIndexChanged, which returns early
            ' on -1.
            cmbProperty.Enabled = False
            cmbProperty.SelectedIndex = -1
        End If
    End Sub
    Private Sub pnlParameter_HeightChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Keeps the Add button 8 pixels below the parameter panel and grows the property panel to
        ' 10 pixels below the button, for example a panel bottom of 120 puts the button's Top at
        ' 128.
        btnPropertyAdd.Top = pnlParameter.Bottom + 8
        pnlProperty.Height = btnPropertyAdd.Bottom + 10
    End Sub


    Private Sub rdCloseBracket_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdCloseBracket.CheckedChanged
        If rdCloseBracket.Checked Then
            lblCloseBracket.Enabled = True
            cmbOperator.Enabled = False
        Else
            lblCloseBracket.Enabled = False
            cmbOperator.Enabled = True
        End If
    End Sub

    Private Sub rdOperator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdOperator.CheckedChanged
        ' The two operator-panel radio buttons set the same enabled states from opposite sides, so
        ' either handler leaves the controls consistent.
        If rdOperator.Checked Then
            lblCloseBracket.Enabled = False
            cmbOperator.Enabled = True
        Else
            lblCloseBracket.Enabled = True
            cmbOperator.Enabled = False
        End If
    End Sub
    Private Sub txtNumeric_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumeric.TextChanged
        Dim mVariable = pnlParameter.Variable
        If mVariable Is Nothing Then
            Exit Sub
        End If

        mVariable.SetText(txtNumeric.ClearCutText)
        pnlParameter.OverWriteNonInstrument(txtNumeric.ClearCutText)

    End Sub


    Private Sub btnTrash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrash.Click
        fp.Clear()
        HideOperatorPanel()
    End Sub


    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        fp.Draw()
        ResetAll()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mstr = fp.ToString
        If String.IsNullOrEmpty(mstr) Then mstr = " "

        Clipboard.SetText(mstr)
        MsgBox(mstr)


    End Sub

    Private Sub fp_Updated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp.Updated
        ResetAll()
    End Sub
    Public Sub ResetAll()
        ' The last node decides the next step: none, an operator or "(" needs an operand; ")" or a
        ' node with a Variable needs an operator; a Boolean hides both panels. Boolean is tested
        ' before Variable, so a Boolean node with a Variable still hides both, and a node matching
        ' no case leaves the panels unchanged.
        Dim mlast = fp.GetLastNode
        If mlast Is Nothing Then
            HideOperatorPanel()

        ElseIf mlast.IsMathOperator Then
            HideOperatorPanel()

        ElseIf mlast.IsOpenBracket Then
            HideOperatorPanel()

        ElseIf mlast.IsCloseBracket Then
            HidePropertyPanel()

        ElseIf mlast.IsBoolean Then
            pnlOperaror.Visible = False
            pnlProperty.Visible = False

        ElseIf Not mlast.Variable Is Nothing Then
            HidePropertyPanel()
        End If
        ResetCloseBrackets()
        SetFinish()


    End Sub
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        If btnCancel.Enabled Then
            ' Caps the parameter panel's height, reserving 119 pixels above the Finish button's
            ' bottom while Cancel is enabled and 72 otherwise, with a floor of 26; for example a
            ' Bottom of 400 and a Top of 100 give 181, and a Bottom of 200 gives 26.
            pnlParameter.MaximumHeight = Math.Max(26, btnFinish.Bottom - pnlParameter.Top - 119)
        Else
            pnlParameter.MaximumHeight = Math.Max(26, btnFinish.Bottom - pnlParameter.Top - 72)
        End If
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        RaiseEvent Finished(Me, EventArgs.Empty)

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent Cancelled(Me, EventArgs.Empty)

    End Sub


    Private Sub ShowNodesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowNodesToolStripMenuItem.Click
        Dim mstr = fp.ToString

        ' Clipboard.SetText throws on a null or empty string, so an empty result is replaced by a
        ' single space.
        If String.IsNullOrEmpty(mstr) Then mstr = " "

        Clipboard.SetText(mstr)
        MsgBox(mstr)

    End Sub
End Class
End Namespace
