Namespace Conditional
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryWithSL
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
        Me.txtTrigger = New System.Windows.Forms.TextBox
        Me.lblStopLosss = New System.Windows.Forms.Label
        Me.lblQty = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblBookType = New System.Windows.Forms.Label
        Me.txtDisQty = New System.Windows.Forms.TextBox
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.lblPrice = New System.Windows.Forms.Label
        Me.txtScrip = New System.Windows.Forms.TextBox
        Me.lblSide = New System.Windows.Forms.Label
        Me.cmbTrigger = New ComboWithBorder
        Me.cmbProduct = New ComboWithBorder
        Me.cmbBookType = New ComboWithBorder
        Me.cmbDisQty = New ComboWithBorder
        Me.cmbQty = New ComboWithBorder
        Me.cmbPrice = New ComboWithBorder
        Me.cmbSide = New ComboWithBorder
        Me.SuspendLayout()
        '
        'txtTrigger
        '
        Me.txtTrigger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTrigger.Location = New System.Drawing.Point(215, 108)
        Me.txtTrigger.Name = "txtTrigger"
        Me.txtTrigger.Size = New System.Drawing.Size(64, 20)
        Me.txtTrigger.TabIndex = 10
        '
        'lblStopLosss
        '
        Me.lblStopLosss.AutoSize = True
        Me.lblStopLosss.ForeColor = System.Drawing.Color.White
        Me.lblStopLosss.Location = New System.Drawing.Point(17, 110)
        Me.lblStopLosss.Name = "lblStopLosss"
        Me.lblStopLosss.Size = New System.Drawing.Size(54, 13)
        Me.lblStopLosss.TabIndex = 15
        Me.lblStopLosss.Text = "Stop Loss"
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.ForeColor = System.Drawing.Color.White
        Me.lblQty.Location = New System.Drawing.Point(48, 60)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(23, 13)
        Me.lblQty.TabIndex = 14
        Me.lblQty.Text = "Qty"
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.ForeColor = System.Drawing.Color.White
        Me.lblProduct.Location = New System.Drawing.Point(285, 35)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblProduct.TabIndex = 12
        Me.lblProduct.Text = "Product"
        '
        'lblBookType
        '
        Me.lblBookType.AutoSize = True
        Me.lblBookType.ForeColor = System.Drawing.Color.White
        Me.lblBookType.Location = New System.Drawing.Point(12, 86)
        Me.lblBookType.Name = "lblBookType"
        Me.lblBookType.Size = New System.Drawing.Size(59, 13)
        Me.lblBookType.TabIndex = 10
        Me.lblBookType.Text = "Book Type"
        '
        'txtDisQty
        '
        Me.txtDisQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisQty.Location = New System.Drawing.Point(471, 58)
        Me.txtDisQty.Name = "txtDisQty"
        Me.txtDisQty.Size = New System.Drawing.Size(60, 20)
        Me.txtDisQty.TabIndex = 7
        '
        'txtQty
        '
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQty.Location = New System.Drawing.Point(215, 58)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(64, 20)
        Me.txtQty.TabIndex = 5
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.ForeColor = System.Drawing.Color.White
        Me.lblPrice.Location = New System.Drawing.Point(40, 35)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(31, 13)
        Me.lblPrice.TabIndex = 4
        Me.lblPrice.Text = "Price"
        '
        'txtScrip
        '
        Me.txtScrip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtScrip.Location = New System.Drawing.Point(213, 8)
        Me.txtScrip.Name = "txtScrip"
        Me.txtScrip.Size = New System.Drawing.Size(320, 20)
        Me.txtScrip.TabIndex = 1
        '
        'lblSide
        '
        Me.lblSide.AutoSize = True
        Me.lblSide.ForeColor = System.Drawing.Color.White
        Me.lblSide.Location = New System.Drawing.Point(43, 10)
        Me.lblSide.Name = "lblSide"
        Me.lblSide.Size = New System.Drawing.Size(28, 13)
        Me.lblSide.TabIndex = 0
        Me.lblSide.Text = "Side"
        '
        'cmbTrigger
        '
        Me.cmbTrigger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrigger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTrigger.FormattingEnabled = True
        Me.cmbTrigger.Items.AddRange(New Object() {"Trigger In Rupees", "Trigger As % from Price"})
        Me.cmbTrigger.Location = New System.Drawing.Point(76, 107)
        Me.cmbTrigger.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbTrigger.Name = "cmbTrigger"
        Me.cmbTrigger.Size = New System.Drawing.Size(133, 21)
        Me.cmbTrigger.TabIndex = 9
        '
        'cmbProduct
        '
        Me.cmbProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProduct.FormattingEnabled = True
        Me.cmbProduct.Items.AddRange(New Object() {"Normal", "Intraday", "CNC"})
        Me.cmbProduct.Location = New System.Drawing.Point(335, 32)
        Me.cmbProduct.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbProduct.Name = "cmbProduct"
        Me.cmbProduct.Size = New System.Drawing.Size(130, 21)
        Me.cmbProduct.TabIndex = 3
        '
        'cmbBookType
        '
        Me.cmbBookType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBookType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbBookType.FormattingEnabled = True
        Me.cmbBookType.Items.AddRange(New Object() {"Regular Lot", "Stop Loss"})
        Me.cmbBookType.Location = New System.Drawing.Point(76, 82)
        Me.cmbBookType.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbBookType.Name = "cmbBookType"
        Me.cmbBookType.Size = New System.Drawing.Size(133, 21)
        Me.cmbBookType.TabIndex = 8
        '
        'cmbDisQty
        '
        Me.cmbDisQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisQty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbDisQty.FormattingEnabled = True
        Me.cmbDisQty.Items.AddRange(New Object() {"Disclosed Qty", "Disclosed As % of Qty"})
        Me.cmbDisQty.Location = New System.Drawing.Point(335, 57)
        Me.cmbDisQty.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbDisQty.Name = "cmbDisQty"
        Me.cmbDisQty.Size = New System.Drawing.Size(130, 21)
        Me.cmbDisQty.TabIndex = 6
        '
        'cmbQty
        '
        Me.cmbQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbQty.FormattingEnabled = True
        Me.cmbQty.Items.AddRange(New Object() {"As Shares", "As Amount in Rupees", "As % of Holding"})
        Me.cmbQty.Location = New System.Drawing.Point(76, 57)
        Me.cmbQty.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbQty.Name = "cmbQty"
        Me.cmbQty.Size = New System.Drawing.Size(133, 21)
        Me.cmbQty.TabIndex = 4
        '
        'cmbPrice
        '
        Me.cmbPrice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPrice.FormattingEnabled = True
        Me.cmbPrice.Location = New System.Drawing.Point(76, 32)
        Me.cmbPrice.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbPrice.Name = "cmbPrice"
        Me.cmbPrice.Size = New System.Drawing.Size(133, 21)
        Me.cmbPrice.TabIndex = 2
        '
        'cmbSide
        '
        Me.cmbSide.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSide.FormattingEnabled = True
        Me.cmbSide.Items.AddRange(New Object() {"Buy", "Sell"})
        Me.cmbSide.Location = New System.Drawing.Point(76, 7)
        Me.cmbSide.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.cmbSide.Name = "cmbSide"
        Me.cmbSide.Size = New System.Drawing.Size(133, 21)
        Me.cmbSide.TabIndex = 0
        '
        'EntryWithSL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtTrigger)
        Me.Controls.Add(Me.cmbTrigger)
        Me.Controls.Add(Me.lblStopLosss)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.cmbProduct)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.cmbBookType)
        Me.Controls.Add(Me.lblBookType)
        Me.Controls.Add(Me.txtDisQty)
        Me.Controls.Add(Me.cmbDisQty)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.cmbQty)
        Me.Controls.Add(Me.cmbPrice)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.txtScrip)
        Me.Controls.Add(Me.cmbSide)
        Me.Controls.Add(Me.lblSide)
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "EntryWithSL"
        Me.Size = New System.Drawing.Size(543, 136)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTrigger As System.Windows.Forms.TextBox
    Friend WithEvents cmbTrigger As ComboWithBorder
    Friend WithEvents lblStopLosss As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents cmbProduct As ComboWithBorder
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents cmbBookType As ComboWithBorder
    Friend WithEvents lblBookType As System.Windows.Forms.Label
    Friend WithEvents txtDisQty As System.Windows.Forms.TextBox
    Friend WithEvents cmbDisQty As ComboWithBorder
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents cmbQty As ComboWithBorder
    Friend WithEvents cmbPrice As ComboWithBorder
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents txtScrip As System.Windows.Forms.TextBox
    Public WithEvents cmbSide As ComboWithBorder
    Friend WithEvents lblSide As System.Windows.Forms.Label

End Class
End Namespace
