Namespace Conditional
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryTarget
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
        Me.lblProfitBooking = New System.Windows.Forms.Label
        Me.txtTarget = New System.Windows.Forms.TextBox
        Me.cmbTarget = New garreRen.Conditional.ComboWithBorder
        Me.lblTarget = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblProfitBooking
        '
        Me.lblProfitBooking.AutoSize = True
        Me.lblProfitBooking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfitBooking.ForeColor = System.Drawing.Color.White
        Me.lblProfitBooking.Location = New System.Drawing.Point(4, 4)
        Me.lblProfitBooking.Name = "lblProfitBooking"
        Me.lblProfitBooking.Size = New System.Drawing.Size(97, 15)
        Me.lblProfitBooking.TabIndex = 23
        Me.lblProfitBooking.Text = "Profit Booking"
        '
        'txtTarget
        '
        Me.txtTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTarget.Location = New System.Drawing.Point(215, 32)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(64, 20)
        Me.txtTarget.TabIndex = 21
        '
        'cmbTarget
        '
        Me.cmbTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTarget.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTarget.FormattingEnabled = True
        Me.cmbTarget.Items.AddRange(New Object() {"In Rupees", "As % from Price"})
        Me.cmbTarget.Location = New System.Drawing.Point(76, 31)
        Me.cmbTarget.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbTarget.Name = "cmbTarget"
        Me.cmbTarget.Size = New System.Drawing.Size(133, 21)
        Me.cmbTarget.TabIndex = 20
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.ForeColor = System.Drawing.Color.White
        Me.lblTarget.Location = New System.Drawing.Point(35, 34)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(38, 13)
        Me.lblTarget.TabIndex = 22
        Me.lblTarget.Text = "Target"
        '
        'EntryTarget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Red
        Me.Controls.Add(Me.lblProfitBooking)
        Me.Controls.Add(Me.txtTarget)
        Me.Controls.Add(Me.cmbTarget)
        Me.Controls.Add(Me.lblTarget)
        Me.Name = "EntryTarget"
        Me.Size = New System.Drawing.Size(543, 61)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProfitBooking As System.Windows.Forms.Label
    Friend WithEvents txtTarget As System.Windows.Forms.TextBox
    Friend WithEvents cmbTarget As garreRen.Conditional.ComboWithBorder
    Friend WithEvents lblTarget As System.Windows.Forms.Label

End Class
End Namespace
