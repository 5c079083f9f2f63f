Imports System.ComponentModel

Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DecoderEditor
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecoderDataSet As Global.SYNOLIA.DecoderDataSet
    Friend WithEvents DecoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DecoderTableTableAdapter As Global.DecoderTableAdapter3
    Friend WithEvents TableAdapterManager As Global.TableAdapterManager
    Friend WithEvents DecoderTableBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DecoderTableBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents DecoderTableDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ManufacturersTableAdapter As Global.ManufacturersTableAdapter
    Friend WithEvents ManufacturersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ManufacturersDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents FKManufacturersDecoderTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FKDecoderParamTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamTableTableAdapter As Global.DecoderTableAdapter
    Friend WithEvents ParamTableDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents FKDecoderParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamBitTableTableAdapter As Global.ParamBitTableAdapter
    Friend WithEvents ParamBitTableDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ParamCommonNamesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamCommonNamesTableAdapter As Global.DecoderTableAdapter2
    Friend WithEvents ParamCommonNamesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ParamDisplayTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamDisplayTypesTableAdapter As Global.ParamDisplayTypesTableAdapter
    Friend WithEvents ParamDisplayTypesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ParamGroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ParamGroupsTableAdapter As Global.ParamGroupsTableAdapter
    Friend WithEvents ParamGroupsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ImportButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents UpdateMasterButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DecoderFormatMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CopyButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CopyButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ImportButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CopyCancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents InsertButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ParamDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ParamBitDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PROGSX1STD As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PROGSX1EXT As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PROGSX1PA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PROGSX2PA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SUSI As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ManufacturersComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents UpdateFilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents UpdateFilesTableAdapter As Global.UpdateFilesTableAdapter
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UpdateFilesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExportParamButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ExportBitButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ParamBitTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ExportToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PREDEFINED As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AD As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents RELEVANCE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn7 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn8 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PROGSX1DCC As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PROGSX2DCC As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FormatMaster As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents MANUALFILE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents USERFILE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParamTableBindingSource As System.Windows.Forms.BindingSource

    Private _decoderGuid As Guid
    Private _editedGuid As Guid
    Private _decoderSortIndex As Integer
    Private _manufacturerId As Integer
    Private _lastFilePath As String
    Private _decoderProperties As PropertyDescriptorCollection
    Private _manufacturerPropertyDescriptors As PropertyDescriptorCollection
    Private _bitProperties As PropertyDescriptorCollection
    Private _idProperties As PropertyDescriptorCollection

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
