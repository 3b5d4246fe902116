Namespace Rules
    ''' <summary>
    ''' The "Parameter =" box: shows the Variable being built and, while its symbol takes an
    ''' instrument, offers "+ OF" to add one, e.g. "Close of Future".
    ''' </summary>
    Public Class ParameterPanel
        Inherits FlowLayoutPanel

        Private ReadOnly lblText As New Label With {.AutoSize = True, .Margin = New Padding(3, 4, 3, 0)}
        Private ReadOnly addOf As New AddOfDropdown With {.Visible = False}
        Private _isAutoHeight As Boolean = False
        Private _minimumHeight As Integer = 26
        Private _maximumHeight As Integer = 90
        Private _lastHeight As Integer

        Public Event HeightChanged As EventHandler

        Public Sub New()
            MyBase.New()
            Controls.Add(lblText)
            Controls.Add(addOf)
            AddHandler addOf.cmb.SelectedIndexChanged, AddressOf Instrument_Picked
        End Sub

        Public Property Variable As RulesFlowLayoutPanel.Variable

        Public Sub SetVariable(ByVal v As RulesFlowLayoutPanel.Variable)
            Variable = v
            ShowText(v.Text, v.HasInstrument)
        End Sub

        ''' <summary>
        ''' The instrument display names that "+ OF" offers, in place of any offered before.
        ''' </summary>
        Public Sub AddInstruments(ByVal names As String())
            addOf.cmb.Items.Clear()
            addOf.cmb.Items.AddRange(names)
        End Sub

        Public Sub OverWriteInstrument(ByVal text As String)
            ShowText(text, True)
        End Sub

        Public Sub OverWriteNonInstrument(ByVal text As String)
            ShowText(text, False)
        End Sub

        Public Sub Clear()
            ShowText("", False)
        End Sub

        ''' <summary>
        ''' The text of the node that the Variable makes.
        ''' </summary>
        Public Overrides Function ToString() As String
            If Variable Is Nothing Then Return ""
            Return Variable.Text
        End Function

        Private Sub Instrument_Picked(ByVal sender As Object, ByVal e As EventArgs)
            If addOf.cmb.SelectedIndex = -1 OrElse Variable Is Nothing Then Exit Sub
            Variable.AddInstrument(addOf.cmb.Text)
            ' Cleared so that the same instrument can be picked again, as in "Close of Future of Future".
            addOf.cmb.SelectedIndex = -1
            ShowText(Variable.Text, Variable.HasInstrument)
        End Sub

        Private Sub ShowText(ByVal text As String, ByVal offerInstrument As Boolean)
            lblText.MaximumSize = New Size(Math.Max(ClientSize.Width - 6, 1), 0)
            lblText.Text = text
            addOf.Visible = offerInstrument
            FitHeight()
        End Sub

        Public Property IsAutoHeight As Boolean
            Get
                Return _isAutoHeight
            End Get
            Set(ByVal value As Boolean)
                _isAutoHeight = value
                FitHeight()
            End Set
        End Property

        Public Property MinimumHeight As Integer
            Get
                Return _minimumHeight
            End Get
            Set(ByVal value As Integer)
                _minimumHeight = value
                FitHeight()
            End Set
        End Property

        Public Property MaximumHeight As Integer
            Get
                Return _maximumHeight
            End Get
            Set(ByVal value As Integer)
                _maximumHeight = value
                FitHeight()
            End Set
        End Property

        ''' <summary>
        ''' With IsAutoHeight, the height follows the content within MinimumHeight and MaximumHeight.
        ''' </summary>
        Private Sub FitHeight()
            If Not _isAutoHeight Then Exit Sub
            Dim content As Integer = GetPreferredSize(New Size(Width, 0)).Height + Height - ClientSize.Height
            Height = Math.Max(_minimumHeight, Math.Min(_maximumHeight, content))
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            If Height = _lastHeight Then Exit Sub
            _lastHeight = Height
            RaiseEvent HeightChanged(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
