' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. SqlCeConnection: "Data Source=<file>.sdf[;...]" opens that file as an
' SQLite database. As with SQL Server Compact, opening a file that does not exist fails
' (SqlCeEngine.CreateDatabase makes a new one).

Namespace System.Data.SqlServerCe

    Public NotInheritable Class SqlCeConnection
        Inherits DbConnection

        Private _connectionString As String = String.Empty
        Private _inner As SqliteConnection
        Private _state As ConnectionState = ConnectionState.Closed

        Public Sub New()
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                If _state <> ConnectionState.Closed Then
                    Throw New InvalidOperationException("The connection string cannot be changed while the connection is open.")
                End If
                _connectionString = If(value, String.Empty)
            End Set
        End Property

        ''' <summary>The database file, as the connection string names it.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return ParseConnectionString(_connectionString).DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        ''' <summary>The open SQLite connection behind this one (Nothing while closed).</summary>
        Friend ReadOnly Property Inner As SqliteConnection
            Get
                Return _inner
            End Get
        End Property

        Public Overrides Sub Open()
            If _state <> ConnectionState.Closed Then
                Throw New InvalidOperationException("The connection is already open.")
            End If
            Dim settings As SqliteBridge.ConnectionSettings = ParseConnectionString(_connectionString)
            If String.IsNullOrEmpty(settings.DataSource) Then
                Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            End If
            Dim sqlite As New SqliteConnection(BuildSqliteConnectionString(settings, True))
            Try
                sqlite.Open()
            Catch ex As SqliteException
                sqlite.Dispose()
                Throw New SqlCeException("The database file cannot be opened: " & settings.DataSource & " (" & ex.Message & ")", ex)
            End Try
            _inner = sqlite
            SetState(ConnectionState.Open)
        End Sub

        Public Overrides Sub Close()
            If _inner IsNot Nothing Then
                Dim sqlite As SqliteConnection = _inner
                _inner = Nothing
                sqlite.Dispose()
            End If
            If _state <> ConnectionState.Closed Then SetState(ConnectionState.Closed)
        End Sub

        Private Sub SetState(ByVal newState As ConnectionState)
            Dim oldState As ConnectionState = _state
            _state = newState
            OnStateChange(New StateChangeEventArgs(oldState, newState))
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException("ChangeDatabase is not supported; open a connection to the other file instead.")
        End Sub

        Public Shadows Function BeginTransaction() As SqlCeTransaction
            Return BeginTransaction(IsolationLevel.ReadCommitted)
        End Function

        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As SqlCeTransaction
            Return CType(BeginDbTransaction(isolationLevel), SqlCeTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If _state <> ConnectionState.Open Then
                Throw New InvalidOperationException("BeginTransaction requires an open connection.")
            End If
            ' SQLite knows a deferred transaction (taken here for the default, ReadCommitted) and an
            ' immediate one (Serializable).
            Dim level As IsolationLevel = If(isolationLevel = IsolationLevel.Serializable OrElse isolationLevel = IsolationLevel.RepeatableRead,
                                            IsolationLevel.Serializable, IsolationLevel.ReadCommitted)
            Try
                Return New SqlCeTransaction(Me, _inner.BeginTransaction(level), If(isolationLevel = IsolationLevel.Unspecified, IsolationLevel.ReadCommitted, isolationLevel))
            Catch ex As SqliteException
                Throw Wrap(ex)
            End Try
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New SqlCeCommand() With {.Connection = Me}
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
