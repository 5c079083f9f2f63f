' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. SqlCeCommand: each run makes an SQLite command on the open connection,
' with the SQL translated where SQLite reads it differently (@@IDENTITY, positional ? markers) and
' the parameters bound to their markers by name or, for ?, by position. SQLite errors surface as
' SqlCeException.

Namespace System.Data.SqlServerCe

    Public NotInheritable Class SqlCeCommand
        Inherits DbCommand

        Private _commandText As String = String.Empty
        Private _commandType As CommandType = CommandType.Text
        Private _commandTimeout As Integer
        Private _connection As SqlCeConnection
        Private _transaction As SqlCeTransaction
        Private ReadOnly _parameters As New SqlCeParameterCollection()
        Private _updatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Private _designTimeVisible As Boolean = True

        Public Sub New()
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(ByVal value As String)
                _commandText = If(value, String.Empty)
            End Set
        End Property

        ''' <summary>Text, or TableDirect (the command text is a table name). No stored procedures.</summary>
        Public Overrides Property CommandType As CommandType
            Get
                Return _commandType
            End Get
            Set(ByVal value As CommandType)
                If value = CommandType.StoredProcedure Then
                    Throw New ArgumentException("Stored procedures are not supported.")
                End If
                _commandType = value
            End Set
        End Property

        ''' <summary>Kept for the callers; SQLite waits on locks for the connection's busy timeout.</summary>
        Public Overrides Property CommandTimeout As Integer
            Get
                Return _commandTimeout
            End Get
            Set(ByVal value As Integer)
                _commandTimeout = value
            End Set
        End Property

        Public Shadows Property Connection As SqlCeConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As SqlCeConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As DbConnection)
                If value IsNot Nothing AndAlso Not TypeOf value Is SqlCeConnection Then
                    Throw New InvalidCastException("A SqlCeCommand needs a SqlCeConnection.")
                End If
                _connection = CType(value, SqlCeConnection)
            End Set
        End Property

        Public Shadows Property Transaction As SqlCeTransaction
            Get
                Return _transaction
            End Get
            Set(ByVal value As SqlCeTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(ByVal value As DbTransaction)
                If value IsNot Nothing AndAlso Not TypeOf value Is SqlCeTransaction Then
                    Throw New InvalidCastException("A SqlCeCommand needs a SqlCeTransaction.")
                End If
                _transaction = CType(value, SqlCeTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As SqlCeParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _updatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                _updatedRowSource = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return _designTimeVisible
            End Get
            Set(ByVal value As Boolean)
                _designTimeVisible = value
            End Set
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SqlCeParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = BuildSqliteCommand()
                Try
                    Return command.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw Wrap(ex)
                End Try
            End Using
        End Function

        ''' <summary>
        ''' The first column of the first row; Nothing when there is no row, DBNull.Value for a NULL.
        ''' </summary>
        Public Overrides Function ExecuteScalar() As Object
            Using command As SqliteCommand = BuildSqliteCommand()
                Try
                    Using reader As SqliteDataReader = command.ExecuteReader()
                        If reader.Read() AndAlso reader.FieldCount > 0 Then Return reader.GetValue(0)
                        Return Nothing
                    End Using
                Catch ex As SqliteException
                    Throw Wrap(ex)
                End Try
            End Using
        End Function

        Public Shadows Function ExecuteReader() As SqlCeDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As SqlCeDataReader
            Dim command As SqliteCommand = BuildSqliteCommand()
            Try
                ' CloseConnection is carried out by the reader on the SqlCeConnection itself.
                Dim inner As SqliteDataReader = command.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
                Return New SqlCeDataReader(inner, command, If((behavior And CommandBehavior.CloseConnection) <> 0, _connection, Nothing))
            Catch ex As SqliteException
                command.Dispose()
                Throw Wrap(ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' Runs the query and keeps all its rows in memory, so the result set and its view stay
        ''' usable after the connection closes.
        ''' </summary>
        Public Function ExecuteResultSet(ByVal options As ResultSetOptions) As SqlCeResultSet
            Dim table As New DataTable()
            Using reader As SqlCeDataReader = ExecuteReader()
                table.Load(reader)
            End Using
            Return New SqlCeResultSet(table, options)
        End Function

        ''' <summary>Makes the SQLite command for one run: translated SQL, bound parameters.</summary>
        Private Function BuildSqliteCommand() As SqliteCommand
            If _connection Is Nothing Then
                Throw New InvalidOperationException("The Connection property has not been set.")
            End If
            If _connection.State <> ConnectionState.Open OrElse _connection.Inner Is Nothing Then
                Throw New InvalidOperationException("The command needs an open connection; the connection's state is " & _connection.State.ToString() & ".")
            End If
            If _commandText.Trim().Length = 0 Then
                Throw New InvalidOperationException("The CommandText property has not been set.")
            End If

            Dim sql As String = _commandText
            If _commandType = CommandType.TableDirect Then sql = "SELECT * FROM [" & _commandText.Trim().Trim("["c, "]"c) & "]"

            Dim markers As New List(Of SqliteBridge.ParameterMarker)()
            Dim translated As String = TranslateSql(sql, markers)
            Dim command As SqliteCommand = _connection.Inner.CreateCommand()
            command.CommandText = translated
            If _commandTimeout > 0 Then command.CommandTimeout = _commandTimeout
            For Each marker As SqliteBridge.ParameterMarker In markers
                Dim p As SqlCeParameter
                If marker.Position >= 0 Then
                    If marker.Position >= _parameters.Count Then
                        command.Dispose()
                        Throw New SqlCeException("The SQL has more ? markers than the command has parameters (" & _parameters.Count.ToString() & ").")
                    End If
                    p = _parameters(marker.Position)
                Else
                    Dim index As Integer = _parameters.IndexOf(marker.Name)
                    If index < 0 Then
                        command.Dispose()
                        Throw New SqlCeException("The parameter " & marker.Name & " is used in the SQL but has not been given.")
                    End If
                    p = _parameters(index)
                End If
                command.Parameters.Add(New SqliteParameter(marker.Name, p.ValueForSqlite()))
            Next
            Return command
        End Function

    End Class

End Namespace
