' Dialog that hosts the builder control and closes with OK when the builder finishes or with
' Cancel when it is cancelled. The parameterless constructor hides the builder's Cancel button.
' The other constructor loads notations and node copies, shows Cancel, then draws and resets the
' builder. Escape and Enter are handled at form level to give the same results.
Imports garreRen.Rules

Public Class frmExpressionBuilder

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        builder.btnCancel.Visible = False
        builder.btnCancel.Enabled = False

        AddHandler builder.Finished, AddressOf builder_Finished
        AddHandler builder.Cancelled, AddressOf builder_Cancelled
    End Sub

    Public Sub New(ByVal mNodes As List(Of RulesFlowLayoutPanel.Node), ByVal mNotations As Notations)
        ' Chaining runs the designer setup and event wiring first; notations are set before any
        ' node is added or drawn.
        Me.New()
        builder.SetNotations(mNotations)
        Me.StartPosition = FormStartPosition.CenterParent
        ' The builder gets clones, so adding, removing or reordering nodes never changes mNodes.
        For Each nd As RulesFlowLayoutPanel.Node In mNodes
            builder.fp.Nodes.Add(nd.Clone)
        Next
        builder.btnCancel.Visible = True
        builder.btnCancel.Enabled = True
        builder.fp.Draw()
        builder.ResetAll()
        Me.Height = 360
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape cancels even while the Cancel button is hidden, Enter finishes only while Finish
        ' is visible, and returning True stops the key from reaching the focused control.
        If keyData = Keys.Escape Then
            builder_Cancelled(Me, System.EventArgs.Empty)
            Return True
        ElseIf keyData = Keys.Enter AndAlso builder.btnFinish.Visible Then
            builder_Finished(Me, System.EventArgs.Empty)
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    Private Sub builder_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub builder_Finished(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
