' Stand-in for SQL Server Compact's SqlCeCommand and its parameters, run by SQLite.

Public Class SqlCeCommand
    Friend ReadOnly Inner As New SqliteCommand
    Private _connection As SqlCeConnection
    Private ReadOnly _parameters As New SqlCeParameterCollection(Inner)

    Public Property Connection As SqlCeConnection
        Get
            Return _connection
        End Get
        Set(ByVal value As SqlCeConnection)
            _connection = value
            Inner.Connection = If(value Is Nothing, Nothing, value.Inner)
        End Set
    End Property

    Public Property CommandText As String
        Get
            Return Inner.CommandText
        End Get
        Set(ByVal value As String)
            Inner.CommandText = value
        End Set
    End Property

    Public Property CommandType As CommandType
        Get
            Return Inner.CommandType
        End Get
        Set(ByVal value As CommandType)
            Inner.CommandType = value
        End Set
    End Property

    Public ReadOnly Property Parameters As SqlCeParameterCollection
        Get
            Return _parameters
        End Get
    End Property

    Public Function ExecuteNonQuery() As Integer
        Return Inner.ExecuteNonQuery()
    End Function
End Class

Public Class SqlCeParameterCollection
    Private ReadOnly _command As SqliteCommand
    Private ReadOnly _items As New List(Of SqlCeParameter)

    Friend Sub New(ByVal command As SqliteCommand)
        _command = command
    End Sub

    Public Sub Add(ByVal param As SqlCeParameter)
        _items.Add(param)
        _command.Parameters.Add(param.Inner)
    End Sub

    ''' <summary>
    ''' This stub looks parameters up by position only; the library's collection can also be indexed
    ''' by parameter name.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As SqlCeParameter
        Get
            Return _items(index)
        End Get
    End Property
End Class

Public Class SqlCeParameter
    Friend ReadOnly Inner As New SqliteParameter

    Public Property ParameterName As String
        Get
            Return Inner.ParameterName
        End Get
        Set(ByVal value As String)
            Inner.ParameterName = value
        End Set
    End Property

    Public Property DbType As DbType
        Get
            Return Inner.DbType
        End Get
        Set(ByVal value As DbType)
            Inner.DbType = value
        End Set
    End Property

    Public Property IsNullable As Boolean
        Get
            Return Inner.IsNullable
        End Get
        Set(ByVal value As Boolean)
            Inner.IsNullable = value
        End Set
    End Property

    Public Property SourceColumn As String
        Get
            Return Inner.SourceColumn
        End Get
        Set(ByVal value As String)
            Inner.SourceColumn = value
        End Set
    End Property

    Public Property SourceVersion As DataRowVersion
        Get
            Return Inner.SourceVersion
        End Get
        Set(ByVal value As DataRowVersion)
            Inner.SourceVersion = value
        End Set
    End Property

    Public Property Value As Object
        Get
            Return Inner.Value
        End Get
        Set(ByVal value As Object)
            Inner.Value = value
        End Set
    End Property
End Class
