' Lets the user edit a list of parameters, each stored at a numeric address, and write them to a
' device in a background worker. It also edits the parameter definitions and exports them to XML.
' Three binding sources feed the work: the first holds file-level rows, the second holds the
' parameter rows of the selected file, and the third holds bit rows tied to the current parameter.
' The per-address arrays (_paramValues, _changedFlags, _pendingFlags, _cellColors) share state
' between the write loop and the display code. The edit methods run in a fixed order: BeginEdit
' opens a session and EndEditMode closes it. OnApplyEdit's AcceptChanges sets the point that
' OnCancelEdit's RejectChanges returns to.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace SYNOLIA
Partial Public Class KDCCProgramControlNew
    Inherits UserControl

#Region " Declarations "

    ''' <summary>
    ''' Guards the UI event handlers below so that control changes made before setup completes do
    ''' not trigger rebuilds or value updates.
    ''' </summary>
    Friend _isInitialized As Boolean

#Region " Events "


#End Region

#End Region

    ''' <summary>
    ''' Walks every row of the second binding source from the first position, writing each row's
    ''' stored value to its address and reporting progress through the worker. Returns False if the
    ''' run is cancelled or the first row's write fails. Otherwise it returns the result of the last
    ''' write attempted, which stays False when every row is skipped.
    ''' </summary>
    Private Function SendParametersWork(ByVal e As BackgroundWorker) As Boolean
        Dim count, i, address As Integer
        Dim success As Boolean = False
        Dim value As Integer
        ' progressText has the selected file key spliced between two fixed strings. It is then
        ' used as a format string with the address as argument {0}.
        Dim progressText As String = StringResources.LookupString(1433181475) & SelectedFileKey & StringResources.LookupString(1433181727)
        Dim doneText As String = SelectedFileKey & StringResources.LookupString(1433174140)

        ' The two branches differ only in the object that performs the write for each address.
        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            With GetBindingSource02()
                count = .Count
                .MoveFirst()
                For i = 1 To count
                    ' Cancellation is checked once per row, so a row already being written
                    ' finishes before the loop stops.
                    If Not e.CancellationPending Then
                        address = CInt(.Current(StringResources.LookupString(1433156492)))
                        ' Rows whose flag column is true are skipped, but the cursor still
                        ' advances below.
                        If Not CBool(.Current(StringResources.LookupString(1433157240))) Then
                            ' The progress value is scaled to at most 95 before the write and to
                            ' 100 after it. For example, with count = 4 and i = 2, the bar reports
                            ' 47 and then 50.
                            e.ReportProgress((i * 95) \ count, String.Format(progressText, CStr(address)))
                            value = _paramValues(address)
                            success = _classicDriver.WriteChannel(address, value, 0, False, 0)
                            ' A successful write clears both change flags for that address and
                            ' colours its cell green.
                            If success Then
                                _paramValues(address) = CByte(value)
                                _changedFlags(address) = False
                                _pendingFlags(address) = False
                                _cellColors(address) = Color.Green
                                e.ReportProgress((i * 100) \ count, String.Format(doneText, CStr(address)))
                            Else
                                ' A failed write keeps the address marked as changed and colours
                                ' it red.
                                _changedFlags(address) = True
                                _pendingFlags(address) = False
                                _cellColors(address) = Color.Red
                                ' Only a failure on the first row aborts the run and records
                                ' _errorIndex and _hasError. Later failures stay marked red and
                                ' the loop continues.
                                If i = 1 Then
                                    _errorIndex = address
                                    _hasError = True
                                    Return False
                                End If
                            End If
                        End If
                        ' The cursor must advance for every row, including skipped ones, or
                        ' .Current would keep pointing at the same row.
                        .MoveNext()
                    Else
                        ' Reports the cancellation message at the position reached so far and
                        ' stops without the final 100% report.
                        e.ReportProgress((i * 95) \ count, StringResources.LookupString(1433181880))
                        Return False
                    End If
                Next
            End With
        Else
            With GetBindingSource02()
                count = .Count
                .MoveFirst()
                For i = 1 To count
                    If Not e.CancellationPending Then
                        address = CInt(.Current(StringResources.LookupString(1433156492)))
                        If Not CBool(.Current(StringResources.LookupString(1433157240))) Then
                            e.ReportProgress((i * 95) \ count, String.Format(progressText, CStr(address)))
                            value = _paramValues(address)
                            success = _coils.TryReadValueWide(address, value, 0, False, 0)
                            If success Then
                                _paramValues(address) = CByte(value)
                                _changedFlags(address) = False
                                _pendingFlags(address) = False
                                _cellColors(address) = Color.Green
                                e.ReportProgress((i * 100) \ count, String.Format(doneText, CStr(address)))
                            Else
                                _changedFlags(address) = True
                                _pendingFlags(address) = False
                                _cellColors(address) = Color.Red
                                If i = 1 Then
                                    _errorIndex = address
                                    _hasError = True
                                    Return False
                                End If
                            End If
                        End If
                        .MoveNext()
                    Else
                        e.ReportProgress((i * 95) \ count, StringResources.LookupString(1433181880))
                        Return False
                    End If
                Next
            End With
        End If
        ' Reached only when the loop runs to the end; the final report always shows 100.
        progressText = StringResources.LookupString(1433181853) & SelectedFileKey & StringResources.LookupString(1433174068)
        e.ReportProgress(100, progressText)
        Return success
    End Function

    ''' <summary>
    ''' Locks the controls, then clears _hasError so that only a failure from this run is recorded
    ''' before the worker starts.
    ''' </summary>
    Private Sub OnSendClicked(ByVal sender As Object, ByVal e As EventArgs)
        LockForProgramming()
        _hasError = False
        GetWriteAllWorker().RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Enables the first two numeric boxes when the second radio button is checked and the third
    ''' box otherwise, so the two modes never both allow input.
    ''' </summary>
    Private Sub OnAdvancedToggled(ByVal sender As Object, ByVal e As EventArgs)
        If _isInitialized Then
            Dim enable As Boolean = GetRadioButton02().Checked
            GetNumericUpDown01().Enabled = enable
            GetNumericUpDown02().Enabled = enable
            GetNumericUpDown03().Enabled = Not enable
        End If
    End Sub

    ''' <summary>
    ''' Rebuilding the tree loses the selection, so the stored address is selected again right
    ''' after.
    ''' </summary>
    Private Sub OnSelectionRefresh(ByVal sender As Object, ByVal e As EventArgs)
        If _isInitialized Then
            RebuildTree()
            SelectNode(_selectedAddress)
        End If
    End Sub

    ''' <summary>
    ''' Shows one checkbox and its two labels per bit, from the highest bit down, depending on the
    ''' current parameter's maximum value. Does nothing when the row is not found or the panel is
    ''' hidden.
    ''' </summary>
    Private Sub UpdateBitVisibility(ByVal sender As Object, ByVal e As EventArgs)
        Dim index, maxValue As Integer
        Dim visible As Boolean = False
        Try
            ' Find can throw NotSupportedException when the list does not support searching; that
            ' case is treated the same as "not found" (-1).
            If Not IsNothing(_addressDescriptors) Then
                index = GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), _selectedAddress)
            Else
                index = -1
            End If
        Catch ex As NotSupportedException
            index = -1
        End Try
        If index >= 0 And GetPanel01().Visible Then
            With GetBindingSource02()
                maxValue = CInt(.Item(index)(StringResources.LookupString(1433147208)))
                ' Each lower bit is shown once any higher bit is shown, because each step ORs in
                ' the previous result. For example, a maximum of 20 first passes at "> 15", so the
                ' bottom five checkboxes (04 to 08) are visible and 01 to 03 are hidden. A maximum
                ' of 0 hides all eight.
                visible = maxValue > 127
                GetCheckBox01().Visible = visible
                GetLabel21().Visible = visible
                GetLabel11().Visible = visible
                visible = visible Or maxValue > 63
                GetCheckBox02().Visible = visible
                GetLabel20().Visible = visible
                GetLabel10().Visible = visible
                visible = visible Or maxValue > 31
                GetCheckBox03().Visible = visible
                GetLabel19().Visible = visible
                GetLabel09().Visible = visible
                visible = visible Or maxValue > 15
                GetCheckBox04().Visible = visible
                GetLabel18().Visible = visible
                GetLabel08().Visible = visible
                visible = visible Or maxValue > 7
                GetCheckBox05().Visible = visible
                GetLabel17().Visible = visible
                GetLabel07().Visible = visible
                visible = visible Or maxValue > 3
                GetCheckBox06().Visible = visible
                GetLabel16().Visible = visible
                GetLabel06().Visible = visible
                visible = visible Or maxValue > 1
                GetCheckBox07().Visible = visible
                GetLabel15().Visible = visible
                GetLabel05().Visible = visible
                visible = visible Or maxValue > 0
                GetCheckBox08().Visible = visible
                GetLabel14().Visible = visible
                GetLabel04().Visible = visible
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the path that LoadLinkedFile built with the system's associated program. Any failure,
    ''' including an empty or missing path, shows a message instead.
    ''' </summary>
    Private Sub OpenLinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Process.Start(_currentParamText)
        Catch ex As Exception
            MsgBox(StringResources.LookupString(1433174350), MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the linked-file column of the current file row and prefixes it with the application
    ''' directory and a subfolder string. The manual button is shown only when that full path exists
    ''' on disk.
    ''' </summary>
    Private Sub LoadLinkedFile()
        _currentParamText = GetBindingSource01().Current(StringResources.LookupString(1433147343)).ToString()
        If _currentParamText <> String.Empty Then
            _currentParamText = Startup.AppDirectoryPath & StringResources.LookupString(1433153555) & _currentParamText
            GetShowManualButton().Visible = File.Exists(_currentParamText)
        Else
            GetShowManualButton().Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enters edit mode by setting _allowEdit and raising EnteringEditMode. It also disables the
    ''' controls that would send or reset while definitions are being changed. The address is then
    ''' reloaded so the edit controls reflect the new state.
    ''' </summary>
    Private Sub BeginEdit()
        _allowEdit = True
        RaiseEvent EnteringEditMode()
        GetSaveEditButton().Visible = True
        GetCancelEditButton().Visible = True
        GetRadioButton02().Checked = True
        GetRadioButton01().Enabled = False
        GetRadioButton02().Checked = True
        GetSendButton().Enabled = False
        GetDecoderResetButton().Enabled = False
        GetNumericUpDown02().Enabled = False
        LoadAddress(_selectedAddress)
    End Sub

    ''' <summary>
    ''' Reverses BeginEdit: it re-enables the sending controls, hides the parameter edit buttons and
    ''' rebuilds the tree from the possibly changed rows. _deleteConfirmed is reset so the next
    ''' session asks before deleting again.
    ''' </summary>
    Private Sub EndEditMode()
        RaiseEvent ExitingEditMode()
        GetSaveEditButton().Visible = False
        GetCancelEditButton().Visible = False
        GetRadioButton01().Enabled = True
        GetSendButton().Enabled = True
        GetDecoderResetButton().Enabled = True
        GetNumericUpDown02().Enabled = True
        GetAddParamButton().Visible = False
        GetEditParamButton().Visible = False
        GetDeleteParamButton().Visible = False
        RebuildTree()
        LoadAddress(_selectedAddress)
        _allowEdit = False
        _deleteConfirmed = False
    End Sub

    ''' <summary>
    ''' Editing starts only when the flag column of the current file row is false. AcceptChanges
    ''' first commits pending data so a later cancel rolls back only edits made in this session.
    ''' </summary>
    Private Sub OnApplyEdit(ByVal sender As Object, ByVal e As EventArgs)
        If Not CBool(GetBindingSource01().Current(StringResources.LookupString(1433147139))) Then
            GetDecoderData().AcceptChanges()
            BeginEdit()
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives both binding sources, which are then set back on the control. Label and
    ''' address are captured before the dialog so a label change can be detected afterwards.
    ''' </summary>
    Private Sub OnEditParam(ByVal sender As Object, ByVal e As EventArgs)
        Dim oldLabel As String
        Dim dialog As KEditParamDialog
        Dim address As Integer
        Dim result As DialogResult
        Dim paramSource As BindingSource = GetBindingSource02()
        Dim bitSource As BindingSource = GetBindingSource03()
        dialog = New KEditParamDialog(paramSource, bitSource, SelectedFileKey)
        SetBindingSource03(bitSource)
        SetBindingSource02(paramSource)
        oldLabel = CStr(GetBindingSource02().Current(StringResources.LookupString(1433157225)))
        address = CInt(GetBindingSource02().Current(StringResources.LookupString(1433156492)))
        result = dialog.ShowDialog()
        If result = DialogResult.OK Then
            ' After OK, the cached byte for the selected address is refreshed from the row's value
            ' column. The tree is rebuilt only if the label changed, because the label is what the
            ' tree shows.
            _paramValues(_selectedAddress) = CByte(GetBindingSource02().Current(StringResources.LookupString(1433147220)))
            If oldLabel <> GetBindingSource02().Current(StringResources.LookupString(1433157225)) Then
                RebuildTree()
            End If
            LoadAddress(address)
        End If
    End Sub

    ''' <summary>
    ''' Ends pending edits on both sources before RejectChanges, so the whole data set returns to
    ''' its state at the last AcceptChanges.
    ''' </summary>
    Private Sub OnCancelEdit(ByVal sender As Object, ByVal e As EventArgs)
        GetBindingSource02().CancelEdit()
        GetBindingSource03().CancelEdit()
        GetDecoderData().RejectChanges()
        EndEditMode()
    End Sub

    ''' <summary>
    ''' Deletes the stored file named by the current file row and ignores any error. It then commits
    ''' all three sources and writes the XML export for the same file key again.
    ''' </summary>
    Private Sub OnDeleteFileClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim fileKey, fileName As String
        fileName = CStr(GetBindingSource01().Current(StringResources.LookupString(1433147186)))
        fileKey = GetBindingSource01().Current(StringResources.LookupString(1433147032)).ToString()
        Try
            File.Delete(Startup.AppDataRoot & StringResources.LookupString(1433161420) & fileName)
        Catch ex As Exception
        End Try
        GetBindingSource01().EndEdit()
        GetBindingSource02().EndEdit()
        GetBindingSource03().EndEdit()
        GetDecoderData().AcceptChanges()
        With GetBindingSource01()
            ExportParamXml(fileKey)
        End With
        EndEditMode()
    End Sub

    ''' <summary>
    ''' Builds a separate data set holding only the rows of one file key and writes it as XML. It
    ''' fills three lookup tables from the database, then copies matching rows from the three
    ''' binding sources. Elements listed in Startup.ProfileKeyNames are stripped, and the result is
    ''' saved under the upper-cased key.
    ''' </summary>
    Friend Sub ExportParamXml(ByVal fileKey As String)
        Dim valueAdapter As DecoderTableAdapter2
        Dim row As DataRow
        Dim rowView As DataRowView
        Dim decoderName As String
        Dim fileIndex As Integer
        Dim displayTypesAdapter As ParamDisplayTypesTableAdapter
        Dim bitAdapter As ParamBitTableAdapter
        Dim xmlDoc As XmlDocument
        Dim connectionAdapter As DecoderTableAdapter3
        Dim exportSet As New DecoderDataSet()
        connectionAdapter = New DecoderTableAdapter3()
        Dim node As XmlNode
        Dim decoderAdapter As New Global.DecoderTableAdapter()
        bitAdapter = New ParamBitTableAdapter()
        Dim stream As MemoryStream
        Dim manufacturerId As Integer
        Dim manufacturerName As String
        Dim manufacturerIndex As Integer
        Dim groupsAdapter As New ParamGroupsTableAdapter()
        displayTypesAdapter = New ParamDisplayTypesTableAdapter()
        valueAdapter = New DecoderTableAdapter2()
        stream = New MemoryStream()
        xmlDoc = New XmlDocument()
        ' Assumes fileKey exists in the first source; Find returns -1 when it does not.
        fileIndex = GetBindingSource01().Find(_bitDescriptors(StringResources.LookupString(1433147032)), fileKey)
        Dim savedPosition, i As Integer
        Dim tagName As String
        Dim nodes As XmlNodeList
        manufacturerId = CInt(GetBindingSource01().Item(fileIndex)(StringResources.LookupString(1433143339)))
        manufacturerIndex = GetManufacturersBindingSource().Find(_paramDescriptors(StringResources.LookupString(1433156550)), manufacturerId)
        decoderName = CStr(GetBindingSource01().Item(fileIndex)(StringResources.LookupString(1433155292)))
        manufacturerName = CStr(GetManufacturersBindingSource().Item(manufacturerIndex)(StringResources.LookupString(1433155292)))
        decoderName = Regex.Replace(decoderName, StringResources.LookupString(1433161232), String.Empty)
        manufacturerName = Regex.Replace(manufacturerName, StringResources.LookupString(1433161232), String.Empty)
        groupsAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
        displayTypesAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
        valueAdapter.EnsureConnection().ConnectionString = Startup.QuotedRootPath
        connectionAdapter.GetConnection().ConnectionString = String.Empty
        decoderAdapter.GetConnection().ConnectionString = String.Empty
        bitAdapter.GetConnection().ConnectionString = String.Empty
        groupsAdapter.Fill(exportSet.GetScriptTable())
        displayTypesAdapter.Fill(exportSet.GetParamDisplayTypesTable())
        valueAdapter.Fill2(exportSet.GetValueTable())
        ' Enumerating a binding source moves its Position, so Position is saved here and restored
        ' after each scan.
        savedPosition = GetBindingSource01().Position
        For Each rowView In GetBindingSource01()
            ' Keys are compared case-insensitively through UCase on both sides.
            If UCase(rowView(StringResources.LookupString(1433147032)).ToString()) = UCase(fileKey) Then
                row = rowView.Row
                exportSet.GetParamTable().ImportRow(row)
            End If
        Next
        GetBindingSource01().Position = savedPosition
        savedPosition = GetBindingSource02().Position
        ' The filter is removed so that rows of every file are scanned, not only those of the
        ' selected file.
        GetBindingSource02().RemoveFilter()
        For Each rowView In GetBindingSource02()
            If UCase(rowView(StringResources.LookupString(1433147245)).ToString()) = UCase(fileKey) Then
                row = rowView.Row
                exportSet.GetParamValueTable().ImportRow(row)
            End If
        Next
        With GetBindingSource02()
            .MoveFirst()
            For i = 1 To .Count
                ' The third source is scanned once per row of the second source while its cursor
                ' moves, so bit rows tied to each parameter in turn can be picked up.
                For Each rowView In GetBindingSource03()
                    If UCase(rowView(StringResources.LookupString(1433147245)).ToString()) = UCase(fileKey) Then
                        row = rowView.Row
                        exportSet.GetScriptParamTable().ImportRow(row)
                    End If
                Next
                .MoveNext()
            Next
        End With
        ' The filter is put back for SelectedFileKey, not for fileKey, and only then is Position
        ' restored, because the restored index refers to the filtered list.
        GetBindingSource02().Filter = String.Format(StringResources.LookupString(1433174898), SelectedFileKey)
        GetBindingSource02().Position = savedPosition
        ' The data set is written without its schema to a memory stream and reloaded as an
        ' XmlDocument, so elements can be removed with DOM calls.
        exportSet.WriteXml(stream, XmlWriteMode.IgnoreSchema)
        stream.Seek(0, SeekOrigin.Begin)
        xmlDoc.Load(stream)
        For Each tagName In Startup.ProfileKeyNames
            ' Removes one matching element per pass and then queries again. Removing nodes while
            ' enumerating a live XmlNodeList would skip or invalidate entries, so the loop ends
            ' only when no element of that tag name is left.
            Do
                nodes = xmlDoc.GetElementsByTagName(tagName)
                If nodes.Count = 0 Then
                    Exit Do
                End If
                For Each node In nodes
                    node.ParentNode.RemoveChild(node)
                    Exit For
                Next
            Loop
        Next
        ' The XML declaration is inserted before the root element so it becomes the first node of
        ' the saved file.
        xmlDoc.InsertBefore(xmlDoc.CreateXmlDeclaration(StringResources.LookupString(1433161440), Nothing, StringResources.LookupString(1433161462)), xmlDoc.DocumentElement)
        xmlDoc.Save(Startup.AppDataRoot & StringResources.LookupString(1433161420) & UCase(fileKey) & StringResources.LookupString(1433147011))
    End Sub

    ''' <summary>
    ''' Appends a new parameter row for the current address with default values: numeric columns 0,
    ''' 255 and 0, the flag false, and fixed text defaults. The key columns combine SelectedFileKey
    ''' and the address; for example, key "A" and address 29 give "A29".
    ''' </summary>
    Private Sub OnAddParam(ByVal sender As Object, ByVal e As EventArgs)
        With GetBindingSource02()
            .AddNew()
            ' MoveLast makes the newly added row current so the assignments below apply to it.
            .MoveLast()
            .Current(StringResources.LookupString(1433147245)) = GetBindingSource01().Current(StringResources.LookupString(1433147032)).ToString()
            .Current(StringResources.LookupString(1433156492)) = _selectedAddress
            .Current(StringResources.LookupString(1433156510)) = SelectedFileKey
            .Current(StringResources.LookupString(1433157017)) = SelectedFileKey & _selectedAddress.ToString()
            .Current(StringResources.LookupString(1433147260)) = 0
            .Current(StringResources.LookupString(1433147208)) = 255
            .Current(StringResources.LookupString(1433147220)) = 0
            .Current(StringResources.LookupString(1433157225)) = StringResources.LookupString(1433157143)
            .Current(StringResources.LookupString(1433157240)) = False
            .Current(StringResources.LookupString(1433157188)) = StringResources.LookupString(1433157355)
            .Current(StringResources.LookupString(1433157166)) = StringResources.LookupString(1433157372)
            .Current(StringResources.LookupString(1433157175)) = SelectedFileKey & _selectedAddress.ToString()
        End With
        ' The tree and the edit controls are refreshed so the new row appears at once, using the
        ' colour and value cached for the address.
        RebuildTree()
        LoadAddress(_selectedAddress)
        UpdateNodeDisplay(_selectedAddress, _cellColors(_selectedAddress), _paramValues(_selectedAddress))
    End Sub

    ''' <summary>
    ''' Yes deletes this one parameter. OK deletes it and sets _deleteConfirmed, so later deletions
    ''' in the same edit session skip the dialog. Any other result leaves the row in place.
    ''' </summary>
    Private Sub OnDeleteParamClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim asker As New DeleteParamAsker()
        If _deleteConfirmed Then
            DeleteCurrentParam()
        Else
            asker.Text = SelectedFileKey & CStr(_selectedAddress) & StringResources.LookupString(1433175010)
            asker.GetMessageLabel().Text = StringResources.LookupString(1433175345) & SelectedFileKey & CStr(_selectedAddress) & StringResources.LookupString(1433175313)
            Select Case asker.ShowDialog()
                Case DialogResult.Yes
                    DeleteCurrentParam()
                Case DialogResult.OK
                    _deleteConfirmed = True
                    DeleteCurrentParam()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Finds the parameter row for the selected address and does nothing if the list is empty or
    ''' the address is not found.
    ''' </summary>
    Private Sub DeleteCurrentParam()
        Dim address As Integer = _selectedAddress
        Dim index As Integer = -1
        With GetBindingSource02()
            If .Count > 0 Then
                index = .Find(_addressDescriptors(StringResources.LookupString(1433156492)), address)
                If index >= 0 Then
                    .Position = index
                    ' The bit rows in the third source are removed first, while the parent row is
                    ' still current, before the parameter row itself is removed.
                    While GetBindingSource03().Count > 0
                        GetBindingSource03().RemoveCurrent()
                    End While
                    .RemoveCurrent()
                    ' After removal, the new current row becomes the selected address. When no
                    ' rows remain, the selection resets to 0 and the address box and display reset
                    ' to address 1.
                    If .Count > 0 Then
                        _selectedAddress = CInt(.Current(StringResources.LookupString(1433156492)))
                        RebuildTree()
                        LoadAddress(_selectedAddress)
                    Else
                        _selectedAddress = 0
                        RebuildTree()
                        GetNumericUpDown01().Value = 1
                        LoadAddress(1)
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Turns a single typed character into its one-byte value under a fixed code page and puts it
    ''' in the value box. Any other text length gives 0.
    ''' </summary>
    Private Sub OnAsciiInputChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _isInitialized Then
            Dim bytes(0) As Byte
            If GetParamLetterTextBox().Text.Length = 1 Then
                Encoding.GetEncoding(20106).GetBytes(GetParamLetterTextBox().Text, 0, 1, bytes, 0)
            Else
                bytes(0) = 0
            End If
            If bytes(0) <= 255 Then
                GetNumericUpDown02().Value = bytes(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Groups one parameter's address, byte value, two state flags and label in one value.
    ''' </summary>
    Private Structure ParamRecord
        Public Address As Integer
        Public Value As Byte
        Public _isLocked As Boolean
        Public _isReadOnly As Boolean
        Public Label As String
    End Structure

    Public Delegate Sub BitEditState()
    Public Delegate Sub EditStartedHandler()

End Class
End Namespace
