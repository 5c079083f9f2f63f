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
    Private _lastTable As DataTable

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
    Private Shared Function TargetColumns(ByVal dataTable As DataTable, ByVal source As String()) As String()
        Dim names(source.Length - 1) As String
        For i As Integer = 0 To source.Length - 1
            If i < dataTable.Columns.Count Then
                names(i) = dataTable.Columns(i).ColumnName
            Else
                names(i) = source(i)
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

    ''' <summary>
    ''' SELECT, INSERT, UPDATE and DELETE on the script's table, for one typed table. An adapter made
    ''' without a table or columns works on the table of the filled data table's name, with its
    ''' columns (all of them when it has none yet) and its primary key (else its first column) as
    ''' the key.
    ''' </summary>
    Protected Function BuildAdapter(ByVal dataTable As DataTable) As SqlCeDataAdapter
        Dim sourceTable As String = _sourceTable
        If sourceTable Is Nothing Then
            sourceTable = dataTable.TableName
        End If
        Dim source As String() = _sourceColumns
        Dim keys As New List(Of Integer)
        For i As Integer = 0 To Math.Min(_keyCount, source.Length) - 1
            keys.Add(i)
        Next
        If source.Length = 0 Then
            Dim names As New List(Of String)
            For Each column As DataColumn In dataTable.Columns
                names.Add(column.ColumnName)
            Next
            source = names.ToArray()
            For Each column As DataColumn In dataTable.PrimaryKey
                keys.Add(column.Ordinal)
            Next
            If keys.Count = 0 AndAlso source.Length > 0 Then
                keys.Add(0)
            End If
        End If
        Dim target As String() = TargetColumns(dataTable, source)
        Dim adapter As New SqlCeDataAdapter()
        Dim selectList As New List(Of String)
        Dim insertList As New List(Of String)
        Dim valueList As New List(Of String)
        Dim setList As New List(Of String)
        Dim whereList As New List(Of String)
        For i As Integer = 0 To source.Length - 1
            selectList.Add("[" & source(i) & "] AS [" & target(i) & "]")
            insertList.Add("[" & source(i) & "]")
            valueList.Add("@p" & i)
            setList.Add("[" & source(i) & "] = @p" & i)
        Next
        For Each i As Integer In keys
            whereList.Add("[" & source(i) & "] = @k" & i)
        Next
        If source.Length = 0 Then
            adapter.SelectCommand = NewCommand("SELECT * FROM [" & sourceTable & "]")
            Return adapter
        End If
        Dim where As String = String.Join(" AND ", whereList.ToArray())
        adapter.SelectCommand = NewCommand("SELECT " & String.Join(", ", selectList.ToArray()) & " FROM [" & sourceTable & "]")
        adapter.InsertCommand = NewCommand("INSERT INTO [" & sourceTable & "] (" & String.Join(", ", insertList.ToArray()) & ") VALUES (" & String.Join(", ", valueList.ToArray()) & ")")
        adapter.UpdateCommand = NewCommand("UPDATE [" & sourceTable & "] SET " & String.Join(", ", setList.ToArray()) & " WHERE " & where)
        adapter.DeleteCommand = NewCommand("DELETE FROM [" & sourceTable & "] WHERE " & where)
        For i As Integer = 0 To source.Length - 1
            adapter.InsertCommand.Parameters.Add(NewParameter("@p" & i, target(i), DataRowVersion.Current))
            adapter.UpdateCommand.Parameters.Add(NewParameter("@p" & i, target(i), DataRowVersion.Current))
        Next
        For Each i As Integer In keys
            adapter.UpdateCommand.Parameters.Add(NewParameter("@k" & i, target(i), DataRowVersion.Original))
            adapter.DeleteCommand.Parameters.Add(NewParameter("@k" & i, target(i), DataRowVersion.Original))
        Next
        Return adapter
    End Function

    Public Overridable Function Fill(ByVal dataTable As DataTable) As Integer
        _lastTable = dataTable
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

    ''' <summary>Reads the table that this adapter filled last again, over the given connection.</summary>
    Public Function RefillOver(ByVal connection As SqlCeConnection) As Integer
        If connection IsNot Nothing Then
            Me.Connection = connection
        End If
        If _lastTable Is Nothing Then
            Return 0
        End If
        Return Me.Fill(_lastTable)
    End Function

    ''' <summary>Writes the table that this adapter filled last, over the given connection.</summary>
    Public Function UpdateOver(ByVal connection As SqlCeConnection) As Integer
        If connection IsNot Nothing Then
            Me.Connection = connection
        End If
        If _lastTable Is Nothing Then
            Return 0
        End If
        Return Me.Update(_lastTable)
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

''' <summary>
''' An adapter of BELREBEXData.sdf for the tables of BELREBEXDataDataSet whose columns the files do
''' not show: it works on the table of the filled data table's name (SELECT *), and saves through
''' that table's columns with the first one as the key.
''' </summary>
Public Class BelrebexNamedTableAdapter
    Inherits SchemaTableAdapter

    Private ReadOnly _dataSetTable As String

    Public Sub New(ByVal dataSetTable As String)
        MyBase.New(Nothing, 1, True)
        _dataSetTable = dataSetTable
    End Sub

    ''' <summary>An adapter on the script's table of that name, with these columns and key.</summary>
    Public Sub New(ByVal dataSetTable As String, ByVal keyCount As Integer, ByVal ParamArray sourceColumns As String())
        MyBase.New(dataSetTable, keyCount, True, sourceColumns)
        _dataSetTable = dataSetTable
    End Sub

    Protected Overrides Function TableOf(ByVal dataSet As DataSet) As DataTable
        Return dataSet.Tables(_dataSetTable)
    End Function

    Public Function GetData() As SYNOLIA.BELREBEXDataDataSet.BelrebexTable
        Dim table As New SYNOLIA.BELREBEXDataDataSet.BelrebexTable()
        table.TableName = _dataSetTable
        Me.Fill(table)
        Return table
    End Function

    Public Function Save(ByVal dataTable As DataTable) As Integer
        Return Me.Update(dataTable)
    End Function

    Public Function UpdateTable(ByVal dataTable As DataTable) As Integer
        Return Me.Update(dataTable)
    End Function
End Class

Public Class SwitchBoardTableAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("SwitchBoard", 2, "Source", "Destination")
    End Sub
End Class

Public Class BusMapperAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("BusMapper")
    End Sub
End Class

Public Class LocoDecoderAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("LocoDecoder", 1, "ID_LOCO", "DecoderGUID", "ManufacturerID", "ProgType", "VersionMajor", "VersionMinor")
    End Sub

    ''' <summary>The data set's table stands under the name the screens bind it by.</summary>
    Protected Overrides Function TableOf(ByVal dataSet As DataSet) As DataTable
        Return CType(dataSet, SYNOLIA.BELREBEXDataDataSet).LocoDecoder
    End Function

    Friend Function bao() As SqlCeConnection
        Return Me.Connection
    End Function

    Public Function DBSelect(ByVal dataTable As DataTable) As Integer
        Return Me.Fill(dataTable)
    End Function

    Public Function DBUpdate(ByVal dataTable As DataTable) As Integer
        Return Me.Update(dataTable)
    End Function

    Public Function DBSelect(ByVal connection As SqlCeConnection) As Integer
        Return Me.RefillOver(connection)
    End Function

    Public Function DBUpdate(ByVal connection As SqlCeConnection) As Integer
        Return Me.UpdateOver(connection)
    End Function

    Public Function __ne248176b7034a9362d75b6cf(ByVal dataTable As DataTable) As Integer
        Return Me.Fill(dataTable)
    End Function

    Public Function __n46f2cf38e9919ec42bbf672f(ByVal dataTable As DataTable) As Integer
        Return Me.Update(dataTable)
    End Function

    ''' <summary>Fills the table with the rows whose first column holds the loco id.</summary>
    Public Function FillByLocoId(ByVal dataTable As DataTable, ByVal locoId As Integer) As Integer
        Me.Fill(dataTable)
        If dataTable.Columns.Count > 0 Then
            For Each row As DataRow In dataTable.Select()
                If Not (Convert.ToString(row(0)) = CStr(locoId)) Then
                    dataTable.Rows.Remove(row)
                End If
            Next
        End If
        Return dataTable.Rows.Count
    End Function
End Class

Public Class LocoValueAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("LocoValue", 3, "ID_LOCO", "Family", "Number", "Value")
    End Sub

    Friend Function cbg() As SqlCeConnection
        Return Me.Connection
    End Function

    Public Function DBSelect(ByVal dataTable As DataTable) As Integer
        Return Me.Fill(dataTable)
    End Function

    Public Function DBUpdate(ByVal dataTable As DataTable) As Integer
        Return Me.Update(dataTable)
    End Function

    Public Function DBSelect(ByVal connection As SqlCeConnection) As Integer
        Return Me.RefillOver(connection)
    End Function

    Public Function DBUpdate(ByVal connection As SqlCeConnection) As Integer
        Return Me.UpdateOver(connection)
    End Function

    Public Function __nf1d8fb25f9af4d1ca9af8999(ByVal dataTable As DataTable) As Integer
        Return Me.Fill(dataTable)
    End Function
End Class

''' <summary>The adapter of the OPMODENames table (and of any other table it is given).</summary>
Public Class DataAdapterHost
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("OPMODENames", 1, "OPMODE")
    End Sub

    Friend Function gdz() As SqlCeConnection
        Return Me.Connection
    End Function

    Public Function __n6ac6c716f2e4ddd12384afe6(ByVal dataTable As DataTable) As Integer
        Return Me.Fill(dataTable)
    End Function
End Class

Public Class LocoUserDataTableAdapter
    Inherits SchemaTableAdapter

    Public Sub New()
        MyBase.New("LocoUserData", 2, True, "ID_LOCO", "OBJ_NAME", "VALUE")
    End Sub

    Protected Overrides Function TableOf(ByVal dataSet As DataSet) As DataTable
        Return dataSet.Tables("LocoUserData")
    End Function

    Public Function S_Select(ByVal dataTable As DataTable) As Integer
        Return Me.Fill(dataTable)
    End Function

    Public Function S_Update(ByVal dataTable As DataTable) As Integer
        Return Me.Update(dataTable)
    End Function

    Public Function S_Select(ByVal connection As SqlCeConnection) As Integer
        Return Me.RefillOver(connection)
    End Function

    Public Function S_Update(ByVal connection As SqlCeConnection) As Integer
        Return Me.UpdateOver(connection)
    End Function

    Public Function __nd4a9b18a60aca9e5bfc7ff10(ByVal dataTable As DataTable) As Integer
        Return Me.Update(dataTable)
    End Function

    ''' <summary>The rows of LocoUserData, read afresh.</summary>
    Public Function GetLocoUserDataRowList() As List(Of DataRow)
        Dim table As New SYNOLIA.BELREBEXDataDataSet.BelrebexTable("LocoUserData", "ID_LOCO", GetType(Integer), "OBJ_NAME", GetType(String), "VALUE", GetType(String))
        Me.Fill(table)
        Dim rows As New List(Of DataRow)
        For Each row As DataRow In table.Rows
            rows.Add(row)
        Next
        Return rows
    End Function
End Class

''' <summary>Saves the tables of a BELREBEXDataDataSet through the adapters it is given.</summary>
Public Class TableAdapterManager3
    Inherits Global.System.ComponentModel.Component

    Public Enum AdapterUpdateOrder
        InsertUpdateDelete = 0
        UpdateInsertDelete = 1
    End Enum

    Public Property UpdateOrder As AdapterUpdateOrder
    Public Property BackupDataSetBeforeUpdate As Boolean
    Public Property BusMapperTableAdapter As BusMapperAdapter
    Public Property SwitchBoardTableAdapter As SwitchBoardTableAdapter
    Public Property LocoDecoderTableAdapter As LocoDecoderAdapter
    Public Property LocoValueTableAdapter As LocoValueAdapter
    Public Property LocoUserDataTableAdapter As LocoUserDataTableAdapter
    Public Property OPMODENamesTableAdapter As DataAdapterHost
    Public Property UserTableAdapter As Object
    Public Property CalibrationTableAdapter As Object
    Public Property ChannelTableAdapter As Object
    Public Property ConfigTableAdapter As Object
    Public Property DeviceTableAdapter As Object
    Public Property HotKeyTableAdapter As Object
    Public Property LimitTableAdapter As Object
    Public Property MovementTableAdapter As Object
    Public Property RecipeTableAdapter As Object
    Public Property SettingsTableAdapter As Object
    Public Property SignalTableAdapter As Object
    Public Property LocationTableAdapter As Object
    Public Property SourceTableAdapter As Object

    Public Sub SetBackupDataSetBeforeUpdate(ByVal value As Boolean)
        BackupDataSetBeforeUpdate = value
    End Sub

    ''' <summary>The connection of the loco decoder adapter (Nothing while none is set).</summary>
    Public Function MainConnection() As SqlCeConnection
        If LocoDecoderTableAdapter Is Nothing Then
            Return Nothing
        End If
        Return LocoDecoderTableAdapter.Connection
    End Function

    ''' <summary>The connection of the loco user data adapter (Nothing while none is set).</summary>
    Public Function ModelConnection() As SqlCeConnection
        If LocoUserDataTableAdapter Is Nothing Then
            Return Nothing
        End If
        Return LocoUserDataTableAdapter.Connection
    End Function

    ''' <summary>The connection of the loco value adapter (Nothing while none is set).</summary>
    Public Function ColorConnection() As SqlCeConnection
        If LocoValueTableAdapter Is Nothing Then
            Return Nothing
        End If
        Return LocoValueTableAdapter.Connection
    End Function

    Public Sub SetUpdateOrder(ByVal value As AdapterUpdateOrder)
        UpdateOrder = value
    End Sub

    Public Sub SetLocoDecoderAdapter(ByVal value As LocoDecoderAdapter)
        LocoDecoderTableAdapter = value
    End Sub
    Public Property TableAdapter1 As Object
    Public Property TableAdapter2 As Object
    Public Property TableAdapter3 As Object
    Public Property TableAdapter4 As Object
    Public Property TableAdapter5 As Object
    Public Property TableAdapter6 As Object
    Public Property TableAdapter7 As Object
    Public Property TableAdapter8 As Object
    Public Property TableAdapter9 As Object
    Public Property TableAdapter10 As Object
    Public Property TableAdapter11 As Object
    Public Property TableAdapter12 As Object
    Public Property TableAdapter13 As Object

    Public Sub SetTableAdapter1(ByVal value As Object)
        TableAdapter1 = value
    End Sub

    Public Sub SetTableAdapter2(ByVal value As Object)
        TableAdapter2 = value
    End Sub

    Public Sub SetTableAdapter3(ByVal value As Object)
        TableAdapter3 = value
    End Sub

    Public Sub SetTableAdapter4(ByVal value As Object)
        TableAdapter4 = value
    End Sub

    Public Sub SetTableAdapter5(ByVal value As Object)
        TableAdapter5 = value
    End Sub

    Public Sub SetTableAdapter6(ByVal value As Object)
        TableAdapter6 = value
    End Sub

    Public Sub SetTableAdapter7(ByVal value As Object)
        TableAdapter7 = value
    End Sub

    Public Sub SetTableAdapter8(ByVal value As Object)
        TableAdapter8 = value
    End Sub

    Public Sub SetTableAdapter9(ByVal value As Object)
        TableAdapter9 = value
    End Sub

    Public Sub SetTableAdapter10(ByVal value As Object)
        TableAdapter10 = value
    End Sub

    Public Sub SetTableAdapter11(ByVal value As Object)
        TableAdapter11 = value
    End Sub

    Public Sub SetTableAdapter12(ByVal value As Object)
        TableAdapter12 = value
    End Sub

    Public Sub SetTableAdapter13(ByVal value As Object)
        TableAdapter13 = value
    End Sub

    ''' <summary>Writes the changes of every table that has an adapter here; returns the rows written.</summary>
    Public Function UpdateAll(ByVal dataSet As SYNOLIA.BELREBEXDataDataSet) As Integer
        If dataSet Is Nothing Then
            Throw New ArgumentNullException("dataSet")
        End If
        If Not dataSet.HasChanges() Then
            Return 0
        End If
        Dim count As Integer = 0
        For Each adapter As SchemaTableAdapter In New SchemaTableAdapter() {OPMODENamesTableAdapter, LocoDecoderTableAdapter, LocoValueTableAdapter, LocoUserDataTableAdapter, SwitchBoardTableAdapter, BusMapperTableAdapter}
            If adapter IsNot Nothing Then
                count += adapter.Update(CType(dataSet, DataSet))
            End If
        Next
        Return count
    End Function

    Public Function SaveData(ByVal dataSet As SYNOLIA.BELREBEXDataDataSet) As Integer
        Return UpdateAll(dataSet)
    End Function
End Class

''' <summary>The manager of the decoder editing dialogs: TableAdapterManager with its order as UpdateSequence.</summary>
Public Class DecoderTableAdapterManager
    Inherits TableAdapterManager

    Public Shadows Enum UpdateOrder
        InsertUpdateDelete = 0
        UpdateInsertDelete = 1
    End Enum

    Public Property AccessoriesTableAdapter As Object
    Public Property CVListTableAdapter As Object
    Public Property DecodersTableAdapter As Object
    Public Property FunctionsTableAdapter As Object
    Public Property LocosTableAdapter As Object
    Public Property ProfilesTableAdapter As Object
    Public Property QuestChartsTableAdapter As Object
    Public Property SoundsTableAdapter As Object
    Public Property TurnoutsTableAdapter As Object

    Public Property UpdateSequence() As UpdateOrder
        Get
            Return CType(MyBase.UpdateOrder, UpdateOrder)
        End Get
        Set(ByVal value As UpdateOrder)
            MyBase.UpdateOrder = CType(value, ProfileKind)
        End Set
    End Property
End Class

''' <summary>The adapter of the LocoClass table.</summary>
Public Class LocoCustomTableAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("LocoClass")
    End Sub
End Class

''' <summary>The adapter of the LocoFuncClass table (and of any other table it is given).</summary>
Public Class LocoStatusSource
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("LocoFuncClass")
    End Sub
End Class

''' <summary>The adapter of the LocoDataPicture table.</summary>
Public Class BlockState
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("LocoDataPicture")
    End Sub
End Class

Public Class LocoUserFilesTableAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("LocoUserFiles", 2, "Loco_Attachment_fkLoco_SyID", "Attachment_Filename", "Attachment_Original_Path")
    End Sub
End Class

Public Class LsoMechanicsTypeTableAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("LsoMechanicsType")
    End Sub
End Class

Public Class LsoDIAGRAMSTableAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("LsoDIAGRAMS")
    End Sub
End Class

Public Class ProgSettingsTableAdapter
    Inherits BelrebexNamedTableAdapter

    Public Sub New()
        MyBase.New("ProgSettings")
    End Sub
End Class

''' <summary>Saves the loco record's tables of a BELREBEXDataDataSet (every table that has changes).</summary>
Public Class BindingHelper
    Inherits TableAdapterManager3

    Public Overloads Function Update(ByVal dataSet As SYNOLIA.BELREBEXDataDataSet) As Integer
        If dataSet Is Nothing Then
            Throw New ArgumentNullException("dataSet")
        End If
        Dim count As Integer = 0
        For Each table As DataTable In dataSet.Tables
            If table.GetChanges() IsNot Nothing Then
                count += New BelrebexNamedTableAdapter(table.TableName).Update(table)
            End If
        Next
        Return count
    End Function

    ''' <summary>The attachments' save (LocoDataForm.5.vb): every changed table, as Update.</summary>
    Public Shadows Function SaveData(ByVal dataSet As SYNOLIA.BELREBEXDataDataSet) As Integer
        Return Update(dataSet)
    End Function
End Class

''' <summary>The data set of the program settings table that ProgSettingsTableAdapter fills.</summary>
Public Class ProgConfigDataSet
    Inherits DataSet

    Private ReadOnly _progSettings As New SYNOLIA.BELREBEXDataDataSet.BelrebexTable("ProgSettings")

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ProgConfigDataSet"
        Me.Tables.Add(_progSettings)
    End Sub

    Public ReadOnly Property ProgSettings() As SYNOLIA.BELREBEXDataDataSet.BelrebexTable
        Get
            Return _progSettings
        End Get
    End Property
End Class

''' <summary>The data set of FSymbols.sdf (My.Settings.FSymbolsConnectionString); its tables come from the database.</summary>
Public Class FSymbolsDataSet
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "FSymbolsDataSet"
    End Sub
End Class
