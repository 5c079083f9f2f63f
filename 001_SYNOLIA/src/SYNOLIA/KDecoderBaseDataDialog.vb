Namespace SYNOLIA
''' <summary>
''' Shows the base data of the current decoder type (name, manufacturer, systems, programming modes,
''' product id, version, data format). It is the decoder edit dialog with every input locked and
''' without its save button, so nothing is written back.
''' </summary>
Public Class KDecoderBaseDataDialog
    Inherits KEditDecoderDialog

    Public Sub New(ByRef MFSource As BindingSource, ByRef DecoderSource As BindingSource)
        MyBase.New(MFSource, DecoderSource)
        SaveChangesButton.Visible = False
        NameTextBox.ReadOnly = True
        For Each box As Control In New Control() {DCCCheckBox, SX2CheckBox, SX1CheckBox, DCCRegCheckBox, DCCPOMCheckBox, DCCCVCheckBox, _
                                                   SX2CVCheckBox, SX2PACheckBox, SX1CVCheckBox, SX1PACheckBox, SX1EXTCheckBox, SX1STDCheckBox, _
                                                   SUSICheckBox, KryptonCheckBox1, DataFormatComboBox, RevisionNumericUpDown, VersionNumericUpDown, _
                                                   ProductIDNumericUpDown, ReloadButton}
            box.Enabled = False
        Next
    End Sub

End Class
End Namespace
