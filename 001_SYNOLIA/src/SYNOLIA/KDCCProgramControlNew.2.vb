' Implements the setup and navigation half of a parameter-programming user control.
' InitializeEditState binds a chain of binding sources over the decoder data set and caches their
' property descriptors. SelectParamByLetter then uses those cached descriptors to locate a
' manufacturer, a letter row and a file key, and reloads the tree and address view.
' InitializeEditState must therefore run before any selection. Tree selections feed LoadAddress
' with an address parsed from the node's Tag.
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
Partial Public Class KDCCProgramControlNew
    Inherits UserControl

#Region "Variables"

    ''' <summary>
    ''' Set to True only at the end of InitializeEditState, together with _isInitialized and
    ''' eePubInitializeFinished.
    ''' </summary>
    Friend Initialized As Boolean

#End Region

#Region "Event implementation"

    Public Event EnteringEditMode As EditStartedHandler
    Public Event ExitingEditMode As BitEditState

#End Region

#Region "Functionality"

    ''' <summary>
    ''' Captures the current tree and up-down colours before binding. The three flags are raised
    ''' only after BindDataSources returns, so code that checks them sees fully bound sources.
    ''' </summary>
    Friend Sub InitializeEditState()
        _activeColor = ParamTreeView.StateCommon.Node.Content.ShortText.Color1
        _contentTextColor = GetByteValueUpDown().StateCommon.Content.Color1
        GetLabel02().Text = String.Empty
        BindDataSources()
        Initialized = True
        _isInitialized = True
        eePubInitializeFinished = True
    End Sub

    ''' <summary>
    ''' The handlers are detached first so that repointing DataSource and DataMember cannot fire
    ''' them against half-bound sources. Re-attaching them at the end keeps exactly one subscription
    ''' even if this runs more than once.
    ''' </summary>
    Private Sub BindDataSources()
        RemoveHandler GetNumericUpDown01().ValueChanged, AddressOf OnAddressChanged
        RemoveHandler GetByteValueUpDown().ValueChanged, AddressOf OnByteValueChanged
        RemoveHandler GetPanel01().VisibleChanged, AddressOf UpdateBitVisibility

        ' AcceptChanges marks every loaded row unchanged, so only edits made after loading count
        ' as pending changes.
        SetDecoderData(DecoderDataSetModule.GetDecoderDataSet())
        GetDecoderData().AcceptChanges()

        ManufacturersBindingSource.DataSource = GetDecoderData()
        GetBindingSource01().DataSource = ManufacturersBindingSource
        GetBindingSource04().DataSource = GetDecoderData()
        GetBindingSource05().DataSource = GetDecoderData()
        GetBindingSource06().DataSource = GetDecoderData()
        ' Sources bound to another binding source follow that source's current row, forming the
        ' chain 01 to 02 to 03 and also 02 to the param-bit source.
        GetBindingSource02().DataSource = GetBindingSource01()
        GetBindingSource03().DataSource = GetBindingSource02()
        FKParamTableParamBitTableBindingSource.DataSource = GetBindingSource02()

        ManufacturersBindingSource.DataMember = StringResources.LookupString(1433156602)
        GetBindingSource01().DataMember = StringResources.LookupString(1433156242)
        GetBindingSource04().DataMember = StringResources.LookupString(1433157095)
        GetBindingSource05().DataMember = StringResources.LookupString(1433156936)
        GetBindingSource06().DataMember = StringResources.LookupString(1433156773)
        GetBindingSource02().DataMember = StringResources.LookupString(1433156430)
        GetBindingSource03().DataMember = StringResources.LookupString(1433156807)
        FKParamTableParamBitTableBindingSource.DataMember = StringResources.LookupString(1433156807)

        GetBindingSource02().Sort = StringResources.LookupString(1433156492)

        ' Read after DataMember is set, so each descriptor collection holds the member's columns.
        ' SelectParamByLetter passes these to Find.
        _paramDescriptors = ManufacturersBindingSource.CurrencyManager.GetItemProperties()
        _bitDescriptors = GetBindingSource01().CurrencyManager.GetItemProperties()
        _addressDescriptors = GetBindingSource02().CurrencyManager.GetItemProperties()
        _displayTypeDescriptors = GetBindingSource03().CurrencyManager.GetItemProperties()
        _commonNameDescriptors = GetBindingSource04().CurrencyManager.GetItemProperties()

        AddHandler GetNumericUpDown01().ValueChanged, AddressOf OnAddressChanged
        AddHandler GetByteValueUpDown().ValueChanged, AddressOf OnByteValueChanged
        AddHandler GetPanel01().VisibleChanged, AddressOf UpdateBitVisibility
    End Sub

    ''' <summary>
    ''' The Find calls depend on descriptors cached by BindDataSources, so this must not run before
    ''' InitializeEditState.
    ''' </summary>
    Friend Sub SelectParamByLetter(manufacturerId As Integer, letter As String, fileKey As String)
        Dim editable As Boolean
        Dim index As Integer
        ' Static, so it keeps its value between calls. Together with SelectedFileKey it skips the
        ' whole reload when the same manufacturer, letter and file are requested again.
        Static currentLetter As String = String.Empty
        Static currentManufacturerId As Integer? = Nothing

        With GetBindingSource01()
            ' All three values are compared. On the first call currentManufacturerId is Nothing,
            ' so Equals returns False and a full reload happens.
            If Not (currentManufacturerId.Equals(manufacturerId) And currentLetter = letter And SelectedFileKey = fileKey) Then
                ' When the manufacturer is not found, nothing is reloaded and the cached values
                ' stay unchanged, so a later call with the same arguments tries again.
                index = ManufacturersBindingSource.Find(_paramDescriptors(StringResources.LookupString(1433156550)), manufacturerId)
                If index >= 0 Then
                    ManufacturersBindingSource.Position = index
                    currentManufacturerId = manufacturerId
                    currentLetter = letter
                    SelectedFileKey = fileKey

                    ' When the letter is not found, source 01 keeps its previous position.
                    index = .Find(_bitDescriptors(StringResources.LookupString(1433147032)), letter)
                    If index >= 0 Then
                        .Position = index
                    End If

                    ' The address list is narrowed to rows matching the selected file key before
                    ' the data and tree are rebuilt.
                    GetBindingSource02().Filter = String.Format(StringResources.LookupString(1433174898), SelectedFileKey)
                    InitializeData()

                    Select Case SelectedFileKey
                        Case StringResources.LookupString(1433157120)
                            GetLabel01().Text = StringResources.LookupString(1433174721)
                        Case StringResources.LookupString(1433159302)
                            GetLabel01().Text = StringResources.LookupString(1433174876)
                    End Select

                    GetRadioButton02().Text = SelectedFileKey
                    EditParamsButton.Text = SelectedFileKey & StringResources.LookupString(1433174841)
                    ProgrammerToolTip.SetToolTip(AddParamButton, SelectedFileKey & StringResources.LookupString(1433174790))
                    ProgrammerToolTip.SetToolTip(EditParamButton, SelectedFileKey & StringResources.LookupString(1433174804))
                    ProgrammerToolTip.SetToolTip(DeleteParamButton, SelectedFileKey & StringResources.LookupString(1433175010))

                    editable = Not CBool(.Current(StringResources.LookupString(1433147139)))
                    EditParamsButton.Enabled = editable
                    CancelEditButton.Visible = False
                    SaveChangesButton.Visible = False

                    RebuildTree()

                    ' The sort column is read from the first row, which gives the lowest address
                    ' in sort order. With no rows the up-down falls back to 1, and LoadAddress
                    ' then loads that value.
                    GetBindingSource02().MoveFirst()
                    If GetBindingSource02().Count > 0 Then
                        GetNumericUpDown01().Value = CInt(GetBindingSource02().Current(StringResources.LookupString(1433156492)))
                    Else
                        GetNumericUpDown01().Value = 1D
                    End If

                    LoadAddress(Convert.ToInt32(GetNumericUpDown01().Value))
                End If
            End If
        End With

        ' Runs on every call, even when the reload above was skipped.
        LoadLinkedFile()
    End Sub

    Private Sub OnParamTreeAfterSelect(sender As Object, e As TreeViewEventArgs)
        Dim node As TreeNode = ParamTreeView.SelectedNode

        ' In category mode, selecting an expanded root node moves the selection to its first
        ' child. That raises this event again with a level-1 node, which then reaches the Else
        ' branch. A collapsed root does nothing.
        If CategoryRadioButton.Checked And node.Level = 0 Then
            If node.IsExpanded Then
                node = node.FirstNode
                If node IsNot Nothing Then
                    ParamTreeView.SelectedNode = node
                End If
            End If
        Else
            ' Mid is 1-based, so this takes up to four characters starting at the third. For
            ' example, a Tag of "ab0012" yields "0012", which gives 12.
            _selectedAddress = CInt(Mid(CStr(node.Tag), 3, 4))
            LoadAddress(_selectedAddress)
        End If
    End Sub

#End Region

End Class
End Namespace
