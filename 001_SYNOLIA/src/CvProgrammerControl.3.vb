' Keeps a table of configuration values, indexed 0 to 1024, that is shown in a tree and edited one
' entry at a time. InitializeData must run first: it sizes the value and flag arrays and seeds
' them from the PageBinding rows. RebuildTree then builds one node per row, either flat or under
' group nodes, and LoadEntry fills the editor for one index and selects its node. Edits go through
' the numeric up-down to OnValueChanged, which records the changed state and colour, rewrites the
' node text and mirrors the byte onto eight check boxes whose handlers write single bits back.
' LockUi and UnlockUi bracket the background write run by HandleDoWork, and their shared _isBusy
' flag turns off change tracking in between.
Imports System.ComponentModel
Imports System.Text
Imports ComponentFactory.Krypton.Toolkit

Partial Public NotInheritable Class CvProgrammerControl
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Clears the tree and adds one node per PageBinding row. Grouped mode puts the nodes under
    ''' group nodes, and flat mode adds them in row order. Both branches pick the shown value and
    ''' the _bitSelected flag the same way, so a change to one branch's value logic must be repeated
    ''' in the other.
    ''' </summary>
    Private Sub RebuildTree()

        Me.NodeTree.Nodes.Clear()
        Dim Para As Integer
        Dim newNode As TreeNode
        Dim wert As String
        Dim FoundPos As Integer
        Dim pname As String
        Dim newGroupName As String
        Dim groupNode As TreeNode
        ' Sorted orders the group nodes, and the entries inside each group, by their display text
        ' rather than by row order.
        If Me.GroupsCheckBox.Checked = True Then
            Me.NodeTree.Sorted = True
            Dim DsView As BindingSource = Me.PageBinding
            Dim col As TreeNodeCollection = Me.NodeTree.Nodes
            For i As Integer = 1 To DsView.Count
                pname = DsView.Item(i - 1)(StringResources.LookupString(1433157225))
                ' Group nodes are keyed by the row's group value, so every row with the same value
                ' lands under a single group node.
                If col.ContainsKey(pname) = True Then
                    groupNode = col.Item(pname)
                Else
                    ' Find returns -1 when RowBinding has no matching row, and the raw key is then
                    ' used as the group's display text.
                    FoundPos = Me.RowBinding.Find(Me._categoryDescriptors(StringResources.LookupString(1433157109)), pname)
                    If FoundPos >= 0 Then
                        newGroupName = Me.RowBinding.Item(FoundPos)(StringResources.LookupString(1433157063))
                    Else
                        newGroupName = pname
                    End If
                    groupNode = col.Add(pname, newGroupName)
                    groupNode.NodeFont = New Drawing.Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold)
                    With groupNode
                        .Text += ""
                    End With
                End If
                ' Para indexes arrays that InitializeData sizes to 0..1024, so a row number
                ' outside that range raises IndexOutOfRangeException.
                Para = DsView.Item(i - 1)(StringResources.LookupString(1433156492))
                ' Three cases: an entry that is neither enabled nor changed is read again through
                ' TryGetCvValue, and on failure it shows placeholder text and is left unselected.
                ' A changed entry shows its cached value and is selected. An enabled entry shows
                ' its cached value and is not selected.
                If Me._bitEnabled(Para) = False Then
                    If Me._bitChanged(Para) = False Then
                        If Me.TryGetCvValue(Para, Me._cvValues(Para)) = False Then
                            wert = StringResources.LookupString(1433172141)
                            Me._bitSelected(Para) = False
                        Else
                            wert = Me._cvValues(Para)
                            Me._bitSelected(Para) = True
                        End If
                    Else
                        wert = Me._cvValues(Para)
                        Me._bitSelected(Para) = True
                    End If
                Else
                    wert = Me._cvValues(Para)
                    Me._bitSelected(Para) = False
                End If
                ' The node key is the family prefix followed by the index, for example prefix plus
                ' 29 gives prefix29. UpdateNodeText and SelectTreeNode find nodes by this exact
                ' key, and the Tag holds the same string for FindNodeByTag.
                newNode = groupNode.Nodes.Add(Me._decoderFamily & CStr(Para), String.Format(StringResources.LookupString(1433181431), Me._decoderFamily, CStr(Para), DsView.Item(i - 1)(StringResources.LookupString(1433157017)), wert))
                newNode.Tag = Me._decoderFamily & CStr(Para)
                ' Taking the colour from _bitColors keeps the black or blue change marking across
                ' rebuilds.
                newNode.ForeColor = Me._bitColors(Para)
            Next
            DsView = Nothing
        Else
            ' Flat mode keeps PageBinding order and adds nodes straight to the root, with no group
            ' lookup.
            Me.NodeTree.Sorted = False
            Dim DsView As BindingSource = Me.PageBinding
            Dim col As TreeNodeCollection = Me.NodeTree.Nodes
            For i As Integer = 1 To DsView.Count
                Para = DsView.Item(i - 1)(StringResources.LookupString(1433156492))
                If Me._bitEnabled(Para) = False Then
                    If Me._bitChanged(Para) = False Then
                        If Me.TryGetCvValue(Para, Me._cvValues(Para)) = False Then
                            wert = StringResources.LookupString(1433172141)
                            Me._bitSelected(Para) = False
                        Else
                            wert = Me._cvValues(Para)
                            Me._bitSelected(Para) = True
                        End If
                    Else
                        wert = Me._cvValues(Para)
                        Me._bitSelected(Para) = True
                    End If
                Else
                    wert = Me._cvValues(Para)
                    Me._bitSelected(Para) = False
                End If
                newNode = col.Add(Me._decoderFamily & CStr(Para), String.Format(StringResources.LookupString(1433181431), Me._decoderFamily, CStr(Para), DsView.Item(i - 1)(StringResources.LookupString(1433157017)), wert))
                newNode.Tag = Me._decoderFamily & CStr(Para)
                newNode.ForeColor = Me._bitColors(Para)
            Next
            DsView = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Searches the whole tree, including child nodes, so it works in grouped and flat mode alike.
    ''' If no node has the key, it does nothing. A newval of -1 shows the placeholder text instead
    ''' of a number.
    ''' </summary>
    Private Sub UpdateNodeText(ByVal nr As Integer, ByVal col As Color, ByVal newval As Integer)

        Dim nodes As TreeNode() = Me.NodeTree.Nodes.Find(Me._decoderFamily & CStr(nr), True)
        Dim fndNode As TreeNode
        If nodes.Length > 0 Then
            fndNode = nodes(0)
        Else
            fndNode = Nothing
        End If
        If fndNode Is Nothing Then
            Exit Sub
        End If
        Dim neuerWert As String
        If newval = -1 Then
            neuerWert = StringResources.LookupString(1433172141)
        Else
            neuerWert = CStr(newval)
        End If
        ' The description is taken from the PageBinding row for nr. The text, the colour and the
        ' stored _bitColors entry are only updated when that row exists.
        Dim bs As BindingSource = Me.PageBinding
        Dim FoundPos = bs.Find(Me._addressProperties(StringResources.LookupString(1433156492)), nr)
        If FoundPos >= 0 Then
            fndNode.Text = String.Format(StringResources.LookupString(1433181431), Me._decoderFamily, CStr(nr), bs.Item(FoundPos)(StringResources.LookupString(1433157017)), neuerWert)
            fndNode.ForeColor = col
            Me._bitColors(nr) = col
        End If
        bs = Nothing

    End Sub


    ''' <summary>
    ''' ReDim with 1024 gives 1025 elements, 0 to 1024, for the values and for the three flag
    ''' arrays, and ReDim resets every flag to False.
    ''' </summary>
    Private Sub InitializeData()

        ReDim Me._cvValues(1024)
        ' Index 17 starts at 192, but a PageBinding row for index 17 overwrites it in the loop
        ' below.
        Me._cvValues(17) = 192

        Dim anz As Integer

        Dim DSView As BindingSource = Me.PageBinding
        Dim rowNr As Integer = 1
        Dim rccap As Integer = DSView.Count
        Dim Index As Integer
        Do While rowNr <= rccap
            Index = DSView.Item(rowNr - 1)(StringResources.LookupString(1433156492))
            Me._cvValues(Index) = DSView.Item(rowNr - 1)(StringResources.LookupString(1433147220))
            rowNr += 1
        Loop
        DSView = Nothing

        ' The flag arrays are re-created after the value loop, so every entry starts as not
        ' enabled, not changed and not selected.
        ReDim Me._bitEnabled(1024)
        ReDim Me._bitChanged(1024)
        ReDim Me._bitSelected(1024)

        ' _bitColors is not re-dimensioned here, so it must already hold at least 1025 elements
        ' before this loop writes indices 0 to 1024.
        For anz = 0 To 1024
            Me._bitColors(anz) = Color.Black
        Next


    End Sub

    ''' <summary>
    ''' Makes Para the current entry and shows its row data: description, range, type-specific
    ''' panels and per-bit labels. It also builds a summary text and selects the matching tree node.
    ''' </summary>
    Private Sub LoadEntry(ByVal Para As Integer)

        Me._paramIndex = Para
        Me.IndexLabel.Text = Me._paramIndex
        Me.OptionsPanel.Visible = False
        Dim FoundPos As Integer
        ' A NotSupportedException from Find, which BindingSource raises when its list cannot be
        ' searched, is treated like a missing row.
        Try
            FoundPos = Me.PageBinding.Find(Me._addressProperties(StringResources.LookupString(1433156492)), Me._paramIndex)
        Catch ex As NotSupportedException
            FoundPos = -1
        End Try
        Dim bitnumValue As Integer
        Dim lblval As Integer
        Dim lbltxt As String
        Dim minval As Integer
        If FoundPos >= 0 Then
            ' Setting Position makes Current point at the found row for the reads that follow.
            Me.PageBinding.Position = FoundPos
            Me.DescriptionLabel.Text = Me.PageBinding.Current(StringResources.LookupString(1433157017))
            lbltxt = Me.PageBinding.Current(StringResources.LookupString(1433157175))
            RemoveHandler Me.DepthUpDown.ValueChanged, AddressOf Me.OnValueChanged
            minval = Me.PageBinding.Current(StringResources.LookupString(1433147260))
            lblval = Me.PageBinding.Current(StringResources.LookupString(1433147208))
            bitnumValue = Me.PageBinding.Current(StringResources.LookupString(1433147220))
            If Me._cvValues(Me._paramIndex) > lblval Or Me._cvValues(Me._paramIndex) < minval Then
                Me.DepthUpDown.StateCommon.Content.Color1 = Color.Red
            Else
                Me.DepthUpDown.StateCommon.Content.Color1 = Me._normalColor
            End If
            AddHandler Me.DepthUpDown.ValueChanged, AddressOf Me.OnValueChanged
            Dim IsReadOnly As Boolean = Me.PageBinding.Current(StringResources.LookupString(1433157240))
            Me.DepthUpDown.Enabled = Not IsReadOnly
            Me.BrowseButton.Enabled = Not IsReadOnly
            ' The row's type column picks the panel. One value shows the bit options, one shows
            ' the letter panel, and every other value hides both.
            Select Case Me.PageBinding.Current(StringResources.LookupString(1433157166))
                Case StringResources.LookupString(1433181376)
                    Me.OptionsPanel.Visible = True
                    Me.OptionsPanel.Enabled = Not IsReadOnly
                    Me.GetLetterPanel.Visible = False
                Case StringResources.LookupString(1433157372)
                    Me.OptionsPanel.Visible = False
                    Me.GetLetterPanel.Visible = False
                Case StringResources.LookupString(1433141945)
                    Me.OptionsPanel.Visible = False
                    Me.GetLetterPanel.Visible = True
                    Me.GetLetterPanel.Enabled = Not IsReadOnly
                Case Else
                    Me.OptionsPanel.Visible = False
                    Me.GetLetterPanel.Visible = False
            End Select
        Else
            ' Without a row, the range falls back to 0..255 and the editor stays enabled, so
            ' unknown indices can still be edited.
            Me.DescriptionLabel.Text = String.Empty
            lbltxt = String.Empty
            minval = 0
            lblval = 255
            bitnumValue = 0
            Me.DepthUpDown.Enabled = True
        End If

        ' Summary text starts with the range and the third row value, and one line per defined bit
        ' is added in the loop below.
        Dim ParaInfo As String = StringResources.LookupString(1433181394) & minval & StringResources.LookupString(1433181346) & lblval & StringResources.LookupString(1433181360) & bitnumValue


        ParaInfo += StringResources.LookupString(1433181337) & lbltxt

        ' This assignment fires OnValueChanged when the shown value differs. Because it equals the
        ' stored entry, change tracking is skipped there, but the bit check boxes and the letter
        ' box are refreshed for the new entry.
        Me.DepthUpDown.Value = Me._cvValues(Me._paramIndex)
        If Me._cvValues(Me._paramIndex) > lblval Or Me._cvValues(Me._paramIndex) < minval Then
            Me.DepthUpDown.StateCommon.Content.Color1 = Color.Red
        Else
            Me.DepthUpDown.StateCommon.Content.Color1 = Me._normalColor
        End If

        Dim kpvnr As Integer
        Dim Arr() As Control
        Dim kpvlbl As KryptonLabel

        ' Bits 0 to 7 each need a label in OptionsPanel named with the prefix and the bit digit.
        ' Find does not search nested controls here, and Arr(0) throws if a label is missing.
        For kpvnr = 0 To 7
            Arr = Me.OptionsPanel.Controls.Find(StringResources.LookupString(1433179521) & CStr(kpvnr), False)
            kpvlbl = Arr(0)
            Dim syspos As Integer
            Try
                ' FieldBinding is looked up by bit number, and its Position is moved for each bit
                ' that has a row. Bits without a row get an empty label and add nothing to the
                ' summary.
                syspos = Me.FieldBinding.Find(Me._bitProperties(StringResources.LookupString(1433156718)), kpvnr)
            Catch ex As NotSupportedException
                syspos = -1
            End Try
            If syspos >= 0 Then
                Me.FieldBinding.Position = syspos
                kpvlbl.Text = Me.FieldBinding.Current(StringResources.LookupString(1433156733))
                ParaInfo += StringResources.LookupString(1433181337)
                ParaInfo += String.Format(StringResources.LookupString(1433181550), CStr(kpvnr), CStr(Me.FieldBinding.Current(StringResources.LookupString(1433156733)))) & StringResources.LookupString(1433153564)
                ParaInfo += CStr(Me.FieldBinding.Current(StringResources.LookupString(1433156682)))
            Else
                kpvlbl.Text = String.Empty
            End If
        Next

        Me.InputTextBox.Text = ParaInfo

        Me.SelectTreeNode(Me._paramIndex)

    End Sub
    ''' <summary>
    ''' Uses the same prefix-plus-index key that RebuildTree gives each node. If no node matches,
    ''' the current selection stays as it is.
    ''' </summary>
    Private Sub SelectTreeNode(ByVal ParaNr As Integer)
        Dim nodes As TreeNode() = Me.NodeTree.Nodes.Find(Me._decoderFamily & CStr(ParaNr), True)
        Dim fndNode As TreeNode
        If nodes.Length > 0 Then
            fndNode = nodes(0)
        Else
            fndNode = Nothing
        End If
        If fndNode IsNot Nothing Then
            Me.NodeTree.SelectedNode = CType(fndNode, TreeNode)
        End If
    End Sub
    ''' <summary>
    ''' Sets _isBusy before the write starts, so value changes during the run are stored without
    ''' being marked as changed or recoloured. Also resets the progress bar and shows the busy text.
    ''' </summary>
    Private Sub LockUi()
        Me._isBusy = True
        Me.NodeTree.Enabled = False
        Me.ResultPanel.Enabled = False
        Me.ExportButton.Enabled = True
        Me.ButtonPanel.Enabled = False
        Me.GetReloadButton.Visible = False
        Me.ImportButton.Enabled = False
        Me.InputTextBox.Enabled = False
        Me.OptionsPanel.Enabled = False

        Me.ProgressBar.Value = 0
        Me.InfoLabel.Text = StringResources.LookupString(1433166596)
        Me.InfoLabel.Visible = True
        Me.GetProgTrackRadioButton.Enabled = False
        Me.GetPomRadioButton.Enabled = False


    End Sub

    ''' <summary>
    ''' Mirrors LockUi and clears _isBusy last, after the controls are usable again.
    ''' </summary>
    Private Sub UnlockUi()

        Me.NodeTree.Enabled = True
        Me.ResultPanel.Enabled = True
        Me.ExportButton.Enabled = False
        Me.ButtonPanel.Enabled = True
        Me.GetReloadButton.Visible = True
        Me.ImportButton.Enabled = True
        Me.InputTextBox.Enabled = True
        Me.OptionsPanel.Enabled = True
        Me.InfoLabel.Visible = False
        Me.GetProgTrackRadioButton.Enabled = True
        Me.GetPomRadioButton.Enabled = True
        Me._isBusy = False

    End Sub

    ''' <summary>
    ''' Depth-first pre-order search that returns the first node whose Tag equals Key. Group nodes
    ''' get no Tag in RebuildTree, so only entry nodes can match.
    ''' </summary>
    Private Function FindNodeByTag(ByVal nodes As TreeNodeCollection, ByVal Key As String) As TreeNode

        Dim fndNode As TreeNode
        For Each node As TreeNode In nodes
            If node.Tag = Key Then
                fndNode = node
                Exit For
            End If
            fndNode = FindNodeByTag(node.Nodes, Key)
            If fndNode IsNot Nothing Then
                Exit For
            End If
        Next
        Return fndNode

    End Function

    ''' <summary>
    ''' Same search as FindNodeByTag but starting from a node's children, so the given node itself
    ''' is never tested.
    ''' </summary>
    Private Function FindChildNodeByTag(ByVal nodes As TreeNode, ByVal Key As String) As TreeNode

        Dim fndNode As TreeNode
        For Each node As TreeNode In nodes.Nodes
            If node.Tag = Key Then
                fndNode = node
                Exit For
            End If
            fndNode = FindChildNodeByTag(node, Key)
            If fndNode IsNot Nothing Then
                Exit For
            End If
        Next
        Return fndNode

    End Function

    ''' <summary>
    ''' Tracking only runs when no write is in progress and the value differs from the stored one.
    ''' For example, with stored 3 and reference 3, setting 5 marks it blue and changed, and setting
    ''' 3 again returns it to black and unchanged.
    ''' </summary>
    Private Sub OnValueChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim bytearray(0) As Byte
        Dim decValue As Byte = Convert.ToByte(Me.DepthUpDown.Value)
        bytearray(0) = decValue
        If Me._isBusy = False And decValue <> Me._cvValues(Me._paramIndex) Then
            Dim r As Integer
            ' With no reference value from TryGetCvValue, any edit counts as changed.
            If Me.TryGetCvValue(Me._paramIndex, r) Then
                If decValue = r Then
                    Me._bitColors(Me._paramIndex) = Color.Black
                    Me._bitChanged(Me._paramIndex) = False
                Else
                    Me._bitColors(Me._paramIndex) = Color.Blue
                    Me._bitChanged(Me._paramIndex) = True
                End If
            Else
                Me._bitColors(Me._paramIndex) = Color.Blue
                Me._bitChanged(Me._paramIndex) = True
            End If
            ' Clearing _bitEnabled makes RebuildTree treat the entry as changed and show its
            ' cached value rather than reading it again.
            Me._bitEnabled(Me._paramIndex) = False
            Me.UpdateNodeText(Me._paramIndex, Me._bitColors(Me._paramIndex), decValue)
        End If
        ' The value is stored even while busy, so the table always follows the up-down.
        Me._cvValues(Me._paramIndex) = decValue
        ' Setting Checked fires the OnBitNChanged handlers, which assign DepthUpDown.Value.
        ' Detaching this handler keeps those assignments from re-entering here, and because
        ' _cvValues is already updated they produce the same byte.
        RemoveHandler Me.DepthUpDown.ValueChanged, AddressOf Me.OnValueChanged
        ' Each box shows one bit of the byte, and a nonzero And result converts to True. For
        ' example, 192 checks only FlagCheckBox (64) and ModeCheckBox (128).
        Me.HexCheckBox.Checked = decValue And 1
        Me.ReverseCheckBox.Checked = decValue And 2
        Me.ChecksumCheckBox.Checked = decValue And 4
        Me.Bit3CheckBox.Checked = decValue And 8
        Me.InvertCheckBox.Checked = decValue And 16
        Me.EnableCheckBox.Checked = decValue And 32
        Me.FlagCheckBox.Checked = decValue And 64
        Me.ModeCheckBox.Checked = decValue And 128
        ' Shows the byte as a single character decoded with a fixed code-page encoding.
        Me.GetParamLetterTextBox.Text = Encoding.GetEncoding(20106).GetString(bytearray)
        AddHandler Me.DepthUpDown.ValueChanged, AddressOf Me.OnValueChanged
        Me._cvValues(Me._paramIndex) = decValue
        Me.DepthUpDown.Value = decValue
        Dim FoundPos As Integer
        ' Same range check as LoadEntry, but it reads the row with Item(FoundPos) so
        ' PageBinding.Position is left unchanged.
        Try
            FoundPos = Me.PageBinding.Find(Me._addressProperties(StringResources.LookupString(1433156492)), Me._paramIndex)
        Catch ex As NotSupportedException
            FoundPos = -1
        End Try
        ' Here bitnumValue holds the upper limit and lblval the lower one, the reverse of the
        ' names used in LoadEntry.
        ' Without a row, the range falls back to 0..255 as in LoadEntry.
        Dim bitnumValue As Integer = 255
        Dim lblval As Integer = 0
        If FoundPos >= 0 Then
            bitnumValue = Me.PageBinding.Item(FoundPos)(StringResources.LookupString(1433147208))
            lblval = Me.PageBinding.Item(FoundPos)(StringResources.LookupString(1433147260))
        End If
        If decValue > bitnumValue Or decValue < lblval Then
            Me.DepthUpDown.StateCommon.Content.Color1 = Color.Red
        Else
            Me.DepthUpDown.StateCommon.Content.Color1 = Me._normalColor
        End If

    End Sub

    ''' <summary>
    ''' Only acts while OptionsPanel is visible. It sets bit 0 with Or 1 or clears it with And 254
    ''' (255 minus 1), so 6 becomes 7 and 7 becomes 6. The result goes through DepthUpDown so that
    ''' OnValueChanged does the tracking.
    ''' </summary>
    Private Sub OnBit0Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OptionsPanel.Visible = True Then
            Dim newVal As Byte
            If Me.HexCheckBox.Checked = True Then
                newVal = Me._cvValues(Me._paramIndex) Or 1
            Else
                newVal = Me._cvValues(Me._paramIndex) And 254
            End If
            Me.DepthUpDown.Value = newVal
        End If

    End Sub

    ''' <summary>
    ''' Same as OnBit0Changed for bit 1: Or 2 sets it, And 253 (255 minus 2) clears it, so 5 becomes
    ''' 7 and back.
    ''' </summary>
    Private Sub OnBit1Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OptionsPanel.Visible = True Then
            Dim newVal As Byte
            If Me.ReverseCheckBox.Checked = True Then
                newVal = Me._cvValues(Me._paramIndex) Or 2
            Else
                newVal = Me._cvValues(Me._paramIndex) And 253
            End If
            Me.DepthUpDown.Value = newVal
        End If

    End Sub

    ''' <summary>
    ''' Bit 2: Or 4 sets it, And 251 (255 minus 4) clears it.
    ''' </summary>
    Private Sub OnBit2Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OptionsPanel.Visible = True Then
            Dim newVal As Byte
            If Me.ChecksumCheckBox.Checked = True Then
                newVal = Me._cvValues(Me._paramIndex) Or 4
            Else
                newVal = Me._cvValues(Me._paramIndex) And 251
            End If
            Me.DepthUpDown.Value = newVal
        End If

    End Sub

    ''' <summary>
    ''' Bit 3: Or 8 sets it, And 247 (255 minus 8) clears it.
    ''' </summary>
    Private Sub OnBit3Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OptionsPanel.Visible = True Then
            Dim newVal As Byte
            If Me.Bit3CheckBox.Checked = True Then
                newVal = Me._cvValues(Me._paramIndex) Or 8
            Else
                newVal = Me._cvValues(Me._paramIndex) And 247
            End If
            Me.DepthUpDown.Value = newVal
        End If

    End Sub

    ''' <summary>
    ''' Bit 4: Or 16 sets it, And 239 (255 minus 16) clears it.
    ''' </summary>
    Private Sub OnBit4Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OptionsPanel.Visible = True Then
            Dim newVal As Byte
            If Me.InvertCheckBox.Checked = True Then
                newVal = Me._cvValues(Me._paramIndex) Or 16
            Else
                newVal = Me._cvValues(Me._paramIndex) And 239
            End If
            Me.DepthUpDown.Value = newVal
        End If

    End Sub

    ''' <summary>
    ''' Bit 5: Or 32 sets it, And 223 (255 minus 32) clears it.
    ''' </summary>
    Private Sub OnBit5Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OptionsPanel.Visible = True Then
            Dim newVal As Byte
            If Me.EnableCheckBox.Checked = True Then
                newVal = Me._cvValues(Me._paramIndex) Or 32
            Else
                newVal = Me._cvValues(Me._paramIndex) And 223
            End If
            Me.DepthUpDown.Value = newVal
        End If

    End Sub

    ''' <summary>
    ''' Bit 6: Or 64 sets it, And 191 (255 minus 64) clears it.
    ''' </summary>
    Private Sub OnBit6Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OptionsPanel.Visible = True Then
            Dim newVal As Byte
            If Me.FlagCheckBox.Checked = True Then
                newVal = Me._cvValues(Me._paramIndex) Or 64
            Else
                newVal = Me._cvValues(Me._paramIndex) And 191
            End If
            Me.DepthUpDown.Value = newVal
        End If

    End Sub

    ''' <summary>
    ''' Bit 7: Or 128 sets it, And 127 (255 minus 128) clears it, so 192 becomes 64.
    ''' </summary>
    Private Sub OnBit7Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OptionsPanel.Visible = True Then
            Dim newVal As Byte
            If Me.ModeCheckBox.Checked = True Then
                newVal = Me._cvValues(Me._paramIndex) Or 128
            Else
                newVal = Me._cvValues(Me._paramIndex) And 127
            End If
            Me.DepthUpDown.Value = newVal
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The worker is passed on so WriteSelectedCv can report progress,
    ''' and its return value becomes the result that the BackgroundWorker hands to its completion
    ''' event.
    ''' </summary>
    Private Sub HandleDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)

        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        e.Result = Me.WriteSelectedCv(worker)

    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this on the thread that started it, so controls can be set directly.
    ''' ProgressPercentage must lie within the progress bar's range, and UserState becomes the hint
    ''' text.
    ''' </summary>
    Private Sub HandleProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)

        Me.ProgressBar.Value = e.ProgressPercentage
        Me.InfoLabel.Text = CStr(e.ProgressPercentage) & StringResources.LookupString(1433170933)
        Me.HintLabel.Text = CStr(e.UserState)

    End Sub

End Class
