' A combo box whose background shows selection and which can be filled and sized in one call from
' a list of choices plus a current value.
Namespace Rules
    Public Class SelectableComboBox
        Inherits ComboWithBorder
        Sub New()
            MyBase.New()
            BackColor = SystemColors.Window
        End Sub
        Public Sub AutoSetItemsAndWidth(ByVal mItems() As String,
            ByVal currentValue As String,
            ByVal mWidth As Integer)
            Items.AddRange(mItems)
            ' The current value is appended when it is not among the choices, so Text then matches
            ' an item; items are added after any already present.
            If Not mItems.Contains(currentValue) Then
                Items.Add(currentValue)
            End If
            ' Example: a requested width of 30 becomes 50, while 120 stays 120.
            Width = Math.Max(mWidth, 50) 'Can't set it below 50 because we dont want
            'things to look very funny
            Text = currentValue
        End Sub

        Public Sub SetSelected(ByVal mIsSelected As Boolean)
            ' Only recolours; no selected state is stored.
            BackColor = If(mIsSelected, _
                SystemColors.GradientInactiveCaption, _
                SystemColors.Window)
        End Sub
    End Class
End Namespace
