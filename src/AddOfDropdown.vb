''' <summary>
''' Clicking the button opens the combo box's drop-down list programmatically.
''' </summary>
Public Class AddOfDropdown

    Private Sub btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.Click
        cmb.DroppedDown = True
    End Sub

End Class
