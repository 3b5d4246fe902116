Imports System.Windows.Forms

Namespace Conditional
Public Class EntryTrailingSL
    Public Sub New()
        InitializeComponent()
        ' Items exist only after InitializeComponent; before it, index 0 throws.
        cmbTrailDistance.SelectedIndex = 0 'set selected index as in rupees instead of nothing
    End Sub
End Class
End Namespace
