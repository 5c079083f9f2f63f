Imports System.Data.SqlServerCe

''' <summary>
''' Turns the schema scripts shipped with App (Database\DecoderData.sql, Database\BELREBEXData.sql
''' in the program's folder) into the database files that My.Settings' connection strings name
''' (DecoderData.sdf, BELREBEXData.sdf under |DataDirectory|), where a file is missing. It runs once,
''' when My.Settings is first used (My\MySettings.vb).
''' </summary>
Friend Module DatabaseFiles

    Friend Const ScriptFolder As String = "Database"
    Friend Const DecoderDataScript As String = "DecoderData.sql"
    Friend Const BelrebexDataScript As String = "BELREBEXData.sql"

    ''' <summary>Creates both database files where they are missing.</summary>
    Friend Sub EnsureDatabaseFiles(ByVal settings As Global.My.MySettings)
        Dim folder As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(DatabaseFiles).Assembly.Location), ScriptFolder)
        EnsureDatabase(settings.DecoderDataConnectionString, IO.Path.Combine(folder, DecoderDataScript))
        EnsureDatabase(settings.BELREBEXDataConnectionString, IO.Path.Combine(folder, BelrebexDataScript))
    End Sub

    ''' <summary>
    ''' Creates the database file of the connection string from the script. Returns False, and
    ''' changes nothing, when the file is already there or the script is missing; a statement of the
    ''' script that fails raises its SqlCeException.
    ''' </summary>
    Friend Function EnsureDatabase(ByVal connectionString As String, ByVal scriptPath As String) As Boolean
        If Not IO.File.Exists(scriptPath) Then
            Return False
        End If
        Dim engine As New SqlCeEngine(connectionString)
        Try
            engine.CreateDatabase()
        Catch ex As SqlCeException
            ' The file is there already (or cannot be made): it is left as it is.
            Return False
        Finally
            engine.Dispose()
        End Try
        Using cn As New SqlCeConnection()
            cn.ConnectionString = connectionString
            cn.Open()
            For Each statement As String In ReadStatements(scriptPath)
                Using cmd As New SqlCeCommand()
                    cmd.Connection = cn
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = statement
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return True
    End Function

    ''' <summary>The statements of a script: each ends with ';' at the end of a line, '--' lines are comments.</summary>
    Friend Function ReadStatements(ByVal scriptPath As String) As List(Of String)
        Dim statements As New List(Of String)
        Dim current As New System.Text.StringBuilder()
        For Each rawLine As String In IO.File.ReadAllLines(scriptPath)
            Dim line As String = rawLine.TrimEnd()
            If line.TrimStart().StartsWith("--") Then
                Continue For
            End If
            If line.EndsWith(";") Then
                current.AppendLine(line.Substring(0, line.Length - 1))
                If current.ToString().Trim().Length > 0 Then
                    statements.Add(current.ToString().Trim())
                End If
                current.Length = 0
            Else
                current.AppendLine(line)
            End If
        Next
        If current.ToString().Trim().Length > 0 Then
            statements.Add(current.ToString().Trim())
        End If
        Return statements
    End Function
End Module
