'Namespace LocoData
Partial Public NotInheritable Class CvProgrammerControl
    Inherits System.Windows.Forms.UserControl

'    Friend WithEvents TitleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NodeTree As ComponentFactory.Krypton.Toolkit.KryptonTreeView
'    Friend WithEvents DecoderDataSet As Global.LocoData.DecoderDataSet
    Friend WithEvents DecoderBinding As System.Windows.Forms.BindingSource
    Friend WithEvents ConfigSource As TableAdapterManager
    Friend WithEvents PageBinding As System.Windows.Forms.BindingSource
    Friend WithEvents FieldBinding As System.Windows.Forms.BindingSource
    Friend WithEvents RowBinding As System.Windows.Forms.BindingSource
    Friend WithEvents ValueBinding As System.Windows.Forms.BindingSource
    Friend WithEvents ResultBinding As System.Windows.Forms.BindingSource
    Friend WithEvents RecordSource As DecoderTableAdapter2
    Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ValueCaptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DepthUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents UnitLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OffsetLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents BitNoLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents TypeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents ValueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
'    Friend WithEvents BitNoLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TimeLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CountLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents IndexLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ModeCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents FlagCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents EnableCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents InvertCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents VerifyCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ChecksumCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ReverseCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HexCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FooterLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SeparatorLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PrefixLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SuffixLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NoteLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ErrorLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents WarningLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents InfoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HintLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents InputTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ApplyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BrowseButton As ComponentFactory.Krypton.Toolkit.KryptonButton
'    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ExportButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ImportButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SummaryLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OptionsPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ResultPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents LoadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SaveWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents DecodeWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ExportWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents GridBinding As System.Windows.Forms.BindingSource
    Friend WithEvents OffsetColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
'End Namespace
