Namespace SYNOLIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SignalTypesEditDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SignalTypesEditDialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.HardwareSignalTypesBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.HardwareSignalTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SignalDataSet = New SYNOLIA.SignalDataSet()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HardwareSignalTypesBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.SoftSignalTypesDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoftSignalTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SoftSignalPinsDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoftSignalPinsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SoftSignalValuesDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoftSignalValuesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RailwaysDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RailwaysBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HardwareSignalPinsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HardwareSignalTypesDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HardwareSignalPinsDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HardwareEffectPinsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HardwareEffectPinsDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HardwareEffectTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HardwareEffectTypesDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SimpleProgTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SimpleProgTypesDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.HardwareSignalTypesBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HardwareSignalTypesBindingNavigator.SuspendLayout()
        CType(Me.HardwareSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoftSignalTypesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoftSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoftSignalPinsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoftSignalPinsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoftSignalValuesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoftSignalValuesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailwaysDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RailwaysBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareSignalPinsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareSignalTypesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareSignalPinsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareEffectPinsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareEffectPinsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareEffectTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HardwareEffectTypesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleProgTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleProgTypesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1233, 911)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'HardwareSignalTypesBindingNavigator
        '
        Me.HardwareSignalTypesBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.HardwareSignalTypesBindingNavigator.BindingSource = Me.HardwareSignalTypesBindingSource
        Me.HardwareSignalTypesBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.HardwareSignalTypesBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.HardwareSignalTypesBindingNavigator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.HardwareSignalTypesBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.HardwareSignalTypesBindingNavigatorSaveItem})
        Me.HardwareSignalTypesBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.HardwareSignalTypesBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.HardwareSignalTypesBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.HardwareSignalTypesBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.HardwareSignalTypesBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.HardwareSignalTypesBindingNavigator.Name = "HardwareSignalTypesBindingNavigator"
        Me.HardwareSignalTypesBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.HardwareSignalTypesBindingNavigator.Size = New System.Drawing.Size(1391, 25)
        Me.HardwareSignalTypesBindingNavigator.TabIndex = 1
        Me.HardwareSignalTypesBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Dodaj nowy"
        '
        'HardwareSignalTypesBindingSource
        '
        Me.HardwareSignalTypesBindingSource.DataMember = "HardwareSignalTypes"
        Me.HardwareSignalTypesBindingSource.DataSource = Me.SignalDataSet
        '
        'SignalDataSet
        '
        Me.SignalDataSet.DataSetName = "SignalDataSet"
        Me.SignalDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(44, 22)
        Me.BindingNavigatorCountItem.Text = "z {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Łączna liczba wierszy"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Usuń"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Przenieś pierwszy"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Przenieś poprzedni"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Pozycja"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Bieżąca pozycja"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Przenieś następny"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Przenieś ostatni"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HardwareSignalTypesBindingNavigatorSaveItem
        '
        Me.HardwareSignalTypesBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HardwareSignalTypesBindingNavigatorSaveItem.Image = CType(resources.GetObject("HardwareSignalTypesBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.HardwareSignalTypesBindingNavigatorSaveItem.Name = "HardwareSignalTypesBindingNavigatorSaveItem"
        Me.HardwareSignalTypesBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.HardwareSignalTypesBindingNavigatorSaveItem.Text = "Zapisz dane"
        '
        'SoftSignalTypesDataGridView
        '
        Me.SoftSignalTypesDataGridView.AutoGenerateColumns = False
        Me.SoftSignalTypesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SoftSignalTypesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.SoftSignalTypesDataGridView.DataSource = Me.SoftSignalTypesBindingSource
        Me.SoftSignalTypesDataGridView.Location = New System.Drawing.Point(70, 399)
        Me.SoftSignalTypesDataGridView.Name = "SoftSignalTypesDataGridView"
        Me.SoftSignalTypesDataGridView.Size = New System.Drawing.Size(451, 321)
        Me.SoftSignalTypesDataGridView.TabIndex = 19
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "SoftSignalPinId"
        Me.DataGridViewTextBoxColumn6.HeaderText = "SoftSignalPinId"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "SoftSignalValue"
        Me.DataGridViewTextBoxColumn8.HeaderText = "SoftSignalValue"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'SoftSignalTypesBindingSource
        '
        Me.SoftSignalTypesBindingSource.DataMember = "HardwareSignalTypes"
        Me.SoftSignalTypesBindingSource.DataSource = Me.HardwareSignalTypesBindingSource
        '
        'SoftSignalPinsDataGridView
        '
        Me.SoftSignalPinsDataGridView.AutoGenerateColumns = False
        Me.SoftSignalPinsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SoftSignalPinsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        Me.SoftSignalPinsDataGridView.DataSource = Me.SoftSignalPinsBindingSource
        Me.SoftSignalPinsDataGridView.Location = New System.Drawing.Point(527, 399)
        Me.SoftSignalPinsDataGridView.Name = "SoftSignalPinsDataGridView"
        Me.SoftSignalPinsDataGridView.Size = New System.Drawing.Size(343, 153)
        Me.SoftSignalPinsDataGridView.TabIndex = 20
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Pin"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Pin"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'SoftSignalPinsBindingSource
        '
        Me.SoftSignalPinsBindingSource.DataMember = "HardwareSignalTypes_HardwareSignalPins"
        Me.SoftSignalPinsBindingSource.DataSource = Me.SoftSignalTypesBindingSource
        '
        'SoftSignalValuesDataGridView
        '
        Me.SoftSignalValuesDataGridView.AutoGenerateColumns = False
        Me.SoftSignalValuesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SoftSignalValuesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.SoftSignalValuesDataGridView.DataSource = Me.SoftSignalValuesBindingSource
        Me.SoftSignalValuesDataGridView.Location = New System.Drawing.Point(527, 583)
        Me.SoftSignalValuesDataGridView.Name = "SoftSignalValuesDataGridView"
        Me.SoftSignalValuesDataGridView.Size = New System.Drawing.Size(343, 137)
        Me.SoftSignalValuesDataGridView.TabIndex = 21
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'SoftSignalValuesBindingSource
        '
        Me.SoftSignalValuesBindingSource.DataMember = "HardwareSignalPins_SoftSignalTypes"
        Me.SoftSignalValuesBindingSource.DataSource = Me.SoftSignalTypesBindingSource
        '
        'RailwaysDataGridView
        '
        Me.RailwaysDataGridView.AutoGenerateColumns = False
        Me.RailwaysDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RailwaysDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15})
        Me.RailwaysDataGridView.DataSource = Me.RailwaysBindingSource
        Me.RailwaysDataGridView.Location = New System.Drawing.Point(876, 583)
        Me.RailwaysDataGridView.Name = "RailwaysDataGridView"
        Me.RailwaysDataGridView.Size = New System.Drawing.Size(144, 137)
        Me.RailwaysDataGridView.TabIndex = 22
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'RailwaysBindingSource
        '
        Me.RailwaysBindingSource.DataMember = "SimpleProgTypes_SoftSignalValues"
        Me.RailwaysBindingSource.DataSource = Me.SignalDataSet
        '
        'HardwareSignalPinsBindingSource
        '
        Me.HardwareSignalPinsBindingSource.DataMember = "HardwareSignalPins"
        Me.HardwareSignalPinsBindingSource.DataSource = Me.HardwareSignalTypesBindingSource
        '
        'HardwareSignalTypesDataGridView
        '
        Me.HardwareSignalTypesDataGridView.AutoGenerateColumns = False
        Me.HardwareSignalTypesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HardwareSignalTypesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn16, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewCheckBoxColumn3, Me.DataGridViewCheckBoxColumn4, Me.DataGridViewTextBoxColumn17})
        Me.HardwareSignalTypesDataGridView.DataSource = Me.HardwareSignalTypesBindingSource
        Me.HardwareSignalTypesDataGridView.Location = New System.Drawing.Point(26, 28)
        Me.HardwareSignalTypesDataGridView.Name = "HardwareSignalTypesDataGridView"
        Me.HardwareSignalTypesDataGridView.Size = New System.Drawing.Size(844, 348)
        Me.HardwareSignalTypesDataGridView.TabIndex = 22
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Index"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Index"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "SoftSignalPinId"
        Me.DataGridViewTextBoxColumn16.HeaderText = "SoftSignalPinId"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "AUTO_INCREMENT"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "AUTO_INCREMENT"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "IN_EFFECT"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "IN_EFFECT"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.DataPropertyName = "OUT_EFFECT"
        Me.DataGridViewCheckBoxColumn3.HeaderText = "OUT_EFFECT"
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.DataPropertyName = "SIMPLEPROG"
        Me.DataGridViewCheckBoxColumn4.HeaderText = "SIMPLEPROG"
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Code"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'HardwareSignalPinsDataGridView
        '
        Me.HardwareSignalPinsDataGridView.AutoGenerateColumns = False
        Me.HardwareSignalPinsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HardwareSignalPinsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn18})
        Me.HardwareSignalPinsDataGridView.DataSource = Me.HardwareSignalPinsBindingSource
        Me.HardwareSignalPinsDataGridView.Location = New System.Drawing.Point(876, 28)
        Me.HardwareSignalPinsDataGridView.Name = "HardwareSignalPinsDataGridView"
        Me.HardwareSignalPinsDataGridView.Size = New System.Drawing.Size(345, 122)
        Me.HardwareSignalPinsDataGridView.TabIndex = 22
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'HardwareEffectPinsBindingSource
        '
        Me.HardwareEffectPinsBindingSource.DataMember = "SoftSignalTypes"
        Me.HardwareEffectPinsBindingSource.DataSource = Me.HardwareSignalTypesBindingSource
        '
        'HardwareEffectPinsDataGridView
        '
        Me.HardwareEffectPinsDataGridView.AutoGenerateColumns = False
        Me.HardwareEffectPinsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HardwareEffectPinsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22})
        Me.HardwareEffectPinsDataGridView.DataSource = Me.HardwareEffectPinsBindingSource
        Me.HardwareEffectPinsDataGridView.Location = New System.Drawing.Point(876, 156)
        Me.HardwareEffectPinsDataGridView.Name = "HardwareEffectPinsDataGridView"
        Me.HardwareEffectPinsDataGridView.Size = New System.Drawing.Size(444, 220)
        Me.HardwareEffectPinsDataGridView.TabIndex = 22
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "Pin"
        Me.DataGridViewTextBoxColumn21.HeaderText = "Pin"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "Code"
        Me.DataGridViewTextBoxColumn22.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        '
        'HardwareEffectTypesBindingSource
        '
        Me.HardwareEffectTypesBindingSource.DataMember = "SoftSignalTypes_HardwareEffectTypes"
        Me.HardwareEffectTypesBindingSource.DataSource = Me.SignalDataSet
        '
        'HardwareEffectTypesDataGridView
        '
        Me.HardwareEffectTypesDataGridView.AutoGenerateColumns = False
        Me.HardwareEffectTypesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HardwareEffectTypesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        Me.HardwareEffectTypesDataGridView.DataSource = Me.HardwareEffectTypesBindingSource
        Me.HardwareEffectTypesDataGridView.Location = New System.Drawing.Point(1074, 382)
        Me.HardwareEffectTypesDataGridView.Name = "HardwareEffectTypesDataGridView"
        Me.HardwareEffectTypesDataGridView.Size = New System.Drawing.Size(246, 137)
        Me.HardwareEffectTypesDataGridView.TabIndex = 22
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn24.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'SimpleProgTypesBindingSource
        '
        Me.SimpleProgTypesBindingSource.DataMember = "HardwareSignalPins_SoftSignalTypes"
        Me.SimpleProgTypesBindingSource.DataSource = Me.SignalDataSet
        '
        'SimpleProgTypesDataGridView
        '
        Me.SimpleProgTypesDataGridView.AutoGenerateColumns = False
        Me.SimpleProgTypesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SimpleProgTypesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35})
        Me.SimpleProgTypesDataGridView.DataSource = Me.SimpleProgTypesBindingSource
        Me.SimpleProgTypesDataGridView.Location = New System.Drawing.Point(70, 743)
        Me.SimpleProgTypesDataGridView.Name = "SimpleProgTypesDataGridView"
        Me.SimpleProgTypesDataGridView.Size = New System.Drawing.Size(1167, 162)
        Me.SimpleProgTypesDataGridView.TabIndex = 22
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn25.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn26.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "Description"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "BitId"
        Me.DataGridViewTextBoxColumn28.HeaderText = "BitId"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "ByteId"
        Me.DataGridViewTextBoxColumn29.HeaderText = "ByteId"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "InEffect"
        Me.DataGridViewTextBoxColumn30.HeaderText = "InEffect"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "OutEffect"
        Me.DataGridViewTextBoxColumn31.HeaderText = "OutEffect"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "AutoIncrement"
        Me.DataGridViewTextBoxColumn32.HeaderText = "AutoIncrement"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "SimpleProg"
        Me.DataGridViewTextBoxColumn33.HeaderText = "SimpleProg"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "Code"
        Me.DataGridViewTextBoxColumn34.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn35.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        '
        'SignalTypesEditDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(1391, 952)
        Me.Controls.Add(Me.SimpleProgTypesDataGridView)
        Me.Controls.Add(Me.HardwareEffectTypesDataGridView)
        Me.Controls.Add(Me.HardwareEffectPinsDataGridView)
        Me.Controls.Add(Me.HardwareSignalPinsDataGridView)
        Me.Controls.Add(Me.HardwareSignalTypesDataGridView)
        Me.Controls.Add(Me.RailwaysDataGridView)
        Me.Controls.Add(Me.SoftSignalValuesDataGridView)
        Me.Controls.Add(Me.SoftSignalPinsDataGridView)
        Me.Controls.Add(Me.SoftSignalTypesDataGridView)
        Me.Controls.Add(Me.HardwareSignalTypesBindingNavigator)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SignalTypesEditDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SignalTypesEditDialog"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.HardwareSignalTypesBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HardwareSignalTypesBindingNavigator.ResumeLayout(False)
        Me.HardwareSignalTypesBindingNavigator.PerformLayout()
        CType(Me.HardwareSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoftSignalTypesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoftSignalTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoftSignalPinsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoftSignalPinsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoftSignalValuesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoftSignalValuesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailwaysDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RailwaysBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareSignalPinsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareSignalTypesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareSignalPinsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareEffectPinsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareEffectPinsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareEffectTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HardwareEffectTypesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleProgTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleProgTypesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents SignalDataSet As SYNOLIA.SignalDataSet
    Friend WithEvents HardwareSignalTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HardwareSignalTypesBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents HardwareSignalTypesBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents HardwareSignalPinsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SoftSignalTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SoftSignalTypesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SoftSignalPinsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SoftSignalPinsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SoftSignalValuesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SoftSignalValuesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RailwaysBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RailwaysDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HardwareSignalTypesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HardwareSignalPinsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HardwareEffectPinsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HardwareEffectPinsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HardwareEffectTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HardwareEffectTypesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SimpleProgTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SimpleProgTypesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
