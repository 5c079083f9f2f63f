' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. SqlCeResultSet, ResultSetOptions and ResultSetView: the rows of a query
' held in memory, read like a SqlCeDataReader and shown to data binding through ResultSetView (a
' DataView over those rows). Changes made through the view are not written back to the database.

Namespace System.Data.SqlServerCe

    <Flags>
    Public Enum ResultSetOptions
        None = 0
        Updatable = 1
        Scrollable = 2
        Sensitive = 4
        Insensitive = 8
    End Enum

    Public Class SqlCeResultSet
        Inherits SqlCeDataReader

        Private ReadOnly _table As DataTable
        Private ReadOnly _options As ResultSetOptions
        Private _view As ResultSetView

        Friend Sub New(ByVal table As DataTable, ByVal options As ResultSetOptions)
            MyBase.New(table.CreateDataReader(), Nothing, Nothing)
            _table = table
            _options = options
        End Sub

        Public ReadOnly Property ResultSetView As ResultSetView
            Get
                If _view Is Nothing Then _view = New ResultSetView(_table, _options)
                Return _view
            End Get
        End Property

    End Class

    Public Class ResultSetView
        Inherits DataView

        Friend Sub New(ByVal table As DataTable, ByVal options As ResultSetOptions)
            MyBase.New(table)
            Dim updatable As Boolean = (options And ResultSetOptions.Updatable) <> 0
            AllowEdit = updatable
            AllowNew = updatable
            AllowDelete = updatable
        End Sub

    End Class

End Namespace
