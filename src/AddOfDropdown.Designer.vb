<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddOfDropdown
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
        Me.btn = New System.Windows.Forms.Button()
        Me.cmb = New garreRen.Rules.ComboBox()
        Me.SuspendLayout()
        '
        'btn
        '
        Me.btn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn.FlatAppearance.BorderSize = 0
        Me.btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn.Image = My.Resources.Resources.MoveDown
        Me.btn.Location = New System.Drawing.Point(0, 0)
        Me.btn.Margin = New System.Windows.Forms.Padding(0)
        Me.btn.Name = "btn"
        Me.btn.Size = New System.Drawing.Size(70, 21)
        Me.btn.TabIndex = 4
        Me.btn.Text = "+  OF"
        Me.btn.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn.UseVisualStyleBackColor = False
        '
        'cmb
        '
        Me.cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb.DropDownWidth = 150
        Me.cmb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmb.FormattingEnabled = True
        Me.cmb.Location = New System.Drawing.Point(0, 0)
        Me.cmb.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb.Name = "cmb"
        Me.cmb.Size = New System.Drawing.Size(70, 21)
        Me.cmb.TabIndex = 3
        '
        'AddOfDropdown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn)
        Me.Controls.Add(Me.cmb)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "AddOfDropdown"
        Me.Size = New System.Drawing.Size(70, 21)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn As System.Windows.Forms.Button
    Friend WithEvents cmb As Rules.ComboBox

End Class
