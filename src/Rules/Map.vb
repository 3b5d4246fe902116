' Keeps a two-way lookup between the tokens written in rule text and the display symbols shown to
' users, with one dictionary per direction. Add writes both directions at once, and the merging
' constructor combines category maps into one. Lookups throw when the key is absent, so callers
' test with Contains or ContainsToken first.
Namespace Rules
    Public Class Map
        ''' <summary>
        ''' _forward maps token to symbol and _reverse maps symbol to token; both use the default
        ''' case-sensitive string comparer.
        ''' </summary>
        Private _forward As Dictionary(Of String, String)
        Private _reverse As Dictionary(Of String, String)

        ''' <summary>
        ''' Assigning through the indexer replaces an existing entry instead of throwing, so
        ''' re-adding a token overwrites its symbol.
        ''' </summary>
        Public Sub Add(ByVal mToken As String, ByVal mSymbol As String)
            _forward(mToken) = mSymbol
            _reverse(mSymbol) = mToken
        End Sub

        Public Sub AddRange(ByVal mTokens As String())
            For Each t As String In mTokens
                Add(t, t)
            Next
        End Sub

        Public Function GetToken(ByVal mSymbol As String) As String
            Return _reverse(mSymbol)
        End Function

        Public Function GetSymbol(ByVal mToken As String) As String
            Return _forward(mToken)
        End Function

        Public Function GetAllSymbols() As String()
            Return (From k In _reverse.Keys Order By k Select k).ToArray
        End Function

        Public Function Contains(ByVal mSymbol As String) As Boolean
            Return _reverse.ContainsKey(mSymbol)
        End Function

        Public Sub New()
            _forward = New Dictionary(Of String, String)
            _reverse = New Dictionary(Of String, String)
        End Sub

        ''' <summary>
        ''' Uses Dictionary.Add, so a token or symbol found in two of the merged maps throws
        ''' ArgumentException; the merged maps must be disjoint.
        ''' </summary>
        Public Sub New(ByVal mMaps As Map())
            _forward = New Dictionary(Of String, String)
            _reverse = New Dictionary(Of String, String)
            For Each m As Map In mMaps
                For Each kv As KeyValuePair(Of String, String) In m._forward
                    _forward.Add(kv.Key, kv.Value)
                Next
                For Each kv As KeyValuePair(Of String, String) In m._reverse
                    _reverse.Add(kv.Key, kv.Value)
                Next
            Next
        End Sub

        Public Function ContainsToken(ByVal c As Char) As Boolean
            Return _forward.ContainsKey(c.ToString)
        End Function

        Public Function ContainsToken(ByVal str As String) As Boolean
            Return _forward.ContainsKey(str)
        End Function

    End Class
End Namespace
