Namespace Rules
    ''' <summary>
    ''' The combo box of the rule controls.
    ''' </summary>
    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
    End Class
End Namespace
