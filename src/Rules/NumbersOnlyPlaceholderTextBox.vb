Namespace Rules
    Public Class NumbersOnlyPlaceholderTextBox
        Inherits TextBox

        Sub New()
            MyBase.New()
        End Sub

        Dim _allowDecimal As Boolean = True 'For decimals, pints, etc
        Dim _allowMinus As Boolean = True 'For gain adjust
        Dim _placeholder As String = ""
        Dim _holderColor As Color = Color.Gray

        Public Property ClearCutText As String
            Get
                ' Returns "" while the placeholder is showing. Setting "" puts the placeholder
                ' back.
                Return If(Me.HasUserContent, Me.Text, "")
            End Get
            Set(ByVal value As String)
                Me.Text = value
                Me.ForeColor = SystemColors.ControlText
                Me.RestorePlaceHolder()
            End Set
        End Property

        Property PlaceHolder As String
            Get
                Return _placeholder
            End Get
            Set(ByVal value As String)
                _placeholder = value
            End Set
        End Property

        Private Sub RestorePlaceHolder()
            ' The placeholder is shown only when Text is null or empty, and it is drawn in gray.
            If String.IsNullOrEmpty(Text) Then
                Text = _placeholder
                ForeColor = _holderColor
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            ' Text equal to the placeholder is treated as the placeholder, even if the user typed
            ' it, so it is cleared on focus.
            If Text = _placeholder Then
                Text = ""
                ForeColor = SystemColors.ControlText
            End If
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            RestorePlaceHolder()
            MyBase.OnLostFocus(e)
        End Sub

        ReadOnly Property HasUserContent As Boolean
            Get
                ' Text that exactly matches the placeholder does not count as user content.
                Return Not String.IsNullOrEmpty(Text) AndAlso Text <> _placeholder
            End Get
        End Property

        Public Property AllowDecimal As Boolean
            Get
                Return _allowDecimal
            End Get
            Set(ByVal value As Boolean)
                _allowDecimal = value
            End Set
        End Property

        Public Property AllowMinus As Boolean
            Get
                Return _allowMinus
            End Get
            Set(ByVal value As Boolean)
                _allowMinus = value
            End Set
        End Property

        Overloads Sub Clear()
            MyBase.Clear()
            RestorePlaceHolder()
        End Sub

        Private Function IsAllowable(ByVal c As Char) As Boolean
            'This little bit of code allows a user to successfully paste content in the
            'textbox as long as the paste contains only numbers, etc
            If Char.IsNumber(c) Then Return True
            ' Control characters pass so Backspace and clipboard shortcuts work. Char.IsNumber
            ' also accepts non-ASCII numeric characters.
            If Char.IsControl(c) Then Return True
            'Now check for decimal point
            If _allowDecimal AndAlso c = "."c AndAlso Not Text.Contains(".") Then Return True

            'And for negative sign
            If _allowMinus AndAlso c = "-"c AndAlso SelectionStart = 0 AndAlso Not Text.StartsWith("-") Then Return True

            Return False
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not IsAllowable(e.KeyChar) Then
                e.Handled = True
                'Strictly, not necessary.  so I may prevent resetting of caret on keypress.
                '  Even without e.handled set to true, any unwanted input which
                '  reaches the textbox isn't displayed but the only problem is 
                ' now the caret is moved to the end of the box when the user
                ' presses a key.  Setting e.Handled = true makes come the first
                'cause of throwing out unwanted key presses.
            End If
            MyBase.OnKeyPress(e)
        End Sub

        'Note that these getters will return zero if Text represents
        'either empty or placeholder text.
        Public ReadOnly Property GetSingle As Single
            Get
                Dim f As Single = 0
                ' TryParse leaves 0 when parsing fails, so placeholder text or "abc" returns 0. The
                ' box takes "." as its decimal point, whatever the culture.
                Single.TryParse(Text, Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.InvariantCulture, f)
                Return f
            End Get
        End Property

        Public ReadOnly Property GetInteger As Integer
            Get
                Dim f As Integer = 0
                ' Decimal text such as "1.5" does not parse as Integer and returns 0.
                Integer.TryParse(Text, f)
                Return f
            End Get
        End Property
    End Class
End Namespace
