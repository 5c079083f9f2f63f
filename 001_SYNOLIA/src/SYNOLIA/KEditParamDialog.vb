' Provides a dialog that edits one parameter row, the current item of a caller-supplied
' BindingSource, and up to eight bit-description rows kept in a second BindingSource. The
' constructor loads lookup tables, copies the row into the controls, and then syncs the default
' value with the bit check boxes and the one-letter box. The numeric default value is the shared
' hub: the check boxes and the letter box write into it, and its ValueChanged handler pushes it
' back out to them. Save copies the controls into the parameter row, then updates or adds the bit
' rows, and commits both sources. Cancel writes back only the two combo-bound IDs.
Imports System.ComponentModel

Namespace SYNOLIA
Public Class KEditParamDialog
    ''' <summary>
    ''' Holds the caller's parameter rows; every read and write in this dialog goes through its
    ''' Current item.
    ''' </summary>
    Private ParamDataSource As BindingSource
    ''' <summary>
    ''' Holds the bit rows, matched to the eight bit text boxes by their BitNr column.
    ''' </summary>
    Private ParamBitSource As BindingSource
    Private ParamDataSourceProperties As PropertyDescriptorCollection
    Private ParamBitSourceProperties As PropertyDescriptorCollection
    ''' <summary>
    ''' Snapshot of ParamGroupID taken in FillFields so Cancel can restore it, because the combo
    ''' binding may already have pushed an edit into the row.
    ''' </summary>
    Private CurrentCVName As String
    Private CurrentCVDescription As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Public Sub New(ByRef ParamDataSource As BindingSource, ByRef ParamBitSource As BindingSource, ByVal PTYPE As String)
        MyBase.New()

        Me.ParamDataSource = ParamDataSource
        Me.ParamBitSource = ParamBitSource
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Both lookup adapters get their connection string from Startup before Fill, so the combo
        ' boxes have rows to bind to.
        Me.ParamGroupsTableAdapter.Connection.ConnectionString = Startup.QuotedRootPath
        Me.ParamGroupsTableAdapter.Fill(Me.DecoderDataSet.GetScriptTable())
        Me.ParamDisplayTypesTableAdapter.Connection.ConnectionString = Startup.QuotedRootPath
        Me.ParamDisplayTypesTableAdapter.Fill(Me.DecoderDataSet.GetParamDisplayTypesTable())
        Me.Text = PTYPE & " settings"
        Me.CVTypeLabel.Text = PTYPE
        Me.SaveChangesButton.Text = PTYPE & " toving"
        Me.ParamDataSourceProperties = Me.ParamDataSource.CurrencyManager.GetItemProperties()
        Me.ParamBitSourceProperties = Me.ParamBitSource.CurrencyManager.GetItemProperties()
        Me.ParamDisplayTypesBindingSource.Filter = StringResources.LookupString(1433188147)
        ' Binds the combo Text to the ID column with formatting on, so a change the user makes
        ' reaches the row before Save or Cancel runs.
        Me.VisualStyleComboBox.DataBindings.Add(New Binding("Text", Me.ParamDataSource, "ParamDisplayTypeID", True))
        Me.ParamCategoryComboBox.DataBindings.Add(New Binding("Text", Me.ParamDataSource, "ParamGroupID", True))
        FillFields()
        FillBits()
        LoadVisualStyles()
        AddHandler ParamDefaultValueNumericUpDown.ValueChanged, AddressOf ParamDefaultValueNumericUpDown_ValueChanged
        DoBitOperations()
        DoValueOperations()

    End Sub

    Private Sub KEditParamDialogForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Copies the current parameter row into the controls and records the two combo IDs that Cancel
    ''' restores.
    ''' </summary>
    Private Sub FillFields()
        CVNoLabel.Text = ParamDataSource.Current("ParamNr")
        ParamDefaultValueNumericUpDown.Value = ParamDataSource.Current("ParamDefault")
        ParamMinimumNumericUpDown.Value = ParamDataSource.Current("ParamMin")
        ParamMaximumNumericUpDown.Value = ParamDataSource.Current("ParamMax")
        ParamNameTextBox.Text = ParamDataSource.Current("ParamName")
        ParamDescriptionTextBox.Text = ParamDataSource.Current("ParamDesc")
        Me.CurrentCVDescription = Me.ParamDataSource.Current("ParamDisplayTypeID")
        Me.CurrentCVName = Me.ParamDataSource.Current("ParamGroupID")
        ReadOnlyCheckBox.Checked = Me.ParamDataSource.Current("ParamReadOnly")
    End Sub

    ''' <summary>
    ''' For bit 0 to 7, finds the text box named BitTextBox plus the index and the bit row whose
    ''' BitNr matches. A NotSupportedException from Find leaves the position at -1, so that bit
    ''' shows an empty text. The loop moves ParamBitSource.Position as a side effect.
    ''' </summary>
    Private Sub FillBits()
        Dim LoopIndex As Int32
        For LoopIndex = 0 To 7
            Dim CurrentTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
            CurrentTextBox = Me.BitPanel.Controls.Find("BitTextBox" & LoopIndex, False)(0)
            Dim CurrentBitPosition As Int32 = -1
            Try
                CurrentBitPosition = Me.ParamBitSource.Find(ParamBitSourceProperties("BitNr"), LoopIndex)
            Catch ex As NotSupportedException

            End Try
            If CurrentBitPosition >= 0 Then
                ParamBitSource.Position = CurrentBitPosition
                CurrentTextBox.Text = ParamBitSource.Current("BitDescription")
            Else
                CurrentTextBox.Text = String.Empty
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets each check box from one bit of the default value, where a nonzero And result becomes
    ''' True. Example: 5 checks boxes 0 and 2. The ValueChanged handler is detached meanwhile, so
    ''' the check-box handlers that write the value back do not call DoBitOperations again.
    ''' </summary>
    Private Sub DoBitOperations()
        Dim TempValue As Int32 = Convert.ToInt32(ParamDefaultValueNumericUpDown.Value)

        'Disable value-/bitvalueNumericUpDown change event temporarely
        RemoveHandler ParamDefaultValueNumericUpDown.ValueChanged, AddressOf ParamDefaultValueNumericUpDown_ValueChanged

        BitCheckBox0.Checked = TempValue And 1
        BitCheckBox1.Checked = TempValue And 2
        BitCheckBox2.Checked = TempValue And 4
        BitCheckBox3.Checked = TempValue And 8
        BitCheckBox4.Checked = TempValue And 16
        BitCheckBox5.Checked = TempValue And 32
        BitCheckBox6.Checked = TempValue And 64
        BitCheckBox7.Checked = TempValue And 128

        'Enable value-/bitvalueNumericUpDown change event again
        AddHandler ParamDefaultValueNumericUpDown.ValueChanged, AddressOf ParamDefaultValueNumericUpDown_ValueChanged
    End Sub

    ''' <summary>
    ''' Shows the default value as one character decoded with code page 20106. The value must lie in
    ''' 0 to 255, because Convert.ToByte rejects anything else.
    ''' </summary>
    Private Sub DoValueOperations()
        Dim TempArray(0) As Byte

        'Disable value-/bitvalueNumericUpDown change event temporarely
        RemoveHandler ParamDefaultValueNumericUpDown.ValueChanged, AddressOf ParamDefaultValueNumericUpDown_ValueChanged

        TempArray(0) = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        ParamLetterTextBox.Text = System.Text.Encoding.GetEncoding(20106).GetString(TempArray)

        'Enable value-/bitvalueNumericUpDown change event again
        AddHandler ParamDefaultValueNumericUpDown.ValueChanged, AddressOf ParamDefaultValueNumericUpDown_ValueChanged
    End Sub

    Private Sub ParamDefaultValueNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DoBitOperations()
        DoValueOperations()
    End Sub
    ''' <summary>
    ''' One character is encoded to its byte. Empty or longer text gives 0. Setting the value runs
    ''' DoValueOperations, which rewrites this box, so clearing the box leaves the character decoded
    ''' from byte 0 in it.
    ''' </summary>
    Private Sub ParamLetterTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles ParamLetterTextBox.TextChanged
        Dim TempByteArray(0) As Byte
        If ParamLetterTextBox.Text.Length = 1 Then
            System.Text.Encoding.GetEncoding(20106).GetBytes(ParamLetterTextBox.Text, 0, 1, TempByteArray, 0)
        Else
            TempByteArray(0) = 0
        End If
        If TempByteArray(0) <= 255 Then
            ParamDefaultValueNumericUpDown.Value = TempByteArray(0)
        End If
    End Sub
    ''' <summary>
    ''' Sets or clears bit 0 of the default value and leaves the other bits alone. The other seven
    ''' handlers do the same with masks 2 to 128. Example: for value 5, clearing bit 2 gives 5 And
    ''' 251 = 1.
    ''' </summary>
    Private Sub BitCheckBox0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitCheckBox0.CheckedChanged
        Dim TempValue As Byte = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        If BitCheckBox0.Checked Then
            TempValue = TempValue Or 1
        Else
            TempValue = TempValue And (255 - 1)
        End If
        ParamDefaultValueNumericUpDown.Value = TempValue
    End Sub
    Private Sub BitCheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitCheckBox1.CheckedChanged
        Dim TempValue As Byte = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        If BitCheckBox1.Checked Then
            TempValue = TempValue Or 2
        Else
            TempValue = TempValue And (255 - 2)
        End If
        ParamDefaultValueNumericUpDown.Value = TempValue
    End Sub
    Private Sub BitCheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitCheckBox2.CheckedChanged
        Dim TempValue As Byte = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        If BitCheckBox2.Checked Then
            TempValue = TempValue Or 4
        Else
            TempValue = TempValue And (255 - 4)
        End If
        ParamDefaultValueNumericUpDown.Value = TempValue
    End Sub
    Private Sub BitCheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitCheckBox3.CheckedChanged
        Dim TempValue As Byte = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        If BitCheckBox3.Checked Then
            TempValue = TempValue Or 8
        Else
            TempValue = TempValue And (255 - 8)
        End If
        ParamDefaultValueNumericUpDown.Value = TempValue
    End Sub
    Private Sub BitCheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitCheckBox4.CheckedChanged
        Dim TempValue As Byte = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        If BitCheckBox4.Checked Then
            TempValue = TempValue Or 16
        Else
            TempValue = TempValue And (255 - 16)
        End If
        ParamDefaultValueNumericUpDown.Value = TempValue
    End Sub
    Private Sub BitCheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitCheckBox5.CheckedChanged
        Dim TempValue As Byte = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        If BitCheckBox5.Checked Then
            TempValue = TempValue Or 32
        Else
            TempValue = TempValue And (255 - 32)
        End If
        ParamDefaultValueNumericUpDown.Value = TempValue
    End Sub
    Private Sub BitCheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitCheckBox6.CheckedChanged
        Dim TempValue As Byte = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        If BitCheckBox6.Checked Then
            TempValue = TempValue Or 64
        Else
            TempValue = TempValue And (255 - 64)
        End If
        ParamDefaultValueNumericUpDown.Value = TempValue
    End Sub
    Private Sub BitCheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitCheckBox7.CheckedChanged
        Dim TempValue As Byte = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        If BitCheckBox7.Checked Then
            TempValue = TempValue Or 128
        Else
            TempValue = TempValue And (255 - 128)
        End If
        ParamDefaultValueNumericUpDown.Value = TempValue
    End Sub
    ''' <summary>
    ''' FillData must run before FillBitData, because new bit rows copy ParamNr and other keys from
    ''' the parameter row that FillData has just updated.
    ''' </summary>
    Private Sub SaveChangesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveChangesButton.Click
        FillData()
        FillBitData()
        ParamDataSource.EndEdit()
        ParamBitSource.EndEdit()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes every edited control back into the current parameter row. The combo IDs come from
    ''' SelectedValue, not the bound Text.
    ''' </summary>
    Private Sub FillData()
        ParamDataSource.Current("ParamNr") = Me.CVNoLabel.Text
        ParamDataSource.Current("ParamDefault") = Me.ParamDefaultValueNumericUpDown.Value
        ParamDataSource.Current("ParamMin") = Me.ParamMinimumNumericUpDown.Value
        ParamDataSource.Current("ParamMax") = Me.ParamMaximumNumericUpDown.Value
        ParamDataSource.Current("ParamName") = Me.ParamNameTextBox.Text
        ParamDataSource.Current("ParamDesc") = Me.ParamDescriptionTextBox.Text
        ParamDataSource.Current("ParamDisplayTypeID") = Me.VisualStyleComboBox.SelectedValue
        ParamDataSource.Current("ParamGroupID") = Me.ParamCategoryComboBox.SelectedValue
        ParamDataSource.Current("ParamReadOnly") = Me.ReadOnlyCheckBox.Checked
    End Sub

    ''' <summary>
    ''' Mirrors FillBits. A bit with an existing row gets its description updated. A bit without one
    ''' gets a new row, filled with the parent keys, its BitNr, the box text and an empty BitValue,
    ''' and committed at once.
    ''' </summary>
    Private Sub FillBitData()
        Dim LoopIndex As Int32
        Dim BitByteStorage As Int32 = Convert.ToByte(ParamDefaultValueNumericUpDown.Value)
        For LoopIndex = 0 To 7
            Dim CurrentTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
            CurrentTextBox = Me.BitPanel.Controls.Find("BitTextBox" & LoopIndex, False)(0)
            Dim CurrentBitPosition As Int32 = -1
            Try
                CurrentBitPosition = Me.ParamBitSource.Find(ParamBitSourceProperties("BitNr"), LoopIndex)
            Catch ex As NotSupportedException

            End Try
            If CurrentBitPosition >= 0 Then
                ParamBitSource.Position = CurrentBitPosition
                ParamBitSource.Current("BitDescription") = CurrentTextBox.Text
            Else
                ' AddNew makes the new row current, and MoveLast keeps the position on the
                ' appended row before its columns are written.
                ParamBitSource.AddNew()
                ParamBitSource.MoveLast()
                ParamBitSource.Current("ParamID") = ParamDataSource.Current("ParamID")
                ParamBitSource.Current("ParamNr") = ParamDataSource.Current("ParamNr")
                ParamBitSource.Current(StringResources.LookupString(1433156510)) = ParamDataSource.Current(StringResources.LookupString(1433156510))
                ParamBitSource.Current("BitNr") = LoopIndex
                ParamBitSource.Current("BitDescription") = CurrentTextBox.Text
                ParamBitSource.Current("BitValue") = String.Empty
                ParamBitSource.EndEdit()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the two combo-bound columns are restored, because the other controls are unbound and
    ''' reach the row only through FillData on Save.
    ''' </summary>
    Private Sub CancelEditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelEditButton.Click
        ' Reset the fields to their starting values
        ParamDataSource.Current("ParamDisplayTypeID") = CurrentCVDescription
        ParamDataSource.Current("ParamGroupID") = CurrentCVName

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub VisualStyleComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualStyleComboBox.SelectedIndexChanged
        LoadVisualStyles()
    End Sub
    ''' <summary>
    ''' Picks the panel from the display-type value: BIT shows the bit panel, BOGST shows the letter
    ''' panel, and any other value, STRING included, hides both.
    ''' </summary>
    Private Sub LoadVisualStyles()
        Dim DisplayType As Object = VisualStyleComboBox.SelectedValue

        If DisplayType = "BIT" Then
            BitPanel.Visible = True
            LetterPanel.Visible = False
        ElseIf DisplayType = "STRING" Then
            BitPanel.Visible = False
            LetterPanel.Visible = False
        ElseIf DisplayType = "BOGST" Then
            BitPanel.Visible = False
            LetterPanel.Visible = True
        Else
            BitPanel.Visible = False
            LetterPanel.Visible = False
        End If
    End Sub


End Class
End Namespace
