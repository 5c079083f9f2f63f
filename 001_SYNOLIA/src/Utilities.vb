Imports System.IO
Imports System.ComponentModel
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

Module ContextDispatch

#Region "Redefined sub run to remove messy errors"

#Region "RunGuarder"
    ''' <summary>
    ''' Pairs a callback and its state with the ExecutionContext captured when it was enqueued.
    ''' </summary>
    Private NotInheritable Class ContextWorkItem
        Private _d As System.Threading.ContextCallback
        Private _state As Object
        Private _ec As ExecutionContext

        ' The context callback and state are passed in to the constructor.  When this
        ' ContextWorkItem object is invoked we define what "function" is used as a callback
        Public Sub New(ByVal d As System.Threading.ContextCallback, ByVal state As Object, ByVal ec As System.Threading.ExecutionContext)
            _d = d
            _state = state
            _ec = ec
        End Sub

        Public Sub Execute()
            ' Run the context callback within the ExecutionContext...
            If _ec Is Nothing Then
                ' If there is no ExecutionContext, just invoke the callback
                _d(_state)
            Else
                ' Runs the callback under the captured context, so it sees the enqueuing thread's
                ' security and logical call context.
                System.Threading.ExecutionContext.Run(_ec, _d, _state)
            End If
        End Sub
    End Class
#End Region

    ''' <summary>
    ''' Runs queued callbacks strictly one at a time and in enqueue order on pool threads. At most
    ''' one processing item is pending or running at any moment.
    ''' </summary>
    Friend NotInheritable Class ContextDispatchQueue

#Region "QueueUserWorkItem"
        'To be sure to lock the _eueue instance
        Private _eueue As New Queue(Of ContextWorkItem)()
        ''' <summary>
        ''' True from the moment a processing item is queued until a processor finds the queue
        ''' empty. It is only read or written under the _eueue lock.
        ''' </summary>
        Private _bThreadActive As Boolean = False

        'False => not in shutdown. When in shutdown => True
        Private Shared _bInShutdown As Boolean = False

        ''' <summary>
        ''' Each instance registers its own handler for the application's shutdown event.
        ''' </summary>
        Friend Sub New()
            'To detect the end of the application
            AddHandler ProjectInstances.GetKf().Shutdown, AddressOf _OnShutdown
        End Sub

        'to run a Delegate safely
        Public Sub Enqueue(ByVal cbt As System.Threading.ContextCallback, ByVal argu As Object)
            ' The context is captured on the enqueuing thread, so the callback later sees the
            ' caller's context, not the pool thread's. Capture returns Nothing when context flow
            ' is suppressed, which is why Execute checks for it.
            Dim rh As New ContextWorkItem(cbt, argu, _
            System.Threading.ExecutionContext.Capture)

            'Used to know if immediate shutdown occurring
            Dim bInShutdown As Int64 = Interlocked.Read(_bInShutdown)

            ' Once shutdown has started, the new item is discarded and any items still waiting are
            ' dropped with it.
            If (bInShutdown <> 0) Then
                SyncLock _eueue
                    _eueue.Clear()
                End SyncLock
            Else
                SyncLock _eueue
                    _eueue.Enqueue(rh)
                    'start the processing thread if it is not running
                    If Not _bThreadActive Then
                        ' The flag is set inside the lock and before the pool item is queued. That
                        ' way a second Enqueue racing in sees it and does not start a second
                        ' processor. Two processors would run callbacks at the same time and out
                        ' of order.
                        _bThreadActive = True
                        ' UnsafeQueueUserWorkItem does not flow the caller's context to the pool
                        ' thread. Each work item carries its own captured context instead.
                        ThreadPool.UnsafeQueueUserWorkItem(New System.Threading.WaitCallback(AddressOf _ThreadInvoke), Nothing)
                    End If
                End SyncLock
            End If
        End Sub

        ''' <summary>
        ''' Processes exactly one item per pool dispatch. The item is dequeued under the lock but
        ''' run outside it, so other threads can keep enqueuing while a callback runs.
        ''' </summary>
        Private Sub _ThreadInvoke(ByVal state As Object)
            Dim a As ContextWorkItem
            SyncLock _eueue
                'No item? We stop the processing thread and quit
                If (_eueue.Count = 0) Then
                    _bThreadActive = False
                    Exit Sub
                End If
                ' Get a work item
                a = _eueue.Dequeue()
            End SyncLock

            'Used to know if immediate shutdown occurring
            Dim bInShutdown As Int64 = Interlocked.Read(_bInShutdown)

            ' If shutdown began after the dequeue, the item is dropped and no successor is queued,
            ' so processing ends here.
            If (bInShutdown = 0) Then
                Dim aNotImportant As Exception = Nothing
                Try
                    ' ** *** We are now in a worker thread
                    a.Execute()
                Catch eEx As Exception
                    ' The exception is kept and logged only while not shutting down. It is not
                    ' rethrown, so Finally still schedules the next item.
                    aNotImportant = eEx
                    'Be sure an exception don't stop the thread
                    bInShutdown = Interlocked.Read(_bInShutdown)
                    If (bInShutdown = 0) Then Call LogCore.FileLogWriter.WriteEntry(aNotImportant.Message.ToString())
                Finally
                    'Used to know if immediate shutdown occurring
                    bInShutdown = Interlocked.Read(_bInShutdown)
                    ' The next item is handled by a fresh pool dispatch rather than a loop.
                    ' Scheduling it in Finally keeps a failing callback from stalling the queue.
                    ' The successor clears _bThreadActive and exits when it finds the queue empty.
                    If (bInShutdown = 0) Then
                        'We have finished serving a pending activation request
                        ThreadPool.UnsafeQueueUserWorkItem(New System.Threading.WaitCallback(AddressOf _ThreadInvoke), Nothing)
                    End If
                End Try
            End If
        End Sub

        ''' <summary>
        ''' The shutdown flag is Shared, so this stops Enqueue and processing in every
        ''' ContextDispatchQueue, not only this one. Only this instance's queue is cleared. Nothing
        ''' in this class sets the flag back to False.
        ''' </summary>
        Private Sub _OnShutdown()
            'To avoid useless call to _ThreadInvoke
            Interlocked.Exchange(_bInShutdown, True)

            'Anyway we can avoid useless call to _ThreadInvoke!
            SyncLock _eueue
                _eueue.Clear()
            End SyncLock
        End Sub

        ''' <summary>
        ''' Same effect as application shutdown, including stopping all other instances.
        ''' </summary>
        Friend Sub Cancel()
            _OnShutdown()
        End Sub

        ''' <summary>
        ''' Post and cxt are the names other classes queue work by; both are Enqueue.
        ''' </summary>
        Public Sub Post(ByVal cbt As System.Threading.ContextCallback, ByVal argu As Object)
            Enqueue(cbt, argu)
        End Sub

        Public Sub cxt(ByVal cbt As System.Threading.ContextCallback, ByVal argu As Object)
            Enqueue(cbt, argu)
        End Sub

        ''' <summary>
        ''' Called when the main window closes; same as Cancel.
        ''' </summary>
        Friend Sub Close()
            _OnShutdown()
        End Sub
#End Region
    End Class

#End Region

End Module

<Global.System.ComponentModel.Designer("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"), _
 Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter"), _
 Global.System.ComponentModel.DataObject(True), _
 Global.System.ComponentModel.ToolboxItem(True)> _
Public NotInheritable Class DecoderTableAdapter2
    Inherits Global.System.ComponentModel.Component

    Private WithEvents _adapter As Global.System.Data.SqlServerCe.SqlCeDataAdapter

    Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection

    Private _transaction As Global.System.Data.SqlServerCe.SqlCeTransaction

    Private _commandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand

    Private _clearBeforeFill As Boolean

    <Global.System.Diagnostics.DebuggerNonUserCode(), _
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Sub New()
        MyBase.New()
        Me.SetClearBeforeFill(True)
    End Sub

    ''' <summary>
    ''' Adapter, connection and commands are all created on first use rather than in New.
    ''' </summary>
    Protected Friend Function EnsureAdapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
        If (Me._adapter Is Nothing) Then
            Me.InitAdapter()
        End If
        Return Me._adapter
    End Function

    Friend Function EnsureConnection() As Global.System.Data.SqlServerCe.SqlCeConnection
        If (Me._connection Is Nothing) Then
            Me.InitConnection()
        End If
        Return Me._connection
    End Function

    ''' <summary>
    ''' Rewires every command to the new connection. EnsureAdapter builds the adapter first if
    ''' needed, so its commands are created on the default connection and then replaced.
    ''' </summary>
    Friend Sub SetConnection(ByVal value As Global.System.Data.SqlServerCe.SqlCeConnection)
        Me._connection = value
        If (Not (Me.EnsureAdapter.InsertCommand) Is Nothing) Then
            Me.EnsureAdapter.InsertCommand.Connection = value
        End If
        If (Not (Me.EnsureAdapter.DeleteCommand) Is Nothing) Then
            Me.EnsureAdapter.DeleteCommand.Connection = value
        End If
        If (Not (Me.EnsureAdapter.UpdateCommand) Is Nothing) Then
            Me.EnsureAdapter.UpdateCommand.Connection = value
        End If
        Dim i As Integer = 0
        Do While (i < Me.EnsureCommands.Length)
            If (Not (Me.EnsureCommands(i)) Is Nothing) Then
                Me.EnsureCommands(i).Connection = value
            End If
            i = (i + 1)
        Loop
    End Sub

    Friend Function GetTransaction() As Global.System.Data.SqlServerCe.SqlCeTransaction
        Return Me._transaction
    End Function

    ''' <summary>
    ''' Every command gets the transaction so all of them take part in it; passing Nothing detaches
    ''' them.
    ''' </summary>
    Friend Sub SetTransaction(ByVal value As Global.System.Data.SqlServerCe.SqlCeTransaction)
        Me._transaction = value
        Dim i As Integer = 0
        Do While (i < Me.EnsureCommands.Length)
            Me.EnsureCommands(i).Transaction = Me._transaction
            i = (i + 1)
        Loop
        If ((Not (Me.EnsureAdapter) Is Nothing) _
                    AndAlso (Not (Me.EnsureAdapter.DeleteCommand) Is Nothing)) Then
            Me.EnsureAdapter.DeleteCommand.Transaction = Me._transaction
        End If
        If ((Not (Me.EnsureAdapter) Is Nothing) _
                    AndAlso (Not (Me.EnsureAdapter.InsertCommand) Is Nothing)) Then
            Me.EnsureAdapter.InsertCommand.Transaction = Me._transaction
        End If
        If ((Not (Me.EnsureAdapter) Is Nothing) _
                    AndAlso (Not (Me.EnsureAdapter.UpdateCommand) Is Nothing)) Then
            Me.EnsureAdapter.UpdateCommand.Transaction = Me._transaction
        End If
    End Sub

    Protected Function EnsureCommands() As Global.System.Data.SqlServerCe.SqlCeCommand()
        If (Me._commandCollection Is Nothing) Then
            Me.InitCommandCollection()
        End If
        Return Me._commandCollection
    End Function

    Public Function GetClearBeforeFill() As Boolean
        Return Me._clearBeforeFill
    End Function

    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        Me._clearBeforeFill = value
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode(), _
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Sub InitAdapter()
        Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter()
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        tableMapping.SourceTable = StringResources.LookupString(1433149548)
        tableMapping.DataSetTable = StringResources.LookupString(1433156773)
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156750), StringResources.LookupString(1433156750))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156765), StringResources.LookupString(1433156765))
        Me._adapter.TableMappings.Add(tableMapping)
        Me._adapter.DeleteCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.DeleteCommand.Connection = Me.EnsureConnection
        Me._adapter.DeleteCommand.CommandText = StringResources.LookupString(1433152960)
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        ' Delete matches on the Original key version, so a row deleted after its key was edited
        ' still removes the stored row.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156750), Global.System.Data.DataRowVersion.Original, Nothing))
        Me._adapter.InsertCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.InsertCommand.Connection = Me.EnsureConnection
        Me._adapter.InsertCommand.CommandText = StringResources.LookupString(1433152926)
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        ' Insert and the first two update parameters read Current values. That means the values
        ' are sent as the user last set them.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156750), Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149651), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156765), Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.UpdateCommand.Connection = Me.EnsureConnection
        Me._adapter.UpdateCommand.CommandText = StringResources.LookupString(1433153062)
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156750), Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149651), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156765), Global.System.Data.DataRowVersion.Current, Nothing))
        ' The third parameter carries the key as originally loaded, so a row whose key was edited
        ' still finds its stored row.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149609), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), StringResources.LookupString(1433156750), Global.System.Data.DataRowVersion.Original, Nothing))
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitConnection()
        Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection()
        ' Only the connection string is set here; the connection is opened by the methods that
        ' execute commands.
        Me._connection.ConnectionString = My.MySettings.Default.DecoderDataConnectionString
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode(), _
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Sub InitCommandCollection()
        ' A single command at index 0 serves as the select for Fill2 and GetData.
        Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(0) {}
        Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._commandCollection(0).Connection = Me.EnsureConnection
        Me._commandCollection(0).CommandText = StringResources.LookupString(1433153242)
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.DataObjectMethod(Global.System.ComponentModel.DataObjectMethodType.Fill, True), _
     Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter"), _
     Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Function Fill2(ByVal dataTable As Global.SYNOLIA.DecoderDataSet.ParamCommonNamesTable) As Integer
        ' The select command is assigned on every call, so Fill works even if SelectCommand was
        ' changed elsewhere.
        Me.EnsureAdapter.SelectCommand = Me.EnsureCommands(0)
        ' With the flag True (the default set in New), the table is emptied first and the fill
        ' replaces its contents. With False, loaded rows are added to the existing ones, and rows
        ' with a matching primary key are refreshed.
        If (Me.GetClearBeforeFill = True) Then
            dataTable.Clear()
        End If
        Dim returnValue As Integer = Me.EnsureAdapter.Fill(dataTable)
        Return returnValue
    End Function

    <Global.System.ComponentModel.DataObjectMethod(Global.System.ComponentModel.DataObjectMethodType.Select, True), _
     Global.System.Diagnostics.DebuggerNonUserCode(), _
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter")> _
    Public Function GetData() As Global.SYNOLIA.DecoderDataSet.ParamCommonNamesTable
        ' Always returns a new table, so the clear-before-fill flag plays no part here.
        Me.EnsureAdapter.SelectCommand = Me.EnsureCommands(0)
        Dim dataTable As Global.SYNOLIA.DecoderDataSet.ParamCommonNamesTable = New Global.SYNOLIA.DecoderDataSet.ParamCommonNamesTable()
        Me.EnsureAdapter.Fill(dataTable)
        Return dataTable
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter"), _
     Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Function UpdateTable(ByVal dataTable As Global.SYNOLIA.DecoderDataSet.ParamCommonNamesTable) As Integer
        ' Inserts, updates or deletes each changed row according to its RowState. A command that
        ' affects zero rows raises DBConcurrencyException.
        Return Me.EnsureAdapter.Update(dataTable)
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter"), _
     Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Function UpdateDataSet(ByVal dataSet As Global.SYNOLIA.DecoderDataSet) As Integer
        Return Me.EnsureAdapter.Update(dataSet, StringResources.LookupString(1433156773))
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter"), _
     Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Function UpdateRow(ByVal dataRow As Global.System.Data.DataRow) As Integer
        Return Me.EnsureAdapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCode(), _
     Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter")> _
    Public Function UpdateRows(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        Return Me.EnsureAdapter.Update(dataRows)
    End Function

    <Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethod(Global.System.ComponentModel.DataObjectMethodType.Delete, True), _
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Function Delete(ByVal originalKey As String) As Integer
        ' Nothing is rejected before the command is touched; an empty string is accepted and sent
        ' as is.
        If (originalKey Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151495))
        Else
            Me.EnsureAdapter.DeleteCommand.Parameters(0).Value = CType(originalKey, String)
        End If
        ' The earlier state is recorded so the connection is closed only if this method opened it.
        ' A connection the caller opened, for example for a transaction, stays open. The bitmask
        ' test counts any state that includes Open as open.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.EnsureAdapter.DeleteCommand.Connection.State
        If ((Me.EnsureAdapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.EnsureAdapter.DeleteCommand.Connection.Open()
        End If
        Try
            ' Returns the number of rows affected; this is 0 when no stored row has the given key.
            Dim returnValue As Integer = Me.EnsureAdapter.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            ' Runs even when ExecuteNonQuery throws, so a connection opened here is never left
            ' open.
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.EnsureAdapter.DeleteCommand.Connection.Close()
            End If
        End Try
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode(), _
     Global.System.ComponentModel.DataObjectMethod(Global.System.ComponentModel.DataObjectMethodType.Insert, True), _
     Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter"), _
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Function Insert(ByVal key As String, ByVal value As String) As Integer
        If (key Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151495))
        Else
            Me.EnsureAdapter.InsertCommand.Parameters(0).Value = CType(key, String)
        End If
        If (value Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151284))
        Else
            Me.EnsureAdapter.InsertCommand.Parameters(1).Value = CType(value, String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.EnsureAdapter.InsertCommand.Connection.State
        If ((Me.EnsureAdapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.EnsureAdapter.InsertCommand.Connection.Open()
        End If
        Try
            Dim returnValue As Integer = Me.EnsureAdapter.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.EnsureAdapter.InsertCommand.Connection.Close()
            End If
        End Try
    End Function

    <Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethod(Global.System.ComponentModel.DataObjectMethodType.Update, True), _
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Function Update(ByVal key As String, ByVal value As String, ByVal originalKey As String) As Integer
        If (key Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151495))
        Else
            Me.EnsureAdapter.UpdateCommand.Parameters(0).Value = CType(key, String)
        End If
        If (value Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151284))
        Else
            Me.EnsureAdapter.UpdateCommand.Parameters(1).Value = CType(value, String)
        End If
        If (originalKey Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151518))
        Else
            Me.EnsureAdapter.UpdateCommand.Parameters(2).Value = CType(originalKey, String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.EnsureAdapter.UpdateCommand.Connection.State
        If ((Me.EnsureAdapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.EnsureAdapter.UpdateCommand.Connection.Open()
        End If
        Try
            Dim returnValue As Integer = Me.EnsureAdapter.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.EnsureAdapter.UpdateCommand.Connection.Close()
            End If
        End Try
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode(), _
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.DataObjectMethod(Global.System.ComponentModel.DataObjectMethodType.Update, True), _
     Global.System.ComponentModel.Design.HelpKeyword("vs.data.TableAdapter")> _
    Public Function UpdateKeyed(ByVal value As String, ByVal originalKey As String) As Integer
        ' The original key is passed as the new key too, so only the value changes. For example,
        ' UpdateKeyed("x", "A") calls Update("A", "x", "A").
        Return Me.Update(originalKey, value, originalKey)
    End Function
End Class



''' <summary>
''' Interop of stream object
''' </summary>
''' <remarks></remarks>
<ClassInterface(ClassInterfaceType.AutoDispatch)> _
Friend NotInheritable Class ComStreamWrapper
    Implements IStream

#Region "Private fields"

    ''' <summary>
    ''' The stream
    ''' </summary>
    Private _resultingStream As Stream

#End Region

#Region "Public methods"

    ''' <summary>
    ''' Initializes a new instance of the <see cref="ComStreamWrapper" /> class.
    ''' </summary>
    ''' <param name="resultingStream">The resultingStream.</param>
    Public Sub New(ByVal resultingStream As Stream)
        ' Nothing in this class closes the stream; the caller owns it and must keep it open while
        ' COM uses the wrapper.
        _resultingStream = resultingStream
    End Sub

    ''' <summary>
    ''' Instantiates the new instance of the IStream.
    ''' </summary>
    ''' <param name="pstm">Reference to the IStream that receives the new clone of the stream object.</param>
    ''' <remarks>
    ''' Creates a new stream object with its own seek pointer that references the same bytes as the original stream.
    ''' </remarks>
    Public Sub Clone(ByRef pstm As IStream) Implements IStream.Clone
        ' Clone, Commit, CopyTo, LockRegion, Revert, SetSize and UnlockRegion all throw. COM
        ' interop turns the exception into a failure HRESULT for the caller.
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Ensures any changes made to a stream object open in transacted mode are reflected in the parent storage.
    ''' </summary>
    ''' <param name="grfCommitFlags">Controls how the changes for the stream object are committed.</param>
    ''' <remarks>
    '''This method does not guarantee the changes are actually written to the physical device. 
    '''</remarks>
    Public Sub Commit(ByVal grfCommitFlags As Integer) Implements IStream.Commit
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Copies a specified number of bytes from the current seek pointer in the stream to the current seek pointer in another stream.
    ''' </summary>
    ''' <param name="pstm">Reference to the destination stream.</param>
    ''' <param name="cb">The number of bytes to copy from the source stream.</param>
    ''' <param name="pcbRead">On successful return, pcbRead contains the actual number of bytes read from the source.</param>
    ''' <param name="pcbWritten">On successful return, pcbWritten contains the actual number of bytes written to the destination.</param>
    ''' <remarks></remarks>
    Public Sub CopyTo(ByVal pstm As IStream, ByVal cb As Long, ByVal pcbRead As IntPtr, ByVal pcbWritten As IntPtr) Implements IStream.CopyTo
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Restricts access to a specified range of bytes in the stream.
    ''' </summary>
    ''' <param name="libOffset">The byte offset for the beginning of the range.</param>
    ''' <param name="cb">The length of the range, in bytes, to be restricted.</param>
    ''' <param name="dwLockType">The requested restrictions on accessing the range.</param>
    ''' <remarks>
    ''' Restricts access to a specified range of bytes in the stream.
    ''' Supporting this functionality is optional because some file systems do not provide this capability.
    ''' </remarks>
    Public Sub LockRegion(ByVal libOffset As Long, ByVal cb As Long, ByVal dwLockType As Integer) Implements IStream.LockRegion
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Reads a specified number of bytes from the stream object into memory, starting at the current seek pointer.
    ''' </summary>
    ''' <param name="pv">
    ''' When this method returns, contains the data read from the stream. This parameter is passed uninitialized.
    ''' </param>
    ''' <param name="cb">The number of bytes of data to read from the stream object.</param>
    ''' <param name="pcbRead">A pointer to a ULONG variable that receives the actual number of bytes read from the stream object.</param>
    ''' <remarks></remarks>
    Public Sub Read(ByVal pv As Byte(), ByVal cb As Integer, ByVal pcbRead As IntPtr) Implements IStream.Read
        ' Reads into pv starting at index 0. It may return fewer than cb bytes, and returns 0 at
        ' the end of the stream.
        Dim readcount As Long = _resultingStream.Read(pv, 0, cb)
        ' COM callers may pass a null pointer when they don't want the count.
        If pcbRead <> IntPtr.Zero Then
            Marshal.WriteInt32(pcbRead, CInt(readcount))
        End If
    End Sub
    ''' <summary>
    ''' Discards all changes that have been made to a transacted stream since the last IStream.commit call.
    ''' </summary>
    ''' <remarks>This method has no effect unless the stream object was opened in transacted mode.</remarks>
    Public Sub Revert() Implements IStream.Revert
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Changes the seek pointer to a new location relative to the beginning of the stream, to the end of the stream, or to the current seek pointer.
    ''' </summary>
    ''' <param name="dlibMove">The displacement to be added to the location indicated by the dwOrigin parameter.</param>
    ''' <param name="dwOrigin">The origin for the displacement specified in dlibMove.</param>
    ''' <param name="plibNewPosition">
    ''' Pointer to the location where this method writes the value of the new seek pointer from the beginning of the stream.
    ''' </param>
    ''' <remarks></remarks>
    Public Sub Seek(ByVal dlibMove As Long, ByVal dwOrigin As Integer, ByVal plibNewPosition As IntPtr) Implements IStream.Seek
        ' The cast relies on the COM seek origins SET, CUR and END being 0, 1 and 2, the same
        ' values as SeekOrigin Begin, Current and End. For example, dwOrigin 2 with dlibMove -4 on
        ' a 100-byte stream moves to 96.
        Dim position As Long = _resultingStream.Seek(dlibMove, CType(dwOrigin, System.IO.SeekOrigin))
        If plibNewPosition <> IntPtr.Zero Then
            Marshal.WriteInt64(plibNewPosition, position)

        End If
    End Sub

    ''' <summary>
    ''' Changes the size of the stream object.
    ''' </summary>
    ''' <param name="libNewSize">The new size of the stream as a number of bytes.</param>
    ''' <remarks></remarks>
    Public Sub SetSize(ByVal libNewSize As Long) Implements IStream.SetSize
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Retrieves the STATSTG structure for this stream.
    ''' </summary>
    ''' <param name="pstatstg">
    ''' When this method returns, contains a STATSTG structure with information about this stream. This parameter is passed uninitialized.
    ''' </param>
    ''' <param name="grfStatFlag">
    ''' Members in the STATSTG structure that this method does not return, thus saving some memory allocation operations. 
    ''' Values are taken from the STATFLAG enumeration.
    ''' </param>
    ''' <remarks>
    '''This method does not guarantee the information is actually written to the physical device. 
    ''' </remarks>
    Public Sub Stat(ByRef pstatstg As System.Runtime.InteropServices.ComTypes.STATSTG, ByVal grfStatFlag As Integer) Implements IStream.Stat
        pstatstg = New System.Runtime.InteropServices.ComTypes.STATSTG()
        ' Length throws NotSupportedException for streams that cannot seek.
        pstatstg.cbSize = _resultingStream.Length
        ' 2 is STGTY_STREAM in the COM STGTY enumeration.
        pstatstg.type = 2
        ' Only a FileStream has a name to report. grfStatFlag is ignored, so the name is filled in
        ' even when the caller asked to skip it.
        pstatstg.pwcsName = If(TypeOf _resultingStream Is FileStream, CType(_resultingStream, FileStream).Name, String.Empty)
    End Sub

    ''' <summary>
    ''' Removes the access restriction on a range of bytes previously restricted with LockRegion.
    ''' </summary>
    ''' <param name="libOffset">The byte offset for the beginning of the range.</param>
    ''' <param name="cb">The length of the range, in bytes, to be restricted.</param>
    ''' <param name="dwLockType">The access restrictions previously placed on the range.</param>
    ''' <remarks>
    ''' Supporting this functionality is optional because some file systems do not provide this capability. 
    ''' </remarks>
    Public Sub UnlockRegion(ByVal libOffset As Long, ByVal cb As Long, ByVal dwLockType As Integer) Implements IStream.UnlockRegion
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Writes a specified number of bytes into the stream object starting at the current seek pointer.
    ''' </summary>
    ''' <param name="pv">The buffer to write this stream to.</param>
    ''' <param name="cb">The number of bytes of data to attempt to write into the stream.</param>
    ''' <param name="pcbWritten">The pointer to a ULONG variable that receives the actual number of bytes written into the stream.</param>
    ''' <remarks></remarks>
    Public Sub Write(ByVal pv As Byte(), ByVal cb As Integer, ByVal pcbWritten As IntPtr) Implements IStream.Write
        ' A .NET Write either writes all cb bytes or throws, so cb is reported as the count
        ' written.
        _resultingStream.Write(pv, 0, cb)
        If pcbWritten <> IntPtr.Zero Then
            Marshal.WriteInt32(pcbWritten, cb)
        End If
    End Sub

#End Region

End Class
