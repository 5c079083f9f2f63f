' Writes stored values to a decoder on a background worker, shows the run on a shared progress
' bar, and loads one data table from a SqlCe database. BeginWork either starts the worker or
' retries the connection a limited number of times. The worker's RunWork then walks the filtered
' rows, or does one register write in the SX1 modes, and sends a start and a finish ProgressReport
' for each write. OnProgressChanged maps those reports onto the top third of the bar and counts
' failures, UpdateProgressBar fills the middle third, and OnWorkCompleted sets the final status,
' shows the failure count and calls FinishSession. RecordTableAdapter builds its adapter,
' connection and single select command lazily and shares them between Fill3 and GetData.
Option Strict Off
Option Explicit On

Partial Public NotInheritable Class DataEntryControl
    Inherits UserControl

    ''' <summary>
    ''' Used by RunWork for each DCC_CV item through WriteChannel; the Boolean it returns becomes
    ''' the Succeeded flag of that item's finish report.
    ''' </summary>
    Dim _blockCipher As DeviceProtocol.BlockCipher
    'Programming error tracking

    ''' <summary>
    ''' Each written item produces two of these: a starting one with IsStarting True, and a finish
    ''' one carrying Succeeded.
    ''' </summary>
    ' The names this part uses for the controls of DataEntryControl; they stand there under the Get* accessors.
    Private ReadOnly Property ProgressIndicator() As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Get
            ' Callers cast this bar to AC.StdControls.Toolkit.Common.ProgressBar before setting
            ' Value, so the object returned here must convert to that type or the cast throws.
            Return GetProgressIndicator()
        End Get
    End Property

    Private ReadOnly Property PercentLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Get
            Return GetPercentLabel()
        End Get
    End Property

    Private ReadOnly Property StatusLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Get
            Return GetStatusLabel()
        End Get
    End Property

    Private ReadOnly Property CleanWorker() As System.ComponentModel.BackgroundWorker
        Get
            Return GetCleanWorker()
        End Get
    End Property

    Private ReadOnly Property DecoderBindingSource() As System.Windows.Forms.BindingSource
        Get
            Return GetDecoderBindingSource()
        End Get
    End Property

    Private ReadOnly Property PageBindingSource() As System.Windows.Forms.BindingSource
        Get
            Return GetPageBindingSource()
        End Get
    End Property

    Private ReadOnly Property CleanBindingSource() As System.Windows.Forms.BindingSource
        Get
            Return GetCleanBindingSource()
        End Get
    End Property

    ''' <summary>
    ''' Sent as the UserState of ReportProgress and read back in OnProgressChanged; RunWork builds a
    ''' fresh one for each report rather than changing one already sent.
    ''' </summary>
    Private Structure ProgressReport
        ''' <summary>
        ''' Holds the row's location value for SX2_PARAM and DCC_CV writes, and 0 for the single
        ''' register write of the SX1 modes.
        ''' </summary>
        Public ItemIndex As Integer
        Public Flags As Byte
        Public IsStarting As Boolean
        Public Succeeded As Boolean
        Public Message As String
    End Structure


    ''' <summary>
    ''' Maps worker progress 0..100 into 66..99 with integer division, so the worker drives only the
    ''' last third of the bar; for example 50 gives 50 \ 3 + 66 = 82, and 100 gives 99, leaving the
    ''' final step to OnWorkCompleted.
    ''' </summary>
    Private Sub OnProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' DirectCast requires UserState to be a ProgressReport; every ReportProgress call in
        ' RunWork passes one.
        Dim ThisSound As ProgressReport = DirectCast(e.UserState, ProgressReport)
        Dim NewValue As Integer = e.ProgressPercentage \ 3 + 66
        CType(ProgressIndicator, AC.StdControls.Toolkit.Common.ProgressBar).Value = NewValue
        PercentLabel.Text = CStr(NewValue) & StringResources.LookupString(1433170933)
        StatusLabel.Text = StringResources.LookupString(1433187188)
        ' Only finish reports with Succeeded False are counted; starting reports also leave
        ' Succeeded False but are excluded by IsStarting, so each failed item adds exactly one.
        If ThisSound.IsStarting = False AndAlso ThisSound.Succeeded = False Then
            _errorCount += 1
        End If
    End Sub

    ''' <summary>
    ''' A False result keeps the bar where the last report left it and shows only a failure status.
    ''' Otherwise the bar is forced to 100 and, if any item failed, the count from OnProgressChanged
    ''' is shown. FinishSession(True) runs in both cases.
    ''' </summary>
    Private Sub OnWorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' With Option Strict Off, the Object result is compared with False late-bound, without an
        ' explicit conversion.
        If e.Result = False Then
            StatusLabel.Text = StringResources.LookupString(1433187568)
        Else
            CType(ProgressIndicator, AC.StdControls.Toolkit.Common.ProgressBar).Value = 100
            PercentLabel.Text = StringResources.LookupString(1433167011)
            StatusLabel.Text = StringResources.LookupString(1433187508)
            If _errorCount > 0 Then
                MsgBox(StringResources.LookupString(1433187685) & _errorCount & StringResources.LookupString(1433187627), MsgBoxStyle.Information, StringResources.LookupString(1433172829))
            End If
        End If

        FinishSession(True)

    End Sub

    ''' <summary>
    ''' Returns the overall outcome for the current capability. For SX2_PARAM and DCC_CV it returns
    ''' True even when single items fail, because those failures reach the user only through the
    ''' finish reports counted in OnProgressChanged. For SX1_ENHANCED and SX1_STANDARD it returns
    ''' the result of the one register write. Any other capability sends no reports and returns
    ''' True.
    ''' </summary>
    Private Function RunWork(ByVal backgroundWorker As System.ComponentModel.BackgroundWorker) As Boolean
        Dim StationVoltage As Integer
        Dim ProgSucceeded As Boolean
        ' Reset at the start so the count shown in OnWorkCompleted covers this run only.
        _errorCount = 0
        Select Case _capability
            Case DeviceProtocol.ProgCap.SX2_PARAM, DeviceProtocol.ProgCap.DCC_CV
                With CleanBindingSource
                    ' The count is read after the filter is applied, so it is the number of
                    ' matching rows and the divisor of both progress values; with no matching rows
                    ' the loop body never runs and no division happens.
                    .Filter = String.Format(StringResources.LookupString(1433187364), _filterName)
                    Dim NumberOfMatchingRows As Integer = .Count
                    ' Starts at the first matching row; each pass reads .Current, and the MoveNext
                    ' at the end advances even when a row is skipped, keeping x and the current
                    ' row in step.
                    .MoveFirst()
                    Dim FirstLocation As Integer = 1
                    For x = FirstLocation To NumberOfMatchingRows
                        Dim CurrentLocation As Integer = .Current(StringResources.LookupString(1433156492))
                        ' A row is written only if its boolean column is False, its location is at
                        ' most 896, and _cvLoaded marks that location as loaded; skipped rows send
                        ' no reports, so the bar jumps past them.
                        If (Not CBool(.Current(StringResources.LookupString(1433157240)))) And CurrentLocation <= 896 And _cvLoaded(CurrentLocation) = True Then
                            Dim CurrentSoundToProg As ProgressReport = New ProgressReport
                            CurrentSoundToProg.Message = String.Empty
                            CurrentSoundToProg.ItemIndex = CurrentLocation
                            CurrentSoundToProg.IsStarting = True
                            ' The starting report uses 95 percent of the row's share and the
                            ' finish report 100, so the finish value is never below the start
                            ' value; with 4 matching rows and x = 1, start is 1 * 95 \ 4 = 23 and
                            ' finish is 1 * 100 \ 4 = 25, shown as 73 and 74 on the bar.
                            backgroundWorker.ReportProgress(x * 95 \ NumberOfMatchingRows, CurrentSoundToProg)
                            'Setup the programmer setting byte 
                            Dim ThisSoundSetting As Integer = _cellBuffer(CurrentLocation)
                            'Program it to the decoder
                            Select Case _capability
                                ' Repeats the outer capability test to pick the write call; both
                                ' branches get the same location, setting value and remaining
                                ' arguments.
                                Case DeviceProtocol.ProgCap.DCC_CV
                                    ProgSucceeded = _blockCipher.WriteChannel(CurrentLocation, ThisSoundSetting, 0, False, StationVoltage)
                                Case DeviceProtocol.ProgCap.SX2_PARAM
                                    ProgSucceeded = _session.TryReadValueWide(CurrentLocation, ThisSoundSetting, 0, False, StationVoltage)
                            End Select
                            ' A new report carries the write result, so OnProgressChanged can
                            ' count a failure for this location.
                            CurrentSoundToProg = New ProgressReport
                            CurrentSoundToProg.Message = String.Empty
                            CurrentSoundToProg.ItemIndex = CurrentLocation
                            CurrentSoundToProg.IsStarting = False
                            CurrentSoundToProg.Succeeded = ProgSucceeded
                            backgroundWorker.ReportProgress(x * 100 \ NumberOfMatchingRows, CurrentSoundToProg)

                        End If
                        .MoveNext()
                    Next
                End With

            Case DeviceProtocol.ProgCap.SX1_ENHANCED, DeviceProtocol.ProgCap.SX1_STANDARD

                ' The SX1 modes write all registers in one call, so one start report at 50 and one
                ' finish report at 100 stand for the whole job, with ItemIndex left at 0.
                Dim ProgFinished As New ProgressReport
                ProgFinished.ItemIndex = 0
                ProgFinished.IsStarting = True

                backgroundWorker.ReportProgress(50, ProgFinished)
                'Program the registers to the decoder in one operation
                ProgSucceeded = _catalog.WriteRegisters(_currentEntry, 0)
                ProgFinished = New ProgressReport
                ProgFinished.Message = String.Empty
                ProgFinished.ItemIndex = 0
                ProgFinished.IsStarting = False
                ProgFinished.Succeeded = ProgSucceeded
                backgroundWorker.ReportProgress(100, ProgFinished)
                ' Returns here so the register write result, not the True below, reaches the
                ' caller.
                Return ProgSucceeded

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Maps an outside progress value 0..100 into 33..66, the middle third just below the worker's
    ''' range; 0 gives 33, 50 gives 49 and 100 gives 66. Values outside 0..100 leave the bar and
    ''' label unchanged.
    ''' </summary>
    Private Sub UpdateProgressBar(ByVal sender As String, ByVal ProgressPercent As Integer)
        Dim intPercent As Integer = ProgressPercent
        Select Case intPercent
            Case 0 To 100
                Dim NewValue As Integer = ProgressPercent \ 3 + 33
                CType(ProgressIndicator, AC.StdControls.Toolkit.Common.ProgressBar).Value = NewValue
                PercentLabel.Text = CStr(NewValue) & StringResources.LookupString(1433170933)
        End Select
    End Sub

    ''' <summary>
    ''' Either starts the background write or, when programming is not enabled, asks for another
    ''' connection attempt until the retry budget runs out.
    ''' </summary>
    Private Sub BeginWork(ByVal sender As String, ByVal ProgressPercent As Integer, ByVal enableProgramming As Boolean)
        ' A Static local keeps its value between calls and is never reset here, so the budget
        ' spans the life of the control. Calls made with the count at 0, 1 and 2 retry and raise
        ' it to 3; the fourth call without programming shows sender as the status and ends the
        ' session with FinishSession(False).
        Static _initStep As Integer = 0

        If enableProgramming Then
            ' RunWorkerAsync throws if the worker is still busy, so this branch must not be
            ' reached while an earlier run is in progress.
            CleanWorker.RunWorkerAsync()
        Else
            'This is blind guessing, no cleverness here, just say no after 3 tries
            If _initStep <= 2 Then
                _initStep += 1
                DeviceProtocol.PacketEncoder.RetryConnection(False)
            Else
                StatusLabel.Text = sender
                FinishSession(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for a password and, if one is given, registers the current decoder through a new
    ''' DecoderEditor, passing the current page row's integer id and the current decoder row's Guid
    ''' as a string.
    ''' </summary>
    Private Sub ActivateProduct(sender As System.Object, e As System.EventArgs)
        Dim frmEditor As SYNOLIA.DecoderEditor = New SYNOLIA.DecoderEditor
        Dim InputPassword As String = InputBox(StringResources.LookupString(1433176706), StringResources.LookupString(1433176956))
        ' InputBox returns an empty string both on Cancel and on empty input, so either ends the
        ' method with no message.
        If InputPassword <> String.Empty Then
            ' Both binding sources need a current row here, because the values are read straight
            ' from .Current.
            Dim DecoderTableManufacturerID As Guid = DecoderBindingSource.Current(StringResources.LookupString(1433147032))

            Dim DecoderTableDecoderID As Integer = PageBindingSource.Current(StringResources.LookupString(1433156550))
            frmEditor.ReloadData()
            If frmEditor.AddDecoder(DecoderTableDecoderID, DecoderTableManufacturerID.ToString(), InputPassword) Then
                ' On success the parent form is hidden before the message box, so only the message
                ' is visible, and it is closed once the message is dismissed; on failure the form
                ' stays open for another try.
                Me.ParentForm.Hide()
                MsgBox(StringResources.LookupString(1433187839), MsgBoxStyle.Information, StringResources.LookupString(1433179562))
                Me.ParentForm.Close()
            Else
                MsgBox(StringResources.LookupString(1433176883), MsgBoxStyle.Critical, StringResources.LookupString(1433179562))
            End If
        End If


    End Sub

End Class


'''<summary>
'''Represents the connection and commands used to retrieve and save data.
'''</summary>
<Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
    ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
 Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.ToolboxItem(true)>  _
Public NotInheritable Class RecordTableAdapter
    Inherits Global.System.ComponentModel.Component
    
    ''' <summary>
    ''' Created on first use by EnsureAdapter; Fill3 and GetData point its SelectCommand at the
    ''' first command on every call.
    ''' </summary>
    Private WithEvents _adapter As Global.System.Data.SqlServerCe.SqlCeDataAdapter
    
    ''' <summary>
    ''' Built on demand by EnsureConnection from the settings connection string, unless
    ''' SetConnection supplied one first.
    ''' </summary>
    Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection
    
    ''' <summary>
    ''' Kept so SetTransaction can copy it to every command; GetTransaction returns it.
    ''' </summary>
    Private _transaction As Global.System.Data.SqlServerCe.SqlCeTransaction
    
    ''' <summary>
    ''' After InitCommandCollection this is a one-element array holding the select command used by
    ''' Fill3 and GetData.
    ''' </summary>
    Private _commandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand
    
    ''' <summary>
    ''' Set True by the constructor, so Fill3 empties the table before loading unless
    ''' SetClearBeforeFill changes it.
    ''' </summary>
    Private _clearBeforeFill As Boolean
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.SetClearBeforeFill(true)
    End Sub
    
    ''' <summary>
    ''' The Ensure methods build their object only when the field is Nothing, so all callers share
    ''' one adapter, one connection and one command array per instance.
    ''' </summary>
    Protected Friend Function EnsureAdapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
        If (Me._adapter Is Nothing) Then
            Me.InitAdapter
        End If
        Return Me._adapter
    End Function
    
    Friend Function EnsureConnection() As Global.System.Data.SqlServerCe.SqlCeConnection
        If (Me._connection Is Nothing) Then
            Me.InitConnection
        End If
        Return Me._connection
    End Function
    
    Friend Sub SetConnection(ByVal value As Global.System.Data.SqlServerCe.SqlCeConnection)
        ' The field is set before the loop because EnsureCommands may build the command collection
        ' right there, and InitCommandCollection takes its connection from EnsureConnection, which
        ' then returns this value.
        Me._connection = value
        ' Insert, delete and update commands get the connection only when present; InitAdapter
        ' creates none of them and only sets table mappings.
        If (Not (Me.EnsureAdapter().InsertCommand) Is Nothing) Then
            Me.EnsureAdapter().InsertCommand.Connection = value
        End If
        If (Not (Me.EnsureAdapter().DeleteCommand) Is Nothing) Then
            Me.EnsureAdapter().DeleteCommand.Connection = value
        End If
        If (Not (Me.EnsureAdapter().UpdateCommand) Is Nothing) Then
            Me.EnsureAdapter().UpdateCommand.Connection = value
        End If
        Dim i As Integer = 0
        Do While (i < Me.EnsureCommands().Length)
            If (Not (Me.EnsureCommands()(i)) Is Nothing) Then
                CType(Me.EnsureCommands()(i),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = value
            End If
            i = (i + 1)
        Loop
    End Sub
    
    Friend Function GetTransaction() As Global.System.Data.SqlServerCe.SqlCeTransaction
        Return Me._transaction
    End Function
    
    ''' <summary>
    ''' Copies the transaction to every command in the collection, which InitCommandCollection
    ''' always fills, and to each adapter command that exists; passing Nothing clears it on all of
    ''' them.
    ''' </summary>
    Friend Sub SetTransaction(ByVal value As Global.System.Data.SqlServerCe.SqlCeTransaction)
        Me._transaction = value
        Dim i As Integer = 0
        Do While (i < Me.EnsureCommands().Length)
            Me.EnsureCommands()(i).Transaction = Me._transaction
            i = (i + 1)
        Loop
        If ((Not (Me.EnsureAdapter()) Is Nothing)  _
                    AndAlso (Not (Me.EnsureAdapter().DeleteCommand) Is Nothing)) Then
            Me.EnsureAdapter().DeleteCommand.Transaction = Me._transaction
        End If
        If ((Not (Me.EnsureAdapter()) Is Nothing)  _
                    AndAlso (Not (Me.EnsureAdapter().InsertCommand) Is Nothing)) Then
            Me.EnsureAdapter().InsertCommand.Transaction = Me._transaction
        End If
        If ((Not (Me.EnsureAdapter()) Is Nothing)  _
                    AndAlso (Not (Me.EnsureAdapter().UpdateCommand) Is Nothing)) Then
            Me.EnsureAdapter().UpdateCommand.Transaction = Me._transaction
        End If
    End Sub
    
    Protected Function EnsureCommands() As Global.System.Data.SqlServerCe.SqlCeCommand()
        If (Me._commandCollection Is Nothing) Then
            Me.InitCommandCollection
        End If
        Return Me._commandCollection
    End Function
    
    Public Function GetClearBeforeFill() As Boolean
        Return Me._clearBeforeFill
    End Function
    
    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        Me._clearBeforeFill = value
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitAdapter()
        Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter()
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        tableMapping.SourceTable = StringResources.LookupString(1433149548)
        tableMapping.DataSetTable = StringResources.LookupString(1433185212)
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433146161), StringResources.LookupString(1433146161))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433141924), StringResources.LookupString(1433141924))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433148643), StringResources.LookupString(1433148643))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433141945), StringResources.LookupString(1433141945))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433199603), StringResources.LookupString(1433199603))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433199516), StringResources.LookupString(1433199516))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433185293), StringResources.LookupString(1433185293))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433206169), StringResources.LookupString(1433206169))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433206271), StringResources.LookupString(1433206271))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433170863), StringResources.LookupString(1433170863))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433170852), StringResources.LookupString(1433170852))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433170873), StringResources.LookupString(1433170873))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433170830), StringResources.LookupString(1433170830))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433170819), StringResources.LookupString(1433170819))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433170840), StringResources.LookupString(1433170840))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433171053), StringResources.LookupString(1433171053))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433171042), StringResources.LookupString(1433171042))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433185326), StringResources.LookupString(1433185326))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433200043), StringResources.LookupString(1433200043))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433200010), StringResources.LookupString(1433200010))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433200233), StringResources.LookupString(1433200233))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433200200), StringResources.LookupString(1433200200))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433200167), StringResources.LookupString(1433200167))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433200134), StringResources.LookupString(1433200134))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433200357), StringResources.LookupString(1433200357))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433200324), StringResources.LookupString(1433200324))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433199855), StringResources.LookupString(1433199855))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433199820), StringResources.LookupString(1433199820))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433199785), StringResources.LookupString(1433199785))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433148666), StringResources.LookupString(1433148666))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433141917), StringResources.LookupString(1433141917))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433169473), StringResources.LookupString(1433169473))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433169489), StringResources.LookupString(1433169489))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433185490), StringResources.LookupString(1433185490))
        Me._adapter.TableMappings.Add(tableMapping)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitConnection()
        ' The connection is created but not opened here; the adapter's Fill opens a closed
        ' connection for the duration of the load and closes it again.
        Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection()
        Me._connection.ConnectionString = My.MySettings.Default.BELREBEXDataConnectionString
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitCommandCollection()
        ' New SqlCeCommand(0) {} makes an array with a single element at index 0; its query text
        ' comes from the string resources and runs as plain text.
        Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(0) {}
        Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._commandCollection(0).Connection = Me.EnsureConnection()
        Me._commandCollection(0).CommandText = StringResources.LookupString(1433234590)
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overloads Function Fill3(ByVal dataTable As SYNOLIA.BELREBEXDataDataSet.COMPORTDataTable) As Integer
        Me.EnsureAdapter().SelectCommand = Me.EnsureCommands()(0)
        If (Me.GetClearBeforeFill() = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.EnsureAdapter().Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overloads Function GetData() As SYNOLIA.BELREBEXDataDataSet.COMPORTDataTable
        ' Builds a new table on each call, so no clearing is needed and each caller gets a table
        ' separate from any earlier one.
        Me.EnsureAdapter().SelectCommand = Me.EnsureCommands()(0)
        Dim dataTable As SYNOLIA.BELREBEXDataDataSet.COMPORTDataTable = New SYNOLIA.BELREBEXDataDataSet.COMPORTDataTable()
        Me.EnsureAdapter().Fill(dataTable)
        Return dataTable
    End Function
End Class
