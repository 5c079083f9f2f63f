' Manages the decoder catalogue screen. It binds a chain of BindingSources (manufacturers, then
' decoders, then parameters, then parameter bits) to the shared decoder DataSet, and keeps the
' programming tabs and the DCC/SX check buttons in step with the selected decoder. Loading runs on
' each BELREBEX.Ticked event and again whenever the data source manager reports changed data.
' Cloning and importing both merge XML into the DataSet with ReadXml, save the decoder's own XML
' file under AppDataRoot, and raise the data-changed event with LoadDecoders briefly unsubscribed.
' Editing rewrites the file through WriteDecoderTable, and every path ends by calling
' DecoderTable_PositionChanged as the common refresh.
Imports System.Xml

Friend NotInheritable Class DecoderManagerControl

  ''' <summary>
  ''' Session object taken at construction. Its Ticked event starts the data load, CountHandler
  ''' toggles the tabs, and its running state, ids, groups and levels are queried further down.
  ''' </summary>
  Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()
  ''' <summary>
  ''' Filled in LoadDecoders after the DataMembers are set. Every Find by ManufacturerId or
  ''' DecoderTypeId in this class goes through these two collections, so LoadDecoders has to have
  ''' run before any button handler uses them.
  ''' </summary>
  Private ManufacturerspropertyDescriptorCollection As System.ComponentModel.PropertyDescriptorCollection
  Private DecoderTablepropertyDescriptorCollection As System.ComponentModel.PropertyDescriptorCollection

  ''' <summary>
  ''' Only builds the designer controls; data binding waits for BELREBEX.Ticked.
  ''' </summary>
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

#Region "Initialisierungen"

  ''' <summary>
  ''' Runs on BELREBEX.Ticked. It loads the data before subscribing LoadDecoders to later data changes.
  ''' </summary>
  Private Sub InitActivations() Handles BELREBEX.Ticked
    ' Loads first, so the bindings exist before a data-changed callback can call LoadDecoders
    ' again. The registrations then make LoadDecoders rerun on every data change, and make the
    ' view refresh when the SX1 control resets.
    LoadDecoders()
    DecoderDataSetModule.DataSourceManager.AddDataChanged(New DecoderDataSetModule.DataSourceManager.DataChangedHandler(AddressOf LoadDecoders))
    Sx1ProgramControl.AddResetListener(New BitFlagEditor.ActionHandler(AddressOf Sx1ProgramControl_Reset))
  End Sub

  ''' <summary>
  ''' Rebinds every source to a freshly fetched DataSet. The two PositionChanged handlers are
  ''' detached during the rebinding, because setting DataSource, DataMember, Position and Sort can
  ''' raise PositionChanged against half-built bindings. They are reattached just before the final
  ''' explicit refresh.
  ''' </summary>
  Private Sub LoadDecoders()
    ' The DesignMode guard keeps the form designer away from the data module.
    If Not Me.DesignMode Then
      RemoveHandler ManufacturersBindingSource.PositionChanged, AddressOf ManufacturersBindingSource_PositionChanged
      RemoveHandler DecoderTableBindingSource.PositionChanged, AddressOf DecoderTable_PositionChanged
      DecoderData = DecoderDataSetModule.GetDecoderDataSet()
      ' Marks the freshly loaded rows as unchanged, so a later RejectChanges rolls back only to
      ' this point.
      DecoderData.AcceptChanges()
      ManufacturersBindingSource.DataSource = DecoderData
      ' Chained sources: each child's DataSource is its parent BindingSource, so the child lists
      ' only what belongs to the parent's current row. Moving the manufacturer refilters the
      ' decoders, and moving the decoder refilters the parameters and their bits.
      DecoderTableBindingSource.DataSource = ManufacturersBindingSource
      ParamTableBindingSource.DataSource = DecoderTableBindingSource
      ParamBitTableBindingSource.DataSource = ParamTableBindingSource
      ' These three bind directly to the DataSet and are not filtered.
      ' LoadDecoderTableBindingSource therefore sees every Decoder row of every manufacturer,
      ' which is why import and clone use it for duplicate checks and MoveLast.
      ParamCommonNamesBindingSource.DataSource = DecoderData
      ParamDisplayTypesBindingSource.DataSource = DecoderData
      LoadDecoderTableBindingSource.DataSource = DecoderData
      ManufacturersBindingSource.DataMember = "Manufacturers"
      DecoderTableBindingSource.DataMember = StringResources.LookupString(1433156242)
      ParamTableBindingSource.DataMember = StringResources.LookupString(1433156430)
      ParamBitTableBindingSource.DataMember = StringResources.LookupString(1433156807)
      ParamCommonNamesBindingSource.DataMember = "ParamCommonNames"
      ParamDisplayTypesBindingSource.DataMember = "ParamDisplayTypes"
      LoadDecoderTableBindingSource.DataMember = "Decoder"

      ' Taken only after DataMember is set, so the descriptors describe the Manufacturers rows and
      ' the decoder child rows respectively.
      ManufacturerspropertyDescriptorCollection = ManufacturersBindingSource.CurrencyManager.GetItemProperties
      DecoderTablepropertyDescriptorCollection = DecoderTableBindingSource.CurrencyManager.GetItemProperties

      ' Starts on the manufacturer whose ManufacturerId is 53 when that row exists. If Find
      ' returns -1, the default position is kept.
      Dim pos As Integer = ManufacturersBindingSource.Find(ManufacturerspropertyDescriptorCollection("ManufacturerId"), 53)
      If pos >= 0 Then
        ManufacturersBindingSource.Position = pos
      End If
      ' The sort is applied while both handlers are still detached, so reordering the decoders
      ' triggers no refresh of its own.
      DecoderTableBindingSource.Sort = StringResources.LookupString(1433176763)
      AddHandler ManufacturersBindingSource.PositionChanged, AddressOf ManufacturersBindingSource_PositionChanged
      AddHandler DecoderTableBindingSource.PositionChanged, AddressOf DecoderTable_PositionChanged
      DccProgramControl.InitializeEditState()
      ' This direct call performs the refresh that the detached handlers skipped during rebinding.
      DecoderTable_PositionChanged(Me, New EventArgs)
    End If
  End Sub

  Private Sub Sx1ProgramControl_Reset()
    ' Unregisters itself before refreshing. InitActivations registers it again on the next Ticked.
    Sx1ProgramControl.RemoveResetListener(New BitFlagEditor.ActionHandler(AddressOf Sx1ProgramControl_Reset))
    DecoderTable_PositionChanged(Me, New EventArgs)
  End Sub

  ''' <summary>
  ''' BELREBEX may raise this off the UI thread. Invoke waits until the tabs are updated.
  ''' </summary>
  Private Sub LockFormular() Handles BELREBEX.CountHandler
    If Me.InvokeRequired Then
      Me.Invoke(New MethodInvoker(AddressOf LockFormularInvoked))
    Else
      LockFormularInvoked()
    End If
  End Sub

  Private Sub LockFormularInvoked()
    ' The programming tabs are usable only while BELREBEX reports it is running. They start disabled.
    NavigatorTabs.Enabled = _
      BELREBEX.GetIsRunning()
  End Sub

  ''' <summary>
  ''' Acts only while the first check button (index 0) is selected. It walks the level-one ids and,
  ''' for the first id in group 1, 2, 4 or 5 whose level equals intAddress, selects that address in
  ''' LocoControl. For example, address 3 with a group-2 id at level 3 selects 3, while a group-3 id
  ''' at level 3 is skipped. No match, or an exception from the session calls, leaves the selection
  ''' unchanged.
  ''' </summary>
  Private Sub determineLocoForLowProgrammingAdress(ByVal intAddress As Integer)
    If CheckSet.CheckedIndex = 0 Then
      Try
        For Each i As Integer In BELREBEX.GetLevelOneIds()
          Select Case BELREBEX.GetGroup(i)
            Case 1, 2, 4, 5
              If BELREBEX.GetLevel(i) = intAddress Then
                LocoControl.SetSelectedValue(intAddress)
                Return
              End If
          End Select
        Next
        Return
      Catch ex As Exception
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Indexes 0 and 1 both show tab 0 and select a parameter set in the DCC control for the current
  ''' manufacturer and decoder; they differ only in the resource key passed. Index 2 shows tab 1 and
  ''' selects the decoder in the SX1 control. The IsLoaded/_isLoaded checks skip the selection until
  ''' those controls hold data. Current rows must exist for both sources.
  ''' </summary>
  Private Sub CheckSet_CheckedButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSet.CheckedButtonChanged
    Select Case CheckSet.CheckedIndex
      Case 0
        NavigatorTabs.SelectedIndex = 0
        If DccProgramControl.IsLoaded Then
          DccProgramControl.SelectParamByLetter(CInt(ManufacturersBindingSource.Current("ManufacturerId")), DecoderTableBindingSource.Current("DecoderTypeId").ToString, StringResources.LookupString(1433157120))
        End If
      Case 1
        NavigatorTabs.SelectedIndex = 0
        If DccProgramControl.IsLoaded Then
          DccProgramControl.SelectParamByLetter(CInt(ManufacturersBindingSource.Current("ManufacturerId")), DecoderTableBindingSource.Current("DecoderTypeId").ToString, StringResources.LookupString(1433159302))
        End If
      Case 2
        NavigatorTabs.SelectedIndex = 1
        If Sx1ProgramControl._isLoaded Then
          Sx1ProgramControl.SelectByKey(DecoderTableBindingSource.Current("DecoderTypeId").ToString)
        End If
    End Select
  End Sub

  Private Sub LocoControl_ValueSelected(ByVal index As Integer) Handles LocoControl.ValueSelected
  End Sub

  ''' <summary>
  ''' Forwards to the decoder refresh, so a manufacturer change updates the buttons and tabs for
  ''' whichever decoder is now current in the refiltered list.
  ''' </summary>
  Private Sub ManufacturersBindingSource_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    DecoderTable_PositionChanged(Me, e)
  End Sub

  ''' <summary>
  ''' Expects a current decoder row. With an empty decoder list Current is Nothing and nothing is
  ''' updated.
  ''' </summary>
  Private Sub DecoderTable_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim ActivationDCC As Boolean
    Dim Activation As Boolean = False
    If DecoderTableBindingSource.Current Is Nothing Then Return
    ' Set after the Nothing check, so the early return never leaves the wait cursor on.
    Application.UseWaitCursor = True
    Dim ActivationSX1 As Boolean
    Dim DecoderHasCVAddress As Boolean

    ' ManualProgOnly decoders can't be edited, deleted or exported, so those buttons are hidden.
    ' ManualProgOnly = True gives Activation = False.
    Activation = Not CBool(DecoderTableBindingSource.Current("ManualProgOnly"))
    Me.EditDecoderButton.Visible = Activation
    Me.DeleteDecoderButton.Visible = Activation
    Me.ExportButton.Visible = Activation

    ActivationDCC = CBool(DecoderTableBindingSource.Current("DCC"))
    ' The Sx2 button shows when any of three flag columns is true. CBool on DBNull throws
    ' InvalidCastException, so these columns, like DCC and ManualProgOnly, need non-null values.
    DecoderHasCVAddress = CBool(DecoderTableBindingSource.Current(StringResources.LookupString(1433156191))) _
      Or CBool(DecoderTableBindingSource.Current(StringResources.LookupString(1433155985)) Or CBool(DecoderTableBindingSource.Current(StringResources.LookupString(1433156143))))
    ActivationSX1 = CBool(DecoderTableBindingSource.Current(StringResources.LookupString(1433156019)))

    Me.DccCheckButton.Visible = ActivationDCC
    Me.Sx2CheckButton.Visible = DecoderHasCVAddress
    Me.Sx1CheckButton.Visible = ActivationSX1

    ' Keeps the SX1 control positioned on this decoder even while another tab is shown.
    If ActivationSX1 And Sx1ProgramControl._isLoaded Then
      Sx1ProgramControl.SelectByKey(DecoderTableBindingSource.Current("DecoderTypeId").ToString)
    End If

    ' Ident decides which check button is pre-selected and which resource key the DCC control
    ' selects by. For example, Ident "SX1" with any CV-address flag true picks Sx2 and the second
    ' key, and without those flags it picks Sx1. An Ident matching no case leaves the check
    ' buttons unchanged.
    Select Case DecoderTableBindingSource.Current("Ident").ToString
      Case "DCC"
        If DccProgramControl.IsLoaded Then
          DccProgramControl.SelectParamByLetter(CInt(ManufacturersBindingSource.Current("ManufacturerId")), DecoderTableBindingSource.Current("DecoderTypeId").ToString, StringResources.LookupString(1433157120))
        End If
        Me.DccCheckButton.Checked = True
      Case "SX1"
        If DecoderHasCVAddress Then
          If DccProgramControl.IsLoaded Then
            DccProgramControl.SelectParamByLetter(CInt(ManufacturersBindingSource.Current("ManufacturerId")), DecoderTableBindingSource.Current("DecoderTypeId").ToString, StringResources.LookupString(1433159302))
          End If
          Me.Sx2CheckButton.Checked = True
        Else
          Me.Sx1CheckButton.Checked = True
        End If
      Case "SX2", StringResources.LookupString(1433156143)
        If DccProgramControl.IsLoaded Then
          DccProgramControl.SelectParamByLetter(CInt(ManufacturersBindingSource.Current("ManufacturerId")), DecoderTableBindingSource.Current("DecoderTypeId").ToString, StringResources.LookupString(1433159302))
        End If
        Me.Sx2CheckButton.Checked = True
    End Select

    Application.UseWaitCursor = False
  End Sub

  ''' <summary>
  ''' Clones the current decoder under a new GUID and a name the user types. An empty result, which
  ''' is also what InputBox returns on Cancel, does nothing.
  ''' </summary>
  Private Sub CopyFromTemplateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyFromTemplateButton.Click
    Dim guidValue As System.Guid
    Dim NewGuid As System.Guid
    Dim ManufTemplId As Integer
    Dim NewDecoder As String = InputBox("Neuen Decoder anlegen", "Name für den Decoder eingeben")
    Dim li As Integer
    If NewDecoder <> String.Empty Then
      guidValue = CType(DecoderTableBindingSource.Current("DecoderTypeId"), System.Guid)
      ' The template's manufacturer is remembered because the data-changed notification below can
      ' move the manufacturer position.
      ManufTemplId = CInt(DecoderTableBindingSource.Current("Manufacturer"))
      NewGuid = System.Guid.NewGuid()
      ' CloneDecoderEntry has already merged, saved and accepted the new rows, so only the
      ' notification and the repositioning remain.
      If CloneDecoderEntry(guidValue.ToString, NewGuid.ToString, NewDecoder) Then
        ' LoadDecoders is taken off the listener list while the change is raised, so this control
        ' keeps its current DataSet and bindings. It is added back straight afterwards.
        DecoderDataSetModule.DataSourceManager.RemoveDataChanged(New DecoderDataSetModule.DataSourceManager.DataChangedHandler(AddressOf LoadDecoders))
        Startup.GetDataStore().RaiseDataChanged()
        DecoderDataSetModule.DataSourceManager.AddDataChanged(New DecoderDataSetModule.DataSourceManager.DataChangedHandler(AddressOf LoadDecoders))
        ' The selection is restored manufacturer first, which refilters the decoder list so the
        ' new GUID can be found in it.
        li = ManufacturersBindingSource.Find(ManufacturerspropertyDescriptorCollection("ManufacturerId"), ManufTemplId)
        If li >= 0 Then
          ManufacturersBindingSource.Position = li
        End If
        li = DecoderTableBindingSource.Find(DecoderTablepropertyDescriptorCollection("DecoderTypeId"), NewGuid.ToString)
        If li >= 0 Then
          DecoderTableBindingSource.Position = li
        End If
        MsgBox(StringResources.LookupString(1433176927) & NewDecoder & StringResources.LookupString(1433176912), MsgBoxStyle.Information, StringResources.LookupString(1433179562))
      Else
        MsgBox("Die Vervielfältigung des Decoders wurde abgebrochen oder der Name wurde bereits vergeben.", MsgBoxStyle.Critical, StringResources.LookupString(1433179562))
      End If
    End If
  End Sub

  ''' <summary>
  ''' While the DCC control is in edit mode, every control that could change the selected decoder or
  ''' its data is disabled. UnLockDecoders re-enables the same ten controls.
  ''' </summary>
  Private Sub LockDecoders() Handles DccProgramControl.EnteringEditMode
    ManufacturerComboBox.Enabled = False
    TypeComboBox.Enabled = False
    Me.CopyFromTemplateButton.Enabled = False
    Me.EditDecoderButton.Enabled = False
    Me.DeleteDecoderButton.Enabled = False
    Me.ImportButton.Enabled = False
    Me.ExportButton.Enabled = False
    Me.DccCheckButton.Enabled = False
    Me.Sx2CheckButton.Enabled = False
    Me.Sx1CheckButton.Enabled = False
  End Sub

  Private Sub UnLockDecoders() Handles DccProgramControl.ExitingEditMode
    ManufacturerComboBox.Enabled = True
    TypeComboBox.Enabled = True
    Me.CopyFromTemplateButton.Enabled = True
    Me.EditDecoderButton.Enabled = True
    Me.DeleteDecoderButton.Enabled = True
    Me.ImportButton.Enabled = True
    Me.ExportButton.Enabled = True
    Me.DccCheckButton.Enabled = True
    Me.Sx2CheckButton.Enabled = True
    Me.Sx1CheckButton.Enabled = True
  End Sub

#End Region

  ''' <summary>
  ''' Removes the decoder's XML file and then its rows. Only decoders not flagged ManualProgOnly can
  ''' be deleted, and only after a Yes answer.
  ''' </summary>
  Private Sub DeleteDecoderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDecoderButton.Click
    Dim filename As String
    Dim answer As MsgBoxResult
    Dim test As System.Exception

    If CBool(DecoderTableBindingSource.Current("ManualProgOnly")) = False Then

      answer = MsgBox("Sind Sie sicher das sie den Decoder (""" & DecoderTableBindingSource.Current("Name") & _
                                                                              """) wirklich löschen wollen?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, StringResources.LookupString(1433179562))
      If answer = MsgBoxResult.Yes Then

        ' The path is AppDataRoot, then a resource subpath, then the row's Filename2.
        filename = CStr(Startup.AppDataRoot & StringResources.LookupString(1433161420) & DecoderTableBindingSource.Current("Filename2"))
        Try
          ' If File.Delete throws, the row removal below is skipped and only the message appears.
          ' A file that is missing from an existing folder does not throw, so its rows are still
          ' removed.
          IO.File.Delete(filename)

          'Löschen der Beziehung, da mit sonst ON DELETE CASCADE
          'SQL - Statement bearbeitet werden muss
          While Me.ParamTableBindingSource.Count > 0
            ' MoveLast on the parameter source makes the bit source list exactly that parameter's
            ' bits. They are all removed before the parameter itself, and the outer loop repeats
            ' until the decoder has no parameters left.
            Me.ParamTableBindingSource.MoveLast()
            While Me.ParamBitTableBindingSource.Count > 0
              Me.ParamBitTableBindingSource.MoveLast()
              Me.ParamBitTableBindingSource.RemoveCurrent()
            End While
            Me.ParamTableBindingSource.RemoveCurrent()
          End While
          Me.ParamBitTableBindingSource.EndEdit()
          Me.ParamTableBindingSource.EndEdit()

          DecoderTableBindingSource.RemoveCurrent()
          DecoderTableBindingSource.EndEdit()
        Catch test
          MsgBox("Datei konnte nicht aus dem Speicher entfernt werden!", MsgBoxStyle.Critical, StringResources.LookupString(1433179562))
        End Try
        ' Runs whether or not the delete succeeded, committing whichever removals already
        ' happened.
        DecoderData.AcceptChanges()

        ' After the refresh, the explicit call updates the buttons for the decoder that is now
        ' current. The unfiltered source is refreshed too, since it lists every decoder.
        DecoderTableBindingSource.CurrencyManager.Refresh()
        DecoderTable_PositionChanged(Me, New EventArgs)
        Me.LoadDecoderTableBindingSource.CurrencyManager.Refresh()
      End If

    End If
  End Sub

  ''' <summary>
  ''' Imports a decoder XML file chosen in the dialog. Validation is a chain of steps guarded by
  ''' LoadItOkFlag: a failing step shows a message and the later steps are skipped. A failed import
  ''' ends in RejectChanges. The decoder PositionChanged handler stays detached for the whole import
  ''' and is reattached at the end, even after an exception.
  ''' </summary>
  Private Sub ImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportButton.Click
    Dim Answer As DialogResult
    Dim list As XmlNodeList
    Dim node As XmlNode
    Dim DecoderPlace As Integer
    Dim Mfr As Integer
    Dim clCount As Integer

    Answer = Me.ImportDecoderDialog.ShowDialog()
    If Answer = Windows.Forms.DialogResult.OK Then
      RemoveHandler DecoderTableBindingSource.PositionChanged, AddressOf DecoderTable_PositionChanged
      ' Accepting first means RejectChanges on failure discards only rows added by this import.
      Me.DecoderData.AcceptChanges()

      Try
        Dim doc As New XmlDocument
        ' With no resolver, loading the document does not fetch external DTDs or entities.
        doc.XmlResolver = Nothing
        ' A random placeholder, overwritten below with the file's own DecoderTypeId text.
        Dim KeyFilename As System.Guid = System.Guid.NewGuid()
        Dim GuidAsText As String = KeyFilename.ToString
        Dim Mfr_name As String = String.Empty
        Dim LoadItOkFlag As Boolean = False
        Dim FromFileInfo As New IO.FileInfo(Me.ImportDecoderDialog.FileName)

        Try
          doc.Load(FromFileInfo.FullName)
          LoadItOkFlag = True
          ' Profile-specific fields in the file are removed before validation, so the imported row
          ' later receives the column defaults instead.
          For Each contextnodepath As String In Startup.ProfileKeyNames
            Do
              ' manchmal gibt es mehrere - macht aber nichts, denn
              ' beim nächsten Aurufen wird das "nächste" Element entfernt
              list = doc.GetElementsByTagName(contextnodepath)
              If list.Count = 0 Then Exit Do
              For Each node In list
                node.ParentNode.RemoveChild(node)
                Exit For
              Next
            Loop
          Next
        Catch ex As Exception
          LoadItOkFlag = False
          LogCore.FileLogWriter.WriteEntry("ImportDecoder -> internal -> " & ex.Message.ToString)
          If ex.InnerException IsNot Nothing Then
            LogCore.FileLogWriter.WriteEntry("ImportDecoder -> internal -> " & ex.InnerException.ToString)
          End If
          MsgBox(ex.Message.ToString)
        End Try

        If LoadItOkFlag Then
          ' Exactly one DecoderTypeId must exist, it must parse as a GUID, and it must not already
          ' be in the full decoder list. An unknown id reaches Continue For and leaves the flag
          ' true. A duplicate, an unparsable value or a count other than one shows a message and
          ' aborts.
          list = doc.GetElementsByTagName("DecoderTypeId")
          If list.Count = 1 Then
            For Each node In list
              GuidAsText = node.InnerText
              If Guid.TryParse(GuidAsText, KeyFilename) Then
                If Me.LoadDecoderTableBindingSource.Find(DecoderTablepropertyDescriptorCollection("DecoderTypeId"), GuidAsText) < 0 Then
                  Continue For
                End If
                MsgBox(StringResources.LookupString(1433177303), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
                LoadItOkFlag = False
                Exit For
              End If
              MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
              LoadItOkFlag = False
              Exit For
            Next
          Else
            MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
            LoadItOkFlag = False
          End If
        End If

        If LoadItOkFlag Then
          ' Exactly one Manufacturer element is allowed, and its value must match an existing
          ' ManufacturerId. DecoderPlace keeps that manufacturer's position for restoring the
          ' selection later, and Mfr_name feeds the final message. CInt on non-numeric text throws
          ' and is caught by the outer handler.
          list = doc.GetElementsByTagName("Manufacturer")
          If list.Count = 1 Then
            For Each node In list
              Mfr = CInt(node.InnerText)
              DecoderPlace = Me.ManufacturersBindingSource.Find(ManufacturerspropertyDescriptorCollection("ManufacturerId"), Mfr)
              If DecoderPlace < 0 Then
                MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
                LoadItOkFlag = False
                Exit For
              End If
              Mfr_name = CStr(Me.ManufacturersBindingSource(DecoderPlace)("Name"))
            Next
          Else
            MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
            LoadItOkFlag = False
          End If
        End If

        If LoadItOkFlag Then
          ' Every parameter element must belong to the imported decoder. The text has to equal the
          ' DecoderTypeId text exactly, so a case difference fails.
          list = doc.GetElementsByTagName("ParamGroupTypeID")
          For Each node In list
            If node.InnerText <> GuidAsText Then
              MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
              LoadItOkFlag = False
              Exit For
            End If
          Next
        End If

        ' For the three resource-named tags, values are clamped to 0–255: -4 becomes "0", 300
        ' becomes "255" and 17 stays. Non-numeric text fails the import. Once the flag is false,
        ' the remaining tag names are skipped.
        For Each item As String In New String() {StringResources.LookupString(1433147260), StringResources.LookupString(1433147208), StringResources.LookupString(1433147220)}
          If LoadItOkFlag Then
            'bereich=0-255
            list = doc.GetElementsByTagName(item)
            For Each node In list
              Try
                clCount = CInt(node.InnerText)
                If clCount < 0 Then
                  node.InnerText = "0"
                  Continue For
                ElseIf clCount > 255 Then
                  node.InnerText = "255"
                End If
              Catch ex As Exception
                MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
                LoadItOkFlag = False
              End Try
            Next
          End If
        Next

        If LoadItOkFlag Then
          Try
            Dim nodeReader As New XmlNodeReader(doc)
            ' IgnoreSchema merges the document's rows into the existing tables. Elements with no
            ' matching table or column are dropped rather than added to the schema.
            Me.DecoderData.ReadXml(nodeReader, XmlReadMode.IgnoreSchema)
            LoadItOkFlag = True
          Catch ex As Exception
            MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
            LoadItOkFlag = False
          End Try
        End If

        If LoadItOkFlag Then
          ' Relies on the imported decoder row being last in the unfiltered list. Its profile
          ' columns are then reset to their column defaults.
          Me.LoadDecoderTableBindingSource.MoveLast()
          For Each item As String In Startup.ProfileKeyNames
            If Me.DecoderData.GetParamTable().Columns.Contains(item) Then
              Me.LoadDecoderTableBindingSource.Current(item) = Me.DecoderData.GetParamTable().Columns(item).DefaultValue
            End If
          Next

          ' The cleaned document (profile fields stripped, values clamped) is saved as the
          ' upper-cased GUID plus ".xml", and Filename2 points the row at that file.
          doc.Save(Startup.AppDataRoot & StringResources.LookupString(1433161420) & UCase(LoadDecoderTableBindingSource.Current("DecoderTypeId").ToString) & ".xml")
          LoadDecoderTableBindingSource.Current("Filename2") = UCase(LoadDecoderTableBindingSource.Current("DecoderTypeId").ToString) & ".xml"
          LoadDecoderTableBindingSource.Current("ManualProgOnly") = False
          LoadDecoderTableBindingSource.Current("ProgTrackOnly") = False
          ' Every imported decoder gets these fixed settings: both programming-restriction flags
          ' cleared, MaxProgramTime 100, and one resource-named column emptied.
          LoadDecoderTableBindingSource.Current("MaxProgramTime") = 100
          LoadDecoderTableBindingSource.Current(StringResources.LookupString(1433147343)) = String.Empty
          LoadDecoderTableBindingSource.EndEdit()
          DecoderData.AcceptChanges()
          LoadDecoderTableBindingSource.CurrencyManager.Refresh()
          Me.DecoderTableBindingSource.CurrencyManager.Refresh()
          ' Same listener swap as in the clone path, so LoadDecoders does not rebuild the bindings
          ' during the notification.
          DecoderDataSetModule.DataSourceManager.RemoveDataChanged(New DecoderDataSetModule.DataSourceManager.DataChangedHandler(AddressOf LoadDecoders))
          Startup.GetDataStore().RaiseDataChanged()
          DecoderDataSetModule.DataSourceManager.AddDataChanged(New DecoderDataSetModule.DataSourceManager.DataChangedHandler(AddressOf LoadDecoders))
          ' The manufacturer is restored first so the decoder child list contains the imported
          ' decoder. Then both decoder sources move to it by GUID. The manufacturer check passed
          ' earlier, so DecoderPlace is a valid position here.
          Me.ManufacturersBindingSource.Position = DecoderPlace

          DecoderPlace = Me.LoadDecoderTableBindingSource.Find(DecoderTablepropertyDescriptorCollection("DecoderTypeId"), GuidAsText)
          Me.LoadDecoderTableBindingSource.Position = DecoderPlace
          DecoderPlace = Me.DecoderTableBindingSource.Find(DecoderTablepropertyDescriptorCollection("DecoderTypeId"), GuidAsText)
          Me.DecoderTableBindingSource.Position = DecoderPlace

          ' The decoder handler is still detached at this point, so the refresh has to be called
          ' directly.
          DecoderTable_PositionChanged(Me, New EventArgs)
          MsgBox(StringResources.LookupString(1433176927) & Mfr_name & StringResources.LookupString(1433161323) & Me.DecoderTableBindingSource.Current("Name") & StringResources.LookupString(1433177421), MsgBoxStyle.Information, StringResources.LookupString(1433179562))
        Else
          ' verwirft die, wegen unsauberer Datenbasis, änderungen an dieser Tabelle
          Me.DecoderData.RejectChanges()
        End If
      Catch exception As Exception
        ' Any unexpected exception, such as a non-numeric Manufacturer, rolls back the changes not
        ' yet accepted.
        Me.DecoderData.RejectChanges()
        MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
      End Try
      AddHandler DecoderTableBindingSource.PositionChanged, AddressOf DecoderTable_PositionChanged
    End If
  End Sub

  ''' <summary>
  ''' Copies the decoder's stored XML file to a user-chosen path, overwriting any existing target.
  ''' The suggested name is "&lt;manufacturer&gt;-&lt;decoder&gt;.xml" with the listed characters
  ''' removed; "Straße" and "A/B" give "Strae-AB.xml". Any failure shows a single message.
  ''' </summary>
  Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
    Dim currentDecoderType As String
    Dim NewFileName As String
    Dim outFileName As String
    Dim answer As DialogResult
    Dim test As Exception

    currentDecoderType = CStr(Me.ManufacturersBindingSource.Current("Name") & "-" & Me.DecoderTableBindingSource.Current("Name"))
    NewFileName = System.Text.RegularExpressions.Regex.Replace(currentDecoderType, "[/:*?ÄÖÜß""<>|]", String.Empty) + ".xml"

    ExportDecoderDialog.FileName = NewFileName

    answer = ExportDecoderDialog.ShowDialog
    If answer = Windows.Forms.DialogResult.OK Then
      Try
        outFileName = CStr(Startup.AppDataRoot & StringResources.LookupString(1433161420) & Me.DecoderTableBindingSource.Current("Filename2"))
        IO.File.Copy(outFileName, ExportDecoderDialog.FileName, True)
      Catch test
        MsgBox("Exportieren der Decoderdaten fehlgeschlagen", MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Filename2 and DecoderTypeId are captured before the edit dialog runs. After OK, the old file
  ''' is deleted with errors ignored, pending edits are ended, and WriteDecoderTable rebuilds the
  ''' file from the in-memory rows under the captured id.
  ''' </summary>
  Private Sub EditDecoderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDecoderButton.Click
    Dim edf As New SYNOLIA.KEditDecoderDialog(Me.ManufacturersBindingSource, Me.DecoderTableBindingSource)
    Dim test As Exception
    Dim answer As DialogResult
    Dim OldNewCodeFormatID As String
    Dim OldFullNewCodeFormatID As String

    OldNewCodeFormatID = CStr(Me.DecoderTableBindingSource.Current("Filename2"))
    OldFullNewCodeFormatID = Me.DecoderTableBindingSource.Current("DecoderTypeId").ToString

    answer = edf.ShowDialog()
    If answer = Windows.Forms.DialogResult.OK Then

      Me.DecoderTableBindingSource.CurrencyManager.Refresh()
      Try
        IO.File.Delete(Startup.AppDataRoot & StringResources.LookupString(1433161420) & OldNewCodeFormatID)
      Catch test
      End Try
      Me.DecoderTableBindingSource.EndEdit()
      Me.ParamTableBindingSource.EndEdit()
      Me.ParamBitTableBindingSource.EndEdit()

      Me.WriteDecoderTable(OldFullNewCodeFormatID)

      DecoderTable_PositionChanged(Me, New EventArgs)

    End If

  End Sub

  ''' <summary>
  ''' Builds a separate DecoderDataSet for one decoder and saves it as the upper-cased id plus
  ''' ".xml". Lookup tables are filled from the database at QuotedRootPath. The decoder row, its
  ''' parameter rows and their bit rows are copied from the in-memory binding sources.
  ''' </summary>
  Friend Sub WriteDecoderTable(ByVal StrDecoderTypeID As String)
    Dim dt As New SYNOLIA.DecoderDataSet
    Dim decoderAdapter3 As New DecoderTableAdapter3
    Dim decoderAdapter As New DecoderTableAdapter
    Dim paramBitAdapter As New ParamBitTableAdapter
    Dim paramGroupsAdapter As New ParamGroupsTableAdapter
    Dim displayTypesAdapter As New ParamDisplayTypesTableAdapter
    Dim decoderAdapter2 As New DecoderTableAdapter2
    Dim ms As New IO.MemoryStream
    Dim dx As New XmlDocument
    Dim dr As DataRow
    Dim drV As DataRowView
    Dim intpos As Integer
    Dim mfr As Integer
    Dim mfrpos As Integer
    Dim decoderName As String
    Dim mfrName As String
    Dim oldPosition As Integer
    Dim str As String
    Dim nl As XmlNodeList
    Dim xn As XmlNode

    ' Neither Find result is checked, so the id must be in the current decoder list and its
    ' manufacturer must be present.
    intpos = Me.DecoderTableBindingSource.Find(DecoderTablepropertyDescriptorCollection("DecoderTypeId"), StrDecoderTypeID)
    mfr = CInt(Me.DecoderTableBindingSource(intpos)("Manufacturer"))
    mfrpos = Me.ManufacturersBindingSource.Find(ManufacturerspropertyDescriptorCollection("ManufacturerId"), mfr)
    decoderName = CStr(Me.DecoderTableBindingSource(intpos)("Name"))
    mfrName = CStr(Me.ManufacturersBindingSource(mfrpos)("Name"))
    decoderName = System.Text.RegularExpressions.Regex.Replace(decoderName, "[/:*?ÄÖÜß""<>|]", String.Empty)
    mfrName = System.Text.RegularExpressions.Regex.Replace(mfrName, "[/:*?ÄÖÜß""<>|]", String.Empty)

    ' Only the three adapters used by the Fill calls below get the database path.
    paramGroupsAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
    displayTypesAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
    decoderAdapter2.EnsureConnection().ConnectionString = Startup.QuotedRootPath
    decoderAdapter3.GetConnection().ConnectionString = String.Empty
    decoderAdapter.GetConnection().ConnectionString = String.Empty
    paramBitAdapter.GetConnection().ConnectionString = String.Empty
    paramGroupsAdapter.Fill(dt.GetScriptTable())
    displayTypesAdapter.Fill(dt.GetParamDisplayTypesTable())
    decoderAdapter2.Fill2(dt.GetValueTable())

    oldPosition = Me.DecoderTableBindingSource.Position
    For Each drV In Me.DecoderTableBindingSource
      ' Both sides are upper-cased, so ids that differ only in letter case still match.
      If UCase(drV("DecoderTypeId").ToString) = UCase(StrDecoderTypeID) Then
        dr = drV.Row
        dt.GetParamTable().ImportRow(dr)
      End If
    Next
    Me.DecoderTableBindingSource.Position = oldPosition

    oldPosition = Me.ParamTableBindingSource.Position
    For Each drV In Me.ParamTableBindingSource
      If UCase(drV("ParamGroupTypeID").ToString) = UCase(StrDecoderTypeID) Then
        dr = drV.Row
        dt.GetParamValueTable().ImportRow(dr)
      End If
    Next
    ' Steps through every parameter. Because the bit source is its child, each step exposes that
    ' parameter's bits, which are copied when their ParamGroupTypeID matches. Count iterations
    ' visit each parameter once.
    With Me.ParamTableBindingSource
      .MoveFirst()
      For i As Integer = 1 To .Count
        For Each drV In Me.ParamBitTableBindingSource
          If UCase(drV("ParamGroupTypeID").ToString) = UCase(StrDecoderTypeID) Then
            dr = drV.Row
            dt.GetScriptParamTable().ImportRow(dr)
          End If
        Next
        .MoveNext()
      Next
    End With
    Me.ParamTableBindingSource.Position = oldPosition

    ' The round trip through a MemoryStream turns the DataSet into an XmlDocument, so elements can
    ' be removed by tag name.
    dt.WriteXml(ms, XmlWriteMode.IgnoreSchema)
    ms.Seek(0, IO.SeekOrigin.Begin)
    dx.Load(ms)

    For Each str In Startup.ProfileKeyNames
      Do
        ' manchmal gibt es mehrere - macht aber nichts, denn
        ' beim nächsten Aurufen wird das "nächste" Element entfernt
        nl = dx.GetElementsByTagName(str)
        If nl.Count = 0 Then Exit Do
        For Each xn In nl
          xn.ParentNode.RemoveChild(xn)
          Exit For
        Next
      Loop
    Next
    ' The declaration goes before the root element, with its version taken from resources and
    ' standalone set to "yes".
    dx.InsertBefore(dx.CreateXmlDeclaration(StringResources.LookupString(1433161440), Nothing, "yes"), dx.DocumentElement)
    dx.Save(Startup.AppDataRoot & StringResources.LookupString(1433161420) & UCase(StrDecoderTypeID) & ".xml")
  End Sub

  ''' <summary>
  ''' Extracts the template decoder the same way WriteDecoderTable does, then rewrites the copy.
  ''' Name elements equal to the template's name get the cleaned new name, and every DecoderTypeId
  ''' and ParamGroupTypeID element gets the new id. The copy is merged into DecoderData and saved as
  ''' the upper-cased new id plus ".xml". Returns False when ReadXml throws; other exceptions reach
  ''' the caller.
  ''' </summary>
  Friend Function CloneDecoderEntry(ByVal strGUID As String, ByVal strNewGUid As String, ByVal newName As String) As Boolean
    Dim dt As New SYNOLIA.DecoderDataSet
    Dim decoderAdapter3 As New DecoderTableAdapter3
    Dim decoderAdapter As New DecoderTableAdapter
    Dim paramBitAdapter As New ParamBitTableAdapter
    Dim paramGroupsAdapter As New ParamGroupsTableAdapter
    Dim displayTypesAdapter As New ParamDisplayTypesTableAdapter
    Dim decoderAdapter2 As New DecoderTableAdapter2
    Dim ms As New IO.MemoryStream
    Dim dx As New XmlDocument
    Dim success As Boolean = False
    Dim dr As DataRow
    Dim drV As DataRowView
    Dim intpos As Integer
    Dim mfr As Integer
    Dim mfrpos As Integer
    Dim cleanName As String
    Dim mfrName As String
    Dim oldPosition As Integer
    Dim str As String
    Dim nl As XmlNodeList
    Dim xn As XmlNode

    intpos = Me.DecoderTableBindingSource.Find(DecoderTablepropertyDescriptorCollection("DecoderTypeId"), strGUID)
    mfr = CInt(Me.DecoderTableBindingSource(intpos)("Manufacturer"))
    mfrpos = Me.ManufacturersBindingSource.Find(ManufacturerspropertyDescriptorCollection("ManufacturerId"), mfr)
    cleanName = newName
    mfrName = CStr(Me.ManufacturersBindingSource(mfrpos)("Name"))
    ' The same character filter as export, so "New/Decoder?" becomes "NewDecoder".
    cleanName = System.Text.RegularExpressions.Regex.Replace(cleanName, "[/:*?ÄÖÜß""<>|]", String.Empty)
    mfrName = System.Text.RegularExpressions.Regex.Replace(mfrName, "[/:*?ÄÖÜß""<>|]", String.Empty)

    paramGroupsAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
    displayTypesAdapter.GetConnection().ConnectionString = Startup.QuotedRootPath
    decoderAdapter2.EnsureConnection().ConnectionString = Startup.QuotedRootPath
    decoderAdapter3.GetConnection().ConnectionString = String.Empty
    decoderAdapter.GetConnection().ConnectionString = String.Empty
    paramBitAdapter.GetConnection().ConnectionString = String.Empty
    paramGroupsAdapter.Fill(dt.GetScriptTable())
    displayTypesAdapter.Fill(dt.GetParamDisplayTypesTable())
    decoderAdapter2.Fill2(dt.GetValueTable())

    oldPosition = Me.DecoderTableBindingSource.Position
    For Each drV In Me.DecoderTableBindingSource
      If UCase(drV("DecoderTypeId").ToString) = UCase(strGUID) Then
        dr = drV.Row
        dt.GetParamTable().ImportRow(dr)
      End If
    Next
    Me.DecoderTableBindingSource.Position = oldPosition

    oldPosition = Me.ParamTableBindingSource.Position
    For Each drV In Me.ParamTableBindingSource
      If UCase(drV("ParamGroupTypeID").ToString) = UCase(strGUID) Then
        dr = drV.Row
        dt.GetParamValueTable().ImportRow(dr)
      End If
    Next
    With Me.ParamTableBindingSource
      .MoveFirst()
      For i As Integer = 1 To .Count
        For Each drV In Me.ParamBitTableBindingSource
          If UCase(drV("ParamGroupTypeID").ToString) = UCase(strGUID) Then
            dr = drV.Row
            dt.GetScriptParamTable().ImportRow(dr)
          End If
        Next
        .MoveNext()
      Next
    End With
    Me.ParamTableBindingSource.Position = oldPosition

    dt.WriteXml(ms, XmlWriteMode.IgnoreSchema)
    ms.Seek(0, IO.SeekOrigin.Begin)
    dx.Load(ms)

    For Each str In Startup.ProfileKeyNames
      Do
        ' manchmal gibt es mehrere - macht aber nichts, denn
        ' beim nächsten Aurufen wird das "nächste" Element entfernt
        nl = dx.GetElementsByTagName(str)
        If nl.Count = 0 Then Exit Do
        For Each xn In nl
          xn.ParentNode.RemoveChild(xn)
          Exit For
        Next
      Loop
    Next
    ' Only elements whose text equals the template's name are renamed; a parameter Name with
    ' different text is left untouched.
    nl = dx.GetElementsByTagName("Name")
    For Each xn In nl
      If xn.InnerText = Me.DecoderTableBindingSource(intpos)("Name") Then
        xn.InnerText = cleanName
      End If
    Next
    nl = dx.GetElementsByTagName("DecoderTypeId")
    For Each xn In nl
      xn.InnerText = strNewGUid
    Next
    nl = dx.GetElementsByTagName("ParamGroupTypeID")
    For Each xn In nl
      xn.InnerText = strNewGUid
    Next
    Try
      Dim nr As New XmlNodeReader(dx)
      ' The copied rows join the live tables. Any exception from the merge shows a message and
      ' makes the function return False.
      Me.DecoderData.ReadXml(nr, XmlReadMode.IgnoreSchema)
      success = True
    Catch ex As Exception
      MsgBox(StringResources.LookupString(1433177235), MsgBoxStyle.Exclamation, StringResources.LookupString(1433179562))
      success = False
    End Try
    If success Then
      ' As in the import, the new row is taken to be last in the unfiltered list, and its profile
      ' columns get the column defaults.
      Me.LoadDecoderTableBindingSource.MoveLast()
      For Each Dstr As String In Startup.ProfileKeyNames
        If Me.DecoderData.GetParamTable().Columns.Contains(Dstr) Then
          Me.LoadDecoderTableBindingSource.Current(Dstr) = Me.DecoderData.GetParamTable().Columns(Dstr).DefaultValue
        End If
      Next

      dx.InsertBefore(dx.CreateXmlDeclaration(StringResources.LookupString(1433161440), Nothing, "yes"), dx.DocumentElement)
      dx.Save(Startup.AppDataRoot & StringResources.LookupString(1433161420) & UCase(strNewGUid) & ".xml")
      ' Name is also set on the row directly, so it holds cleanName even if no Name element
      ' matched above.
      Me.LoadDecoderTableBindingSource.Current("Name") = cleanName
      Me.LoadDecoderTableBindingSource.Current("Filename2") = UCase(strNewGUid) & ".xml"
      Me.LoadDecoderTableBindingSource.Current("ManualProgOnly") = False
      Me.LoadDecoderTableBindingSource.Current("ProgTrackOnly") = False
      Me.LoadDecoderTableBindingSource.Current("MaxProgramTime") = 100
      Me.LoadDecoderTableBindingSource.Current(StringResources.LookupString(1433147343)) = String.Empty
      Me.LoadDecoderTableBindingSource.EndEdit()
      Me.DecoderData.AcceptChanges()
      Me.LoadDecoderTableBindingSource.CurrencyManager.Refresh()
      Me.DecoderTableBindingSource.CurrencyManager.Refresh()
    End If
    Return success
  End Function

  Private Sub MainPanel_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainPanel.SizeChanged
    ' Hides LocoControl when its right edge would pass the panel width. With X 400 and width 250,
    ' the edge is at 650, so a 600-wide panel hides it.
    If Me.LocoControl.Location.X + Me.LocoControl.Width > Me.MainPanel.Width Then
      Me.LocoControl.Visible = False
    Else
      Me.LocoControl.Visible = True
    End If
  End Sub

  ''' <summary>
  ''' After OK, selects the manufacturer and decoder reported by the detection dialog.
  ''' </summary>
  Private Sub DetectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetectButton.Click
    Dim DetectDlg As New SYNOLIA.KDetectDecoderProgDialog
    Dim IntValue As Integer
    Dim Answer As DialogResult = DetectDlg.ShowDialog
    If Not Answer = Windows.Forms.DialogResult.OK Then Exit Sub
    IntValue = Me.ManufacturersBindingSource.Find(ManufacturerspropertyDescriptorCollection("ManufacturerId"), DetectDlg.GetProgress().Manufacturer)
    ' das löst einfach keinen refresh aus.. ergo müssen wir das hier simulieren.
    RemoveHandler ManufacturersBindingSource.PositionChanged, AddressOf ManufacturersBindingSource_PositionChanged
    Me.ManufacturersBindingSource.Position = IntValue
    Application.DoEvents()
    AddHandler ManufacturersBindingSource.PositionChanged, AddressOf ManufacturersBindingSource_PositionChanged

    IntValue = Me.DecoderTableBindingSource.Find(DecoderTablepropertyDescriptorCollection("DecoderTypeId"), DetectDlg.GetProgress().Decoder)
    Me.DecoderTableBindingSource.Position = IntValue
    ' A direct refresh, since the position change alone is not relied on to update the buttons.
    DecoderTable_PositionChanged(Me, New EventArgs)
  End Sub

  ''' <summary>
  ''' Opens the base-data dialog on the two binding sources; its result is ignored.
  ''' </summary>
  Private Sub InfoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoButton.Click
    Dim EditDialog As New SYNOLIA.KDecoderBaseDataDialog(Me.ManufacturersBindingSource, Me.DecoderTableBindingSource)
    EditDialog.ShowDialog()
  End Sub

End Class
