''' <summary>
''' A form that hosts a RuleBuilder on the Radar notations and closes when the rule is finished.
''' </summary>
Public Class ExampleForm
    Inherits Form

    Friend WithEvents builder As New RuleBuilder

    Public Sub New()
        Text = "Rule Builder"
        builder.Location = New Point(10, 10)
        ClientSize = New Size(builder.Width + 20, builder.Height + 20)
        builder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        builder.SetNotations(NotationsFactory.GetNotations(NotationsFactory.Intent.Radar))
        Controls.Add(builder)
    End Sub

    Private Sub builder_Finished(ByVal sender As Object, ByVal e As EventArgs) Handles builder.Finished
        Close()
    End Sub

    <STAThread>
    Public Shared Sub Main()
        Application.Run(New ExampleForm)
    End Sub
End Class
