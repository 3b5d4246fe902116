' Entry panel whose side choice colors the background and notifies listeners through SideChanged,
' and whose book type choice turns the trigger inputs on or off.
Namespace Conditional
Public Class EntryWithSL

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.cmbSide.SelectedIndex = 0
        ' Setting these indexes after InitializeComponent raises the change handlers below, so the
        ' panel starts blue with the trigger inputs disabled.
        Me.cmbQty.SelectedIndex = 0
        Me.cmbDisQty.SelectedIndex = 0
        Me.cmbProduct.SelectedIndex = 0
        Me.cmbBookType.SelectedIndex = 0
    End Sub

    Private Sub cmbSide_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSide.SelectedIndexChanged
        ' An index of -1 means the selection was cleared, so neither the color nor the event
        ' changes.
        If cmbSide.SelectedIndex = -1 Then Exit Sub
        If cmbSide.SelectedIndex = 0 Then
            Me.BackColor = Color.Blue
        ElseIf cmbSide.SelectedIndex = 1 Then
            Me.BackColor = Color.Red
        End If
        ' Indexes beyond 1 keep the previous color but still raise the event.
        RaiseEvent SideChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub cmbBookType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBookType.SelectedIndexChanged
        ' Book type 0 disables and clears both trigger inputs.
        If cmbBookType.SelectedIndex = 0 Then
            Me.cmbTrigger.Enabled = False
            Me.txtTrigger.Enabled = False
            Me.cmbTrigger.SelectedIndex = -1
            Me.txtTrigger.Text = ""
        Else
            Me.cmbTrigger.Enabled = True
            Me.txtTrigger.Enabled = True
            ' Any other book type enables them and preselects the first trigger entry.
            Me.cmbTrigger.SelectedIndex = 0
        End If
    End Sub

    Public Event SideChanged As EventHandler

End Class
End Namespace
