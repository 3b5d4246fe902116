' Stand-in for SQL Server Compact's SqlCeDataAdapter: SQLite's adapter fills and updates.

Public Class SqlCeDataAdapter
    Private ReadOnly _inner As New SqliteDataAdapter
    Private _select, _insert, _update, _delete As SqlCeCommand

    Public ReadOnly Property TableMappings As Common.DataTableMappingCollection
        Get
            Return _inner.TableMappings
        End Get
    End Property

    Public Property SelectCommand As SqlCeCommand
        Get
            Return _select
        End Get
        Set(ByVal value As SqlCeCommand)
            _select = value
            ' This setter reads value.Inner, so it needs a command; the library's adapter also
            ' accepts Nothing, which clears the command.
            _inner.SelectCommand = value.Inner
        End Set
    End Property

    Public Property InsertCommand As SqlCeCommand
        Get
            Return _insert
        End Get
        Set(ByVal value As SqlCeCommand)
            _insert = value
            _inner.InsertCommand = value.Inner
        End Set
    End Property

    Public Property UpdateCommand As SqlCeCommand
        Get
            Return _update
        End Get
        Set(ByVal value As SqlCeCommand)
            _update = value
            _inner.UpdateCommand = value.Inner
        End Set
    End Property

    Public Property DeleteCommand As SqlCeCommand
        Get
            Return _delete
        End Get
        Set(ByVal value As SqlCeCommand)
            _delete = value
            _inner.DeleteCommand = value.Inner
        End Set
    End Property

    Public Function Fill(ByVal dataTable As DataTable) As Integer
        Return _inner.Fill(dataTable)
    End Function

    Public Function Update(ByVal dataTable As DataTable) As Integer
        Return _inner.Update(dataTable)
    End Function

    Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
        Return _inner.Update(dataSet, srcTable)
    End Function

    Public Function Update(ByVal dataRows() As DataRow) As Integer
        Return _inner.Update(dataRows)
    End Function
End Class
