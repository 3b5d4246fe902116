Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.garreRen.frmPortfolioEntry
        End Sub
    End Class
End Namespace
