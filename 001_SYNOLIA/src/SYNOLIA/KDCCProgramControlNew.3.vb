' Drives a parameter editor. InitializeData fills a per-address value array from the rows of a
' binding source. RebuildTree shows those rows as tree nodes, either grouped by section or as a
' flat list. LoadAddress loads the selected address into a byte spinner, along with its range,
' description, bit check boxes and letter box. Edits from the spinner or the bit check boxes go
' through OnByteValueChanged into _paramValues, and the node turns blue when a value changes
' outside programming. Node keys and tags are SelectedFileKey followed by the address, which is
' how nodes are found again, and LockForProgramming and UnlockAfterProgramming share _isLoading as
' the lock flag.
Imports System.Data.SqlServerCe
Imports System.ComponentModel
Imports System.Text

Imports LBIndustrialCtrls
Imports SignalData2

Namespace SYNOLIA
Partial Public Class KDCCProgramControlNew
    Inherits UserControl

    ''' <summary>
    ''' RebuildTree and LoadAddress both read this gate and do nothing until it is True, so it must
    ''' be set only after the binding sources and arrays are ready.
    ''' </summary>
    Friend eePubInitializeFinished As Boolean

    ''' <summary>
    ''' Repopulates the tree from the rows of GetBindingSource02. Each parameter node shows the file
    ''' key, the address, a row column and the current value from _paramValues, and takes its colour
    ''' from _cellColors, so InitializeData must have run first and every address must lie within 0
    ''' to 1024.
    ''' </summary>
    Private Sub RebuildTree()
        If eePubInitializeFinished = True Then

            ' Handlers are detached while nodes are cleared and added, so tree selection and
            ' spinner changes during the rebuild do not run the load or edit logic; they are
            ' reattached at the end.
            RemoveHandler GetParamTreeView().AfterSelect, AddressOf OnParamTreeAfterSelect
            RemoveHandler GetNumericUpDown01().ValueChanged, AddressOf OnAddressChanged
            RemoveHandler GetValueUpDown().ValueChanged, AddressOf OnByteValueChanged
            RemoveHandler GetPanel01().VisibleChanged, AddressOf UpdateBitVisibility

            GetParamTreeView().Nodes.Clear()

            Dim itm As Integer
            Dim TextLine1 As String

            Dim coll As System.Windows.Forms.TreeNodeCollection
            coll = GetParamTreeView().Nodes

            Dim newNode As TreeNode
            Dim newTextformat As String

            ' Category mode puts one bold parent per section group, keyed by the group value, with
            ' the parameters beneath it; the tree is sorted, so nodes are ordered by text rather
            ' than by row.
            If GetCategoryRadioButton().Checked = True Then
                GetParamTreeView().Sorted = True

                Dim SourceSectionBindingSource As BindingSource
                SourceSectionBindingSource = GetBindingSource02()
                Dim xOrder As Integer

                For xOrder = 1 To SourceSectionBindingSource.Count
                    Dim itmCollCur As Object
                    itmCollCur = SourceSectionBindingSource(xOrder - 1)

                    Dim sectionGroup As String
                    sectionGroup = itmCollCur(StringResources.LookupString(1433157225))

                    ' An existing group parent is reused, because ContainsKey matches the key
                    ' given to Add below, so each group gets one parent however many rows share
                    ' it.
                    If coll.ContainsKey(sectionGroup) Then

                        'if the Section already exists then add item to it
                        newNode = coll.Item(sectionGroup)

                    Else

                        Dim sectionGroupDescriptionIndex As Integer
                        ' A readable group name is looked up in GetBindingSource04; when no row
                        ' matches, the raw group key becomes the node text.
                        sectionGroupDescriptionIndex = GetBindingSource04().Find(Me._commonNameDescriptors(StringResources.LookupString(1433157109)), sectionGroup)

                        Dim sectionGroupDescription As String

                        If sectionGroupDescriptionIndex >= 0 Then
                            sectionGroupDescription = GetBindingSource04()(sectionGroupDescriptionIndex)(StringResources.LookupString(1433157063))
                        Else
                            sectionGroupDescription = sectionGroup
                        End If

                        newNode = coll.Add(sectionGroup, sectionGroupDescription)
                        newNode.NodeFont = New Font(FontFamily.GenericSansSerif, 9.0!, FontStyle.Bold)
                        newNode.Text += String.Empty
                    End If

                    itm = itmCollCur(StringResources.LookupString(1433156492))

                    TextLine1 = Me._paramValues(itm).ToString()

                    Dim temp As TreeNode
                    newTextformat = StringResources.LookupString(1433181431)
                    ' The node key and Tag are both the file key plus the address, so key "X" and
                    ' address 17 give "X17"; UpdateNodeDisplay, SelectNode and the Find helpers
                    ' all rely on this form.
                    temp = newNode.Nodes.Add(SelectedFileKey + itm.ToString, String.Format(newTextformat, SelectedFileKey, itm.ToString, itmCollCur(StringResources.LookupString(1433157017)), TextLine1))

                    temp.Tag = SelectedFileKey + itm.ToString
                    temp.ForeColor = Me._cellColors(itm)
                Next

            Else
                ' Flat mode puts the parameter nodes at the root in binding source order,
                ' unsorted.
                GetParamTreeView().Sorted = False
                Dim SourceSectionBindingSource As BindingSource
                SourceSectionBindingSource = GetBindingSource02()

                For index = 1 To SourceSectionBindingSource.Count
                    Dim itmCollCur As Object

                    itmCollCur = SourceSectionBindingSource(index - 1)

                    itm = itmCollCur(StringResources.LookupString(1433156492))

                    TextLine1 = Me._paramValues(itm).ToString()

                    Dim temp As TreeNode
                    newTextformat = StringResources.LookupString(1433181431)
                    temp = coll.Add(SelectedFileKey + itm.ToString, String.Format(newTextformat, SelectedFileKey, itm.ToString, itmCollCur(StringResources.LookupString(1433157017)), TextLine1))

                    temp.Tag = SelectedFileKey + itm.ToString
                    temp.ForeColor = Me._cellColors(itm)

                Next
            End If

            'restore TextBoxes
            GetLabel23().Text = StringResources.LookupString(1433180342)
            ' Resets the status label and progress bar that LockForProgramming shows, and hides
            ' the label again.
            GetLabel22().Text = StringResources.LookupString(1433166596)
            GetLabel22().Visible = False
            GetProgressBar01().Value = 0

            AddHandler GetParamTreeView().AfterSelect, AddressOf OnParamTreeAfterSelect
            AddHandler GetNumericUpDown01().ValueChanged, AddressOf OnAddressChanged
            AddHandler GetValueUpDown().ValueChanged, AddressOf OnByteValueChanged
            AddHandler GetPanel01().VisibleChanged, AddressOf UpdateBitVisibility

        End If

    End Sub

    ''' <summary>
    ''' Rewrites the text and colour of the node for address e, where a value of -1 shows a fixed
    ''' placeholder text instead of a number. Nothing changes when no node exists or the address has
    ''' no row in GetBindingSource02, and the colour is remembered in _cellColors for later rebuilds
    ''' only when the node is updated.
    ''' </summary>
    Private Sub UpdateNodeDisplay(ByVal e As Integer, ByVal eeNodeColor As Color, ByVal newByteVal As Integer)

        Dim nodes As TreeNode()
        ' Searches all levels, because in category mode the node sits under a group parent; the
        ' first match is used.
        nodes = GetParamTreeView().Nodes.Find(SelectedFileKey + e.ToString, True)
        Dim temp As TreeNode
        If nodes.Length > 0 Then
            temp = nodes(0)
        Else
            temp = Nothing
        End If

        If Not (temp Is Nothing) Then
            Dim valToShow As String
            If newByteVal = -1 Then
                valToShow = StringResources.LookupString(1433172141)
            Else
                valToShow = newByteVal
            End If

            Dim SourceSectionBindingSource As BindingSource
            SourceSectionBindingSource = GetBindingSource02()
            Dim index As Integer

            index = SourceSectionBindingSource.Find(_addressDescriptors(StringResources.LookupString(1433156492)), e)
            If index >= 0 Then
                temp.Text = String.Format(StringResources.LookupString(1433181431), SelectedFileKey, e.ToString, SourceSectionBindingSource(index)(StringResources.LookupString(1433157017)), valToShow)
                temp.ForeColor = eeNodeColor
                _cellColors(e) = eeNodeColor
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills _paramValues (indices 0 to 1024) with each row's default value from
    ''' GetBindingSource02, then resets the change flags and colours. _cellColors is not reallocated
    ''' here, so it must already hold at least 1025 entries, and a row address outside 0 to 1024
    ''' raises an index error.
    ''' </summary>
    Private Sub InitializeData()
        ReDim _paramValues(1024)

        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            ' For one file key, address 17 starts at 192, the lowest value at which
            ' OnByteValueChanged combines addresses 17 and 18; a row for address 17 overwrites
            ' this in the loop below.
            _paramValues(17) = 192
        Else
            _paramValues(17) = 0
        End If

        Dim colorIndex As Integer
        Dim address As Integer
        Dim row As Integer

        Dim SourceSectionBindingSource As BindingSource
        SourceSectionBindingSource = GetBindingSource02()

        For row = 1 To SourceSectionBindingSource.Count
            address = SourceSectionBindingSource(row - 1)(StringResources.LookupString(1433156492))
            _paramValues(address) = SourceSectionBindingSource(row - 1)(StringResources.LookupString(1433147220))
        Next

        ' ReDim without Preserve clears both flag arrays.
        ReDim _changedFlags(1024)
        ReDim _pendingFlags(1024)

        For colorIndex = 0 To 1024
            _cellColors(colorIndex) = _activeColor
        Next
    End Sub

    Private Sub OnAddressChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Convert.ToInt32 rounds the decimal spinner value to a whole address.
        LoadAddress(System.Convert.ToInt32(GetNumericUpDown01().Value))
    End Sub

    ''' <summary>
    ''' Selects address i and refreshes every view of it: the spinner, description label, range
    ''' text, input panels, edit buttons, bit labels, node text and tree selection. It does nothing
    ''' before initialization has finished.
    ''' </summary>
    Private Sub LoadAddress(ByVal i As Integer)

        If eePubInitializeFinished = True Then

            Dim LineText As String
            LineText = String.Empty
            Me._selectedAddress = i

            ' Keeps the address spinner in step when LoadAddress is called from elsewhere; if this
            ' changes the spinner's value while OnAddressChanged is attached, ValueChanged
            ' re-enters LoadAddress once with the same address.
            GetNumericUpDown01().Value = Me._selectedAddress

            ' For the two file keys with paired addresses (1 and 2, or 17 and 18, which
            ' OnByteValueChanged combines), any other address forces RadioButton02 on.
            If SelectedFileKey = StringResources.LookupString(1433159302) Then
                If Not ((Me._selectedAddress = 1) Or (Me._selectedAddress = 2)) Then GetRadioButton02().Checked = True
            ElseIf (SelectedFileKey = StringResources.LookupString(1433157120)) Then
                If Not ((Me._selectedAddress = 17) Or (Me._selectedAddress = 18)) Then GetRadioButton02().Checked = True
            End If

            GetPanel01().Visible = False

            Dim index As Integer

            ' Any lookup failure, such as a missing descriptor collection or an unsupported Find,
            ' is treated as no row.
            Try
                If Not IsNothing(Me._addressDescriptors) Then
                    index = GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), _selectedAddress)
                Else
                    index = -1
                End If
            Catch ex As Exception
                index = -1
            End Try

            Dim LineCaption As String

            Dim AttributeFrom As Integer
            Dim AttributeUntil As Integer
            Dim AttributeDefault As Integer

            If index >= 0 Then
                ' Setting Position makes this row Current, so every Current read that follows
                ' comes from it.
                GetBindingSource02().Position = index

                GetLabel02().Text = GetBindingSource02().Current(StringResources.LookupString(1433157017))

                LineCaption = GetBindingSource02().Current(StringResources.LookupString(1433157175))

                RemoveHandler GetValueUpDown().ValueChanged, AddressOf OnByteValueChanged

                AttributeFrom = GetBindingSource02().Current(StringResources.LookupString(1433147260))

                AttributeUntil = GetBindingSource02().Current(StringResources.LookupString(1433147208))

                AttributeDefault = GetBindingSource02().Current(StringResources.LookupString(1433147220))

                ' Builds the range summary, for example From 0, Until 255, Default 3, followed by
                ' the caption; the separator texts come from the string table.
                LineText += StringResources.LookupString(1433181394) + CStr(AttributeFrom) + StringResources.LookupString(1433181346) + CStr(AttributeUntil) + StringResources.LookupString(1433181360) + CStr(AttributeDefault)

                LineText += StringResources.LookupString(1433181337) + LineCaption

                AddHandler GetValueUpDown().ValueChanged, AddressOf OnByteValueChanged

                Dim SubTypeLocked As Boolean

                ' A locked row disables the value spinner only while RadioButton02 is checked;
                ' otherwise Enabled is left as it was.
                SubTypeLocked = GetBindingSource02().Current(StringResources.LookupString(1433157240))

                If GetRadioButton02().Checked = True Then
                    GetValueUpDown().Enabled = Not SubTypeLocked
                End If

                Dim inputType As Object
                inputType = GetBindingSource02().Current(StringResources.LookupString(1433157166))

                ' The input type picks the editor: one value shows the bit panel, another shows
                ' the letter panel, and any other value hides both.
                If (inputType = StringResources.LookupString(1433181376)) Then
                    GetPanel01().Visible = True
                    GetLetterPanel().Visible = False
                ElseIf (inputType = StringResources.LookupString(1433157372)) Then
                    GetPanel01().Visible = False
                    GetLetterPanel().Visible = False
                ElseIf (inputType = StringResources.LookupString(1433141945)) Then
                    GetPanel01().Visible = False
                    GetLetterPanel().Visible = True
                Else
                    GetPanel01().Visible = False
                    GetLetterPanel().Visible = False
                End If

                ' In edit mode an existing row offers Edit and Delete but not Add; outside edit
                ' mode all three are hidden.
                If Me._allowEdit = True Then

                    GetEditParamButton().Visible = True
                    GetDeleteParamButton().Visible = True

                    GetAddParamButton().Visible = False
                Else

                    GetEditParamButton().Visible = False
                    GetDeleteParamButton().Visible = False
                    GetAddParamButton().Visible = False

                End If

            Else

                ' With no row, the address stays editable with a default range of 0 to 255 and a
                ' default of 0, and edit mode offers only Add.
                GetLabel02().Text = String.Empty
                LineCaption = String.Empty
                AttributeFrom = 0
                AttributeUntil = 255
                AttributeDefault = 0

                If GetRadioButton02().Checked = True Then
                    GetValueUpDown().Enabled = True
                End If

                If Me._allowEdit = True Then

                    GetEditParamButton().Visible = False
                    GetDeleteParamButton().Visible = False
                    GetAddParamButton().Visible = True

                Else

                    GetEditParamButton().Visible = False
                    GetDeleteParamButton().Visible = False
                    GetAddParamButton().Visible = False

                End If

            End If

            ' Loading the stored byte into the value spinner lets OnByteValueChanged refresh the
            ' bit boxes and letter box when the value differs from what was shown.
            GetValueUpDown().Value = Me._paramValues(Me._selectedAddress)

            ' Labels the eight bit check boxes from the GetBindingSource03 rows keyed by bit
            ' number 0 to 7. foundItem(0) needs a label named with the prefix plus each number
            ' directly inside Panel01, and only NotSupportedException from Find is caught here.
            For itemIndex = 0 To 7
                Dim foundItem As Control()
                foundItem = GetPanel01().Controls.Find(StringResources.LookupString(1433179521) & itemIndex, False)

                Dim myItem As ComponentFactory.Krypton.Toolkit.KryptonLabel = foundItem(0)

                Dim SourceSubTypeBindingSource As BindingSource
                SourceSubTypeBindingSource = GetBindingSource03()

                Try
                    index = SourceSubTypeBindingSource.Find(Me._displayTypeDescriptors(StringResources.LookupString(1433156718)), itemIndex)
                Catch ex As NotSupportedException
                    index = -1
                End Try

                If (index >= 0) Then
                    GetBindingSource03().Position = index
                    myItem.Text = GetBindingSource03().Current(StringResources.LookupString(1433156733))
                Else
                    myItem.Text = String.Empty
                End If
            Next

            GetTextBox01().Text = LineText

            ' Refreshes the node with the stored value and colour, then selects it so the tree
            ' follows the spinner.
            Me.UpdateNodeDisplay(_selectedAddress, Me._cellColors(_selectedAddress), Me._paramValues(_selectedAddress))

            Me.SelectNode(Me._selectedAddress)

        End If
    End Sub

    ''' <summary>
    ''' Selects the node for address e at any depth. When none exists, HideSelection is set, so the
    ''' tree's current selection is not highlighted while the tree lacks focus.
    ''' </summary>
    Private Sub SelectNode(ByVal e As Integer)
        Dim nodes As TreeNode()
        nodes = GetParamTreeView().Nodes.Find(SelectedFileKey + e.ToString, True)
        Dim temp As TreeNode
        If nodes.Length > 0 Then
            temp = nodes(0)
        Else
            temp = Nothing
        End If

        If Not (temp Is Nothing) Then
            GetParamTreeView().HideSelection = False

            GetParamTreeView().SelectedNode = temp
        Else
            GetParamTreeView().HideSelection = True
        End If


    End Sub


    ''' <summary>
    ''' Enters programming mode. _isLoading is set first; ProgrammingLock reports it, and
    ''' OnByteValueChanged uses it to skip blue change marking. The tree and editing panels are then
    ''' disabled, Button05 is enabled and the status label is shown.
    ''' </summary>
    Private Sub LockForProgramming()

        Me._isLoading = True

        GetParamTreeView().Enabled = False
        GetPanel02().Enabled = False
        GetButton05().Enabled = True
        GetProgramFieldButton().Visible = False
        GetDecoderResetButton().Enabled = False
        GetTextBox01().Enabled = False
        GetPanel01().Enabled = False
        GetProgressBar01().Value = 0
        GetLabel22().Text = StringResources.LookupString(1433166596)
        GetLabel22().Visible = True

    End Sub
    ''' <summary>
    ''' Reverses LockForProgramming. The program and decoder reset buttons come back only outside
    ''' edit mode, and _isLoading is cleared last, after the controls are re-enabled.
    ''' </summary>
    Private Sub UnlockAfterProgramming()

        GetParamTreeView().Enabled = True
        GetPanel02().Enabled = True
        GetButton05().Enabled = False
        If Me._allowEdit = False Then
            GetProgramFieldButton().Visible = True
            GetDecoderResetButton().Enabled = True
        End If

        GetTextBox01().Enabled = True
        GetPanel01().Enabled = True
        GetLabel22().Visible = False
        Me._isLoading = False

    End Sub
    ''' <summary>
    ''' True between LockForProgramming and UnlockAfterProgramming.
    ''' </summary>
    Public ReadOnly Property ProgrammingLock() As Boolean
        Get
            Return Me._isLoading
        End Get
    End Property


    ''' <summary>
    ''' Depth-first, pre-order search of a collection and all its descendants for the first node
    ''' whose Tag equals key, returning Nothing when none matches; tags hold the file key plus the
    ''' address, as set in RebuildTree.
    ''' </summary>
    Private Function FindNodeInCollection(ByVal collection As TreeNodeCollection, ByVal key As String) As TreeNode
        For Each fld As TreeNode In collection
            If fld.Tag = key Then
                Return fld
            End If

            Dim ss As TreeNode = FindNodeInCollection(fld.Nodes, key)
            If (ss IsNot Nothing) Then
                Return ss
            End If
        Next fld

        Return Nothing
    End Function

    ''' <summary>
    ''' Same search as FindNodeInCollection, except the start node itself is never tested, only its
    ''' descendants.
    ''' </summary>
    Private Function FindNodeInNode(ByVal node As TreeNode, ByVal key As String) As TreeNode
        For Each fld As TreeNode In node.Nodes
            If fld.Tag = key Then
                Return fld
            End If

            Dim ss As TreeNode = FindNodeInNode(fld, key)
            If (ss IsNot Nothing) Then
                Return ss
            End If
        Next fld

        Return Nothing
    End Function

    ''' <summary>
    ''' Takes the spinner value as the byte for the selected address, marks it changed, and updates
    ''' the linked displays and the range colour. Convert.ToByte rounds the decimal and throws
    ''' OverflowException outside 0 to 255.
    ''' </summary>
    Private Sub OnByteValueChanged(sender As Object, e As EventArgs)
        Dim temp As Byte()
        ReDim temp(0)

        Dim index As Integer
        Dim AttributeFrom As Integer
        Dim AttributeUntil As Integer

        Dim upDownVal = Convert.ToByte(GetValueUpDown().Value)
        temp(0) = upDownVal

        ' Outside programming, a value that differs from the stored one turns the node blue and
        ' shows the new value; the colour stays in _cellColors for later rebuilds.
        If Me._isLoading = False And (upDownVal <> Me._paramValues(_selectedAddress)) Then
            Me._cellColors(_selectedAddress) = Color.Blue
            Me.UpdateNodeDisplay(_selectedAddress, Me._cellColors(_selectedAddress), upDownVal)
        End If

        ' The value is stored before the check boxes are set below, so any bit handler run by
        ' those updates reads the new byte and yields the same value.
        Me._paramValues(Me._selectedAddress) = upDownVal


        ' Detached so the writes to the spinner below do not re-enter this handler.
        RemoveHandler GetValueUpDown().ValueChanged, AddressOf OnByteValueChanged

        If SelectedFileKey = StringResources.LookupString(1433157120) Then
            ' Addresses 17 and 18 form one combined number once address 17 reaches 192: (high -
            ' 192) * 256 + low, so 193 and 4 give 1 * 256 + 4 = 260.
            If (_selectedAddress = 17 Or _selectedAddress = 18) And (Me._paramValues(17) >= 192) Then
                GetNumericUpDown03().Value = (Me._paramValues(17) - 192) * 256 + Me._paramValues(18)
            End If
        ElseIf SelectedFileKey = StringResources.LookupString(1433159302) Then
            ' Addresses 1 and 2 combine in decimal as address 2 * 100 + address 1, so 3 and 25
            ' give 325.
            If (_selectedAddress = 1 Or _selectedAddress = 2) Then
                GetNumericUpDown03().Value = Me._paramValues(2) * 100 + Me._paramValues(1)
            End If
        End If

        ' CheckBox08 mirrors bit 0 (value 1), up through CheckBox01 for bit 7 (value 128); a value
        ' of 5 checks CheckBox08 and CheckBox06.
        GetCheckBox08().Checked = (upDownVal And 1)
        GetCheckBox07().Checked = (upDownVal And 2)
        GetCheckBox06().Checked = (upDownVal And 4)
        GetCheckBox05().Checked = (upDownVal And 8)
        GetCheckBox04().Checked = (upDownVal And 16)
        GetCheckBox03().Checked = (upDownVal And 32)
        GetCheckBox02().Checked = (upDownVal And 64)
        GetCheckBox01().Checked = (upDownVal And 128)

        ' Shows the byte as one character decoded with code page 20106.
        GetParamLetterTextBox().Text = Encoding.GetEncoding(20106).GetString(temp)

        AddHandler GetValueUpDown().ValueChanged, AddressOf OnByteValueChanged

        Me._paramValues(Me._selectedAddress) = upDownVal

        GetValueUpDown().Value = upDownVal

        Try
            If Not IsNothing(Me._addressDescriptors) Then
                index = GetBindingSource02().Find(_addressDescriptors(StringResources.LookupString(1433156492)), _selectedAddress)
            Else
                index = -1
            End If
        Catch ex As NotSupportedException
            index = -1
        End Try

        Dim SourceSectionBindingSource As BindingSource
        SourceSectionBindingSource = GetBindingSource02()

        If index >= 0 Then

            AttributeUntil = SourceSectionBindingSource(index)(StringResources.LookupString(1433147208))

            AttributeFrom = SourceSectionBindingSource(index)(StringResources.LookupString(1433147260))

            ' A value outside the row's range turns the text red, for example From 1, Until 127
            ' and a value of 200; the value is kept, not clamped. Without a row the normal colour
            ' is used.
            If ((upDownVal > AttributeUntil) Or (upDownVal < AttributeFrom)) Then
                GetValueUpDown().StateCommon.Content.Color1 = Color.Red
            Else
                GetValueUpDown().StateCommon.Content.Color1 = Me._contentTextColor

            End If
        Else
            GetValueUpDown().StateCommon.Content.Color1 = Me._contentTextColor
        End If


    End Sub

    ''' <summary>
    ''' Runs only while the bit panel is visible. It sets or clears bit 0 of the stored byte and
    ''' writes the result to the value spinner, whose ValueChanged handler stores it and refreshes
    ''' the node; 6 becomes 7 when checked, and 7 becomes 6 when cleared.
    ''' </summary>
    Private Sub OnBit0Changed(sender As Object, e As EventArgs)
        If GetPanel01().Visible = True Then
            Dim upDownVal As Byte
            If GetCheckBox08().Checked Then
                upDownVal = Me._paramValues(_selectedAddress) Or 1
            Else
                upDownVal = Me._paramValues(_selectedAddress) And 254
            End If

            GetValueUpDown().Value = upDownVal
        End If

    End Sub

    ''' <summary>
    ''' Same for bit 1, with mask 2 to set and 253 (all bits but bit 1) to clear, so 5 Or 2 = 7 and
    ''' 7 And 253 = 5.
    ''' </summary>
    Private Sub OnBit1Changed(sender As Object, e As EventArgs)
        If GetPanel01().Visible = True Then
            Dim upDownVal As Byte
            If GetCheckBox07().Checked Then
                upDownVal = Me._paramValues(_selectedAddress) Or 2
            Else
                upDownVal = Me._paramValues(_selectedAddress) And 253
            End If

            GetValueUpDown().Value = upDownVal
        End If
    End Sub

    ''' <summary>
    ''' Bit 2 uses mask 4 to set and 251 to clear, so 3 becomes 7 when checked.
    ''' </summary>
    Private Sub OnBit2Changed(sender As Object, e As EventArgs)
        If GetPanel01().Visible = True Then
            Dim upDownVal As Byte
            If GetCheckBox06().Checked Then
                upDownVal = Me._paramValues(_selectedAddress) Or 4
            Else
                upDownVal = Me._paramValues(_selectedAddress) And 251
            End If

            GetValueUpDown().Value = upDownVal
        End If
    End Sub

    ''' <summary>
    ''' Bit 3 uses mask 8 to set and 247 to clear, so 3 becomes 11 when checked.
    ''' </summary>
    Private Sub OnBit3Changed(sender As Object, e As EventArgs)
        If GetPanel01().Visible = True Then
            Dim upDownVal As Byte
            If GetCheckBox05().Checked Then
                upDownVal = Me._paramValues(_selectedAddress) Or 8
            Else
                upDownVal = Me._paramValues(_selectedAddress) And 247
            End If

            GetValueUpDown().Value = upDownVal
        End If
    End Sub

    ''' <summary>
    ''' Bit 4 uses mask 16 to set and 239 to clear, so 1 becomes 17 when checked.
    ''' </summary>
    Private Sub OnBit4Changed(sender As Object, e As EventArgs)
        If GetPanel01().Visible = True Then
            Dim upDownVal As Byte
            If GetCheckBox04().Checked Then
                upDownVal = Me._paramValues(_selectedAddress) Or 16
            Else
                upDownVal = Me._paramValues(_selectedAddress) And 239
            End If

            GetValueUpDown().Value = upDownVal
        End If
    End Sub

    ''' <summary>
    ''' Bit 5 uses mask 32 to set and 223 to clear, so 255 becomes 223 when cleared.
    ''' </summary>
    Private Sub OnBit5Changed(sender As Object, e As EventArgs)
        If GetPanel01().Visible = True Then
            Dim upDownVal As Byte
            If GetCheckBox03().Checked Then
                upDownVal = Me._paramValues(_selectedAddress) Or 32
            Else
                upDownVal = Me._paramValues(_selectedAddress) And 223
            End If

            GetValueUpDown().Value = upDownVal
        End If
    End Sub

End Class
End Namespace
