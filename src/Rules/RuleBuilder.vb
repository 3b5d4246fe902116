' A user control that builds a rule formula one node at a time by switching between two panels
' that share one spot. The property panel adds an operand (a symbol, a number or an open bracket),
' and the operator panel adds an operator or a close bracket. Each add appends to fp and then
' picks the next panel. ResetAll instead rebuilds that choice from fp's last node whenever fp
' raises Updated or a refresh is asked for. Finishability comes from fp.CanFinish and is reported
' through FinishableStateChanged, while the Finish button raises Finished.
Namespace Rules
Public Class RuleBuilder
    ''' <summary>
    ''' Stays True until the constructor ends, so the SetCanFinish(False) call made during
    ''' construction does not raise FinishableStateChanged.
    ''' </summary>
    Dim _isInit As Boolean = True
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cmbProperty.Items.AddRange(fp.MyNotations.Symbols)
        btnPropertyAdd.Visible = False
        SetCanFinish(False)

        ' Centres the operator panel over the property panel's row. For example, widths 400 and
        ' 300 give a 50 px left margin. Only one of the two panels is visible at a time.
        Dim leftMargin As Integer = (pnlProperty.Width - pnlOperaror.Width) / 2
        pnlOperaror.Location = New Point(pnlProperty.Location.X + leftMargin, pnlProperty.Location.Y)
        pnlOperaror.Visible = False
        pnlProperty.Visible = True

        ' The Variable is the operand currently being edited, tied to btnPropertyAdd; it is what
        ' fp.Add receives when the operand is added.
        pnlParameter.Variable = New RulesFlowLayoutPanel.Variable(btnPropertyAdd, fp.MyNotations)
        pnlParameter.AddInstruments(fp.MyNotations.Instruments)
        pnlParameter.IsAutoHeight = True
        rdSymbol.Checked = True

        ' AutoScroll is switched off while the horizontal scrollbar is disabled and hidden, then
        ' switched back on, so fp scrolls only vertically.
        fp.AutoScroll = False
        fp.HorizontalScroll.Enabled = False
        fp.HorizontalScroll.Visible = False
        fp.HorizontalScroll.Maximum = 0
        fp.AutoScroll = True

        AddHandler pnlParameter.HeightChanged, AddressOf pnlParameter_HeightChanged
        _isInit = False
    End Sub

    ''' <summary>
    ''' Swaps the notation set, starts a fresh operand with the new instruments, then resyncs both
    ''' panels from fp's current nodes.
    ''' </summary>
    Public Sub SetNotations(mNotations As Notations)
        fp.MyNotations = mNotations
        pnlParameter.Variable = New RulesFlowLayoutPanel.Variable(btnPropertyAdd, fp.MyNotations)
        pnlParameter.AddInstruments(fp.MyNotations.Instruments)
        ResetAll()
    End Sub

    Private _isFinishStateCallBack As Boolean
    ''' <summary>
    ''' When True, btnFinish is kept hidden and the host is expected to act on
    ''' FinishableStateChanged; the button only updates on the next SetCanFinish.
    ''' </summary>
    Public Property IsFinishStateCallback As Boolean
        Get
            Return _isFinishStateCallBack
        End Get
        Set(value As Boolean)
            _isFinishStateCallBack = value
        End Set
    End Property

    Private _canFinish As Boolean
    Public ReadOnly Property CanFinish As Boolean
        Get
            Return _canFinish
        End Get
    End Property
    ''' <summary>
    ''' Raises FinishableStateChanged on every call, even when the value is unchanged. Dropping onto
    ''' fp is allowed only while the rule can finish.
    ''' </summary>
    Private Sub SetCanFinish(value As Boolean)
        _canFinish = value
        fp.AllowDrop = _canFinish
        If _isFinishStateCallBack Then
            btnFinish.Visible = False
        Else
            btnFinish.Visible = _canFinish
        End If
        OnFinishStateChanged()
    End Sub

    Private Sub cmbProperty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProperty.SelectedIndexChanged
        ' Index -1 is set by the code whenever the panels reset, so it is ignored rather than
        ' written into the Variable as empty text.
        If cmbProperty.SelectedIndex = -1 Then Return
        Dim v As RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        If v IsNot Nothing Then
            v.SetText(cmbProperty.Text)
            If v.HasInstrument Then
                pnlParameter.OverWriteInstrument(cmbProperty.Text)
            Else
                pnlParameter.OverWriteNonInstrument(cmbProperty.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs after an operand is added. A new Variable replaces the one just handed to fp, so later
    ''' edits cannot change the node already added. The operator radio becomes the default.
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
    ''' <summary>
    ''' Runs after an operator is added or the rule is emptied. Symbols are reloaded from
    ''' fp.GetSymbols rather than the notation list used in the constructor. Finishing is turned off
    ''' because the rule now ends in an operator or is empty.
    ''' </summary>
    Private Sub HideOperatorPanel()
        pnlOperaror.Visible = False
        cmbProperty.Items.Clear()
        cmbProperty.Items.AddRange(fp.GetSymbols())
        pnlProperty.Visible = True
        SetCanFinish(False)
    End Sub
    Private Sub pnlParameter_HeightChanged(sender As Object, e As EventArgs)
        ' Keeps the add button 8 px under the parameter panel and the property panel 10 px under
        ' the button as the parameter panel grows.
        btnPropertyAdd.Top = pnlParameter.Bottom + 8
        pnlProperty.Height = btnPropertyAdd.Bottom + 10
    End Sub
    Private Sub ResetCloseBrackets()
        Dim nobs As Integer = fp.NoOfOpenBrackets
        ' The close-bracket choice is offered only while brackets are open; for example, two open
        ' brackets show "[2 Unclosed]".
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
    Private Sub btnPropertyAdd_Click(sender As Object, e As EventArgs) Handles btnPropertyAdd.Click
        Dim v As RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        ' Appends the operand, then fills the operator list by operand type. A boolean operand
        ' gets logical operators. Any other operand gets math and logical operators once a
        ' comparison already exists, otherwise math and comparison operators. The first item is
        ' preselected each time.
        fp.Add(pnlParameter.ToString, v)
        'Set next operator choices
        cmbOperator.Items.Clear()
        If v IsNot Nothing Then
            ' An open bracket must be followed by an operand, so the property panel stays.
            ' Returning early also skips SetFinish, leaving the rule unfinishable.
            If v.IsOpenBracket Then ' ends with open bracket
                ' The "(" node keeps its Variable, and the next operand is built in a new one.
                pnlParameter.Variable = New RulesFlowLayoutPanel.Variable(btnPropertyAdd, fp.MyNotations)
                rdSymbol.Checked = True
                pnlParameter.Clear()
                Return
            ElseIf v.IsBoolean Then
                cmbOperator.Items.AddRange(fp.MyNotations.LogicalOperators)
                cmbOperator.SelectedIndex = 0
            Else
                If fp.IsComparisonDone Then
                    cmbOperator.Items.AddRange(fp.MyNotations.MathAndLogicalOperators)
                    cmbOperator.SelectedIndex = 0
                Else
                    cmbOperator.Items.AddRange(fp.MyNotations.MathAndComparisonOperators)
                    cmbOperator.SelectedIndex = 0
                End If
            End If
        End If
        HidePropertyPanel()
        SetFinish()
    End Sub

    Private Sub SetFinish()
        Dim finish As Boolean = fp.CanFinish()
        SetCanFinish(finish)
    End Sub

    ''' <summary>
    ''' Raised through OnFinishStateChanged each time SetCanFinish runs after construction.
    ''' </summary>
    Public Event FinishableStateChanged As EventHandler
    ''' <summary>
    ''' Raised by Finish; the host takes the rule from here.
    ''' </summary>
    Public Event Finished As EventHandler
    Private Sub btnFinish_Click(sender As Object, e As EventArgs) Handles btnFinish.Click
        RaiseEvent Finished(Me, EventArgs.Empty)
    End Sub
    Private Sub OnFinishStateChanged()
        If _isInit Then Return
        RaiseEvent FinishableStateChanged(Me, EventArgs.Empty)
    End Sub
    Private Sub btnOperatorAdd_Click(sender As Object, e As EventArgs) Handles btnOperatorAdd.Click
        ' The operator panel stays after ")", since another ")" or an operator may follow.
        ' ResetCloseBrackets hides the option once no bracket is open, and SetFinish runs because
        ' closing the last bracket can complete the rule.
        If rdCloseBracket.Checked Then
            fp.Add(")", Nothing)
            rdOperator.Checked = True
            ResetCloseBrackets()
            SetFinish()
            Return
        Else
            ' With nothing selected, nothing is added and the operator panel stays.
            If cmbOperator.SelectedIndex = -1 Then Return
            fp.Add(cmbOperator.Text, Nothing)
        End If
        HideOperatorPanel()
    End Sub

    Private Sub rdNumeric_CheckedChanged(sender As Object, e As EventArgs) Handles rdNumeric.CheckedChanged
        Dim v As RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        If v Is Nothing Then Return
        ' Writes the current numeric text into the Variable at once, so the preview matches the
        ' text box from the moment the option is chosen.
        If rdNumeric.Checked Then
            cmbProperty.Enabled = False
            cmbProperty.SelectedIndex = -1
            lblOpenBracket.Enabled = False
            txtNumeric.Enabled = True
            v.SetText(txtNumeric.ClearCutText)
            pnlParameter.OverWriteNonInstrument(txtNumeric.ClearCutText)
            txtNumeric.Focus()
        Else
            txtNumeric.Enabled = False
            txtNumeric.ClearCutText = ""
        End If
    End Sub

    Private Sub rdOpenBracket_CheckedChanged(sender As Object, e As EventArgs) Handles rdOpenBracket.CheckedChanged
        Dim v As RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        If v Is Nothing Then Return
        ' Choosing the open bracket makes "(" the operand text; btnPropertyAdd_Click then sees
        ' IsOpenBracket on this Variable.
        If rdOpenBracket.Checked Then
            cmbProperty.Enabled = False
            cmbProperty.SelectedIndex = -1
            lblOpenBracket.Enabled = True
            txtNumeric.Enabled = False
            txtNumeric.ClearCutText = ""
            v.SetText("(")
            pnlParameter.OverWriteNonInstrument("(")

        Else
            lblOpenBracket.Enabled = False
        End If
    End Sub


    Private Sub rdSymbol_CheckedChanged(sender As Object, e As EventArgs) Handles rdSymbol.CheckedChanged
        ' Selecting a symbol does not touch the Variable; cmbProperty_SelectedIndexChanged writes
        ' it when a symbol is picked.
        If rdSymbol.Checked Then
            txtNumeric.Enabled = False
            txtNumeric.ClearCutText = ""
            lblOpenBracket.Enabled = False
            cmbProperty.Enabled = True
        Else
            cmbProperty.Enabled = False
            cmbProperty.SelectedIndex = -1
        End If
    End Sub
    Private Sub rdCloseBracket_CheckedChanged(sender As Object, e As EventArgs) Handles rdCloseBracket.CheckedChanged
        If rdCloseBracket.Checked Then
            lblCloseBracket.Enabled = True
            cmbOperator.Enabled = False
        Else
            lblCloseBracket.Enabled = False
            cmbOperator.Enabled = True
        End If
    End Sub

    Private Sub rdOperator_CheckedChanged(sender As Object, e As EventArgs) Handles rdOperator.CheckedChanged
        If rdOperator.Checked Then
            lblCloseBracket.Enabled = False
            cmbOperator.Enabled = True
        Else
            lblCloseBracket.Enabled = True
            cmbOperator.Enabled = False
        End If
    End Sub
    

    Private Sub txtNumeric_TextChanged(sender As Object, e As EventArgs) Handles txtNumeric.TextChanged
        Dim v As RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        If v Is Nothing Then Return
        v.SetText(txtNumeric.ClearCutText)
        pnlParameter.OverWriteNonInstrument(txtNumeric.ClearCutText)
    End Sub

    Private Sub btnTrash_Click(sender As Object, e As EventArgs) Handles btnTrash.Click
        ' Only a Yes answer clears the rule; the builder then returns to the property panel, and
        ' finishability is re-evaluated against the empty fp.
        If MsgBox("Are you sure you want to delete this rule?", MsgBoxStyle.YesNo, "Confirm Deletion") <> MsgBoxResult.Yes Then Return
        fp.Clear()
        HideOperatorPanel()
        SetFinish()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        fp.Draw()
        ResetAll()
    End Sub

    Private Sub RuleBuilder_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Limits how tall the parameter panel may grow to the space above btnFinish less 72 px,
        ' and never below 26 px.
        pnlParameter.MaximumHeight = Math.Max(26, btnFinish.Bottom - pnlParameter.Top - 72)
    End Sub

    Private Sub ShowNodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowNodesToolStripMenuItem.Click
        Dim msg As String = fp.ToString
        ' Clipboard.SetText throws on an empty string, so an empty node dump is replaced by a
        ' single space.
        If String.IsNullOrEmpty(msg) Then msg = " "
        Clipboard.SetText(msg)
        MsgBox(msg)
    End Sub

    ''' <summary>
    ''' Chooses the next panel from fp's last node. A boolean, an operand or a close bracket needs
    ''' an operator next, while an operator or an open bracket needs an operand; an empty rule gets
    ''' the property panel. A last node matching none of these leaves the UI unchanged.
    ''' </summary>
    Public Sub ResetAll()
        Dim ln As RulesFlowLayoutPanel.Node = fp.GetLastNode
        If ln Is Nothing Then
            HideOperatorPanel()
        Else
            If ln.IsBoolean Then 'We can finish
                HidePropertyPanel()
            ElseIf ln.IsMathOperator Then
                HideOperatorPanel()
            ElseIf ln.IsComparisonOperator Then
                HideOperatorPanel()
            ElseIf ln.IsLogicalOperator Then
                HideOperatorPanel()
            ElseIf ln.IsOpenBracket Then
                HideOperatorPanel()
            ElseIf ln.IsCloseBracket Then
                'show operator and close brackets
                HidePropertyPanel()
            ElseIf ln.Variable IsNot Nothing Then
                HidePropertyPanel()
            Else
                Exit Sub
            End If

            ' Both lists are reloaded from fp, so here the operator choices come from
            ' fp.GetOperators, not from the type-based choice in btnPropertyAdd_Click.
            cmbProperty.Items.Clear()
            cmbProperty.Items.AddRange(fp.GetSymbols)

            cmbOperator.Items.Clear()
            cmbOperator.Items.AddRange(fp.GetOperators)
            ResetCloseBrackets()
            SetFinish()
        End If

    End Sub

    ''' <summary>
    ''' Any change fp reports is mirrored back into the panels and finish state.
    ''' </summary>
    Private Sub fp_Updated(sender As Object, e As EventArgs) Handles fp.Updated
        ResetAll()
    End Sub

    Private Sub InterpretToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InterpretToolStripMenuItem.Click
        Try
            ' Errors from interpreting the formula are shown as their message instead of
            ' propagating.
            MsgBox(fp.MyNotations.Interpret(fp.Formulae))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ParseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParseToolStripMenuItem.Click
        Try
            ' Round trip that turns the formula into text and parses that text back into nodes.
            ' fp's nodes are replaced only if both steps succeed, so a failure leaves the rule as
            ' it was.
            Dim res As String = fp.MyNotations.Interpret(fp.Formulae)
            Dim nodes As List(Of RulesFlowLayoutPanel.Node) = fp.MyNotations.Parse(res)
            fp.SetNodes(nodes)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
