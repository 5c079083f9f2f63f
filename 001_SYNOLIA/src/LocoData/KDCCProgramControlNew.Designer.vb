Namespace LocoData
Partial Class KDCCProgramControlNew
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents _mainGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents _titleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _decoderDataSet As DecoderDataSet
    Friend WithEvents _decoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramCommonNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _paramNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _valueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _paramValueNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _bitNoLabel0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitNoLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitNoLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitNoLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitNoLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitNoLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitNoLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitNoLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitValueLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitCheckBox7 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _bitCheckBox6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _bitCheckBox5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _bitCheckBox4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _bitCheckBox3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _bitCheckBox2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _bitCheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _bitCheckBox0 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _bitLabel0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _longAddressRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents _paramRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents _progStatusPercentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _progStatusTextLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _progProgressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents _descriptionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _writeAllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _readAllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _writeButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _longAddressNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _readButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _cancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _reloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _bitDescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bitPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _paramButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _readAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _readBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _writeBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _longReadBackgroundWorker As System.ComponentModel.BackgroundWorker
End Class
End Namespace
