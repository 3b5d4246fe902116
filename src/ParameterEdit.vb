''' <summary>
''' A popup editor that replaces an expression node's variable with either a symbol chosen from a
''' list or a typed number. SetNotations must run first to fill the symbol list and instrument
''' panel. SetValues then loads a clone of the node's variable, so edits change only that copy until
''' Replace writes it into the node and redraws the owning panel. The _isInit flag keeps the combo's
''' change handler quiet while lists and text are filled by code. After a replace the panel goes
''' back to an empty variable in Symbol mode.
''' </summary>
Public Class ParameterEdit
    Private _node As Rules.RulesFlowLayoutPanel.Node = Nothing
    Private _popup As Rules.Popup
    Private _notations As Rules.Notations
    Private _parent As Rules.ExpressionFlowLayoutPanel
    ''' <summary>
    ''' True only while SetNotations or SetValues fill the controls, so
    ''' cmbProperty_SelectedIndexChanged ignores those changes.
    ''' </summary>
    Private _isInit As Boolean = False
    Private _lbl As Rules.SelectableButton = Nothing

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        ' Starting in Symbol mode disables the numeric box and enables the symbol list through
        ' rdSymbol_CheckedChanged.
        rdSymbol.Checked = True
    End Sub

    Public Sub SetPopup(ByVal mPopup As Rules.Popup)
        _popup = mPopup
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        _popup.Hide()
    End Sub

    Public Sub SetNotations(ByVal mNotations As Rules.Notations)
        _isInit = True
        _notations = mNotations
        pnlParameter.AddInstruments(mNotations.Instruments)
        cmbProperty.Items.AddRange(mNotations.SymbolsWithoutBoolean)
        pnlParameter.Variable = New Rules.RulesFlowLayoutPanel.Variable(Nothing, mNotations)
        _isInit = False
    End Sub

    Private Sub cmbProperty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProperty.SelectedIndexChanged
        If _isInit Then Exit Sub
        ' Index -1 comes from resets and mode switches, which clear the list on purpose and must
        ' not rewrite the variable.
        If cmbProperty.SelectedIndex = -1 Then Exit Sub
        Dim v As Rules.RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        If v Is Nothing Then Exit Sub
        v.SetText(cmbProperty.Text)
        ' A variable tied to an instrument keeps that instrument and only has its symbol part
        ' overwritten.
        If v.HasInstrument Then
            pnlParameter.OverWriteInstrument(cmbProperty.Text)
        Else
            pnlParameter.OverWriteNonInstrument(cmbProperty.Text)
        End If
    End Sub

    Private Sub ResetPropertyPanel()
        cmbProperty.SelectedIndex = -1
        pnlParameter.Variable = New Rules.RulesFlowLayoutPanel.Variable(Nothing, _notations)
        rdSymbol.Checked = True
        pnlParameter.Clear()
    End Sub

    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        Dim v As Rules.RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        If v Is Nothing Then Exit Sub
        ' An empty symbol means nothing was chosen or typed, so the popup stays open and the node
        ' is left unchanged.
        If v.Symbol = "" Then Exit Sub
        _popup.Hide()
        ' The edited copy is written into the node only now, then the panel is redrawn and the
        ' node selected again.
        _node.ResetVariable(v)
        _parent.Draw()
        _parent.SetSelected(_node, True)
        ' Leaves the editor blank for the next node that opens it.
        ResetPropertyPanel()
    End Sub

    Private Sub rdNumeric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdNumeric.CheckedChanged
        Dim v As Rules.RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        If v Is Nothing Then Exit Sub
        If rdNumeric.Checked Then
            cmbProperty.Enabled = False
            cmbProperty.SelectedIndex = -1
            txtNumeric.Enabled = True
            ' The current numeric text is applied at once, so a symbol chosen before the switch
            ' does not stay in the variable.
            v.SetText(txtNumeric.ClearCutText)
            pnlParameter.OverWriteNonInstrument(txtNumeric.ClearCutText)
            txtNumeric.Focus()
        Else
            txtNumeric.Enabled = False
            txtNumeric.ClearCutText = ""
        End If
    End Sub

    Private Sub rdSymbol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSymbol.CheckedChanged
        If rdSymbol.Checked Then
            txtNumeric.Enabled = False
            txtNumeric.ClearCutText = ""
            cmbProperty.Enabled = True
        Else
            cmbProperty.Enabled = False
            ' Clearing the selection reaches cmbProperty_SelectedIndexChanged, which stops at
            ' index -1.
            cmbProperty.SelectedIndex = -1
        End If
    End Sub

    Private Sub txtNumeric_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumeric.TextChanged
        Dim v As Rules.RulesFlowLayoutPanel.Variable = pnlParameter.Variable
        If v Is Nothing Then Exit Sub
        ' Every edit of the box rewrites the variable, and this handler does no numeric
        ' validation.
        v.SetText(txtNumeric.ClearCutText)
        pnlParameter.OverWriteNonInstrument(txtNumeric.ClearCutText)
    End Sub

    Public Sub SetValues(ByVal mNode As Rules.RulesFlowLayoutPanel.Node, ByVal mParent As Rules.ExpressionFlowLayoutPanel, ByVal mLbl As Rules.SelectableButton)
        _isInit = True
        _node = mNode
        _parent = mParent
        _lbl = mLbl
        ' Editing a clone means Cancel leaves the node as it was.
        Dim v As Rules.RulesFlowLayoutPanel.Variable = mNode.Variable.Clone
        pnlParameter.SetVariable(v)
        ' A boolean node offers only the boolean symbols, any other node the ordinary ones.
        cmbProperty.Items.Clear()
        ' A boolean variable takes only boolean symbols, so numeric entry is hidden.
        If v.IsBoolean Then
            rdNumeric.Visible = False
            txtNumeric.Visible = False
            cmbProperty.Items.AddRange(_notations.BooleanSymbols)
        Else
            rdNumeric.Visible = True
            txtNumeric.Visible = True
            cmbProperty.Items.AddRange(_notations.SymbolsWithoutBoolean)
        End If
        ' The current symbol is shown only if it is in the refilled list. Because _isInit is still
        ' set, the clone is not rewritten.
        If cmbProperty.Items.Contains(mNode.Variable.Symbol) Then
            cmbProperty.Text = mNode.Variable.Symbol
        End If
        _isInit = False
    End Sub


End Class
