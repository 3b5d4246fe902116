Namespace Rules
    ''' <summary>
    ''' Shows a control as a drop-down under another control.
    ''' </summary>
    Public Class Popup
        Inherits ToolStripDropDown

        Public Sub New(ByVal content As Control)
            MyBase.New()
            Padding = Padding.Empty
            ' The host keeps the content's own font, and its size as the content scales.
            Dim host As New ToolStripControlHost(content) With {.AutoSize = False, .Font = content.Font, .Size = content.Size, .Margin = Padding.Empty, .Padding = Padding.Empty}
            AddHandler content.SizeChanged, Sub() host.Size = content.Size
            Items.Add(host)
        End Sub

        Public Overloads Sub Show(ByVal control As Control)
            Show(control, New Point(0, control.Height))
        End Sub
    End Class
End Namespace
