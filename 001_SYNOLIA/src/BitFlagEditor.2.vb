' Declares, as Friend WithEvents fields, the controls and components that make up a bit-flag
' editing user control: a group, title labels and a tree view, a typed data set with several
' binding sources, a numeric up-down, eight parallel sets of bit labels and checkboxes, a progress
' bar with status labels, action buttons, radio buttons, panels and six background workers.
' Because the class is Partial, these fields merge with the class's other declarations into one
' sealed UserControl type. Importing System.IO.Directory and System.IO.Path as types lets their
' shared members be called without qualification anywhere in the class.
Imports System.ComponentModel
Imports AC.ExtendedRenderer.Toolkit
Imports System.IO.Directory
Imports System.IO.Path
Imports ComponentFactory.Krypton.Toolkit
Imports SYNOLIA.PanelExTools

Partial Public NotInheritable Class BitFlagEditor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Every field below is WithEvents, so assigning a new instance to it moves any Handles-clause
    ''' subscriptions from the old object to the new one, and setting a field to Nothing leaves
    ''' those handlers detached.
    ''' </summary>
    Friend WithEvents _decoderGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents _titleLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _paramTreeView As ComponentFactory.Krypton.Toolkit.KryptonTreeView
    ''' <summary>
    ''' This typed data set is declared alongside the binding sources that follow. Each
    ''' BindingSource exposes one view of its data with its own current position, sorting and
    ''' filtering, so two sources over the same table can point at different rows.
    ''' </summary>
    Friend WithEvents _decoderDataSet As SYNOLIA.DecoderDataSet
    Friend WithEvents _decoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _filterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _paramValueNumericUpDown As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    ''' <summary>
    ''' The suffixes 0 through 7 form eight parallel sets: bit number labels here, checkboxes from
    ''' _bitCheckBox7 down to _bitCheckBox0, and caption labels from _bitLabel0 to _bitLabel7. The
    ''' order in which these fields are declared has no effect on layout or on which suffix belongs
    ''' to which set.
    ''' </summary>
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
    ''' <summary>
    ''' These percent and text labels are paired with the progress bar, which comes from the
    ''' AC.ExtendedRenderer toolkit rather than the core Krypton toolkit.
    ''' </summary>
    Friend WithEvents _progStatusPercentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _progStatusTextLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _progressBar As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
    Friend WithEvents _descriptionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _writeAllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _readAllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _reloadButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _bitDescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _mainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _paramButtonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' There are six separate BackgroundWorker instances. A BackgroundWorker raises DoWork on a
    ''' thread-pool thread, and calling RunWorkerAsync while that same worker is still busy throws
    ''' InvalidOperationException, so distinct workers let different operations start without
    ''' sharing one busy state.
    ''' </summary>
    Friend WithEvents _readAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _readBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _writeBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _longReadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _longWriteBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _writeAllBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _fkParamTableParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _paramGroupColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _paramIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _paramNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _decoderResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' When these two radio buttons share a parent container, checking one automatically clears the
    ''' other.
    ''' </summary>
    Friend WithEvents _ascendentRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents _categoryRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    ''' <summary>
    ''' These are plain System.Windows.Forms labels, unlike the Krypton labels above, so they do not
    ''' pick up Krypton palette styling.
    ''' </summary>
    Friend WithEvents _legacySxLabelExt As System.Windows.Forms.Label
    Friend WithEvents _legacySxLabel As System.Windows.Forms.Label
    Friend WithEvents _activationPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents _kryptonWrapLabel5 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents _kryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
End Class
