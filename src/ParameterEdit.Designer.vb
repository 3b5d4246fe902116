<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParameterEdit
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
        Me.rdSymbol = New System.Windows.Forms.RadioButton
        Me.rdNumeric = New System.Windows.Forms.RadioButton
        Me.btnReplace = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pnlParameter = New garreRen.Rules.ParameterPanel
        Me.txtNumeric = New garreRen.Rules.NumbersOnlyPlaceholderTextBox
        Me.cmbProperty = New garreRen.Rules.ComboBox
        Me.SuspendLayout()
        '
        'rdSymbol
        '
        Me.rdSymbol.AutoSize = True
        Me.rdSymbol.Location = New System.Drawing.Point(7, 88)
        Me.rdSymbol.Name = "rdSymbol"
        Me.rdSymbol.Size = New System.Drawing.Size(14, 13)
        Me.rdSymbol.TabIndex = 3
        Me.rdSymbol.TabStop = True
        Me.rdSymbol.UseVisualStyleBackColor = True
        '
        'rdNumeric
        '
        Me.rdNumeric.AutoSize = True
        Me.rdNumeric.Location = New System.Drawing.Point(7, 61)
        Me.rdNumeric.Name = "rdNumeric"
        Me.rdNumeric.Size = New System.Drawing.Size(14, 13)
        Me.rdNumeric.TabIndex = 1
        Me.rdNumeric.TabStop = True
        Me.rdNumeric.UseVisualStyleBackColor = True
        '
        'btnReplace
        '
        Me.btnReplace.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnReplace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReplace.Location = New System.Drawing.Point(96, 111)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(72, 23)
        Me.btnReplace.TabIndex = 6
        Me.btnReplace.Text = "Replace"
        Me.btnReplace.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(7, 111)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlParameter
        '
        Me.pnlParameter.AllowDrop = True
        Me.pnlParameter.AutoScroll = True
        Me.pnlParameter.BackColor = System.Drawing.SystemColors.Window
        Me.pnlParameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlParameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlParameter.IsAutoHeight = False
        Me.pnlParameter.Location = New System.Drawing.Point(5, 5)
        Me.pnlParameter.MaximumHeight = 47
        Me.pnlParameter.MinimumHeight = 26
        Me.pnlParameter.Name = "pnlParameter"
        Me.pnlParameter.Size = New System.Drawing.Size(163, 47)
        Me.pnlParameter.TabIndex = 0
        Me.pnlParameter.TabStop = True
        Me.pnlParameter.Variable = Nothing
        '
        'txtNumeric
        '
        Me.txtNumeric.AllowDecimal = True
        Me.txtNumeric.AllowMinus = True
        Me.txtNumeric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumeric.ClearCutText = ""
        Me.txtNumeric.ForeColor = System.Drawing.Color.Gray
        Me.txtNumeric.Location = New System.Drawing.Point(27, 58)
        Me.txtNumeric.Name = "txtNumeric"
        Me.txtNumeric.PlaceHolder = "Numeric Value"
        Me.txtNumeric.Size = New System.Drawing.Size(141, 20)
        Me.txtNumeric.TabIndex = 2
        Me.txtNumeric.Text = "Numeric Value"
        '
        'cmbProperty
        '
        Me.cmbProperty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbProperty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbProperty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProperty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProperty.FormattingEnabled = True
        Me.cmbProperty.Location = New System.Drawing.Point(27, 84)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.Size = New System.Drawing.Size(141, 21)
        Me.cmbProperty.TabIndex = 4
        '
        'ParameterEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlParameter)
        Me.Controls.Add(Me.txtNumeric)
        Me.Controls.Add(Me.rdSymbol)
        Me.Controls.Add(Me.cmbProperty)
        Me.Controls.Add(Me.rdNumeric)
        Me.Controls.Add(Me.btnReplace)
        Me.Name = "ParameterEdit"
        Me.Size = New System.Drawing.Size(173, 139)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlParameter As garreRen.Rules.ParameterPanel
    Friend WithEvents rdSymbol As System.Windows.Forms.RadioButton
    Friend WithEvents rdNumeric As System.Windows.Forms.RadioButton
    Friend WithEvents txtNumeric As garreRen.Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents cmbProperty As garreRen.Rules.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
