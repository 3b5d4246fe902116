Namespace Rules
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RuleBuilder
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim notations1 As New Notations()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.lblTriggerRule = New System.Windows.Forms.Label()
        Me.pnlProperty = New System.Windows.Forms.Panel()
        Me.lblBuild = New System.Windows.Forms.Label()
        Me.lblOpenBracket = New System.Windows.Forms.Label()
        Me.rdOpenBracket = New System.Windows.Forms.RadioButton()
        Me.lblParametersEquals = New System.Windows.Forms.Label()
        Me.rdSymbol = New System.Windows.Forms.RadioButton()
        Me.rdNumeric = New System.Windows.Forms.RadioButton()
        Me.btnPropertyAdd = New System.Windows.Forms.Button()
        Me.cmbProperty = New System.Windows.Forms.ComboBox()
        Me.pnlOperaror = New System.Windows.Forms.Panel()
        Me.lblSelectOperator = New System.Windows.Forms.Label()
        Me.lblCloseBracket = New System.Windows.Forms.Label()
        Me.rdCloseBracket = New System.Windows.Forms.RadioButton()
        Me.rdOperator = New System.Windows.Forms.RadioButton()
        Me.btnOperatorAdd = New System.Windows.Forms.Button()
        Me.cmbOperator = New System.Windows.Forms.ComboBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.ctx = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowNodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterpretToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlParameter = New ParameterPanel()
        Me.txtNumeric = New NumbersOnlyPlaceholderTextBox()
        Me.btnTrash = New TrashButton()
        Me.fp = New RulesFlowLayoutPanel()
        Me.ParseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlProperty.SuspendLayout()
        Me.pnlOperaror.SuspendLayout()
        Me.ctx.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFinish
        '
        Me.btnFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFinish.FlatAppearance.BorderColor = System.Drawing.SystemColors.Highlight
        Me.btnFinish.FlatAppearance.BorderSize = 2
        Me.btnFinish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinish.Location = New System.Drawing.Point(142, 378)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(110, 30)
        Me.btnFinish.TabIndex = 19
        Me.btnFinish.Text = "Finish"
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'lblTriggerRule
        '
        Me.lblTriggerRule.AutoSize = True
        Me.lblTriggerRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTriggerRule.Location = New System.Drawing.Point(268, 17)
        Me.lblTriggerRule.Name = "lblTriggerRule"
        Me.lblTriggerRule.Size = New System.Drawing.Size(87, 15)
        Me.lblTriggerRule.TabIndex = 20
        Me.lblTriggerRule.Text = "Trigger Rule"
        '
        'pnlProperty
        '
        Me.pnlProperty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlProperty.Controls.Add(Me.pnlParameter)
        Me.pnlProperty.Controls.Add(Me.lblBuild)
        Me.pnlProperty.Controls.Add(Me.lblOpenBracket)
        Me.pnlProperty.Controls.Add(Me.rdOpenBracket)
        Me.pnlProperty.Controls.Add(Me.lblParametersEquals)
        Me.pnlProperty.Controls.Add(Me.rdSymbol)
        Me.pnlProperty.Controls.Add(Me.rdNumeric)
        Me.pnlProperty.Controls.Add(Me.txtNumeric)
        Me.pnlProperty.Controls.Add(Me.btnPropertyAdd)
        Me.pnlProperty.Controls.Add(Me.cmbProperty)
        Me.pnlProperty.Location = New System.Drawing.Point(10, 39)
        Me.pnlProperty.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlProperty.Name = "pnlProperty"
        Me.pnlProperty.Size = New System.Drawing.Size(242, 180)
        Me.pnlProperty.TabIndex = 25
        '
        'lblBuild
        '
        Me.lblBuild.AutoSize = True
        Me.lblBuild.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuild.Location = New System.Drawing.Point(3, 5)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(177, 13)
        Me.lblBuild.TabIndex = 10
        Me.lblBuild.Text = "Build your parameter and add to rule"
        '
        'lblOpenBracket
        '
        Me.lblOpenBracket.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOpenBracket.Location = New System.Drawing.Point(70, 80)
        Me.lblOpenBracket.Name = "lblOpenBracket"
        Me.lblOpenBracket.Padding = New System.Windows.Forms.Padding(2)
        Me.lblOpenBracket.Size = New System.Drawing.Size(160, 20)
        Me.lblOpenBracket.TabIndex = 7
        Me.lblOpenBracket.Text = "Open Bracket ""("" "
        '
        'rdOpenBracket
        '
        Me.rdOpenBracket.AutoSize = True
        Me.rdOpenBracket.Location = New System.Drawing.Point(40, 81)
        Me.rdOpenBracket.Name = "rdOpenBracket"
        Me.rdOpenBracket.Size = New System.Drawing.Size(14, 13)
        Me.rdOpenBracket.TabIndex = 6
        Me.rdOpenBracket.TabStop = True
        Me.rdOpenBracket.UseVisualStyleBackColor = True
        '
        'lblParametersEquals
        '
        Me.lblParametersEquals.AutoSize = True
        Me.lblParametersEquals.Location = New System.Drawing.Point(5, 118)
        Me.lblParametersEquals.Name = "lblParametersEquals"
        Me.lblParametersEquals.Size = New System.Drawing.Size(64, 13)
        Me.lblParametersEquals.TabIndex = 0
        Me.lblParametersEquals.Text = "Parameter ="
        '
        'rdSymbol
        '
        Me.rdSymbol.AutoSize = True
        Me.rdSymbol.Location = New System.Drawing.Point(40, 54)
        Me.rdSymbol.Name = "rdSymbol"
        Me.rdSymbol.Size = New System.Drawing.Size(14, 13)
        Me.rdSymbol.TabIndex = 4
        Me.rdSymbol.TabStop = True
        Me.rdSymbol.UseVisualStyleBackColor = True
        '
        'rdNumeric
        '
        Me.rdNumeric.AutoSize = True
        Me.rdNumeric.Location = New System.Drawing.Point(40, 28)
        Me.rdNumeric.Name = "rdNumeric"
        Me.rdNumeric.Size = New System.Drawing.Size(14, 13)
        Me.rdNumeric.TabIndex = 2
        Me.rdNumeric.TabStop = True
        Me.rdNumeric.UseVisualStyleBackColor = True
        '
        'btnPropertyAdd
        '
        Me.btnPropertyAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPropertyAdd.Location = New System.Drawing.Point(70, 147)
        Me.btnPropertyAdd.Name = "btnPropertyAdd"
        Me.btnPropertyAdd.Size = New System.Drawing.Size(160, 23)
        Me.btnPropertyAdd.TabIndex = 9
        Me.btnPropertyAdd.Text = "Add"
        Me.btnPropertyAdd.UseVisualStyleBackColor = True
        '
        'cmbProperty
        '
        Me.cmbProperty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbProperty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbProperty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProperty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProperty.FormattingEnabled = True
        Me.cmbProperty.Location = New System.Drawing.Point(70, 52)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.Size = New System.Drawing.Size(160, 21)
        Me.cmbProperty.TabIndex = 5
        '
        'pnlOperaror
        '
        Me.pnlOperaror.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOperaror.Controls.Add(Me.lblSelectOperator)
        Me.pnlOperaror.Controls.Add(Me.lblCloseBracket)
        Me.pnlOperaror.Controls.Add(Me.rdCloseBracket)
        Me.pnlOperaror.Controls.Add(Me.rdOperator)
        Me.pnlOperaror.Controls.Add(Me.btnOperatorAdd)
        Me.pnlOperaror.Controls.Add(Me.cmbOperator)
        Me.pnlOperaror.Location = New System.Drawing.Point(-300, 237)
        Me.pnlOperaror.Name = "pnlOperaror"
        Me.pnlOperaror.Size = New System.Drawing.Size(236, 126)
        Me.pnlOperaror.TabIndex = 26
        '
        'lblSelectOperator
        '
        Me.lblSelectOperator.AutoSize = True
        Me.lblSelectOperator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectOperator.Location = New System.Drawing.Point(9, 5)
        Me.lblSelectOperator.Name = "lblSelectOperator"
        Me.lblSelectOperator.Size = New System.Drawing.Size(186, 13)
        Me.lblSelectOperator.TabIndex = 11
        Me.lblSelectOperator.Text = "Select operator and add to expression"
        '
        'lblCloseBracket
        '
        Me.lblCloseBracket.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCloseBracket.Location = New System.Drawing.Point(48, 64)
        Me.lblCloseBracket.Name = "lblCloseBracket"
        Me.lblCloseBracket.Padding = New System.Windows.Forms.Padding(2)
        Me.lblCloseBracket.Size = New System.Drawing.Size(166, 20)
        Me.lblCloseBracket.TabIndex = 3
        Me.lblCloseBracket.Text = "Close Bracket "")"" "
        '
        'rdCloseBracket
        '
        Me.rdCloseBracket.AutoSize = True
        Me.rdCloseBracket.Location = New System.Drawing.Point(19, 65)
        Me.rdCloseBracket.Name = "rdCloseBracket"
        Me.rdCloseBracket.Size = New System.Drawing.Size(14, 13)
        Me.rdCloseBracket.TabIndex = 2
        Me.rdCloseBracket.TabStop = True
        Me.rdCloseBracket.UseVisualStyleBackColor = True
        '
        'rdOperator
        '
        Me.rdOperator.AutoSize = True
        Me.rdOperator.Location = New System.Drawing.Point(19, 36)
        Me.rdOperator.Name = "rdOperator"
        Me.rdOperator.Size = New System.Drawing.Size(14, 13)
        Me.rdOperator.TabIndex = 0
        Me.rdOperator.TabStop = True
        Me.rdOperator.UseVisualStyleBackColor = True
        '
        'btnOperatorAdd
        '
        Me.btnOperatorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOperatorAdd.Location = New System.Drawing.Point(48, 94)
        Me.btnOperatorAdd.Name = "btnOperatorAdd"
        Me.btnOperatorAdd.Size = New System.Drawing.Size(166, 23)
        Me.btnOperatorAdd.TabIndex = 4
        Me.btnOperatorAdd.Text = "Add"
        Me.btnOperatorAdd.UseVisualStyleBackColor = True
        '
        'cmbOperator
        '
        Me.cmbOperator.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbOperator.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbOperator.FormattingEnabled = True
        Me.cmbOperator.Location = New System.Drawing.Point(48, 33)
        Me.cmbOperator.Name = "cmbOperator"
        Me.cmbOperator.Size = New System.Drawing.Size(168, 21)
        Me.cmbOperator.TabIndex = 1
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Image = Global.garreRen.My.Resources.Resources.Refresh_18x18
        Me.btnRefresh.Location = New System.Drawing.Point(434, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(36, 36)
        Me.btnRefresh.TabIndex = 24
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'ctx
        '
        Me.ctx.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowNodesToolStripMenuItem, Me.InterpretToolStripMenuItem, Me.ParseToolStripMenuItem})
        Me.ctx.Name = "ctx"
        Me.ctx.Size = New System.Drawing.Size(153, 92)
        '
        'ShowNodesToolStripMenuItem
        '
        Me.ShowNodesToolStripMenuItem.Name = "ShowNodesToolStripMenuItem"
        Me.ShowNodesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ShowNodesToolStripMenuItem.Text = "Show Nodes"
        '
        'InterpretToolStripMenuItem
        '
        Me.InterpretToolStripMenuItem.Name = "InterpretToolStripMenuItem"
        Me.InterpretToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.InterpretToolStripMenuItem.Text = "Interpret"
        '
        'pnlParameter
        '
        Me.pnlParameter.AllowDrop = True
        Me.pnlParameter.AutoScroll = True
        Me.pnlParameter.BackColor = System.Drawing.SystemColors.Window
        Me.pnlParameter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlParameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlParameter.IsAutoHeight = False
        Me.pnlParameter.Location = New System.Drawing.Point(70, 113)
        Me.pnlParameter.MaximumHeight = 90
        Me.pnlParameter.MinimumHeight = 26
        Me.pnlParameter.Name = "pnlParameter"
        Me.pnlParameter.Size = New System.Drawing.Size(160, 26)
        Me.pnlParameter.TabIndex = 13
        Me.pnlParameter.TabStop = True
        Me.pnlParameter.Variable = Nothing
        '
        'txtNumeric
        '
        Me.txtNumeric.AllowDecimal = True
        Me.txtNumeric.AllowMinus = True
        Me.txtNumeric.ClearCutText = ""
        Me.txtNumeric.ForeColor = System.Drawing.Color.Gray
        Me.txtNumeric.Location = New System.Drawing.Point(70, 25)
        Me.txtNumeric.Name = "txtNumeric"
        Me.txtNumeric.PlaceHolder = "Numeric Value"
        Me.txtNumeric.Size = New System.Drawing.Size(160, 20)
        Me.txtNumeric.TabIndex = 3
        Me.txtNumeric.Text = "Numeric Value"
        '
        'btnTrash
        '
        Me.btnTrash.AllowDrop = True
        Me.btnTrash.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTrash.FlatAppearance.BorderSize = 0
        Me.btnTrash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTrash.Image = Global.garreRen.My.Resources.Resources.trash2_24
        Me.btnTrash.Location = New System.Drawing.Point(479, 3)
        Me.btnTrash.Name = "btnTrash"
        Me.btnTrash.Size = New System.Drawing.Size(36, 36)
        Me.btnTrash.TabIndex = 23
        Me.btnTrash.UseVisualStyleBackColor = True
        '
        'fp
        '
        Me.fp.AllowDrop = True
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.AutoScroll = True
        Me.fp.BackColor = System.Drawing.SystemColors.Window
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fp.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.fp.Location = New System.Drawing.Point(265, 39)
        Me.fp.MyNotations = notations1
        Me.fp.Name = "fp"
        Me.fp.Size = New System.Drawing.Size(250, 369)
        Me.fp.TabIndex = 21
        Me.fp.WrapContents = False
        '
        'ParseToolStripMenuItem
        '
        Me.ParseToolStripMenuItem.Name = "ParseToolStripMenuItem"
        Me.ParseToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ParseToolStripMenuItem.Text = "Parse"
        '
        'RuleBuilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ContextMenuStrip = Me.ctx
        Me.Controls.Add(Me.pnlOperaror)
        Me.Controls.Add(Me.pnlProperty)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnTrash)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.lblTriggerRule)
        Me.Name = "RuleBuilder"
        Me.Size = New System.Drawing.Size(531, 422)
        Me.pnlProperty.ResumeLayout(False)
        Me.pnlProperty.PerformLayout()
        Me.pnlOperaror.ResumeLayout(False)
        Me.pnlOperaror.PerformLayout()
        Me.ctx.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fp As garreRen.Rules.RulesFlowLayoutPanel
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Public WithEvents lblTriggerRule As System.Windows.Forms.Label
    Friend WithEvents btnTrash As garreRen.Rules.TrashButton
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents pnlProperty As System.Windows.Forms.Panel
    Friend WithEvents pnlParameter As garreRen.Rules.ParameterPanel
    Public WithEvents lblBuild As System.Windows.Forms.Label
    Friend WithEvents lblOpenBracket As System.Windows.Forms.Label
    Friend WithEvents rdOpenBracket As System.Windows.Forms.RadioButton
    Friend WithEvents lblParametersEquals As System.Windows.Forms.Label
    Friend WithEvents rdSymbol As System.Windows.Forms.RadioButton
    Friend WithEvents rdNumeric As System.Windows.Forms.RadioButton
    Friend WithEvents txtNumeric As garreRen.Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents btnPropertyAdd As System.Windows.Forms.Button
    Friend WithEvents cmbProperty As System.Windows.Forms.ComboBox
    Friend WithEvents pnlOperaror As System.Windows.Forms.Panel
    Friend WithEvents lblSelectOperator As System.Windows.Forms.Label
    Friend WithEvents lblCloseBracket As System.Windows.Forms.Label
    Friend WithEvents rdCloseBracket As System.Windows.Forms.RadioButton
    Friend WithEvents rdOperator As System.Windows.Forms.RadioButton
    Friend WithEvents btnOperatorAdd As System.Windows.Forms.Button
    Friend WithEvents cmbOperator As System.Windows.Forms.ComboBox
    Friend WithEvents ctx As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowNodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterpretToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
