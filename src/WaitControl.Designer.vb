<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitControl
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
        Me.CircleLabel1 = New garreRen.CircleLabel
        Me.SuspendLayout()
        '
        'CircleLabel1
        '
        Me.CircleLabel1.Active = False
        Me.CircleLabel1.Color = System.Drawing.Color.DarkGray
        Me.CircleLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CircleLabel1.InnerCircleRadius = 5
        Me.CircleLabel1.InnerValue = garreRen.CircleLabel.CircleState.None
        Me.CircleLabel1.Location = New System.Drawing.Point(0, 0)
        Me.CircleLabel1.Name = "CircleLabel1"
        Me.CircleLabel1.NumberSpoke = 12
        Me.CircleLabel1.OuterCircleRadius = 11
        Me.CircleLabel1.RotationSpeed = 100
        Me.CircleLabel1.Size = New System.Drawing.Size(50, 50)
        Me.CircleLabel1.SpokeThickness = 2
        Me.CircleLabel1.StylePreset = garreRen.CircleLabel.StylePresets.MacOSX
        Me.CircleLabel1.TabIndex = 0
        '
        'WaitControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CircleLabel1)
        Me.Name = "WaitControl"
        Me.Size = New System.Drawing.Size(50, 50)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CircleLabel1 As garreRen.CircleLabel
End Class
