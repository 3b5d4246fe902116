Namespace Rules
    ''' <summary>
    ''' A control that the rule panels select and deselect as the user clicks.
    ''' </summary>
    Public Interface ISelectable
        ReadOnly Property IsSelected As Boolean
        Sub SetSelection(ByVal mIsSelected As Boolean)
    End Interface
End Namespace
