Namespace My
    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' The first use of the settings creates the database files that the connection strings
        ''' name from the schema scripts shipped with App, where a file is missing (DatabaseFiles.vb).
        ''' A script that fails leaves the file as far as it got; the adapters then meet the missing
        ''' tables in their own error handling.
        ''' </summary>
        Shared Sub New()
            Try
                DatabaseFiles.EnsureDatabaseFiles(defaultInstance)
            Catch ex As Global.System.Data.SqlServerCe.SqlCeException
                Global.System.Diagnostics.Trace.WriteLine(ex.Message)
            End Try
        End Sub

    End Class
End Namespace
