' Edits one decoder record in a dialog. The caller passes two BindingSources, and the dialog shows
' the manufacturer name and copies the decoder row's fields into checkboxes, spinners and a
' data-format combo box. Toggling any of the three system checkboxes runs SupportSet, which
' enables the matching programming group, clears that group's options when the system is off, and
' rebuilds the combo list from the systems still checked. Save writes the controls back into the
' row and calls EndEdit before closing with OK. Cancel calls CancelEdit and closes with Cancel.
' Reload rebuilds the combo list and rereads the row.
Imports System.ComponentModel

Namespace SYNOLIA
Public Class KEditDecoderDialog
    Private MFBindingsSource As BindingSource
    Private DecoderBindingsSource As BindingSource

    Private MfpropertyCollection As PropertyDescriptorCollection
    Private DecoderpropertyCollection As PropertyDescriptorCollection

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Both sources must already be positioned on the rows to edit, because the dialog reads and
    ''' writes only their Current items.
    ''' </summary>
    Public Sub New(ByRef MFSource As BindingSource, ByRef DecoderSource As BindingSource)

        MFBindingsSource = MFSource
        DecoderBindingsSource = DecoderSource

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MfpropertyCollection = MFBindingsSource.CurrencyManager.GetItemProperties
        DecoderpropertyCollection = DecoderBindingsSource.CurrencyManager.GetItemProperties

    End Sub
    ''' <summary>
    ''' The label is filled first, then the record. LoadFormData's checkbox assignments trigger
    ''' SupportSet, so the combo list is built while the fields load.
    ''' </summary>
    Private Sub KEditDecoderDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxData()
        LoadFormData()

    End Sub
    Private Sub FillComboBoxData()
        Dim MFSource As BindingSource
        MFSource = MFBindingsSource
        ' Removes every occurrence of "Decoder " from the manufacturer name, so "Decoder X" is
        ' shown as "X".
        ManufacturerLabel.Text = Replace(MFSource.Current("Name"), "Decoder ", String.Empty)
    End Sub
    Private Sub LoadFormData()
        Dim DecoderSource As BindingSource
        DecoderSource = DecoderBindingsSource
        NameTextBox.Text = DecoderSource.Current("Name")

        ' The three system boxes are set before their option boxes. Each change runs SupportSet,
        ' which may clear option boxes, so the stored option values are applied afterwards and are
        ' kept.
        DCCCheckBox.Checked = DecoderSource.Current("DCC")
        SX2CheckBox.Checked = DecoderSource.Current("SX2")
        SX1CheckBox.Checked = DecoderSource.Current("SX1")

        ' DCCCVCheckBox is loaded from the same DCC field, and SupportSet also sets it to match
        ' DCCCheckBox.
        DCCCVCheckBox.Checked = DecoderSource.Current("DCC")

        SX2PACheckBox.Checked = DecoderSource.Current("PPAX2")
        SX2CVCheckBox.Checked = DecoderSource.Current("PCVX2")

        SX1STDCheckBox.Checked = DecoderSource.Current("PRegX1")
        SX1EXTCheckBox.Checked = DecoderSource.Current("PPomX1")
        SX1PACheckBox.Checked = DecoderSource.Current("PPAX1")
        SX1CVCheckBox.Checked = DecoderSource.Current("PCVX1")

        SUSICheckBox.Checked = DecoderSource.Current("SUSI")

        ' NumericUpDown.Value throws if the stored number lies outside the control's Minimum to
        ' Maximum range.
        ProductIDNumericUpDown.Value = DecoderSource.Current("ProductID")
        VersionNumericUpDown.Value = DecoderSource.Current("Version")
        RevisionNumericUpDown.Value = DecoderSource.Current("Revision")
        ' Set last, once SupportSet has built the item list. ToString lets a non-string field
        ' value be shown.
        DataFormatComboBox.Text = DecoderSource.Current("DataFormat").ToString

    End Sub
    Private Sub SaveChangesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveChangesButton.Click
        SaveFormData()
        ' EndEdit commits the changes made by SaveFormData to the underlying list, so they are no
        ' longer a pending edit.
        DecoderBindingsSource.EndEdit()
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
    Private Sub SaveFormData()
        Dim DecoderSource As BindingSource
        DecoderSource = DecoderBindingsSource

        With DecoderSource
            .Current("Name") = NameTextBox.Text

            .Current("DCC") = DCCCheckBox.Checked
            .Current("SX2") = SX2CheckBox.Checked
            .Current("SX1") = SX1CheckBox.Checked

            .Current("DCC") = DCCCVCheckBox.Checked

            .Current("PPAX2") = SX2PACheckBox.Checked
            .Current("PCVX2") = SX2CVCheckBox.Checked

            .Current("PRegX1") = SX1STDCheckBox.Checked
            .Current("PPomX1") = SX1EXTCheckBox.Checked
            .Current("PPAX1") = SX1PACheckBox.Checked
            .Current("PCVX1") = SX1CVCheckBox.Checked

            .Current("SUSI") = SUSICheckBox.Checked

            ' The values are written back as Decimal, the type of NumericUpDown.Value.
            .Current("ProductID") = ProductIDNumericUpDown.Value
            .Current("Version") = VersionNumericUpDown.Value
            .Current("Revision") = RevisionNumericUpDown.Value
            .Current("DataFormat") = DataFormatComboBox.Text

        End With

    End Sub

    Private Sub CancelEditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelEditButton.Click
        ' CancelEdit discards the pending edit on the current item. SaveFormData has not run on
        ' this path.
        DecoderBindingsSource.CancelEdit()
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadButton.Click
        DataFormatComboBox.Items.Clear()
        DataFormatComboBox.Items.Add("DCC")
        DataFormatComboBox.Items.Add("SX2")
        DataFormatComboBox.Items.Add("SX1")
        ' SupportSet then trims the list to the checked systems; any box that LoadFormData changes
        ' runs it again.
        SupportSet()
        LoadFormData()
    End Sub
    Private Sub SupportSet()
        ' The selected format is read before Items.Clear, which can reset the combo's text, so it
        ' can be restored below.
        Dim DF As String = DataFormatComboBox.Text
        Dim SX1P As Boolean = SX1CheckBox.Checked
        Dim SX2P As Boolean = SX2CheckBox.Checked
        Dim DCCP As Boolean = DCCCheckBox.Checked

        DataFormatComboBox.Items.Clear()

        ' The adds run in the order DCC, SX2, SX1, so the list keeps that order for whichever
        ' systems are checked.
        DCCProgGroupBox.Enabled = DCCP
        If Not DCCP Then
            DCCCVCheckBox.Checked = False
        Else
            DCCCVCheckBox.Checked = True
            DataFormatComboBox.Items.Add("DCC")
        End If
        SX2ProgGroupBox.Enabled = SX2P
        If Not SX2P Then
            SX2PACheckBox.Checked = False
            SX2CVCheckBox.Checked = False
        Else
            DataFormatComboBox.Items.Add("SX2")
        End If
        SX1ProgGroupBox.Enabled = SX1P
        If Not SX1P Then
            SX1STDCheckBox.Checked = False
            SX1EXTCheckBox.Checked = False
            SX1PACheckBox.Checked = False
            SX1CVCheckBox.Checked = False
        Else
            DataFormatComboBox.Items.Add("SX1")
        End If

        ' check to see if the current data format still good with new drawn options
        ' if not set to the first.

        DataFormatComboBox.Text = DF
        ' If the old text matches no remaining item, the first item is selected. For example, with
        ' "SX2" chosen, unchecking SX2 while DCC and SX1 stay on selects "DCC". If no system is
        ' checked, the list stays empty.
        If DataFormatComboBox.SelectedIndex = -1 Then
            If DataFormatComboBox.Items.Count > 0 Then DataFormatComboBox.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Each of the three system checkboxes reruns SupportSet when it changes, including changes
    ''' made in code by LoadFormData.
    ''' </summary>
    Private Sub RegCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SX1CheckBox.CheckedChanged
        SupportSet()
    End Sub

    Private Sub PACheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SX2CheckBox.CheckedChanged
        SupportSet()
    End Sub

    Private Sub DCCCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCCCheckBox.CheckedChanged
        SupportSet()
    End Sub
End Class
End Namespace
