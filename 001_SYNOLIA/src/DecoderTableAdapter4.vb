' Reads and writes one two-column table in a SQL Server Compact database through a connection that
' takes its connection string from the application settings. The connection, the data adapter and
' the select-command array are each built lazily on first access. The adapter's delete, insert and
' update commands serve two paths: the table-based UpdateTable, UpdateDataSet, UpdateRow and
' UpdateRows, and the direct Delete, Insert, Update3 and Update2 calls. Fill and GetData run the
' single select command into an InfoTable. SetConnection and SetTransaction push one shared
' connection or transaction onto every command, so all statements run together.
Option Strict On
Imports System.Data.SqlServerCe

'''<summary>
'''Represents the connection and commands used to retrieve and save data.
'''</summary>
<Global.System.ComponentModel.ToolboxItem(True),
 Global.System.ComponentModel.DataObjectAttribute(True),
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner" &
                                                ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
Public NotInheritable Class DecoderTableAdapter4
  Inherits Global.System.ComponentModel.Component

  ''' <summary>
  ''' Created on the first GetAdapter call and holding the three write commands; its SelectCommand
  ''' is reassigned from the command array on every Fill or GetData call.
  ''' </summary>
  Private WithEvents _adapter As Global.System.Data.SqlServerCe.SqlCeDataAdapter
  ''' <summary>
  ''' Stays Nothing until GetConnection or SetConnection runs; every command built afterwards is
  ''' attached to this same instance.
  ''' </summary>
  Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection
  ''' <summary>
  ''' Only stored and copied onto commands; nothing in this class begins, commits or rolls it back.
  ''' </summary>
  Private _transaction As Global.System.Data.SqlServerCe.SqlCeTransaction
  ''' <summary>
  ''' Holds the select queries by index; InitCommandCollection builds exactly one, at index 0.
  ''' </summary>
  Private _commandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand
  ''' <summary>
  ''' Decides whether Fill empties the target table before loading; GetData ignores it because it
  ''' always loads a new table.
  ''' </summary>
  Private _clearBeforeFill As Boolean

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
  Public Sub New()
    MyBase.New()
    ' Starting with clearing on means a repeated Fill replaces the table's rows instead of merging
    ' new rows into them.
    Me.SetClearBeforeFill(True)
  End Sub

  Protected Friend Function GetAdapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
    ' InitAdapter calls GetConnection itself, so the first adapter request also creates the
    ' default connection if none was set.
    If (Me._adapter Is Nothing) Then
      Me.InitAdapter()
    End If
    Return Me._adapter
  End Function

  Friend Function GetConnection() As Global.System.Data.SqlServerCe.SqlCeConnection
    If (Me._connection Is Nothing) Then
      Me.InitConnection()
    End If
    Return Me._connection
  End Function

  ''' <summary>
  ''' Commands built earlier keep a reference to the old connection, so each existing command must
  ''' be repointed here. Because _connection is assigned first, any adapter or commands created by
  ''' the getters below already receive the new connection.
  ''' </summary>
  Friend Sub SetConnection(ByVal connection As Global.System.Data.SqlServerCe.SqlCeConnection)
    Me._connection = connection
    If (Not (Me.GetAdapter().InsertCommand) Is Nothing) Then
      Me.GetAdapter().InsertCommand.Connection = connection
    End If
    If (Not (Me.GetAdapter().DeleteCommand) Is Nothing) Then
      Me.GetAdapter().DeleteCommand.Connection = connection
    End If
    If (Not (Me.GetAdapter().UpdateCommand) Is Nothing) Then
      Me.GetAdapter().UpdateCommand.Connection = connection
    End If
    ' Walks the select-command array, which GetCommands builds here if needed, and skips any empty
    ' slot.
    Dim i As Integer = 0
    Do While (i < Me.GetCommands().Length)
      If (Not (Me.GetCommands()(i)) Is Nothing) Then
        Me.GetCommands()(i).Connection = connection
      End If
      i = (i + 1)
    Loop
  End Sub

  Friend Function GetTransaction() As Global.System.Data.SqlServerCe.SqlCeTransaction
    Return Me._transaction
  End Function

  ''' <summary>
  ''' Passing Nothing detaches every command from the transaction. Commands must share the
  ''' transaction's connection, so this is normally called after SetConnection.
  ''' </summary>
  Friend Sub SetTransaction(ByVal transaction As Global.System.Data.SqlServerCe.SqlCeTransaction)
    Me._transaction = transaction
    Dim i As Integer = 0
    Do While (i < Me.GetCommands().Length)
      Me.GetCommands()(i).Transaction = Me._transaction
      i = (i + 1)
    Loop
    If ((Not (Me.GetAdapter()) Is Nothing) _
        AndAlso (Not (Me.GetAdapter().DeleteCommand) Is Nothing)) Then
      Me.GetAdapter().DeleteCommand.Transaction = Me._transaction
    End If
    If ((Not (Me.GetAdapter()) Is Nothing) _
        AndAlso (Not (Me.GetAdapter().InsertCommand) Is Nothing)) Then
      Me.GetAdapter().InsertCommand.Transaction = Me._transaction
    End If
    If ((Not (Me.GetAdapter()) Is Nothing) _
        AndAlso (Not (Me.GetAdapter().UpdateCommand) Is Nothing)) Then
      Me.GetAdapter().UpdateCommand.Transaction = Me._transaction
    End If
  End Sub

  ''' <summary>
  ''' Builds the array on first use, so callers never see Nothing.
  ''' </summary>
  Protected Function GetCommands() As Global.System.Data.SqlServerCe.SqlCeCommand()
    If (Me._commandCollection Is Nothing) Then
      Me.InitCommandCollection()
    End If
    Return Me._commandCollection
  End Function

  Public Function GetClearBeforeFill() As Boolean
    Return Me._clearBeforeFill
  End Function

  ''' <summary>
  ''' Affects only later Fill calls; nothing already loaded is cleared.
  ''' </summary>
  Public Sub SetClearBeforeFill(ByVal clearBeforeFill As Boolean)
    Me._clearBeforeFill = clearBeforeFill
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
  Private Sub InitAdapter()
    ' Builds the adapter, a table mapping that maps two source columns to same-named DataSet
    ' columns, and three text commands. The direct-call methods set parameters by position, so the
    ' order of each Parameters.Add call below must match the placeholder order in the command
    ' text.
    Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter()
    Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
    tableMapping.SourceTable = StringResources.LookupString(1433149548)
    tableMapping.DataSetTable = StringResources.LookupString(1433156401)
    tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156358), StringResources.LookupString(1433156358))
    tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156378), StringResources.LookupString(1433156378))
    Me._adapter.TableMappings.Add(tableMapping)
    Me._adapter.DeleteCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
    Me._adapter.DeleteCommand.Connection = Me.GetConnection()
    Me._adapter.DeleteCommand.CommandText = StringResources.LookupString(1433151469)
    Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
    ' Bound to the first mapped column's Original row version, so a table-based delete still
    ' targets the stored row after that column was edited in memory.
    Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156358), Global.System.Data.DataRowVersion.Original, Nothing))
    Me._adapter.InsertCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
    Me._adapter.InsertCommand.Connection = Me.GetConnection()
    Me._adapter.InsertCommand.CommandText = StringResources.LookupString(1433151452)
    Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
    ' Insert binds both columns to their Current values, one parameter per column in mapping
    ' order.
    Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156358), Global.System.Data.DataRowVersion.Current, Nothing))
    Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149651), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156378), Global.System.Data.DataRowVersion.Current, Nothing))
    Me._adapter.UpdateCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
    Me._adapter.UpdateCommand.Connection = Me.GetConnection()
    Me._adapter.UpdateCommand.CommandText = StringResources.LookupString(1433151390)
    Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
    Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156358), Global.System.Data.DataRowVersion.Current, Nothing))
    Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149651), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156378), Global.System.Data.DataRowVersion.Current, Nothing))
    ' A third parameter takes the first column's Original value while the first parameter carries
    ' its Current value. For example, a row loaded with key "a" and edited to "b" sends "b" as the
    ' new key and "a" to find the stored row.
    Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149609), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156358), Global.System.Data.DataRowVersion.Original, Nothing))
  End Sub

  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
  Private Sub InitConnection()
    ' The connection is only created here, not opened; the fill path and the direct-call methods
    ' open it when needed.
    Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection()
    Me._connection.ConnectionString = My.MySettings.Default.DecoderDataConnectionString
  End Sub

  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
  Private Sub InitCommandCollection()
    ' The bound 0 in the array declaration gives a one-element array, which is why Fill and
    ' GetData read index 0.
    Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(0) {}
    Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
    Me._commandCollection(0).Connection = Me.GetConnection()
    Me._commandCollection(0).CommandText = StringResources.LookupString(1433151569)
    Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
  End Sub

  <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)>
  Public Function Fill(ByVal dataTable As SYNOLIA.DecoderDataSet.InfoTable) As Integer
    ' The select command is assigned on each call because the adapter is shared and built without
    ' one.
    Me.GetAdapter().SelectCommand = Me.GetCommands()(0)
    If (Me.GetClearBeforeFill() = True) Then
      dataTable.Clear()
    End If
    ' The returned count is the number of rows the adapter added or refreshed in the table, not
    ' the table's total row count.
    Dim returnValue As Integer = Me.GetAdapter().Fill(dataTable)
    Return returnValue
  End Function

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
  Public Function GetData() As SYNOLIA.DecoderDataSet.InfoTable
    ' Loads into a fresh table, so the clear-before-fill setting has no effect here.
    Me.GetAdapter().SelectCommand = Me.GetCommands()(0)
    Dim dataTable As SYNOLIA.DecoderDataSet.InfoTable = New SYNOLIA.DecoderDataSet.InfoTable()
    Me.GetAdapter().Fill(dataTable)
    Return dataTable
  End Function

  <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
  Public Function UpdateTable(ByVal dataTable As SYNOLIA.DecoderDataSet.InfoTable) As Integer
    ' The adapter checks each row's RowState and runs the insert, update or delete command for it;
    ' unchanged rows are skipped. Per DbDataAdapter behaviour, an update or delete affecting zero
    ' rows raises DBConcurrencyException.
    Return Me.GetAdapter().Update(dataTable)
  End Function

  <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
  Public Function UpdateDataSet(ByVal dataSet As SYNOLIA.DecoderDataSet) As Integer
    ' The table name comes from the same lookup used as the mapping's DataSetTable, so the
    ' adapter's mapping applies to that table of the DataSet.
    Return Me.GetAdapter().Update(dataSet, StringResources.LookupString(1433156401))
  End Function

  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
  Public Function UpdateRow(ByVal dataRow As Global.System.Data.DataRow) As Integer
    ' Wraps the single row in a one-element array so it goes through the same row-array Update
    ' overload as UpdateRows.
    Return Me.GetAdapter().Update(New Global.System.Data.DataRow() {dataRow})
  End Function

  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
  Public Function UpdateRows(ByVal dataRows() As Global.System.Data.DataRow) As Integer
    Return Me.GetAdapter().Update(dataRows)
  End Function

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, True)>
  Public Function Delete(ByVal key As String) As Integer
    ' The null check runs before the parameter is set, so a rejected call leaves the previous key
    ' in the delete command.
    If (key Is Nothing) Then
      Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151495))
    End If
    Me.GetAdapter().DeleteCommand.Parameters(0).Value = key
    ' The prior connection state is saved so the Finally block can restore it. Open is tested with
    ' a bit mask because ConnectionState is a flags enumeration.
    Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter().DeleteCommand.Connection.State
    If ((Me.GetAdapter().DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
        <> Global.System.Data.ConnectionState.Open) Then
      Me.GetAdapter().DeleteCommand.Connection.Open()
    End If
    Try
      Dim returnValue As Integer = Me.GetAdapter().DeleteCommand.ExecuteNonQuery()
      Return returnValue
    Finally
      ' Closes the connection only when it was closed on entry. For example, a caller holding an
      ' open connection for a transaction keeps it open; a call starting from a closed connection
      ' opens it and closes it again, even when the query throws.
      If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
        Me.GetAdapter().DeleteCommand.Connection.Close()
      End If
    End Try
  End Function

  <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
  Public Function Insert(ByVal key As String, ByVal value As String) As Integer
    ' Each argument is checked just before its parameter is set. A null value therefore throws
    ' after the key is already stored in parameter 0; the next call overwrites it.
    If (key Is Nothing) Then
      Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151495))
    End If
    Me.GetAdapter().InsertCommand.Parameters(0).Value = key
    If (value Is Nothing) Then
      Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151284))
    End If
    Me.GetAdapter().InsertCommand.Parameters(1).Value = value
    ' Uses the same open-if-closed and close-only-if-it-was-closed handling as Delete, and returns
    ' ExecuteNonQuery's count of affected rows.
    Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter().InsertCommand.Connection.State
    If ((Me.GetAdapter().InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
        <> Global.System.Data.ConnectionState.Open) Then
      Me.GetAdapter().InsertCommand.Connection.Open()
    End If
    Try
      Dim returnValue As Integer = Me.GetAdapter().InsertCommand.ExecuteNonQuery()
      Return returnValue
    Finally
      If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
        Me.GetAdapter().InsertCommand.Connection.Close()
      End If
    End Try
  End Function

  <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
  Public Function Update3(ByVal key As String, ByVal value As String, ByVal originalKey As String) As Integer
    ' Parameters 0 and 1 carry the new values and parameter 2 carries the value that locates the
    ' stored row. Each of the three is checked for null before it is assigned.
    If (key Is Nothing) Then
      Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151495))
    End If
    Me.GetAdapter().UpdateCommand.Parameters(0).Value = key
    If (value Is Nothing) Then
      Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151284))
    End If
    Me.GetAdapter().UpdateCommand.Parameters(1).Value = value
    If (originalKey Is Nothing) Then
      Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151518))
    End If
    Me.GetAdapter().UpdateCommand.Parameters(2).Value = originalKey
    ' The connection handling matches Delete and Insert. The result is the number of rows the
    ' command affected, so a caller can compare it with zero to tell whether a matching row
    ' existed.
    Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter().UpdateCommand.Connection.State
    If ((Me.GetAdapter().UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
        <> Global.System.Data.ConnectionState.Open) Then
      Me.GetAdapter().UpdateCommand.Connection.Open()
    End If
    Try
      Dim returnValue As Integer = Me.GetAdapter().UpdateCommand.ExecuteNonQuery()
      Return returnValue
    Finally
      If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
        Me.GetAdapter().UpdateCommand.Connection.Close()
      End If
    End Try
  End Function

  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
   Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
   Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)>
  Public Function Update2(ByVal value As String, ByVal originalKey As String) As Integer
    ' Passes originalKey as both the new key and the lookup key, so only the value changes. For
    ' example, Update2("x", "k") runs Update3("k", "x", "k"). A null originalKey is caught first
    ' by Update3's check on its key argument, so the exception names that parameter.
    Return Me.Update3(originalKey, value, originalKey)
  End Function
End Class
