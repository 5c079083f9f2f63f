Imports System.Runtime.CompilerServices

' Accessors that the logic parts of DecoderEditor call; they return the controls and components of
' SYNOLIA/DecoderEditor.Designer.vb (the names in DecoderEditor.vb stand for the same objects, see
' InitializeComponent in DecoderEditor.Layout.vb).
Namespace SYNOLIA
Partial Public Class DecoderEditor

    Friend Function GetDecoderData() As Global.SYNOLIA.DecoderDataSet
        Return DecoderDataSet
    End Function

    Friend Function GetEntriesBindingSource() As System.Windows.Forms.BindingSource
        Return ManufacturersBindingSource
    End Function

    Friend Function GetPagesBindingSource() As System.Windows.Forms.BindingSource
        Return FKManufacturersDecoderTableBindingSource
    End Function

    Friend Function GetDecoderBindingSource() As System.Windows.Forms.BindingSource
        Return DecoderTableBindingSource
    End Function

    Friend Function GetCategoryBindingSource() As System.Windows.Forms.BindingSource
        Return FKDecoderParamTableBindingSource
    End Function

    Friend Function GetBitParamsBindingSource() As System.Windows.Forms.BindingSource
        Return FKDecoderParamBitTableBindingSource
    End Function

    Friend Function GetBitsBindingSource() As System.Windows.Forms.BindingSource
        Return FKDecoderParamBitTableBindingSource
    End Function

    Friend Function GetFunctionsBindingSource() As System.Windows.Forms.BindingSource
        Return FKDecoderParamBitTableBindingSource
    End Function

    Friend ReadOnly Property DecoderCVsTableBindingSource() As System.Windows.Forms.BindingSource
        Get
            Return FKDecoderParamBitTableBindingSource
        End Get
    End Property

    Friend Function GetIdBindingSource() As System.Windows.Forms.BindingSource
        Return ParamBitTableBindingSource
    End Function

    Friend Function GetImportBindingSource() As System.Windows.Forms.BindingSource
        Return DecoderFormatMasterBindingSource
    End Function

    Friend Function GetLinkBindingSource() As System.Windows.Forms.BindingSource
        Return ParamDisplayTypesBindingSource
    End Function

    Friend Function GetParagraphBindingSource() As System.Windows.Forms.BindingSource
        Return ParamCommonNamesBindingSource
    End Function

    Friend Function GetChapterListSource() As System.Windows.Forms.BindingSource
        Return ParamGroupsBindingSource
    End Function

    Friend Function GetEntriesGrid() As System.Windows.Forms.DataGridView
        Return DecoderTableDataGridView
    End Function

    Friend Function GetCategoriesGrid() As System.Windows.Forms.DataGridView
        Return ParamTableDataGridView
    End Function

    Friend Function GetChaptersGrid() As System.Windows.Forms.DataGridView
        Return ParamBitTableDataGridView
    End Function

    Friend Function GetMainTabs() As System.Windows.Forms.TabControl
        Return TabControl1
    End Function

    Friend Function GetOpenFileDialog() As System.Windows.Forms.OpenFileDialog
        Return OpenFileDialog1
    End Function

    Friend Function GetAddButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return CopyButton1
    End Function

    Friend Function GetNewButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return CopyButton1
    End Function

    Friend Function GetCloseButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return CopyButton2
    End Function

    Friend Function GetResetButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return CopyCancelButton
    End Function

    Friend Function GetImportButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return ImportButton1
    End Function

    Friend Function GetExportButton() As System.Windows.Forms.ToolStripButton
        Return ExportToolStripButton
    End Function

    Friend Function GetEntryStoreSource() As Global.ManufacturersTableAdapter
        Return ManufacturersTableAdapter
    End Function

    Friend Function GetDecoderAdapter() As Global.DecoderTableAdapter3
        Return DecoderTableTableAdapter
    End Function

    Friend Function GetDecoderTableAdapter() As Global.DecoderTableAdapter3
        Return DecoderTableTableAdapter
    End Function

    Friend Function GetNoteAdapter() As Global.ParamGroupsTableAdapter
        Return ParamGroupsTableAdapter
    End Function

    Friend Function GetLinkAdapter() As Global.ParamDisplayTypesTableAdapter
        Return ParamDisplayTypesTableAdapter
    End Function

    Friend Function GetParagraphAdapter() As Global.DecoderTableAdapter2
        Return ParamCommonNamesTableAdapter
    End Function

    Friend Function GetListAdapter() As Global.ParamBitTableAdapter
        Return ParamBitTableTableAdapter
    End Function

    Friend Function GetCategoryAdapter() As Global.DecoderTableAdapter
        Return ParamTableTableAdapter
    End Function

    Friend Function GetEntryAdapter() As Global.TableAdapterManager
        Return TableAdapterManager
    End Function

End Class

''' <summary>
''' The table names DecoderEditor.vb uses on the data set (Notes, Links, ...) stand in DecoderDataSet
''' under its Get*Table accessors; these extensions lead them there.
''' </summary>
Friend Module DecoderEditorTables

    <Extension()>
    Friend Function Notes(ByVal data As Global.SYNOLIA.DecoderDataSet) As Global.SYNOLIA.DecoderDataSet.ParamGroupsTable
        Return data.GetScriptTable()
    End Function

    <Extension()>
    Friend Function Links(ByVal data As Global.SYNOLIA.DecoderDataSet) As Global.SYNOLIA.DecoderDataSet.ParamDisplayTypesDataTable
        Return data.GetParamDisplayTypesTable()
    End Function

    <Extension()>
    Friend Function Paragraphs(ByVal data As Global.SYNOLIA.DecoderDataSet) As Global.SYNOLIA.DecoderDataSet.ParamCommonNamesTable
        Return data.GetValueTable()
    End Function

    <Extension()>
    Friend Function Lists(ByVal data As Global.SYNOLIA.DecoderDataSet) As Global.SYNOLIA.DecoderDataSet.ParamBitTable
        Return data.GetScriptParamTable()
    End Function

    <Extension()>
    Friend Function Categories(ByVal data As Global.SYNOLIA.DecoderDataSet) As Global.SYNOLIA.DecoderDataSet.ParamTableDataTable
        Return data.GetParamValueTable()
    End Function

    <Extension()>
    Friend Function EntryStore(ByVal data As Global.SYNOLIA.DecoderDataSet) As Global.SYNOLIA.DecoderDataSet.ManufacturersDataTable
        Return data.GetProgramTable()
    End Function

    <Extension()>
    Friend Function Decoders(ByVal data As Global.SYNOLIA.DecoderDataSet) As Global.SYNOLIA.DecoderDataSet.DecoderTable
        Return data.GetParamTable()
    End Function

    <Extension()>
    Friend Function UpdateFiles(ByVal data As Global.SYNOLIA.DecoderDataSet) As Global.SYNOLIA.DecoderDataSet.UpdateFilesTable
        Return data.GetChangeTable()
    End Function

End Module
End Namespace
