' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. This module holds what the other classes share: the translation of a
' SQL Server Compact connection string into an SQLite one, the rewriting of the few SQL forms that
' SQLite reads differently, and the wrapping of SQLite errors into SqlCeException.

Namespace System.Data.SqlServerCe

    Friend Module SqliteBridge

        ''' <summary>The parts of a connection string that the stand-in keeps.</summary>
        Friend Class ConnectionSettings
            Public DataSource As String = String.Empty
            Public ReadOnlyMode As Boolean
            Public BusyTimeoutSeconds As Integer = 30
        End Class

        ''' <summary>
        ''' Reads a SQL Server Compact connection string. Keywords that SQLite has no use for
        ''' (password, database and buffer sizes, temp path, locale, flush interval...) are read and
        ''' dropped. A string that is not a connection string at all is taken as a file name, as the
        ''' real library does not, but this keeps a bare path usable.
        ''' </summary>
        Friend Function ParseConnectionString(ByVal connectionString As String) As ConnectionSettings
            Dim result As New ConnectionSettings()
            If String.IsNullOrEmpty(connectionString) Then Return result
            Dim builder As New DbConnectionStringBuilder()
            Try
                builder.ConnectionString = connectionString
            Catch ex As ArgumentException
                Throw New SqlCeException("The connection string could not be read: " & ex.Message, ex)
            End Try
            For Each key As String In builder.Keys
                Dim value As String = Convert.ToString(builder(key), Globalization.CultureInfo.InvariantCulture)
                Dim name As String = key.Trim().ToLowerInvariant()
                If name.StartsWith("ssce:", StringComparison.Ordinal) Then name = name.Substring(5).Trim()
                Select Case name
                    Case "data source", "datasource", "database", "initial catalog"
                        result.DataSource = value
                    Case "mode", "file mode"
                        result.ReadOnlyMode = value.Trim().ToLowerInvariant().Replace(" ", "") = "readonly"
                    Case "default lock timeout"
                        Dim ms As Integer
                        If Integer.TryParse(value, ms) AndAlso ms > 0 Then
                            result.BusyTimeoutSeconds = Math.Max(1, (ms + 999) \ 1000)
                        End If
                    Case Else
                        ' password, pwd, database password, encrypt database, encryption mode,
                        ' max database size, max buffer size, persist security info, temp path,
                        ' temp file max size, temp file directory, autoshrink threshold, flush interval,
                        ' locale identifier, lcid, case sensitive, default lock escalation, enlist:
                        ' nothing for SQLite to do with these.
                End Select
            Next
            Return result
        End Function

        ''' <summary>
        ''' Turns the Data Source of a connection string into a path for the native SQLite library,
        ''' which does not go through Mono's path mapping: |DataDirectory| is expanded, on Unix the
        ''' backslashes become slashes and a drive letter is dropped, and a path that does not exist
        ''' as written is looked up again without regard to letter case.
        ''' </summary>
        Friend Function ResolveDataSource(ByVal dataSource As String) As String
            Dim path As String = If(dataSource, String.Empty).Trim()
            If path.Length = 0 Then Return path
            Const dataDirectoryMacro As String = "|DataDirectory|"
            If path.StartsWith(dataDirectoryMacro, StringComparison.OrdinalIgnoreCase) Then
                Dim dataDirectory As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
                If String.IsNullOrEmpty(dataDirectory) Then dataDirectory = AppDomain.CurrentDomain.BaseDirectory
                Dim rest As String = path.Substring(dataDirectoryMacro.Length).TrimStart("\"c, "/"c)
                path = dataDirectory.TrimEnd("\"c, "/"c) & "/" & rest
            End If
            If Global.System.IO.Path.DirectorySeparatorChar = "/"c Then
                path = path.Replace("\"c, "/"c)
                If path.Length >= 2 AndAlso path(1) = ":"c AndAlso Char.IsLetter(path(0)) Then
                    path = path.Substring(2)
                End If
                path = FindIgnoringCase(path)
            End If
            Return path
        End Function

        Private Function FindIgnoringCase(ByVal path As String) As String
            If Global.System.IO.File.Exists(path) OrElse Global.System.IO.Directory.Exists(path) Then Return path
            Dim full As String
            Try
                full = Global.System.IO.Path.GetFullPath(path)
            Catch ex As Exception
                Return path
            End Try
            Dim parts As String() = full.Split("/"c)
            Dim current As String = "/"
            For i As Integer = 1 To parts.Length - 1
                If parts(i).Length = 0 Then Continue For
                Dim candidate As String = Global.System.IO.Path.Combine(current, parts(i))
                If Not (Global.System.IO.File.Exists(candidate) OrElse Global.System.IO.Directory.Exists(candidate)) Then
                    Dim match As String = Nothing
                    If Global.System.IO.Directory.Exists(current) Then
                        For Each entry As String In Global.System.IO.Directory.GetFileSystemEntries(current)
                            If String.Equals(Global.System.IO.Path.GetFileName(entry), parts(i), StringComparison.OrdinalIgnoreCase) Then
                                match = entry
                                Exit For
                            End If
                        Next
                    End If
                    If match Is Nothing Then Return path ' not there in any case: leave as written
                    candidate = match
                End If
                current = candidate
            Next
            Return current
        End Function

        ''' <summary>The connection string handed to Mono.Data.Sqlite.</summary>
        Friend Function BuildSqliteConnectionString(ByVal settings As ConnectionSettings, ByVal failIfMissing As Boolean) As String
            Dim builder As New DbConnectionStringBuilder()
            builder("Data Source") = ResolveDataSource(settings.DataSource)
            builder("Version") = "3"
            builder("FailIfMissing") = If(failIfMissing, "True", "False")
            ' Guids are kept as text so that SQL written with quoted Guid literals still matches.
            builder("BinaryGUID") = "False"
            builder("Pooling") = "False"
            builder("Default Timeout") = settings.BusyTimeoutSeconds.ToString(Globalization.CultureInfo.InvariantCulture)
            If settings.ReadOnlyMode Then builder("Read Only") = "True"
            Return builder.ConnectionString
        End Function

        ''' <summary>A parameter marker found in the SQL text: a name such as @Name, or the n-th ?.</summary>
        Friend Class ParameterMarker
            Public Name As String          ' as written in the SQL handed to SQLite, with its prefix
            Public Position As Integer = -1 ' for ?: its index among the ? markers, else -1
        End Class

        ''' <summary>
        ''' Rewrites what SQLite reads differently: @@IDENTITY becomes last_insert_rowid(), and each
        ''' positional ? becomes a named marker so that it can be bound by position. Text inside
        ''' quotes, brackets and comments is left alone. The markers are returned in order.
        ''' </summary>
        Friend Function TranslateSql(ByVal sql As String, ByVal markers As List(Of ParameterMarker)) As String
            If sql Is Nothing Then Return String.Empty
            Dim sb As New Text.StringBuilder(sql.Length + 16)
            Dim positional As Integer = 0
            Dim i As Integer = 0
            Dim n As Integer = sql.Length
            While i < n
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c OrElse c = "["c OrElse c = "`"c Then
                    Dim closing As Char = If(c = "["c, "]"c, c)
                    Dim j As Integer = i + 1
                    While j < n
                        If sql(j) = closing Then
                            ' A doubled closing mark ('' or ]]) stands for itself.
                            If j + 1 < n AndAlso sql(j + 1) = closing Then
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        j += 1
                    End While
                    Dim stopAt As Integer = Math.Min(j, n - 1)
                    sb.Append(sql, i, stopAt - i + 1)
                    i = stopAt + 1
                ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                    Dim j As Integer = sql.IndexOf(ControlChars.Lf, i)
                    If j < 0 Then j = n - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                    Dim j As Integer = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    j = If(j < 0, n - 1, j + 1)
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf c = "?"c Then
                    Dim name As String = "@__p" & positional.ToString(Globalization.CultureInfo.InvariantCulture)
                    markers.Add(New ParameterMarker With {.Name = name, .Position = positional})
                    positional += 1
                    sb.Append(name)
                    i += 1
                ElseIf c = "@"c AndAlso i + 1 < n AndAlso sql(i + 1) = "@"c Then
                    Dim j As Integer = i + 2
                    While j < n AndAlso IsNameChar(sql(j))
                        j += 1
                    End While
                    Dim variable As String = sql.Substring(i + 2, j - i - 2)
                    If String.Equals(variable, "IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                        sb.Append("last_insert_rowid()")
                    Else
                        sb.Append(sql, i, j - i)
                    End If
                    i = j
                ElseIf (c = "@"c OrElse c = ":"c OrElse c = "$"c) AndAlso i + 1 < n AndAlso IsNameStart(sql(i + 1)) _
                        AndAlso (i = 0 OrElse Not IsNameChar(sql(i - 1))) Then
                    Dim j As Integer = i + 1
                    While j < n AndAlso IsNameChar(sql(j))
                        j += 1
                    End While
                    Dim name As String = sql.Substring(i, j - i)
                    If Not markers.Exists(Function(m) String.Equals(m.Name, name, StringComparison.OrdinalIgnoreCase)) Then
                        markers.Add(New ParameterMarker With {.Name = name})
                    End If
                    sb.Append(name)
                    i = j
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        Private Function IsNameStart(ByVal c As Char) As Boolean
            Return Char.IsLetter(c) OrElse c = "_"c
        End Function

        Private Function IsNameChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "#"c
        End Function

        ''' <summary>Strips the marker prefix from a parameter name: @Name, :Name and Name all give Name.</summary>
        Friend Function BareName(ByVal name As String) As String
            If String.IsNullOrEmpty(name) Then Return String.Empty
            Return name.TrimStart("@"c, ":"c, "$"c)
        End Function

        ''' <summary>The SqlCeException that stands for an error raised by SQLite.</summary>
        Friend Function Wrap(ByVal ex As SqliteException) As SqlCeException
            Return New SqlCeException(ex.Message, ex)
        End Function

    End Module

End Namespace
