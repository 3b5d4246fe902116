' Stand-in for SQL Server Compact's SqlCeConnection: opens the Data Source file with SQLite.

''' <summary>
''' The Data Source names a Windows path such as C:\BhavData\neq.sdf. Where the environment
''' variable SQLCE_FOLDER is set, the file of that name in that folder is opened instead. The file
''' must exist, as SQL Server Compact requires.
''' </summary>
Public Class SqlCeConnection
    Friend ReadOnly Inner As New SqliteConnection

    Public Property ConnectionString As String
        Get
            Return Inner.ConnectionString
        End Get
        Set(ByVal value As String)
            Dim settings As New Common.DbConnectionStringBuilder With {.ConnectionString = value}
            Dim path As String = CStr(settings("Data Source"))
            Dim folder As String = Environment.GetEnvironmentVariable("SQLCE_FOLDER")
            If Not String.IsNullOrEmpty(folder) Then path = IO.Path.Combine(folder, path.Substring(path.LastIndexOf("\"c) + 1))
            Inner.ConnectionString = "Data Source=" & path & ";FailIfMissing=True"
        End Set
    End Property

    Public ReadOnly Property State As ConnectionState
        Get
            Return Inner.State
        End Get
    End Property

    Public Sub Open()
        Inner.Open()
    End Sub

    Public Sub Close()
        Inner.Close()
    End Sub
End Class
