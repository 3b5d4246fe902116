Namespace Rules
    ''' <summary>
    ''' Shows a control as a drop-down under another control.
    ''' </summary>
    Public Class Popup
        Inherits ToolStripDropDown

        Public Sub New(ByVal content As Control)
            MyBase.New()
            Padding = Padding.Empty
            Items.Add(New ToolStripControlHost(content) With {.AutoSize = False, .Size = content.Size, .Margin = Padding.Empty, .Padding = Padding.Empty})
        End Sub

        Public Overloads Sub Show(ByVal control As Control)
            Show(control, New Point(0, control.Height))
        End Sub
    End Class
End Namespace
