' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb over Microsoft.Jet.OLEDB.4.0): the
' .mdb file named by the Jet connection string is opened as an SQLite file through Mono.Data.Sqlite.

''' <summary>Connection to an .mdb file; ConnectionString takes and gives back the Jet string.</summary>
Public Class OleDbConnection
    Inherits DbConnection

    Friend ReadOnly Inner As New SqliteConnection()
    Private _connectionString As String = ""

    Public Sub New()
    End Sub

    Public Sub New(connectionString As String)
        Me.ConnectionString = connectionString
    End Sub

    ''' <summary>Keeps the Jet string; its Data Source (trimmed, backslashes turned into the
    ''' system's separator) becomes the SQLite file, which must exist, as a Jet database must.
    ''' Provider, password and the other keys are not checked.</summary>
    Public Overrides Property ConnectionString As String
        Get
            Return _connectionString
        End Get
        Set(value As String)
            Dim jet As New DbConnectionStringBuilder() With {.ConnectionString = value}
            Dim file As Object = Nothing
            ' A Jet string without a Data Source key leaves file as Nothing, so this setter throws
            ' at Trim. System.Data.OleDb accepts such a string when it is set and fails only
            ' later.
            jet.TryGetValue("Data Source", file)
            Dim sqlite As New SqliteConnectionStringBuilder() With {.FailIfMissing = True,
                .DataSource = CStr(file).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)}
            Inner.ConnectionString = sqlite.ConnectionString
            _connectionString = value
        End Set
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Inner.DataSource
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            ' This gives the SQLite library's version, not the Jet provider's version that
            ' System.Data.OleDb reports.
            Return Inner.ServerVersion
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Inner.State
        End Get
    End Property

    Public Overrides Sub Open()
        Inner.Open()
    End Sub

    Public Overrides Sub Close()
        Inner.Close()
    End Sub

    Public Overrides Sub ChangeDatabase(databaseName As String)
        Inner.ChangeDatabase(databaseName)
    End Sub

    ''' <summary>
    ''' This returns SQLite's own transaction rather than an OleDbTransaction, so its Connection is
    ''' the inner SqliteConnection and not this OleDbConnection.
    ''' </summary>
    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return Inner.BeginTransaction(isolationLevel)
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New OleDbCommand("", Me)
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>Command on an OleDbConnection: Jet SQL with positional ? parameters, run by SQLite.
''' Parameters are SQLite's own (CreateParameter), bound in order.</summary>
Public Class OleDbCommand
    Inherits DbCommand

    Private ReadOnly Inner As New SqliteCommand()
    Private _connection As OleDbConnection

    Public Sub New()
    End Sub

    Public Sub New(commandText As String, connection As OleDbConnection)
        Me.CommandText = commandText
        Me.Connection = connection
    End Sub

    Public Overrides Property CommandText As String
        Get
            Return Inner.CommandText
        End Get
        Set(value As String)
            Inner.CommandText = value
        End Set
    End Property

    Public Overrides Property CommandTimeout As Integer
        Get
            Return Inner.CommandTimeout
        End Get
        Set(value As Integer)
            Inner.CommandTimeout = value
        End Set
    End Property

    Public Overrides Property CommandType As CommandType
        Get
            Return Inner.CommandType
        End Get
        Set(value As CommandType)
            Inner.CommandType = value
        End Set
    End Property

    Public Overrides Property UpdatedRowSource As UpdateRowSource
        Get
            Return Inner.UpdatedRowSource
        End Get
        Set(value As UpdateRowSource)
            Inner.UpdatedRowSource = value
        End Set
    End Property

    ''' <summary>
    ''' This is False by default here, whereas an OleDbCommand is visible at design time by default.
    ''' </summary>
    Public Overrides Property DesignTimeVisible As Boolean

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return _connection
        End Get
        Set(value As DbConnection)
            _connection = CType(value, OleDbConnection)
            Inner.Connection = If(_connection Is Nothing, Nothing, _connection.Inner)
        End Set
    End Property

    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return Inner.Transaction
        End Get
        Set(value As DbTransaction)
            ' Only transactions from OleDbConnection.BeginTransaction, which are SQLite's, pass
            ' this cast. An OleDbTransaction would not.
            Inner.Transaction = CType(value, SqliteTransaction)
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return Inner.Parameters
        End Get
    End Property

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return Inner.CreateParameter()
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Return Inner.ExecuteReader(behavior)
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Return Inner.ExecuteNonQuery()
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Return Inner.ExecuteScalar()
    End Function

    Public Overrides Sub Prepare()
        Inner.Prepare()
    End Sub

    Public Overrides Sub Cancel()
        Inner.Cancel()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>Fills and updates DataTables through OleDbCommands (the work is DbDataAdapter's).</summary>
Public Class OleDbDataAdapter
    Inherits DbDataAdapter
End Class
