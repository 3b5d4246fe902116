''' <summary>
''' Lets typed letters, digits and "&amp;" jump to a row in the current column whose value starts
''' with the typed text, ignoring case. Keys less than a second apart build up one prefix. The
''' search runs to the end of the grid and then wraps from the top, scrolling the found row into
''' view when it is not displayed.
''' </summary>
Public Class SearchableDatagidView
    Inherits DataGridView
    Private strKeySearch As String
    ''' <summary>
    ''' Starts as Date.MinValue, so the first key begins a new prefix.
    ''' </summary>
    Private timeOfKeyPress As Date

    Private Function isLetterOrDigitOrAndSign(ByVal c As Char) As Boolean
        If Char.IsLetterOrDigit(c) Then Return True
        If c = "&"c Then Return True
        Return False
    End Function

    Private Function getString(ByVal c As DataGridViewCell) As String
        If c Is Nothing Then Return ""
        If c.Value Is Nothing Then Return ""
        Return c.Value.ToString
    End Function

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try


            If isLetterOrDigitOrAndSign(e.KeyChar) AndAlso Not CurrentCell Is Nothing Then
                Dim columnIndex As Integer = CurrentCell.ColumnIndex


                If (Now - timeOfKeyPress).TotalMilliseconds < 1000 Then
                    strKeySearch += e.KeyChar
                Else
                    strKeySearch = e.KeyChar
                End If
                timeOfKeyPress = Now
                Dim blChangeCurrRow As Boolean = False

                Dim nextIndexSearch As Integer = 0

                ' A single character searches after the current row, so pressing the same letter
                ' again moves on. A longer prefix includes the current row, so refining keeps it
                ' if it still matches: on rows Apple, Banana, Berry, "b" from Apple picks Banana,
                ' and a quick "e" picks Berry.
                If strKeySearch.Length = 1 Then
                    nextIndexSearch = CurrentRow.Index + 1
                Else
                    nextIndexSearch = CurrentRow.Index

                End If

                For i As Integer = nextIndexSearch To Rows.Count - 1
                    ' ignoreCase True with culture Nothing compares by the current culture.
                    If Not Rows(i).Cells(columnIndex).Value Is Nothing AndAlso getString(Rows(i).Cells(columnIndex)).StartsWith(strKeySearch, True, Nothing) Then
                        Dim c As DataGridViewCell = Rows(i).Cells(CurrentCell.ColumnIndex)
                        If c.Displayed Then
                            CurrentCell = c
                        Else
                            CurrentCell = c
                            ' A hidden match is scrolled to the top of the visible rows.
                            FirstDisplayedScrollingRowIndex = CurrentRow.Index
                        End If

                        blChangeCurrRow = True
                        Exit For
                    End If
                Next

                If Not blChangeCurrRow Then
                    ' Wraps around, scanning from the first row through the current one.
                    For i As Integer = 0 To CurrentRow.Index
                        If Not Rows(i).Cells(columnIndex).Value Is Nothing AndAlso getString(Rows(i).Cells(columnIndex)).StartsWith(strKeySearch, True, Nothing) Then
                            Dim c As DataGridViewCell = Rows(i).Cells(CurrentCell.ColumnIndex)
                            If c.Displayed Then
                                CurrentCell = c
                            Else
                                CurrentCell = c
                                FirstDisplayedScrollingRowIndex = CurrentRow.Index
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If

        Catch ex As Exception

        End Try

        ' The base handler runs whether or not a jump happened or an exception was caught.
        MyBase.OnKeyPress(e)
    End Sub
End Class
