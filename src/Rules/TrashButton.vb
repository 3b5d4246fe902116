Namespace Rules
    ''' <summary>
    ''' A button that takes a SelectableButton or SelectablePanel dragged onto it and asks that
    ''' control to delete itself. Its Click is left to the builder that hosts it.
    ''' </summary>
    Public Class TrashButton
        Inherits Button

        Private Shared Function Dragged(ByVal data As IDataObject) As Object
            If data.GetDataPresent(GetType(SelectableButton)) Then Return data.GetData(GetType(SelectableButton))
            Return data.GetData(GetType(SelectablePanel))
        End Function

        Protected Overrides Sub OnDragEnter(ByVal drgevent As DragEventArgs)
            MyBase.OnDragEnter(drgevent)
            drgevent.Effect = If(Dragged(drgevent.Data) Is Nothing, DragDropEffects.None, DragDropEffects.Move)
        End Sub

        Protected Overrides Sub OnDragDrop(ByVal drgevent As DragEventArgs)
            MyBase.OnDragDrop(drgevent)
            Dim item As Object = Dragged(drgevent.Data)
            If TypeOf item Is SelectableButton Then CType(item, SelectableButton).OnDeleteRequest()
            If TypeOf item Is SelectablePanel Then CType(item, SelectablePanel).OnDeleteRequest()
        End Sub
    End Class
End Namespace
