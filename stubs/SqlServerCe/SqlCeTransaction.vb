' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. SqlCeTransaction wraps an SQLite transaction on the connection; SQLite
' runs every command of that connection inside it, so a command's Transaction only records it.

Namespace System.Data.SqlServerCe

    Public NotInheritable Class SqlCeTransaction
        Inherits DbTransaction

        Private _connection As SqlCeConnection
        Private _inner As SqliteTransaction
        Private ReadOnly _isolationLevel As IsolationLevel

        Friend Sub New(ByVal connection As SqlCeConnection, ByVal inner As SqliteTransaction, ByVal isolationLevel As IsolationLevel)
            _connection = connection
            _inner = inner
            _isolationLevel = isolationLevel
        End Sub

        Public Shadows ReadOnly Property Connection As SqlCeConnection
            Get
                Return _connection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _isolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            If _inner Is Nothing Then Throw New InvalidOperationException("The transaction has already been committed or rolled back.")
            Try
                _inner.Commit()
            Catch ex As SqliteException
                Throw Wrap(ex)
            End Try
            Finish()
        End Sub

        Public Overrides Sub Rollback()
            If _inner Is Nothing Then Throw New InvalidOperationException("The transaction has already been committed or rolled back.")
            Try
                _inner.Rollback()
            Catch ex As SqliteException
                Throw Wrap(ex)
            End Try
            Finish()
        End Sub

        Private Sub Finish()
            _inner.Dispose()
            _inner = Nothing
            _connection = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' A transaction left open rolls back, as in SQL Server Compact.
            If disposing AndAlso _inner IsNot Nothing Then
                Try
                    If _connection IsNot Nothing AndAlso _connection.State = ConnectionState.Open Then _inner.Rollback()
                Catch ex As SqliteException
                End Try
                Finish()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
