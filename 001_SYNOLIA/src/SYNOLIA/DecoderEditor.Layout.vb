' InitializeComponent of DecoderEditor, written from the controls declared in SYNOLIA/DecoderEditor.Designer.vb and what the
' logic expects of them (the first commit holds none). The names declared in DecoderEditor.vb that the logic uses stand
' for the same objects (PageSource, Connections, ResultSource, LookupSource, ExportDialog).
Namespace SYNOLIA
Partial Public Class DecoderEditor

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me._components)
        Me.DecoderDataSet = New Global.SYNOLIA.DecoderDataSet()
        Me.DecoderTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ManufacturersBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.FKManufacturersDecoderTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.FKDecoderParamTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.FKDecoderParamBitTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamCommonNamesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamDisplayTypesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamGroupsBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.DecoderFormatMasterBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.UpdateFilesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamBitTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ParamTableBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.DecoderTableTableAdapter = New Global.DecoderTableAdapter3()
        Me.TableAdapterManager = New Global.TableAdapterManager()
        Me.ManufacturersTableAdapter = New Global.ManufacturersTableAdapter()
        Me.ParamTableTableAdapter = New Global.DecoderTableAdapter()
        Me.ParamBitTableTableAdapter = New Global.ParamBitTableAdapter()
        Me.ParamCommonNamesTableAdapter = New Global.DecoderTableAdapter2()
        Me.ParamDisplayTypesTableAdapter = New Global.ParamDisplayTypesTableAdapter()
        Me.ParamGroupsTableAdapter = New Global.ParamGroupsTableAdapter()
        Me.UpdateFilesTableAdapter = New Global.UpdateFilesTableAdapter()
        Me.DecoderTableBindingNavigator = New System.Windows.Forms.BindingNavigator(Me._components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.DecoderTableBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.ExportToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManufacturersDataGridView = New System.Windows.Forms.DataGridView()
        Me.DecoderTableDataGridView = New System.Windows.Forms.DataGridView()
        Me.ParamTableDataGridView = New System.Windows.Forms.DataGridView()
        Me.ParamBitTableDataGridView = New System.Windows.Forms.DataGridView()
        Me.ParamCommonNamesDataGridView = New System.Windows.Forms.DataGridView()
        Me.ParamDisplayTypesDataGridView = New System.Windows.Forms.DataGridView()
        Me.ParamGroupsDataGridView = New System.Windows.Forms.DataGridView()
        Me.UpdateFilesDataGridView = New System.Windows.Forms.DataGridView()
        Me.ImportButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ImportButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.UpdateMasterButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CopyButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.InsertButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CopyButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CopyCancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ExportParamButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ExportBitButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ParamDescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.ParamBitDescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.ManufacturersComboBox = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.KryptonPanel.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DecoderDataSet
        '
        Me.DecoderDataSet.DataSetName = "DecoderDataSet"
        '
        'ManufacturersBindingSource
        '
        Me.ManufacturersBindingSource.DataSource = Me.DecoderDataSet
        Me.ManufacturersBindingSource.DataMember = StringResources.LookupString(1433156602)
        '
        'FKManufacturersDecoderTableBindingSource
        '
        Me.FKManufacturersDecoderTableBindingSource.DataSource = Me.ManufacturersBindingSource
        Me.FKManufacturersDecoderTableBindingSource.DataMember = StringResources.LookupString(1433156242)
        '
        'FKDecoderParamTableBindingSource
        '
        BindRelation(Me.FKDecoderParamTableBindingSource, Me.FKManufacturersDecoderTableBindingSource, StringResources.LookupString(1433156430))
        '
        'FKDecoderParamBitTableBindingSource
        '
        BindRelation(Me.FKDecoderParamBitTableBindingSource, Me.FKDecoderParamTableBindingSource, StringResources.LookupString(1433156807))
        '
        'DecoderTableBindingSource
        '
        Me.DecoderTableBindingSource.DataSource = Me.DecoderDataSet
        Me.DecoderTableBindingSource.DataMember = StringResources.LookupString(1433147087)
        '
        'DecoderFormatMasterBindingSource
        '
        Me.DecoderFormatMasterBindingSource.DataSource = Me.DecoderDataSet
        Me.DecoderFormatMasterBindingSource.DataMember = StringResources.LookupString(1433147087)
        '
        'ParamTableBindingSource
        '
        Me.ParamTableBindingSource.DataSource = Me.DecoderDataSet
        Me.ParamTableBindingSource.DataMember = StringResources.LookupString(1433157002)
        '
        'ParamBitTableBindingSource
        '
        Me.ParamBitTableBindingSource.DataSource = Me.DecoderDataSet
        Me.ParamBitTableBindingSource.DataMember = StringResources.LookupString(1433156512)
        '
        'ParamCommonNamesBindingSource
        '
        Me.ParamCommonNamesBindingSource.DataSource = Me.DecoderDataSet
        Me.ParamCommonNamesBindingSource.DataMember = StringResources.LookupString(1433156773)
        '
        'ParamDisplayTypesBindingSource
        '
        Me.ParamDisplayTypesBindingSource.DataSource = Me.DecoderDataSet
        Me.ParamDisplayTypesBindingSource.DataMember = StringResources.LookupString(1433156936)
        '
        'ParamGroupsBindingSource
        '
        Me.ParamGroupsBindingSource.DataSource = Me.DecoderDataSet
        Me.ParamGroupsBindingSource.DataMember = StringResources.LookupString(1433157095)
        '
        'UpdateFilesBindingSource
        '
        Me.UpdateFilesBindingSource.DataSource = Me.DecoderDataSet
        Me.UpdateFilesBindingSource.DataMember = StringResources.LookupString(1433157332)
        '
        'DecoderTableBindingNavigator
        '
        Me.DecoderTableBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.DecoderTableBindingNavigator.BindingSource = Me.FKManufacturersDecoderTableBindingSource
        Me.DecoderTableBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.DecoderTableBindingNavigator.DeleteItem = Nothing
        Me.DecoderTableBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.DecoderTableBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.DecoderTableBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.DecoderTableBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.DecoderTableBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.DecoderTableBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.DecoderTableBindingNavigatorSaveItem, Me.ExportToolStripButton})
        Me.DecoderTableBindingNavigator.Name = "DecoderTableBindingNavigator"
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.Text = "|<"
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.Text = "<"
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.Text = ">"
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.Text = ">|"
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Text = "Neu"
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Text = "Decoder leeren"
        Me.DecoderTableBindingNavigatorSaveItem.Name = "DecoderTableBindingNavigatorSaveItem"
        Me.DecoderTableBindingNavigatorSaveItem.Text = "Speichern"
        Me.ExportToolStripButton.Name = "ExportToolStripButton"
        Me.ExportToolStripButton.Text = "Als XML speichern"
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'ManufacturersComboBox
        '
        Me.ManufacturersComboBox.Location = New System.Drawing.Point(3, 3)
        Me.ManufacturersComboBox.Name = "ManufacturersComboBox"
        Me.ManufacturersComboBox.Size = New System.Drawing.Size(300, 21)
        Me.ManufacturersComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ManufacturersComboBox.DataSource = Me.ManufacturersBindingSource
        Me.KryptonPanel.Controls.Add(Me.ManufacturersComboBox)
        '
        'ManufacturersDataGridView
        '
        Me.ManufacturersDataGridView.Location = New System.Drawing.Point(3, 28)
        Me.ManufacturersDataGridView.Name = "ManufacturersDataGridView"
        Me.ManufacturersDataGridView.Size = New System.Drawing.Size(300, 250)
        Me.ManufacturersDataGridView.AutoGenerateColumns = True
        Me.ManufacturersDataGridView.DataSource = Me.ManufacturersBindingSource
        Me.KryptonPanel.Controls.Add(Me.ManufacturersDataGridView)
        '
        'DecoderTableDataGridView
        '
        Me.DecoderTableDataGridView.Location = New System.Drawing.Point(310, 28)
        Me.DecoderTableDataGridView.Name = "DecoderTableDataGridView"
        Me.DecoderTableDataGridView.Size = New System.Drawing.Size(680, 250)
        Me.DecoderTableDataGridView.AutoGenerateColumns = True
        Me.DecoderTableDataGridView.DataSource = Me.FKManufacturersDecoderTableBindingSource
        Me.KryptonPanel.Controls.Add(Me.DecoderTableDataGridView)
        '
        'ImportButton1
        '
        Me.ImportButton1.Location = New System.Drawing.Point(3, 284)
        Me.ImportButton1.Name = "ImportButton1"
        Me.ImportButton1.Size = New System.Drawing.Size(105, 25)
        Me.ImportButton1.Text = "Import Parameter (CSV)"
        Me.ImportButton1.Visible = False
        Me.KryptonPanel.Controls.Add(Me.ImportButton1)
        '
        'ImportButton2
        '
        Me.ImportButton2.Location = New System.Drawing.Point(113, 284)
        Me.ImportButton2.Name = "ImportButton2"
        Me.ImportButton2.Size = New System.Drawing.Size(105, 25)
        Me.ImportButton2.Text = "Import Funktionen (CSV)"
        Me.KryptonPanel.Controls.Add(Me.ImportButton2)
        '
        'UpdateMasterButton
        '
        Me.UpdateMasterButton.Location = New System.Drawing.Point(223, 284)
        Me.UpdateMasterButton.Name = "UpdateMasterButton"
        Me.UpdateMasterButton.Size = New System.Drawing.Size(105, 25)
        Me.UpdateMasterButton.Text = "Format-Master neu"
        Me.KryptonPanel.Controls.Add(Me.UpdateMasterButton)
        '
        'CopyButton1
        '
        Me.CopyButton1.Location = New System.Drawing.Point(333, 284)
        Me.CopyButton1.Name = "CopyButton1"
        Me.CopyButton1.Size = New System.Drawing.Size(105, 25)
        Me.CopyButton1.Text = "Kopieren"
        Me.KryptonPanel.Controls.Add(Me.CopyButton1)
        '
        'InsertButton
        '
        Me.InsertButton.Location = New System.Drawing.Point(443, 284)
        Me.InsertButton.Name = "InsertButton"
        Me.InsertButton.Size = New System.Drawing.Size(105, 25)
        Me.InsertButton.Text = "Einfügen"
        Me.KryptonPanel.Controls.Add(Me.InsertButton)
        '
        'CopyButton2
        '
        Me.CopyButton2.Location = New System.Drawing.Point(553, 284)
        Me.CopyButton2.Name = "CopyButton2"
        Me.CopyButton2.Size = New System.Drawing.Size(105, 25)
        Me.CopyButton2.Text = "Übernehmen"
        Me.CopyButton2.Enabled = False
        Me.KryptonPanel.Controls.Add(Me.CopyButton2)
        '
        'CopyCancelButton
        '
        Me.CopyCancelButton.Location = New System.Drawing.Point(663, 284)
        Me.CopyCancelButton.Name = "CopyCancelButton"
        Me.CopyCancelButton.Size = New System.Drawing.Size(105, 25)
        Me.CopyCancelButton.Text = "Abbrechen"
        Me.CopyCancelButton.Enabled = False
        Me.KryptonPanel.Controls.Add(Me.CopyCancelButton)
        '
        'ExportParamButton
        '
        Me.ExportParamButton.Location = New System.Drawing.Point(773, 284)
        Me.ExportParamButton.Name = "ExportParamButton"
        Me.ExportParamButton.Size = New System.Drawing.Size(105, 25)
        Me.ExportParamButton.Text = "Parameter exportieren"
        Me.KryptonPanel.Controls.Add(Me.ExportParamButton)
        '
        'ExportBitButton
        '
        Me.ExportBitButton.Location = New System.Drawing.Point(883, 284)
        Me.ExportBitButton.Name = "ExportBitButton"
        Me.ExportBitButton.Size = New System.Drawing.Size(105, 25)
        Me.ExportBitButton.Text = "Bits exportieren"
        Me.KryptonPanel.Controls.Add(Me.ExportBitButton)
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(3, 315)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(987, 330)
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonPanel.Controls.Add(Me.TabControl1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Parameter"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Bits"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Namen"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Anzeige und Gruppen"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "Update-Dateien"
        Me.TabControl1.Controls.Add(Me.TabPage5)
        '
        'ParamTableDataGridView
        '
        Me.ParamTableDataGridView.Location = New System.Drawing.Point(3, 3)
        Me.ParamTableDataGridView.Name = "ParamTableDataGridView"
        Me.ParamTableDataGridView.Size = New System.Drawing.Size(970, 220)
        Me.ParamTableDataGridView.AutoGenerateColumns = True
        Me.ParamTableDataGridView.DataSource = Me.FKDecoderParamTableBindingSource
        Me.TabPage1.Controls.Add(Me.ParamTableDataGridView)
        '
        'ParamDescriptionTextBox
        '
        Me.ParamDescriptionTextBox.Location = New System.Drawing.Point(3, 228)
        Me.ParamDescriptionTextBox.Name = "ParamDescriptionTextBox"
        Me.ParamDescriptionTextBox.Size = New System.Drawing.Size(970, 70)
        Me.ParamDescriptionTextBox.Multiline = True
        Me.TabPage1.Controls.Add(Me.ParamDescriptionTextBox)
        '
        'ParamBitTableDataGridView
        '
        Me.ParamBitTableDataGridView.Location = New System.Drawing.Point(3, 3)
        Me.ParamBitTableDataGridView.Name = "ParamBitTableDataGridView"
        Me.ParamBitTableDataGridView.Size = New System.Drawing.Size(970, 220)
        Me.ParamBitTableDataGridView.AutoGenerateColumns = True
        Me.ParamBitTableDataGridView.DataSource = Me.FKDecoderParamBitTableBindingSource
        Me.TabPage2.Controls.Add(Me.ParamBitTableDataGridView)
        '
        'ParamBitDescriptionTextBox
        '
        Me.ParamBitDescriptionTextBox.Location = New System.Drawing.Point(3, 228)
        Me.ParamBitDescriptionTextBox.Name = "ParamBitDescriptionTextBox"
        Me.ParamBitDescriptionTextBox.Size = New System.Drawing.Size(970, 70)
        Me.ParamBitDescriptionTextBox.Multiline = True
        Me.TabPage2.Controls.Add(Me.ParamBitDescriptionTextBox)
        '
        'ParamCommonNamesDataGridView
        '
        Me.ParamCommonNamesDataGridView.Location = New System.Drawing.Point(3, 3)
        Me.ParamCommonNamesDataGridView.Name = "ParamCommonNamesDataGridView"
        Me.ParamCommonNamesDataGridView.Size = New System.Drawing.Size(970, 295)
        Me.ParamCommonNamesDataGridView.AutoGenerateColumns = True
        Me.ParamCommonNamesDataGridView.DataSource = Me.ParamCommonNamesBindingSource
        Me.TabPage3.Controls.Add(Me.ParamCommonNamesDataGridView)
        '
        'ParamDisplayTypesDataGridView
        '
        Me.ParamDisplayTypesDataGridView.Location = New System.Drawing.Point(3, 3)
        Me.ParamDisplayTypesDataGridView.Name = "ParamDisplayTypesDataGridView"
        Me.ParamDisplayTypesDataGridView.Size = New System.Drawing.Size(480, 295)
        Me.ParamDisplayTypesDataGridView.AutoGenerateColumns = True
        Me.ParamDisplayTypesDataGridView.DataSource = Me.ParamDisplayTypesBindingSource
        Me.TabPage4.Controls.Add(Me.ParamDisplayTypesDataGridView)
        '
        'ParamGroupsDataGridView
        '
        Me.ParamGroupsDataGridView.Location = New System.Drawing.Point(490, 3)
        Me.ParamGroupsDataGridView.Name = "ParamGroupsDataGridView"
        Me.ParamGroupsDataGridView.Size = New System.Drawing.Size(480, 295)
        Me.ParamGroupsDataGridView.AutoGenerateColumns = True
        Me.ParamGroupsDataGridView.DataSource = Me.ParamGroupsBindingSource
        Me.TabPage4.Controls.Add(Me.ParamGroupsDataGridView)
        '
        'UpdateFilesDataGridView
        '
        Me.UpdateFilesDataGridView.Location = New System.Drawing.Point(3, 3)
        Me.UpdateFilesDataGridView.Name = "UpdateFilesDataGridView"
        Me.UpdateFilesDataGridView.Size = New System.Drawing.Size(970, 220)
        Me.UpdateFilesDataGridView.AutoGenerateColumns = True
        Me.UpdateFilesDataGridView.DataSource = Me.UpdateFilesBindingSource
        Me.TabPage5.Controls.Add(Me.UpdateFilesDataGridView)
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(3, 228)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(970, 70)
        Me.DescriptionTextBox.Multiline = True
        Me.TabPage5.Controls.Add(Me.DescriptionTextBox)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "CSV (*.csv;*.txt)|*.csv;*.txt|*.*|*.*"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "CSV (*.csv)|*.csv|*.*|*.*"
        '
        'DecoderEditor
        '
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Controls.Add(Me.DecoderTableBindingNavigator)
        Me.DecoderTableBindingNavigator.Dock = System.Windows.Forms.DockStyle.Top
        Me.Name = "DecoderEditor"
        Me.Text = "DecoderEditor"
        Me.TabControl1.ResumeLayout(False)
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
        ' The names of DecoderEditor.vb that the logic uses stand for these objects.
        Me.PageSource = Me.UpdateFilesBindingSource
        Me.Connections = Me.UpdateFilesTableAdapter
        Me.ResultSource = Me.ParamBitTableBindingSource
        Me.LookupSource = Me.ParamTableBindingSource
        Me.ExportDialog = Me.SaveFileDialog1
        Me.SaveButton = Me.DecoderTableBindingNavigatorSaveItem
        Me.MainTab = Me.TabPage5
        Me.EntryGrid = Me.UpdateFilesDataGridView
        Me.SearchBox = Me.DescriptionTextBox
        Me.FilterBox = Me.ManufacturersComboBox
        WireHandlers()
    End Sub

    ' Chains child to parent by the relation name. Mono resolves a relation DataMember against the parent's list at once
    ' and refuses it while the parent's own relation list is not there yet (the set is empty until ReloadData fills it;
    ' it may also drop the member when the parent list empties, and it keeps an empty list when the parent gets its first
    ' row). So the member is set (again) as soon as the parent's list offers the relation, and the list is taken again
    ' once the parent has a row; .NET takes it at once, as before.
    Private Sub BindRelation(ByVal child As System.Windows.Forms.BindingSource, ByVal parent As System.Windows.Forms.BindingSource, ByVal relation As String)
        child.DataSource = parent
        Dim bind As System.EventHandler = Sub(sender As Object, e As System.EventArgs)
                                              If child.DataMember <> relation Then
                                                  If System.Windows.Forms.ListBindingHelper.GetListItemProperties(parent).Find(relation, True) IsNot Nothing Then child.DataMember = relation
                                              ElseIf parent.Current IsNot Nothing AndAlso Not TypeOf child.List Is System.ComponentModel.ITypedList Then
                                                  ' Mono keeps the empty list it took while the parent had no row: resolve it again.
                                                  CType(child, System.ComponentModel.ISupportInitialize).BeginInit()
                                                  CType(child, System.ComponentModel.ISupportInitialize).EndInit()
                                              End If
                                          End Sub
        AddHandler parent.ListChanged, Sub(sender As Object, e As System.ComponentModel.ListChangedEventArgs) bind(sender, e)
        AddHandler parent.CurrentChanged, bind
        AddHandler parent.DataMemberChanged, bind
        bind(parent, System.EventArgs.Empty)
    End Sub

    Private Sub WireHandlers()
        AddHandler Me.DecoderTableBindingNavigatorSaveItem.Click, AddressOf Me.PurgeUnusedDecoders
        AddHandler Me.ImportButton1.Click, AddressOf Me.ImportDecoderFile
        AddHandler Me.ImportButton2.Click, AddressOf Me.ImportDecoderTemplates
        AddHandler Me.UpdateMasterButton.Click, AddressOf Me.OnReloadRequested
        AddHandler Me.CopyButton1.Click, AddressOf Me.OnEditStarted
        AddHandler Me.InsertButton.Click, AddressOf Me.OnEditCancelled
        AddHandler Me.CopyButton2.Click, AddressOf Me.SaveNewDecoder
        AddHandler Me.CopyCancelButton.Click, AddressOf Me.SetEditButtonsIdle
        AddHandler Me.ExportParamButton.Click, AddressOf Me.ExportDecoderToFile
        AddHandler Me.ExportBitButton.Click, AddressOf Me.ExportToFile
        AddHandler Me.ExportToolStripButton.Click, AddressOf Me.SaveEdits
        AddHandler Me.BindingNavigatorDeleteItem.Click, AddressOf Me.ClearAll
    End Sub

End Class
End Namespace
