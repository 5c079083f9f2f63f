' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. SqlCeEngine.CreateDatabase makes the database file named by the
' connection string's Data Source as a new, empty SQLite database.

Namespace System.Data.SqlServerCe

    Public NotInheritable Class SqlCeEngine
        Implements IDisposable

        Private _localConnectionString As String = String.Empty

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            _localConnectionString = If(connectionString, String.Empty)
        End Sub

        Public Property LocalConnectionString As String
            Get
                Return _localConnectionString
            End Get
            Set(ByVal value As String)
                _localConnectionString = If(value, String.Empty)
            End Set
        End Property

        ''' <summary>Creates the file; fails with SqlCeException when it already exists.</summary>
        Public Sub CreateDatabase()
            Dim settings As SqliteBridge.ConnectionSettings = ParseConnectionString(_localConnectionString)
            If String.IsNullOrEmpty(settings.DataSource) Then
                Throw New InvalidOperationException("The LocalConnectionString property has not been set.")
            End If
            Dim path As String = ResolveDataSource(settings.DataSource)
            If Global.System.IO.File.Exists(path) Then
                Throw New SqlCeException("The database file already exists: " & settings.DataSource)
            End If
            settings.ReadOnlyMode = False
            Try
                Using connection As New SqliteConnection(BuildSqliteConnectionString(settings, False))
                    connection.Open()
                    ' Writing the header makes the new file a database at once, not an empty file.
                    Using command As SqliteCommand = connection.CreateCommand()
                        command.CommandText = "PRAGMA user_version = 1; PRAGMA user_version = 0;"
                        command.ExecuteNonQuery()
                    End Using
                End Using
            Catch ex As SqliteException
                Throw New SqlCeException("The database file cannot be created: " & settings.DataSource & " (" & ex.Message & ")", ex)
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
