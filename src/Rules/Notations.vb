' Holds the token/symbol maps for one rule vocabulary, grouped by category (fields, booleans,
' instruments, math, comparison and logical operators), and converts a rule between its two forms.
' Parse turns text into nodes: CreateInfix splits the string into tokens and rejoins two-character
' comparisons, then CreateNode turns each token into a RulesFlowLayoutPanel.Node through the maps.
' Interpret goes the other way, walking formulas, super-nodes and nodes and writing each symbol
' back as its token, separated by spaces. The array properties and combo widths feed display lists
' with sorted symbols.
Namespace Rules
    Public Class Notations
        ''' <summary>
        ''' Cached pixel widths for the operator dropdowns. -1 means not yet measured, and each
        ''' getter recomputes while the cached value is zero or less.
        ''' </summary>
        Private _comboWidthForMathOperators As Integer = -1
        Private _comboWidthForComparisonOperators As Integer = -1
        Private _comboWidthForLogicalOperators As Integer = -1

        ''' <summary>
        ''' Composite of fields, booleans and instrumentless fields; it resolves the last segment of
        ''' a variable in both directions.
        ''' </summary>
        Private _allSymbolMap As Map
        Private _symbolsWithoutInstrumentMap As Map

        Private _symbolsWithoutBooleanMap As Map
        Private _booleanMap As Map
        Private _unaryMap As Map
        Private _instrumentMap As Map
        Private _mathMap As Map
        Private _comparisonMap As Map
        Private _logicalMap As Map
        ''' <summary>
        ''' Pre-merged unions behind the combined operator lists, so a property read only sorts and
        ''' does not merge again.
        ''' </summary>
        Private _mathAndComparisonMap As Map
        Private _mathAndLogicalMap As Map

        ''' <summary>
        ''' The three composite maps come from the merging Map constructor, so the maps merged
        ''' together must not share any token or symbol, or construction throws; the other fields
        ''' hold the passed instances themselves.
        ''' </summary>
        Public Sub New(ByVal mPureSymbols As Map, ByVal mBooleans As Map, ByVal mInstruments As Map, ByVal mUnaries As Map, ByVal mSymbolsSansInstr As Map, ByVal mMath As Map, ByVal mLogical As Map, ByVal mComparison As Map)
            _allSymbolMap = New Map({mPureSymbols, mBooleans, mSymbolsSansInstr})
            _symbolsWithoutBooleanMap = New Map({mPureSymbols, mSymbolsSansInstr})
            _symbolsWithoutInstrumentMap = mSymbolsSansInstr
            _booleanMap = mBooleans
            _instrumentMap = mInstruments
            _unaryMap = mUnaries
            _mathMap = mMath
            _comparisonMap = mComparison
            _logicalMap = mLogical
            _mathAndComparisonMap = New Map({mMath, mComparison})
            _mathAndLogicalMap = New Map({mMath, mLogical})
        End Sub

        ''' <summary>
        ''' Every map is empty, so Parse rejects any token except "(", ")" and numbers, and every
        ''' list property returns an empty array.
        ''' </summary>
        Public Sub New()
            _allSymbolMap = New Map
            _symbolsWithoutBooleanMap = New Map
            _symbolsWithoutInstrumentMap = New Map
            _booleanMap = New Map
            _instrumentMap = New Map
            _unaryMap = New Map
            _mathMap = New Map
            _comparisonMap = New Map
            _logicalMap = New Map
            _mathAndComparisonMap = New Map
            _mathAndLogicalMap = New Map
        End Sub

        ''' <summary>
        ''' Every field, boolean and instrumentless field by display symbol, sorted; instruments are
        ''' listed separately.
        ''' </summary>
        Public ReadOnly Property Symbols As String()
            Get
                Return _allSymbolMap.GetAllSymbols()
            End Get
        End Property

        Public ReadOnly Property Instruments As String()
            Get
                Return _instrumentMap.GetAllSymbols()
            End Get
        End Property

        Public ReadOnly Property MathAndComparisonOperators As String()
            Get
                Return _mathAndComparisonMap.GetAllSymbols()
            End Get
        End Property

        Public ReadOnly Property MathOperators As String()
            Get
                Return _mathMap.GetAllSymbols()
            End Get
        End Property

        Public ReadOnly Property MathAndLogicalOperators As String()
            Get
                Return _mathAndLogicalMap.GetAllSymbols()
            End Get
        End Property

        Public ReadOnly Property LogicalOperators As String()
            Get
                Return _logicalMap.GetAllSymbols()
            End Get
        End Property

        Public ReadOnly Property ComparisonOperators As String()
            Get
                Return _comparisonMap.GetAllSymbols()
            End Get
        End Property

        Public Function IsComparisonOperator(ByVal op As String) As Boolean
            Return _comparisonMap.Contains(op)
        End Function

        Public Function IsLogicalOperator(ByVal op As String) As Boolean
            Return _logicalMap.Contains(op)
        End Function

        Public Function IsMathOperator(ByVal op As String) As Boolean
            Return _mathMap.Contains(op)
        End Function

        Public Function IsBoolean(ByVal mText As String) As Boolean
            Return _booleanMap.Contains(mText)
        End Function

        Public Function IsUnary(ByVal mText As String) As Boolean
            Return _unaryMap.Contains(mText)
        End Function

        Public Function IsSymbolWithoutInstrument(ByVal mText As String) As Boolean
            Return _symbolsWithoutInstrumentMap.Contains(mText)
        End Function

        Public ReadOnly Property SymbolsWithoutBoolean As String()
            Get
                Return _symbolsWithoutBooleanMap.GetAllSymbols()
            End Get
        End Property

        Public ReadOnly Property BooleanSymbols As String()
            Get
                Return _booleanMap.GetAllSymbols()
            End Get
        End Property

        Public ReadOnly Property ComboWidthForMathOperators As Integer
            Get

                ' Measured on first read and cached; calcComboWidth never returns less than 40, so
                ' later reads skip the measuring.
                If _comboWidthForMathOperators <= 0 Then
                    _comboWidthForMathOperators = calcComboWidth(_mathMap.GetAllSymbols())
                End If

                Return _comboWidthForMathOperators
            End Get
        End Property


        Public ReadOnly Property ComboWidthForComparisonOperators As Integer
            Get
                If _comboWidthForComparisonOperators <= 0 Then
                    _comboWidthForComparisonOperators = calcComboWidth(_comparisonMap.GetAllSymbols())
                End If

                Return _comboWidthForComparisonOperators
            End Get
        End Property

        Public ReadOnly Property ComboWidthForLogicalOperators As Integer
            Get
                If _comboWidthForLogicalOperators <= 0 Then
                    _comboWidthForLogicalOperators = calcComboWidth(_logicalMap.GetAllSymbols())
                End If

                Return _comboWidthForLogicalOperators
            End Get
        End Property

        ''' <summary>
        ''' Takes the widest item's text width in the font of a new ComboBox, adds the vertical
        ''' scrollbar width and 10 pixels of padding, and uses 40 as the floor. E.g. a widest item
        ''' of 70 px with a 17 px scrollbar gives 70 + 17 + 10 = 97; an empty list gives 0 + 17 + 10
        ''' = 27, which is raised to 40.
        ''' </summary>
        Private Function calcComboWidth(ByVal mItems As String()) As Integer
            Dim mWidth As Integer = 0
            Dim cmb As New ComboBox
            Dim w As Integer
            For Each item As String In mItems
                w = TextRenderer.MeasureText(item, cmb.Font).Width
                If w > mWidth Then mWidth = w
            Next
            mWidth += SystemInformation.VerticalScrollBarWidth + 10
            If mWidth < 40 Then mWidth = 40
            Return mWidth
        End Function

        ''' <summary>
        ''' Rebuilds rule text from the formula list. A formula with Logical set adds only that
        ''' connective; otherwise its left side, optional comparison and optional right side are
        ''' wrapped in "( " and ") ". E.g. with the Radar maps, left side Close, comparison Greater
        ''' than and right side 100 give "( Close &gt; 100 ) ". Every token ends with a space, so
        ''' the result has a trailing space.
        ''' </summary>
        Public Function Interpret(ByVal mFormulae As List(Of RulesFlowLayoutPanel.Formula)) As String
            Dim sb As New Text.StringBuilder

            For i As Integer = 0 To mFormulae.Count - 1
                Dim fml As RulesFlowLayoutPanel.Formula = mFormulae(i)
                If fml.Logical IsNot Nothing Then
                    InterpretInto(fml.Logical, sb)
                Else
                    sb.Append("( ")
                    InterpretInto(fml.Variables1, sb)
                    If fml.Comparison IsNot Nothing Then
                        InterpretInto(fml.Comparison, sb)
                    End If
                    If fml.Variables2 IsNot Nothing Then
                        InterpretInto(fml.Variables2, sb)
                    End If
                    sb.Append(") ")
                End If
            Next

            Return sb.ToString
        End Function

        Private Sub InterpretInto(ByVal n As RulesFlowLayoutPanel.Node, ByVal sb As Text.StringBuilder)
            ' An operator node is written as its token, looked up in the map for its operator
            ' type; an operant of any other type is written as its text unchanged.
            If n.Operant IsNot Nothing Then
                Select Case n.Operant.OperantType
                    Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Logical
                        sb.Append(_logicalMap.GetToken(n.Operant.Text) & " ")
                    Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Comparison
                        sb.Append(_comparisonMap.GetToken(n.Operant.Text) & " ")
                    Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Math
                        sb.Append(_mathMap.GetToken(n.Operant.Text) & " ")
                    Case Else
                        sb.Append(n.Operant.Text & " ")
                End Select
            Else
                If n.IsNumeric OrElse n.IsOpenBracket Then
                    sb.Append(n.Text & " ")
                Else
                    Dim v As RulesFlowLayoutPanel.Variable = n.Variable
                    ' A plain field becomes its token, e.g. Change In IV becomes ChangeInIV with
                    ' the Radar maps.
                    If v.MyInstruments.Count = 0 Then
                        sb.Append(_allSymbolMap.GetToken(v.Symbol) & " ")
                    Else
                        Dim insttext As String = ""
                        ' Instruments are read from last to first and joined with dots, and the
                        ' field token goes after them. E.g. instruments [Future, ATM Call Option]
                        ' with field Close give AtmCallOption.Future.Close. CreateNode calls
                        ' AddInstrument in the same right-to-left order over the path segments.
                        For j As Integer = v.MyInstruments.Count - 1 To 0 Step -1
                            If insttext = "" Then
                                insttext = insttext & _instrumentMap.GetToken(v.MyInstruments(j))
                            Else
                                insttext = insttext & "." & _instrumentMap.GetToken(v.MyInstruments(j))
                            End If
                        Next
                        insttext = insttext & "." & _allSymbolMap.GetToken(v.Symbol)
                        sb.Append(insttext & " ")
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' A logical or comparison super-node is written as the token of its first node's text
        ''' alone. Any other kind writes its nodes in order and brackets them only when there are
        ''' two or more, so a single value is not wrapped.
        ''' </summary>
        Private Sub InterpretInto(ByVal sn As RulesFlowLayoutPanel.SuperNode, ByVal sb As Text.StringBuilder)
            Select Case sn.SuperNodeType
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Logical
                    sb.Append(_logicalMap.GetToken(sn.Nodes(0).Text) & " ")
                Case RulesFlowLayoutPanel.Operant.OperantTypeEnum.Comparison
                    sb.Append(_comparisonMap.GetToken(sn.Nodes(0).Text) & " ")
                Case Else
                    If sn.Nodes.Count > 1 Then
                        sb.Append("( ")
                    End If
                    For i As Integer = 0 To sn.Nodes.Count - 1
                        InterpretInto(sn.Nodes(i), sb)
                    Next
                    If sn.Nodes.Count > 1 Then
                        sb.Append(") ")
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' True for the three bracket pairs and for any single-character math or comparison token.
        ''' Two-character comparisons such as &lt;= never match here; CreateInfix splits them into
        ''' single characters and rejoins them later.
        ''' </summary>
        Private Function IsBracketOrOperant(ByVal c As Char) As Boolean
            Select Case c
                Case "(", "[", "{", ")", "]", "}"
                    Return True
            End Select
            If _mathMap.ContainsToken(c) Then
                Return True
            End If
            If _comparisonMap.ContainsToken(c) Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Splits rule text into word and operator tokens. Letters, digits and dots build up one
        ''' word, so dotted paths and decimals like 1.5 stay whole. A bracket or operator character
        ''' ends the word and becomes its own token, whitespace only ends the word, and any other
        ''' character is dropped.
        ''' </summary>
        Private Function CreateInfix(ByVal str As String) As List(Of String)
            Dim mInfix As New List(Of String)
            Dim mCurToken As String = ""
            Dim c As Char
            For i As Integer = 0 To str.Count - 1
                c = str.Chars(i)
                If Char.IsLetterOrDigit(c) OrElse c = "." Then
                    mCurToken = mCurToken & c
                ElseIf IsBracketOrOperant(c) Then
                    If mCurToken <> "" Then mInfix.Add(mCurToken)
                    mInfix.Add(c.ToString)
                    mCurToken = ""
                ElseIf Char.IsWhiteSpace(c) Then
                    If mCurToken <> "" Then mInfix.Add(mCurToken)
                    mCurToken = ""
                End If
            Next
            If mCurToken <> "" Then mInfix.Add(mCurToken)

            ' Rejoins <=, <> and >= from adjacent single characters and blanks the second slot so
            ' the indices stay aligned; Parse skips the blanks. E.g. "Close>=100" gives Close, >,
            ' =, 100, and then Close, >=, "", 100. Stopping at Count - 2 keeps the i + 1 read in
            ' range.
            For i As Integer = 0 To mInfix.Count - 2
                Dim t1, t2 As String
                t1 = mInfix(i)
                If t1 = "<" Then
                    t2 = mInfix(i + 1)
                    If t2 = "=" Then
                        mInfix(i) = "<="
                        mInfix(i + 1) = ""
                    ElseIf t2 = ">" Then
                        mInfix(i) = "<>"
                        mInfix(i + 1) = ""
                    End If
                ElseIf t1 = ">" Then
                    t2 = mInfix(i + 1)
                    If t2 = "=" Then
                        mInfix(i) = ">="
                        mInfix(i + 1) = ""
                    End If
                End If
            Next

            Return mInfix
        End Function

        ''' <summary>
        ''' Maps one token to a node, or returns Nothing when the token is unknown. Operators and
        ''' ")" carry no Variable and take their display symbol; "(", numbers and fields carry a
        ''' Variable with its text set. Matching is case-sensitive, so with the Radar maps "and" is
        ''' a logical operator but "AND" is rejected.
        ''' </summary>
        Private Function CreateNode(ByVal word As String) As RulesFlowLayoutPanel.Node
            Dim symbol As String = word
            Dim v As New RulesFlowLayoutPanel.Variable(Nothing, Me)
            If word = "(" Then
                v.SetText(word)
            ElseIf word = ")" Then
                v = Nothing
            ElseIf _logicalMap.ContainsToken(word) Then
                symbol = _logicalMap.GetSymbol(word)
                v = Nothing
            ElseIf _comparisonMap.ContainsToken(word) Then
                symbol = _comparisonMap.GetSymbol(word)
                v = Nothing
            ElseIf _mathMap.ContainsToken(word) Then
                symbol = _mathMap.GetSymbol(word)
                v = Nothing
            Else
                Dim f As Single
                ' Numbers are tried before the dotted-path branch, so a token like 1.5 that parses
                ' as a Single under the current culture stays a number and is not split.
                If Single.TryParse(word, f) Then
                    symbol = word
                    v.SetText(word)
                Else
                    ' The last segment must be a field token and each earlier segment an
                    ' instrument token; any unknown segment rejects the whole token. E.g.
                    ' Future.Close gives field Close with the instrument Future.
                    If word.Contains(".") Then
                        Dim arr() As String = word.Split("."c)
                        symbol = arr(arr.Count - 1)
                        If _allSymbolMap.ContainsToken(symbol) Then
                            v.SetText(_allSymbolMap.GetSymbol(symbol))
                        Else
                            Return Nothing
                        End If
                        For i As Integer = arr.Count - 2 To 0 Step -1
                            If _instrumentMap.ContainsToken(arr(i)) Then
                                v.AddInstrument(_instrumentMap.GetSymbol(arr(i)))
                            Else
                                Return Nothing
                            End If
                        Next
                        ' The node's symbol is the field's display symbol, without the
                        ' instruments.
                        symbol = v.Text
                    Else
                        If _allSymbolMap.ContainsToken(word) Then
                            symbol = _allSymbolMap.GetSymbol(word)
                            v.SetText(symbol)
                        Else
                            Return Nothing
                        End If
                    End If
                End If
            End If

            Dim n As New RulesFlowLayoutPanel.Node(symbol, v, Me)

            Return n
        End Function

        ''' <summary>
        ''' Returns the nodes in source order. Throws on the first unknown token, with that token in
        ''' the message, so input that is only partly valid returns nothing.
        ''' </summary>
        Public Function Parse(ByVal str As String) As List(Of RulesFlowLayoutPanel.Node)
            Dim mInfix As List(Of String) = CreateInfix(str)
            Dim mResult As New List(Of RulesFlowLayoutPanel.Node)

            For i As Integer = 0 To mInfix.Count - 1
                Dim curToken As String = mInfix(i)
                ' Blank entries are the slots CreateInfix emptied when it merged a two-character
                ' comparison.
                If curToken = "" Then Continue For

                Dim n As RulesFlowLayoutPanel.Node = CreateNode(curToken)
                If n Is Nothing Then
                    Throw New Exception("Unknown Token " & curToken)
                End If

                mResult.Add(n)
            Next

            Return mResult
        End Function

    End Class
End Namespace
