Namespace Conditional
    ''' <summary>
    ''' A ComboBox that draws a one-pixel border in MyBorderColor over its own painting.
    ''' </summary>
    Public Class ComboWithBorder
        Inherits ComboBox

        Private Const WM_PAINT As Integer = &HF
        Private _myBorderColor As Color = SystemColors.ControlDark

        Public Property MyBorderColor As Color
            Get
                Return _myBorderColor
            End Get
            Set(ByVal value As Color)
                _myBorderColor = value
                ' Invalidate leads to a WM_PAINT, which redraws the border in the new colour.
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            ' The border is drawn only after the base class has handled WM_PAINT, so it lands on
            ' top of the combo's own drawing.
            If m.Msg <> WM_PAINT Then Exit Sub
            Using g As Graphics = CreateGraphics(), p As New Pen(_myBorderColor)
                ' Width - 1 and Height - 1 keep the right and bottom edges of the one-pixel pen
                ' inside the control.
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub
    End Class
End Namespace
