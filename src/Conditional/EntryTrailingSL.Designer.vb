Namespace Conditional
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryTrailingSL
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
        Me.txtDistance = New System.Windows.Forms.TextBox
        Me.cmbTrailDistance = New garreRen.Conditional.ComboWithBorder
        Me.lblDistance = New System.Windows.Forms.Label
        Me.lblTrailingStopLoss = New System.Windows.Forms.Label
        Me.lblMinDelta = New System.Windows.Forms.Label
        Me.txtMinDelta = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtDistance
        '
        Me.txtDistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDistance.Location = New System.Drawing.Point(215, 33)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.Size = New System.Drawing.Size(64, 20)
        Me.txtDistance.TabIndex = 20
        '
        'cmbTrailDistance
        '
        Me.cmbTrailDistance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrailDistance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTrailDistance.FormattingEnabled = True
        Me.cmbTrailDistance.Items.AddRange(New Object() {"In Rupees", "As % from Price"})
        Me.cmbTrailDistance.Location = New System.Drawing.Point(76, 32)
        Me.cmbTrailDistance.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbTrailDistance.Name = "cmbTrailDistance"
        Me.cmbTrailDistance.Size = New System.Drawing.Size(133, 21)
        Me.cmbTrailDistance.TabIndex = 19
        '
        'lblDistance
        '
        Me.lblDistance.AutoSize = True
        Me.lblDistance.ForeColor = System.Drawing.Color.White
        Me.lblDistance.Location = New System.Drawing.Point(24, 35)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.Size = New System.Drawing.Size(49, 13)
        Me.lblDistance.TabIndex = 21
        Me.lblDistance.Text = "Distance"
        '
        'lblTrailingStopLoss
        '
        Me.lblTrailingStopLoss.AutoSize = True
        Me.lblTrailingStopLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrailingStopLoss.ForeColor = System.Drawing.Color.White
        Me.lblTrailingStopLoss.Location = New System.Drawing.Point(4, 4)
        Me.lblTrailingStopLoss.Name = "lblTrailingStopLoss"
        Me.lblTrailingStopLoss.Size = New System.Drawing.Size(123, 15)
        Me.lblTrailingStopLoss.TabIndex = 22
        Me.lblTrailingStopLoss.Text = "Trailing Stop Loss"
        '
        'lblMinDelta
        '
        Me.lblMinDelta.AutoSize = True
        Me.lblMinDelta.ForeColor = System.Drawing.Color.White
        Me.lblMinDelta.Location = New System.Drawing.Point(328, 35)
        Me.lblMinDelta.Name = "lblMinDelta"
        Me.lblMinDelta.Size = New System.Drawing.Size(76, 13)
        Me.lblMinDelta.TabIndex = 23
        Me.lblMinDelta.Text = "Minimum Delta"
        '
        'txtMinDelta
        '
        Me.txtMinDelta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinDelta.Location = New System.Drawing.Point(410, 33)
        Me.txtMinDelta.Name = "txtMinDelta"
        Me.txtMinDelta.Size = New System.Drawing.Size(64, 20)
        Me.txtMinDelta.TabIndex = 24
        '
        'EntryTrailingSL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Red
        Me.Controls.Add(Me.txtMinDelta)
        Me.Controls.Add(Me.lblMinDelta)
        Me.Controls.Add(Me.lblTrailingStopLoss)
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.cmbTrailDistance)
        Me.Controls.Add(Me.lblDistance)
        Me.Name = "EntryTrailingSL"
        Me.Size = New System.Drawing.Size(543, 61)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDistance As System.Windows.Forms.TextBox
    Friend WithEvents cmbTrailDistance As garreRen.Conditional.ComboWithBorder
    Friend WithEvents lblDistance As System.Windows.Forms.Label
    Friend WithEvents lblTrailingStopLoss As System.Windows.Forms.Label
    Friend WithEvents lblMinDelta As System.Windows.Forms.Label
    Friend WithEvents txtMinDelta As System.Windows.Forms.TextBox

End Class
End Namespace
