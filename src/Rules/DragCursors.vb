Namespace Rules
    Public Module DragCursors

        ''' <summary>
        ''' The cursor shown while a control is dragged: a picture of the control on backColor, at
        ''' most 248 by 255 pixels, with its hot spot where the mouse went down. Its Tag is
        ''' "Disposable", so DisposeDragCursor frees it. The width is padded to a multiple of 8,
        ''' which Mono's cursor reader needs.
        ''' </summary>
        Public Function ControlToCursor(ByVal ctrl As Control, ByVal backColor As Color, ByVal e As MouseEventArgs) As Cursor
            Using bmp As New Bitmap(Math.Max(8, Math.Min(((ctrl.Width + 7) \ 8) * 8, 248)), Math.Max(1, Math.Min(ctrl.Height, 255)))
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(backColor)
                End Using
                DrawWithChildren(ctrl, bmp, Point.Empty)
                Dim hotSpot As New Point(Math.Min(Math.Max(e.X, 0), bmp.Width - 1), Math.Min(Math.Max(e.Y, 0), bmp.Height - 1))
                Using stream As New IO.MemoryStream(CursorFile(bmp, hotSpot))
                    Return New Cursor(stream) With {.Tag = "Disposable"}
                End Using
            End Using
        End Function

        Private Sub DrawWithChildren(ByVal ctrl As Control, ByVal bmp As Bitmap, ByVal origin As Point)
            ctrl.DrawToBitmap(bmp, New Rectangle(origin, ctrl.Size))
            For Each child As Control In ctrl.Controls
                If child.Visible Then DrawWithChildren(child, bmp, New Point(origin.X + child.Left, origin.Y + child.Top))
            Next
        End Sub

        ''' <summary>
        ''' The bitmap as a .cur file: one 32-bit image, rows bottom up, then an empty AND mask.
        ''' </summary>
        Private Function CursorFile(ByVal bmp As Bitmap, ByVal hotSpot As Point) As Byte()
            Dim maskSize As Integer = ((bmp.Width + 31) \ 32) * 4 * bmp.Height
            Using stream As New IO.MemoryStream, w As New IO.BinaryWriter(stream)
                For Each value As Short In {0, 2, 1}
                    w.Write(value)
                Next
                w.Write(New Byte() {CByte(bmp.Width), CByte(bmp.Height), 0, 0})
                w.Write(CShort(hotSpot.X))
                w.Write(CShort(hotSpot.Y))
                w.Write(40 + bmp.Width * bmp.Height * 4 + maskSize)
                w.Write(22)
                For Each value As Integer In {40, bmp.Width, bmp.Height * 2, 1 Or (32 << 16), 0, 0, 0, 0, 0, 0}
                    w.Write(value)
                Next
                For y As Integer = bmp.Height - 1 To 0 Step -1
                    For x As Integer = 0 To bmp.Width - 1
                        w.Write(bmp.GetPixel(x, y).ToArgb)
                    Next
                Next
                w.Write(New Byte(maskSize - 1) {})
                Return stream.ToArray
            End Using
        End Function
    End Module
End Namespace
