Imports System.Data.SqlServerCe

''' <summary>
''' The table adapters that the data layer and the screens name and that no file of the program
''' defines. Each works on one table of the schema script shipped with App (Database/DecoderData.sql,
''' Database/BELREBEXData.sql) with plain SQL that takes its values as parameters. The typed table's
''' columns are matched by position to the script's columns, so the typed tables keep their own
''' column names; a table without columns gets the script's names.
''' </summary>
Public MustInherit Class SchemaTableAdapter
    Inherits Global.System.ComponentModel.Component

    Private _connection As SqlCeConnection
    Private _transaction As SqlCeTransaction
    Private _clearBeforeFill As Boolean = True
    Private ReadOnly _sourceTable As String
    Private ReadOnly _sourceColumns As String()
    Private ReadOnly _keyCount As Integer
    Private ReadOnly _belrebexData As Boolean

    ''' <param name="sourceTable">table of the schema script</param>
    ''' <param name="keyCount">the first keyCount columns form the key that UPDATE and DELETE use</param>
    ''' <param name="belrebexData">True: BELREBEXData.sdf, False: DecoderData.sdf</param>
    Protected Sub New(ByVal sourceTable As String, ByVal keyCount As Integer, ByVal belrebexData As Boolean, ByVal ParamArray sourceColumns As String())
        MyBase.New()
        _sourceTable = sourceTable
        _keyCount = keyCount
        _belrebexData = belrebexData
        _sourceColumns = sourceColumns
    End Sub

    Public Property Connection() As SqlCeConnection
        Get
            If _connection Is Nothing Then
                _connection = New SqlCeConnection()
                If _belrebexData Then
                    _connection.ConnectionString = Global.My.MySettings.Default.BELREBEXDataConnectionString
                Else
                    _connection.ConnectionString = Global.My.MySettings.Default.DecoderDataConnectionString
                End If
            End If
            Return _connection
        End Get
        Set(ByVal value As SqlCeConnection)
            _connection = value
        End Set
    End Property

    Friend Function GetConnection() As SqlCeConnection
        Return Me.Connection
    End Function

    Friend Property Transaction() As SqlCeTransaction
        Get
            Return _transaction
        End Get
        Set(ByVal value As SqlCeTransaction)
            _transaction = value
        End Set
    End Property

    Public Property ClearBeforeFill() As Boolean
        Get
            Return _clearBeforeFill
        End Get
        Set(ByVal value As Boolean)
            _clearBeforeFill = value
        End Set
    End Property

    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        _clearBeforeFill = value
    End Sub

    ''' <summary>The table of a data set that this adapter fills and saves.</summary>
    Protected MustOverride Function TableOf(ByVal dataSet As DataSet) As DataTable

    ''' <summary>The names of the typed table's columns, by position, for the script's columns.</summary>
    Private Function TargetColumns(ByVal dataTable As DataTable) As String()
        Dim names(_sourceColumns.Length - 1) As String
        For i As Integer = 0 To _sourceColumns.Length - 1
            If i < dataTable.Columns.Count Then
                names(i) = dataTable.Columns(i).ColumnName
            Else
                names(i) = _sourceColumns(i)
            End If
        Next
        Return names
    End Function

    Private Function NewCommand(ByVal text As String) As SqlCeCommand
        Dim cmd As New SqlCeCommand()
        cmd.Connection = Me.Connection
        cmd.Transaction = _transaction
        cmd.CommandType = CommandType.Text
        cmd.CommandText = text
        Return cmd
    End Function

    Private Shared Function NewParameter(ByVal name As String, ByVal sourceColumn As String, ByVal version As DataRowVersion) As SqlCeParameter
        Dim p As New SqlCeParameter()
        p.ParameterName = name
        p.SourceColumn = sourceColumn
        p.SourceVersion = version
        Return p
    End Function

    ''' <summary>SELECT, INSERT, UPDATE and DELETE on the script's table, for one typed table.</summary>
    Protected Function BuildAdapter(ByVal dataTable As DataTable) As SqlCeDataAdapter
        Dim target As String() = TargetColumns(dataTable)
        Dim adapter As New SqlCeDataAdapter()
        Dim selectList As New List(Of String)
        Dim insertList As New List(Of String)
        Dim valueList As New List(Of String)
        Dim setList As New List(Of String)
        Dim whereList As New List(Of String)
        For i As Integer = 0 To _sourceColumns.Length - 1
            selectList.Add("[" & _sourceColumns(i) & "] AS [" & target(i) & "]")
            insertList.Add("[" & _sourceColumns(i) & "]")
            valueList.Add("@p" & i)
            setList.Add("[" & _sourceColumns(i) & "] = @p" & i)
            If i < _keyCount Then
                whereList.Add("[" & _sourceColumns(i) & "] = @k" & i)
            End If
        Next
        Dim where As String = String.Join(" AND ", whereList.ToArray())
        adapter.SelectCommand = NewCommand("SELECT " & String.Join(", ", selectList.ToArray()) & " FROM [" & _sourceTable & "]")
        adapter.InsertCommand = NewCommand("INSERT INTO [" & _sourceTable & "] (" & String.Join(", ", insertList.ToArray()) & ") VALUES (" & String.Join(", ", valueList.ToArray()) & ")")
        adapter.UpdateCommand = NewCommand("UPDATE [" & _sourceTable & "] SET " & String.Join(", ", setList.ToArray()) & " WHERE " & where)
        adapter.DeleteCommand = NewCommand("DELETE FROM [" & _sourceTable & "] WHERE " & where)
        For i As Integer = 0 To _sourceColumns.Length - 1
            adapter.InsertCommand.Parameters.Add(NewParameter("@p" & i, target(i), DataRowVersion.Current))
            adapter.UpdateCommand.Parameters.Add(NewParameter("@p" & i, target(i), DataRowVersion.Current))
        Next
        For i As Integer = 0 To _keyCount - 1
            adapter.UpdateCommand.Parameters.Add(NewParameter("@k" & i, target(i), DataRowVersion.Original))
            adapter.DeleteCommand.Parameters.Add(NewParameter("@k" & i, target(i), DataRowVersion.Original))
        Next
        Return adapter
    End Function

    Public Overridable Function Fill(ByVal dataTable As DataTable) As Integer
        If _clearBeforeFill Then
            dataTable.Clear()
        End If
        Return BuildAdapter(dataTable).Fill(dataTable)
    End Function

    Public Overridable Function Update(ByVal dataTable As DataTable) As Integer
        Return BuildAdapter(dataTable).Update(dataTable)
    End Function

    Public Function Update(ByVal dataSet As DataSet) As Integer
        Return Me.Update(TableOf(dataSet))
    End Function

    Public Function Update(ByVal dataRows() As DataRow) As Integer
        If dataRows Is Nothing OrElse dataRows.Length = 0 Then
            Return 0
        End If
        Return BuildAdapter(dataRows(0).Table).Update(dataRows)
    End Function
End Class

Public NotInheritable Class ManufacturersTableAdapter
    Inherits SchemaTableAdapter

    Public Sub New()
        MyBase.New("Manufacturers", 1, False, "ID", "Name", "Flag1", "Flag2", "Flag3", "Flag4", "Flag5", "Flag6", "Flag7")
    End Sub

    Protected Overrides Function TableOf(ByVal dataSet As DataSet) As DataTable
        Return CType(dataSet, SYNOLIA.DecoderDataSet).GetProgramTable()
    End Function

    Public Function GetData() As SYNOLIA.DecoderDataSet.ManufacturersDataTable
        Dim table As New SYNOLIA.DecoderDataSet.ManufacturersDataTable()
        Me.Fill(table)
        Return table
    End Function
End Class

Public NotInheritable Class ParamBitTableAdapter
    Inherits SchemaTableAdapter

    Public Sub New()
        MyBase.New("ParamBit", 4, False, "ParentGUID", "ParamID", "ParamType", "ParamBitNo", "ParamBitName", "ParamBitDescription")
    End Sub

    Protected Overrides Function TableOf(ByVal dataSet As DataSet) As DataTable
        Return CType(dataSet, SYNOLIA.DecoderDataSet).GetScriptParamTable()
    End Function

    Public Function GetData() As SYNOLIA.DecoderDataSet.ParamBitTable
        Dim table As New SYNOLIA.DecoderDataSet.ParamBitTable()
        Me.Fill(table)
        Return table
    End Function
End Class

Public NotInheritable Class ParamGroupsTableAdapter
    Inherits SchemaTableAdapter

    Public Sub New()
        MyBase.New("ParamGroups", 1, False, "Name", "GroupKey")
    End Sub

    Protected Overrides Function TableOf(ByVal dataSet As DataSet) As DataTable
        Return CType(dataSet, SYNOLIA.DecoderDataSet).GetScriptTable()
    End Function

    Public Function GetData() As SYNOLIA.DecoderDataSet.ParamGroupsTable
        Dim table As New SYNOLIA.DecoderDataSet.ParamGroupsTable()
        Me.Fill(table)
        Return table
    End Function
End Class

Public NotInheritable Class ParamDisplayTypesTableAdapter
    Inherits SchemaTableAdapter

    Public Sub New()
        MyBase.New("ParamDisplayTypes", 1, False, "Name", "TypeList")
    End Sub

    Protected Overrides Function TableOf(ByVal dataSet As DataSet) As DataTable
        Return CType(dataSet, SYNOLIA.DecoderDataSet).GetParamDisplayTypesTable()
    End Function

    Public Function GetData() As SYNOLIA.DecoderDataSet.ParamDisplayTypesDataTable
        Dim table As New SYNOLIA.DecoderDataSet.ParamDisplayTypesDataTable()
        Me.Fill(table)
        Return table
    End Function
End Class

Public NotInheritable Class UpdateFilesTableAdapter
    Inherits SchemaTableAdapter

    Public Sub New()
        MyBase.New("UpdateFiles", 2, False, "DecoderID", "Name", "Index", "Version", "Path", "Content")
    End Sub

    Protected Overrides Function TableOf(ByVal dataSet As DataSet) As DataTable
        Return CType(dataSet, SYNOLIA.DecoderDataSet).GetChangeTable()
    End Function

    Public Function GetData() As SYNOLIA.DecoderDataSet.UpdateFilesTable
        Dim table As New SYNOLIA.DecoderDataSet.UpdateFilesTable()
        Me.Fill(table)
        Return table
    End Function
End Class

''' <summary>
''' Saves the tables of a DecoderDataSet through the adapters it is given, in the order that
''' UpdateOrder names (inserts and updates parents first, deletes children first).
''' </summary>
Public Class TableAdapterManager
    Inherits Global.System.ComponentModel.Component

    Public Enum ProfileKind
        InsertUpdateDelete = 0
        UpdateInsertDelete = 1
    End Enum

    Private _updateOrder As ProfileKind
    Private _backupDataSetBeforeUpdate As Boolean
    Private _connection As SqlCeConnection

    Public Property DecoderTableTableAdapter As DecoderTableAdapter3
    Public Property InfoTableAdapter As DecoderTableAdapter4
    Public Property ManufacturersTableAdapter As ManufacturersTableAdapter
    Public Property ParamBitTableTableAdapter As ParamBitTableAdapter
    Public Property ParamCommonNamesTableAdapter As DecoderTableAdapter2
    Public Property ParamDisplayTypesTableAdapter As ParamDisplayTypesTableAdapter
    Public Property ParamGroupsTableAdapter As ParamGroupsTableAdapter
    Public Property ParamTableTableAdapter As DecoderTableAdapter
    Public Property UpdateFilesTableAdapter As UpdateFilesTableAdapter

    Public Property UpdateOrder() As ProfileKind
        Get
            Return _updateOrder
        End Get
        Set(ByVal value As ProfileKind)
            _updateOrder = value
        End Set
    End Property

    Public Property BackupDataSetBeforeUpdate() As Boolean
        Get
            Return _backupDataSetBeforeUpdate
        End Get
        Set(ByVal value As Boolean)
            _backupDataSetBeforeUpdate = value
        End Set
    End Property

    Public Property Connection() As SqlCeConnection
        Get
            If _connection Is Nothing AndAlso ManufacturersTableAdapter IsNot Nothing Then
                Return ManufacturersTableAdapter.Connection
            End If
            Return _connection
        End Get
        Set(ByVal value As SqlCeConnection)
            _connection = value
        End Set
    End Property

    Public Sub SetUpdateOrder(ByVal value As ProfileKind)
        _updateOrder = value
    End Sub

    Public Sub SetBackupDataSetBeforeUpdate(ByVal value As Boolean)
        _backupDataSetBeforeUpdate = value
    End Sub

    Public Sub SetDecoderTableTableAdapter(ByVal value As DecoderTableAdapter3)
        DecoderTableTableAdapter = value
    End Sub

    Public Sub SetInfoTableAdapter(ByVal value As DecoderTableAdapter4)
        InfoTableAdapter = value
    End Sub

    Public Sub SetManufacturersTableAdapter(ByVal value As ManufacturersTableAdapter)
        ManufacturersTableAdapter = value
    End Sub

    Public Sub SetParamBitTableTableAdapter(ByVal value As ParamBitTableAdapter)
        ParamBitTableTableAdapter = value
    End Sub

    Public Sub SetParamCommonNamesTableAdapter(ByVal value As DecoderTableAdapter2)
        ParamCommonNamesTableAdapter = value
    End Sub

    Public Sub SetParamDisplayTypesTableAdapter(ByVal value As ParamDisplayTypesTableAdapter)
        ParamDisplayTypesTableAdapter = value
    End Sub

    Public Sub SetParamGroupsTableAdapter(ByVal value As ParamGroupsTableAdapter)
        ParamGroupsTableAdapter = value
    End Sub

    Public Sub SetParamTableTableAdapter(ByVal value As DecoderTableAdapter)
        ParamTableTableAdapter = value
    End Sub

    Public Sub SetUpdateFilesTableAdapter(ByVal value As UpdateFilesTableAdapter)
        UpdateFilesTableAdapter = value
    End Sub

    ''' <summary>
    ''' Writes the changes of the data set. Parent tables (manufacturers, display types, groups,
    ''' decoders) go before their children on insert and update, and after them on delete.
    ''' Returns the number of rows written.
    ''' </summary>
    Public Overridable Function UpdateAll(ByVal dataSet As SYNOLIA.DecoderDataSet) As Integer
        If dataSet Is Nothing Then
            Throw New ArgumentNullException("dataSet")
        End If
        If Not dataSet.HasChanges() Then
            Return 0
        End If
        Dim count As Integer = 0
        Dim parents As New List(Of KeyValuePair(Of Object, DataTable))
        parents.Add(New KeyValuePair(Of Object, DataTable)(ManufacturersTableAdapter, dataSet.GetProgramTable()))
        parents.Add(New KeyValuePair(Of Object, DataTable)(ParamDisplayTypesTableAdapter, dataSet.GetParamDisplayTypesTable()))
        parents.Add(New KeyValuePair(Of Object, DataTable)(ParamGroupsTableAdapter, dataSet.GetScriptTable()))
        parents.Add(New KeyValuePair(Of Object, DataTable)(ParamCommonNamesTableAdapter, dataSet.GetValueTable()))
        parents.Add(New KeyValuePair(Of Object, DataTable)(DecoderTableTableAdapter, dataSet.GetParamTable()))
        parents.Add(New KeyValuePair(Of Object, DataTable)(ParamTableTableAdapter, dataSet.GetParamValueTable()))
        parents.Add(New KeyValuePair(Of Object, DataTable)(ParamBitTableTableAdapter, dataSet.GetScriptParamTable()))
        parents.Add(New KeyValuePair(Of Object, DataTable)(InfoTableAdapter, dataSet.GetNoteTable()))
        parents.Add(New KeyValuePair(Of Object, DataTable)(UpdateFilesTableAdapter, dataSet.GetChangeTable()))
        Dim firstStates As DataRowState = DataRowState.Added Or DataRowState.Modified
        If _updateOrder = ProfileKind.UpdateInsertDelete Then
            For Each entry As KeyValuePair(Of Object, DataTable) In parents
                count += SaveRows(entry.Key, entry.Value, DataRowState.Modified)
            Next
            For Each entry As KeyValuePair(Of Object, DataTable) In parents
                count += SaveRows(entry.Key, entry.Value, DataRowState.Added)
            Next
        Else
            For Each entry As KeyValuePair(Of Object, DataTable) In parents
                count += SaveRows(entry.Key, entry.Value, firstStates)
            Next
        End If
        For i As Integer = parents.Count - 1 To 0 Step -1
            count += SaveRows(parents(i).Key, parents(i).Value, DataRowState.Deleted)
        Next
        Return count
    End Function

    Private Shared Function SaveRows(ByVal adapter As Object, ByVal table As DataTable, ByVal states As DataRowState) As Integer
        If adapter Is Nothing OrElse table Is Nothing Then
            Return 0
        End If
        Dim list As New List(Of DataRow)
        For Each row As DataRow In table.Rows
            If (row.RowState And states) <> 0 Then
                list.Add(row)
            End If
        Next
        If list.Count = 0 Then
            Return 0
        End If
        If TypeOf adapter Is SchemaTableAdapter Then
            Return CType(adapter, SchemaTableAdapter).Update(list.ToArray())
        ElseIf TypeOf adapter Is DecoderTableAdapter Then
            Return CType(adapter, DecoderTableAdapter).Update(list.ToArray())
        ElseIf TypeOf adapter Is DecoderTableAdapter2 Then
            Return CType(adapter, DecoderTableAdapter2).UpdateRows(list.ToArray())
        ElseIf TypeOf adapter Is DecoderTableAdapter3 Then
            Return CType(adapter, DecoderTableAdapter3).UpdateRows(list.ToArray())
        ElseIf TypeOf adapter Is DecoderTableAdapter4 Then
            Return CType(adapter, DecoderTableAdapter4).UpdateRows(list.ToArray())
        End If
        Return 0
    End Function
End Class
