' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. SqlCeException: every error that SQLite raises (bad SQL, a missing or
' foreign database file, a constraint, a lock) reaches the caller as this exception, so the
' callers' Catch ex As SqlCeException blocks take it.

Namespace System.Data.SqlServerCe

    <Serializable>
    Public NotInheritable Class SqlCeException
        Inherits DbException

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
        End Sub

        Private Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

End Namespace
