Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
''' <summary>
''' The layout of the loco record (none of the pieces held it), and the names the logic pieces
''' reach the declared controls and sources by.
''' </summary>
Partial Public Class LocoDataForm

    Friend WithEvents PicturesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProgSettingsTableAdapter As ProgSettingsTableAdapter
    Friend WithEvents ProgConfigDataSet As ProgConfigDataSet
    Friend WithEvents MechanicV1 As LsoMechanicsTypeTableAdapter
    Friend WithEvents DiagramV1 As LsoDIAGRAMSTableAdapter

#Region "names"
    Private ReadOnly Property ContentPanel As KryptonPanel
        Get
            Return kryptonPanel
        End Get
    End Property
    Private ReadOnly Property MainTabControl As AC.ExtendedRenderer.Navigator.KryptonTabControl
        Get
            Return kryptonTabControl1
        End Get
    End Property
    Private ReadOnly Property DataSet As SYNOLIA.BELREBEXDataDataSet
        Get
            Return belrebexDataDataSet
        End Get
    End Property
    Private ReadOnly Property LocoOperatorSource As BelrebexDataTableAdapter2
        Get
            Return locoCentralTableAdapter
        End Get
    End Property
    Private ReadOnly Property DepotBindingSource As BindingSource
        Get
            Return locoCentralBindingSource
        End Get
    End Property
    Private ReadOnly Property LocoBindingSource As BindingSource
        Get
            Return locoCentralBindingSource
        End Get
    End Property
    Private ReadOnly Property StatusBindingSource As BindingSource
        Get
            Return locoUserDataBindingSource
        End Get
    End Property
    Private ReadOnly Property LocoClassTableAdapter As LocoCustomTableAdapter
        Get
            Return locoCustomTableAdapter
        End Get
    End Property
    Private ReadOnly Property ClassBindingSource As BindingSource
        Get
            Return locoCustomBindingSource
        End Get
    End Property
    Private ReadOnly Property LocoOwnerSource As LocoStatusSource
        Get
            Return translaterTableAdapter
        End Get
    End Property
    Private ReadOnly Property OwnerBindingSource As BindingSource
        Get
            Return translaterBindingSource
        End Get
    End Property
    Private ReadOnly Property LocoFuncDescTableAdapter As DataAdapterHost
        Get
            Return opmodeNamesTableAdapter
        End Get
    End Property
    Private ReadOnly Property LocoTypeSource As LocoDecoderAdapter
        Get
            Return locoDecoderTableAdapter
        End Get
    End Property
    Private ReadOnly Property LocoDataPictureTableAdapter As BlockState
        Get
            Return FilesTableAdapter
        End Get
    End Property
    Private ReadOnly Property IconBindingSource As BindingSource
        Get
            Return FilesBindingSource
        End Get
    End Property
    Private ReadOnly Property LogoPictureBox As PictureBox
        Get
            Return pictureBox1
        End Get
    End Property
    Private ReadOnly Property DropPictureBox As PictureBox
        Get
            Return locoPictureBox
        End Get
    End Property
    Private ReadOnly Property ActiveCheckBox As KryptonCheckBox
        Get
            Return showPictureOnControlCheckBox
        End Get
    End Property
    Private ReadOnly Property CZbtnPictureClear11 As KryptonButton
        Get
            Return SavePictureButton
        End Get
    End Property
    Private ReadOnly Property FirstOptionRadio As KryptonRadioButton
        Get
            Return customIconRadioButton
        End Get
    End Property
    Private ReadOnly Property SecondOptionRadio As KryptonRadioButton
        Get
            Return steamRadioButton
        End Get
    End Property
    Private ReadOnly Property ThirdOptionRadio As KryptonRadioButton
        Get
            Return dieselRadioButton
        End Get
    End Property
    Private ReadOnly Property FourthOptionRadio As KryptonRadioButton
        Get
            Return electricRadioButton
        End Get
    End Property
    Private ReadOnly Property FifthOptionRadio As KryptonRadioButton
        Get
            Return NoSymbolRadioButton
        End Get
    End Property
    Private ReadOnly Property SixthOptionRadio As KryptonRadioButton
        Get
            Return DBIconRadioButton
        End Get
    End Property
    Private ReadOnly Property FileDialog As OpenFileDialog
        Get
            Return openPictureFileDialog1
        End Get
    End Property
    Private ReadOnly Property CurrencyLabel As KryptonLabel
        Get
            Return kryptonLabel43
        End Get
    End Property
    Private ReadOnly Property DetailPanel As KryptonPanel
        Get
            Return kryptonPanel4
        End Get
    End Property
    Private ReadOnly Property OptionsGroup As KryptonGroup
        Get
            Return functionNameGroup
        End Get
    End Property
    Private ReadOnly Property ItemListBox As KryptonListBox
        Get
            Return documentListBox
        End Get
    End Property
    Private ReadOnly Property ProgrammingPanel As CvProgrammerControl
        Get
            Return kdccProgramControlEmbedded1
        End Get
    End Property
    Private ReadOnly Property CzDccCvData1 As CvProgrammerControl
        Get
            Return kdccProgramControlEmbedded1
        End Get
    End Property
    Private ReadOnly Property LocoNumberSource As ChannelConfigPanel
        Get
            Return ksX1ProgramControlEmbedded1
        End Get
    End Property
    Private ReadOnly Property LocoValueProvider As CapabilityPickerPanel
        Get
            Return kChangeDecoderEmbedded1
        End Get
    End Property
    Private ReadOnly Property CZTextBox3 As KryptonTextBox
        Get
            Return kryptonTextBox7
        End Get
    End Property
    Private ReadOnly Property CZDatepicker1 As KryptonMonthCalendar
        Get
            Return kryptonMonthCalendar1
        End Get
    End Property

    ''' <summary>The icon rows in the order of the icon binding source (entry i + 1 of each class combo).</summary>
    Private Function LocoTypeRows() As DataRowCollection
        Return belrebexDataDataSet.Tables("LocoDataPicture").Rows
    End Function

    Private Function GetDropPictureBox() As PictureBox
        Return locoPictureBox
    End Function
    Private Function GetLogoPictureBox() As PictureBox
        Return pictureBox1
    End Function
    Private Function GetLogoPictureBox2() As PictureBox
        Return locoIconPictureBox
    End Function
    Private Function GetPreviewPictureBox() As PictureBox
        Return LocoIconPictureBox2
    End Function
    Private Function GetIdentifierTextBox() As KryptonTextBox
        Return kryptonTextBox8
    End Function
    Private Function GetEndCalendar() As KryptonMonthCalendar
        Return kryptonMonthCalendar2
    End Function
    Private Function GetEnabledCheckButton() As KryptonCheckButton
        Return kryptonCheckButton1
    End Function
    Private Function GetActiveCheckButton() As KryptonCheckButton
        Return kryptonCheckButton2
    End Function
    Private Function GetStatusBindingSource() As BindingSource
        Return locoUserDataBindingSource
    End Function
    Private Function GetOwnerBindingSource() As BindingSource
        Return translaterBindingSource
    End Function
    Private Function GetClassBindingSource() As BindingSource
        Return locoCustomBindingSource
    End Function
    Private Function GetLocoBindingSource() As BindingSource
        Return locoCentralBindingSource
    End Function
    Private Function GetAttachmentBindingSource() As BindingSource
        Return LocoUserFilesBindingSource
    End Function
    Private Function GetPictureBindingSource() As BindingSource
        Return PicturesBindingSource
    End Function
    Private Function GetPicturesTableAdapter() As BindingHelper
        Return TableAdapterManager1
    End Function
    Private Function GetDataManager() As BindingHelper
        Return filesTableAdapterManager
    End Function
    Private Function GetDataSet() As SYNOLIA.BELREBEXDataDataSet
        Return belrebexDataDataSet
    End Function
    Private Function GetLocoOwnerSource() As LocoStatusSource
        Return translaterTableAdapter
    End Function
    Private Function GetActiveCheckBox() As KryptonCheckBox
        Return showPictureOnControlCheckBox
    End Function
    Private Function GetDetailPanel() As KryptonPanel
        Return kryptonPanel4
    End Function
    Private Function GetOptionsGroup() As KryptonGroup
        Return functionNameGroup
    End Function
    Private Function GetDeletePictureButton() As KryptonButton
        Return DeletePictureButton
    End Function
    Private Function GetSavePictureButton() As KryptonButton
        Return SavePictureButton
    End Function
    Private Function GetFileDialog() As OpenFileDialog
        Return openPictureFileDialog1
    End Function
    Private Function GetAttachmentDialog() As OpenFileDialog
        Return OpenFileDialog1
    End Function
    Private Function GetMainTabControl() As AC.ExtendedRenderer.Navigator.KryptonTabControl
        Return kryptonTabControl1
    End Function
    Private Function GetConfirmButton() As KryptonButton
        Return locoDataSaveButton
    End Function
    Private Function GetCancelButton2() As KryptonButton
        Return locoDataCancelButton
    End Function
    Private Function GetSaveButton3() As KryptonButton
        Return SaveButton
    End Function
    Private Function GetLocoValueProvider() As CapabilityPickerPanel
        Return kChangeDecoderEmbedded1
    End Function
    Private Function GetLocoNumberSource() As ChannelConfigPanel
        Return ksX1ProgramControlEmbedded1
    End Function
    Private Function GetSaveTracker() As CvProgrammerControl
        Return kdccProgramControlEmbedded1
    End Function
    Private Function GetVectorViewer() As PreviewHost
        Return PreviewHost
    End Function
    Private Function GetMapBrowser() As WebBrowser
        Return PreviewBrowser
    End Function
    Private Function GetPreviewTextBox() As TextBox
        Return PreviewTextBox
    End Function
    Private Function GetAttachmentPictureBox() As PictureBox
        Return PreviewPictureBox
    End Function
    Private Function GetItemListBox() As KryptonListBox
        Return documentListBox
    End Function
    Private Function GetApplyButton() As KryptonButton
        Return OpenFileButton
    End Function
    Private Function GetCancelButton() As KryptonButton
        Return deleteFileButton
    End Function
    Private Function GetEditTextButton() As KryptonButton
        Return PrintButton
    End Function
    Private Function GetSaveHtmlButton() As KryptonButton
        Return saveFileButton
    End Function
    Private Function GetFourthOptionRadio() As KryptonRadioButton
        Return electricRadioButton
    End Function
    Private Function GetThirdOptionRadio() As KryptonRadioButton
        Return dieselRadioButton
    End Function
    Private Function GetSecondOptionRadio() As KryptonRadioButton
        Return steamRadioButton
    End Function
    Private Function GetFifthOptionRadio() As KryptonRadioButton
        Return NoSymbolRadioButton
    End Function
    Private Function GetFirstOptionRadio() As KryptonRadioButton
        Return customIconRadioButton
    End Function
    Private Function GetSymbolOptionRadio() As KryptonRadioButton
        Return DBIconRadioButton
    End Function
    Private Function GetSymbolChooser() As KryptonButton
        Return DBIconButton
    End Function
    Private Function GetSaveButton() As KryptonButton
        Return loadIconButton
    End Function
    Private Function GetDeleteButton() As KryptonButton
        Return pasteIconButton
    End Function
    Private Function GetSaveIconButton() As KryptonButton
        Return SaveIconButton
    End Function
    Private Function GetSaveIconFileDialog() As SaveFileDialog
        Return SaveIconFileDialog
    End Function
    Private Function GetSavePictureFileDialog() As SaveFileDialog
        Return SavePictureFileDialog
    End Function
    Private Function GetSaveCopyFileDialog() As SaveFileDialog
        Return SaveFileDialog1
    End Function
    Private Function GetPrintDialog() As PrintDialog
        Return PrintDialog1
    End Function
    Private Function GetPageSizeUpDown() As KryptonNumericUpDown
        Return sxaddrKryptonNumericUpDown
    End Function
    Private Function GetNextUpDown() As KryptonNumericUpDown
        Return ZADDR1KryptonNumericUpDown
    End Function
    Private Function GetAfterNextUpDown() As KryptonNumericUpDown
        Return ZADDR2KryptonNumericUpDown
    End Function
    Private Function GetShowHeadersCheckBox() As KryptonCheckBox
        Return zaddr1KryptonCheckBox
    End Function
    Private Function GetShowGridCheckBox() As KryptonCheckBox
        Return zaddr2KryptonCheckBox
    End Function
    Private Function GetKryptonRemainCharLabel() As KryptonLabel
        Return KryptonRemainCharLabel
    End Function
    Private Function GetSearchTextBox() As KryptonTextBox
        Return kryptonTextBox6
    End Function
#End Region

    ''' <summary>
    ''' Makes this printer the user's default, as the spooler call of the Windows build did (there is
    ''' no Winspool here): CUPS' lpoptions -d. False when the name is empty or the call fails.
    ''' </summary>
    Private Function SetDefaultPrinter(ByVal p0 As String) As Boolean
        If String.IsNullOrEmpty(p0) Then Return False
        Try
            Dim start As New ProcessStartInfo("lpoptions", "-d """ & p0 & """")
            start.UseShellExecute = False
            start.CreateNoWindow = True
            Using lp As Process = Process.Start(start)
                lp.WaitForExit(10000)
                Return lp.HasExited AndAlso lp.ExitCode = 0
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The loco's attachments and scanned pictures, read when the form is first shown (before
    ''' LoadFormData, which draws the preview of the current attachment).
    ''' </summary>
    Private Sub LoadAttachmentTables(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler Me.Shown, AddressOf LoadAttachmentTables
        LocoUserFilesTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
        LocoUserFilesTableAdapter.Fill(belrebexDataDataSet.Tables("LocoUserFiles"))
        LocoUserFilesBindingSource.Filter = "Loco_Attachment_fkLoco_SyID = " & CStr(RecordId)
        Dim pictures As New BelrebexNamedTableAdapter("LocoPictures")
        pictures.Connection.ConnectionString = Startup.QuotedInstallPath
        pictures.Fill(belrebexDataDataSet.Tables("LocoPictures"))
        PicturesBindingSource.Filter = "locomotive_id = " & CStr(RecordId)
    End Sub

    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.kryptonManager = New KryptonManager(Me._components)
        Me.belrebexDataDataSet = New SYNOLIA.BELREBEXDataDataSet()
        Me.FSymbolsDataSet = New FSymbolsDataSet()
        Me.ProgConfigDataSet = New ProgConfigDataSet()
        Me.locoCentralTableAdapter = New BelrebexDataTableAdapter2()
        Me.tableAdapterManager = New TableAdapterManager3()
        Me.opmodeNamesTableAdapter = New DataAdapterHost()
        Me.locoCustomTableAdapter = New LocoCustomTableAdapter()
        Me.translaterTableAdapter = New LocoStatusSource()
        Me.locoUserDataTableAdapter = New LocoUserDataTableAdapter()
        Me.locoDecoderTableAdapter = New LocoDecoderAdapter()
        Me.FilesTableAdapter = New BlockState()
        Me.TableAdapterManager1 = New BindingHelper()
        Me.filesTableAdapterManager = New BindingHelper()
        Me.LocoUserFilesTableAdapter = New LocoUserFilesTableAdapter()
        Me.ProgSettingsTableAdapter = New ProgSettingsTableAdapter()
        Me.MechanicV1 = New LsoMechanicsTypeTableAdapter()
        Me.DiagramV1 = New LsoDIAGRAMSTableAdapter()
        Me.locoCentralBindingSource = New BindingSource(Me._components)
        Me.locoUserDataBindingSource = New BindingSource(Me._components)
        Me.locoCustomBindingSource = New BindingSource(Me._components)
        Me.translaterBindingSource = New BindingSource(Me._components)
        Me.opmodeNamesBindingSource = New BindingSource(Me._components)
        Me.locoDecoderBindingSource = New BindingSource(Me._components)
        Me.FilesBindingSource = New BindingSource(Me._components)
        Me.LocoUserFilesBindingSource = New BindingSource(Me._components)
        Me.PicturesBindingSource = New BindingSource(Me._components)
        Me.getDecoderBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New OpenFileDialog()
        Me.openPictureFileDialog1 = New OpenFileDialog()
        Me.SaveFileDialog1 = New SaveFileDialog()
        Me.SaveIconFileDialog = New SaveFileDialog()
        Me.SavePictureFileDialog = New SaveFileDialog()
        Me.PrintDialog1 = New PrintDialog()

        ' data: each binding source stands on its table of the loco data set
        Me.locoCentralBindingSource.DataSource = Me.belrebexDataDataSet
        Me.locoCentralBindingSource.DataMember = "LocoData"
        Me.locoUserDataBindingSource.DataSource = Me.belrebexDataDataSet
        Me.locoUserDataBindingSource.DataMember = "LocoUserData"
        Me.locoCustomBindingSource.DataSource = Me.belrebexDataDataSet
        Me.locoCustomBindingSource.DataMember = "LocoClass"
        Me.translaterBindingSource.DataSource = Me.belrebexDataDataSet
        Me.translaterBindingSource.DataMember = "LocoFuncClass"
        Me.opmodeNamesBindingSource.DataSource = Me.belrebexDataDataSet
        Me.opmodeNamesBindingSource.DataMember = "LocoFuncDesc"
        Me.locoDecoderBindingSource.DataSource = Me.belrebexDataDataSet
        Me.locoDecoderBindingSource.DataMember = "FuncTemplate"
        Me.FilesBindingSource.DataSource = Me.belrebexDataDataSet
        Me.FilesBindingSource.DataMember = "LocoDataPicture"
        Me.LocoUserFilesBindingSource.DataSource = Me.belrebexDataDataSet
        Me.LocoUserFilesBindingSource.DataMember = "LocoUserFiles"
        Me.PicturesBindingSource.DataSource = Me.belrebexDataDataSet
        Me.PicturesBindingSource.DataMember = "LocoPictures"
        Me.PrintDialog1.UseEXDialog = True
        Me.PrintDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
        Me.SaveIconFileDialog.DefaultExt = "png"
        Me.SaveIconFileDialog.Filter = "Picture files|*.png"

        ' frame: content panel (shown once loaded), tab control, button bar
        Me.kryptonPanel = New KryptonPanel()
        Me.kryptonPanel7 = New KryptonPanel()
        Me.kryptonTabControl1 = New AC.ExtendedRenderer.Navigator.KryptonTabControl()
        Me.tabPageCommon = New TabPage()
        Me.tabPageData = New TabPage()
        Me.tabPageProgramming = New TabPage()
        Me.tabPageSettings = New TabPage()
        Me.tabPagePictures = New TabPage()
        Me.tabPageDocuments = New TabPage()
        Me.locoDataSaveButton = New KryptonButton()
        Me.locoDataCancelButton = New KryptonButton()
        Me.SaveButton = New KryptonButton()
        Me.kryptonLabel39 = New KryptonLabel()

        Me.kryptonPanel.Dock = DockStyle.Fill
        Me.kryptonPanel.Name = "kryptonPanel"
        Me.kryptonPanel.Visible = False
        Me.kryptonPanel7.Dock = DockStyle.Bottom
        Me.kryptonPanel7.Height = 40
        Me.kryptonPanel7.Name = "kryptonPanel7"
        Me.kryptonTabControl1.Dock = DockStyle.Fill
        Me.kryptonTabControl1.Name = "kryptonTabControl1"
        Me.tabPageCommon.Name = "tabPageCommon"
        Me.tabPageCommon.Text = "Common"
        Me.tabPageData.Name = "tabPageData"
        Me.tabPageData.Text = "Data"
        Me.tabPageProgramming.Name = "tabPageProgramming"
        Me.tabPageProgramming.Text = "Programming"
        Me.tabPageSettings.Name = "tabPageSettings"
        Me.tabPageSettings.Text = "Settings"
        Me.tabPagePictures.Name = "tabPagePictures"
        Me.tabPagePictures.Text = "Pictures"
        Me.tabPageDocuments.Name = "tabPageDocuments"
        Me.tabPageDocuments.Text = "Documents"
        Me.kryptonTabControl1.TabPages.AddRange(New TabPage() {Me.tabPageCommon, Me.tabPageData, Me.tabPageProgramming, Me.tabPageSettings, Me.tabPagePictures, Me.tabPageDocuments})
        Me.locoDataSaveButton.Name = "locoDataSaveButton"
        Me.locoDataSaveButton.Text = "OK"
        Me.locoDataSaveButton.SetBounds(520, 6, 110, 28)
        Me.locoDataCancelButton.Name = "locoDataCancelButton"
        Me.locoDataCancelButton.Text = "Cancel"
        Me.locoDataCancelButton.SetBounds(640, 6, 110, 28)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Text = "Save"
        Me.SaveButton.SetBounds(760, 6, 110, 28)
        Me.kryptonLabel39.Name = "kryptonLabel39"
        Me.kryptonLabel39.SetBounds(8, 10, 400, 20)
        Me.kryptonPanel7.Controls.AddRange(New Control() {Me.kryptonLabel39, Me.locoDataSaveButton, Me.locoDataCancelButton, Me.SaveButton})
        Me.kryptonPanel.Controls.Add(Me.kryptonTabControl1)
        Me.kryptonPanel.Controls.Add(Me.kryptonPanel7)

        ' tab 0: common (picture, symbol, decoder address)
        Me.kryptonPanel1 = New KryptonPanel()
        Me.kryptonPanel2 = New KryptonPanel()
        Me.kryptonLabel1 = New KryptonLabel()
        Me.kryptonLabel2 = New KryptonLabel()
        Me.kryptonLabel3 = New KryptonLabel()
        Me.pictureBox1 = New PictureBox()
        Me.LocoIconPictureBox2 = New PictureBox()
        Me.kryptonGroup6 = New KryptonGroup()
        Me.KryptonCheckBox1 = New KryptonCheckBox()
        Me.kryptonPanel1.Dock = DockStyle.Fill
        Me.kryptonPanel1.Name = "kryptonPanel1"
        Me.kryptonLabel1.SetBounds(12, 12, 300, 20)
        Me.kryptonLabel1.Name = "kryptonLabel1"
        Me.kryptonLabel2.SetBounds(12, 36, 300, 20)
        Me.kryptonLabel2.Name = "kryptonLabel2"
        Me.kryptonLabel3.SetBounds(12, 60, 300, 20)
        Me.kryptonLabel3.Name = "kryptonLabel3"
        Me.kryptonPanel2.SetBounds(12, 90, 420, 300)
        Me.kryptonPanel2.Name = "kryptonPanel2"
        Me.pictureBox1.Dock = DockStyle.Fill
        Me.pictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Me.pictureBox1.Name = "pictureBox1"
        Me.kryptonPanel2.Controls.Add(Me.pictureBox1)
        Me.kryptonGroup6.SetBounds(450, 90, 200, 120)
        Me.kryptonGroup6.Name = "kryptonGroup6"
        Me.LocoIconPictureBox2.Dock = DockStyle.Fill
        Me.LocoIconPictureBox2.SizeMode = PictureBoxSizeMode.Zoom
        Me.LocoIconPictureBox2.Name = "LocoIconPictureBox2"
        Me.kryptonGroup6.Panel.Controls.Add(Me.LocoIconPictureBox2)
        Me.KryptonCheckBox1.SetBounds(450, 220, 200, 20)
        Me.KryptonCheckBox1.Name = "KryptonCheckBox1"
        Me.kryptonPanel1.Controls.AddRange(New Control() {Me.kryptonLabel1, Me.kryptonLabel2, Me.kryptonLabel3, Me.kryptonPanel2, Me.kryptonGroup6, Me.KryptonCheckBox1})
        Me.tabPageCommon.Controls.Add(Me.kryptonPanel1)

        ' tab 1: data fields; each field is stored under its Tag in the status rows
        Me.kryptonPanel4 = New KryptonPanel()
        Me.kryptonPanel4.Dock = DockStyle.Fill
        Me.kryptonPanel4.Name = "kryptonPanel4"
        Me.kryptonLabel30 = New KryptonLabel()
        Me.kryptonLabel31 = New KryptonLabel()
        Me.kryptonLabel32 = New KryptonLabel()
        Me.kryptonLabel33 = New KryptonLabel()
        Me.kryptonLabel34 = New KryptonLabel()
        Me.kryptonLabel35 = New KryptonLabel()
        Me.kryptonLabel36 = New KryptonLabel()
        Me.kryptonLabel37 = New KryptonLabel()
        Me.kryptonLabel38 = New KryptonLabel()
        Me.kryptonLabel41 = New KryptonLabel()
        Me.kryptonLabel42 = New KryptonLabel()
        Me.kryptonLabel43 = New KryptonLabel()
        Me.kryptonComboBox6 = New KryptonComboBox()
        Me.kryptonComboBox7 = New KryptonComboBox()
        Me.kryptonComboBox8 = New KryptonComboBox()
        Me.kryptonComboBox9 = New KryptonComboBox()
        Me.kryptonComboBox10 = New KryptonComboBox()
        Me.kryptonComboBox11 = New KryptonComboBox()
        Me.kryptonTextBox2 = New KryptonTextBox()
        Me.kryptonTextBox3 = New KryptonTextBox()
        Me.kryptonTextBox6 = New KryptonTextBox()
        Me.kryptonTextBox7 = New KryptonTextBox()
        Me.kryptonTextBox8 = New KryptonTextBox()
        Me.kryptonTextBox9 = New KryptonTextBox()
        Me.kryptonMonthCalendar1 = New KryptonMonthCalendar()
        Me.kryptonMonthCalendar2 = New KryptonMonthCalendar()
        Me.kryptonCheckButton1 = New KryptonCheckButton()
        Me.kryptonCheckButton2 = New KryptonCheckButton()
        Me.KryptonRemainCharLabel = New KryptonLabel()
        Dim dataLabels() As KryptonLabel = {Me.kryptonLabel30, Me.kryptonLabel31, Me.kryptonLabel32, Me.kryptonLabel33, Me.kryptonLabel34, Me.kryptonLabel35, Me.kryptonLabel36, Me.kryptonLabel37, Me.kryptonLabel38, Me.kryptonLabel41, Me.kryptonLabel42}
        Dim dataFields() As Control = {Me.kryptonTextBox2, Me.kryptonTextBox3, Me.kryptonComboBox6, Me.kryptonComboBox7, Me.kryptonComboBox8, Me.kryptonComboBox9, Me.kryptonComboBox10, Me.kryptonComboBox11, Me.kryptonTextBox9, Me.kryptonTextBox7, Me.kryptonTextBox8}
        Dim dataNames() As String = {"kryptonTextBox2", "kryptonTextBox3", "kryptonComboBox6", "kryptonComboBox7", "kryptonComboBox8", "kryptonComboBox9", "kryptonComboBox10", "kryptonComboBox11", "kryptonTextBox9", "kryptonTextBox7", "kryptonTextBox8"}
        Dim dataLabelNames() As String = {"kryptonLabel30", "kryptonLabel31", "kryptonLabel32", "kryptonLabel33", "kryptonLabel34", "kryptonLabel35", "kryptonLabel36", "kryptonLabel37", "kryptonLabel38", "kryptonLabel41", "kryptonLabel42"}
        For i As Integer = 0 To dataFields.Length - 1
            dataLabels(i).Name = dataLabelNames(i)
            dataLabels(i).SetBounds(12, 12 + i * 30, 150, 22)
            dataFields(i).Name = dataNames(i)
            dataFields(i).Tag = dataNames(i)
            dataFields(i).SetBounds(170, 12 + i * 30, 220, 22)
            Me.kryptonPanel4.Controls.Add(dataLabels(i))
            Me.kryptonPanel4.Controls.Add(dataFields(i))
        Next
        Me.kryptonLabel43.Name = "kryptonLabel43"
        Me.kryptonLabel43.SetBounds(395, 12 + 8 * 30, 40, 22)
        Me.kryptonCheckButton1.Name = "kryptonCheckButton1"
        Me.kryptonCheckButton1.Text = "..."
        Me.kryptonCheckButton1.SetBounds(395, 12 + 9 * 30, 30, 22)
        Me.kryptonCheckButton2.Name = "kryptonCheckButton2"
        Me.kryptonCheckButton2.Text = "..."
        Me.kryptonCheckButton2.SetBounds(395, 12 + 10 * 30, 30, 22)
        Me.kryptonMonthCalendar1.Name = "kryptonMonthCalendar1"
        Me.kryptonMonthCalendar1.Location = New Point(440, 12)
        Me.kryptonMonthCalendar1.MaxSelectionCount = 1
        Me.kryptonMonthCalendar1.Visible = False
        Me.kryptonMonthCalendar2.Name = "kryptonMonthCalendar2"
        Me.kryptonMonthCalendar2.Location = New Point(440, 190)
        Me.kryptonMonthCalendar2.MaxSelectionCount = 1
        Me.kryptonMonthCalendar2.Visible = False
        Me.kryptonTextBox6.Name = "kryptonTextBox6"
        Me.kryptonTextBox6.Tag = "kryptonTextBox6"
        Me.kryptonTextBox6.Multiline = True
        Me.kryptonTextBox6.MaxLength = 4000
        Me.kryptonTextBox6.SetBounds(12, 12 + 11 * 30, 420, 90)
        Me.KryptonRemainCharLabel.Name = "KryptonRemainCharLabel"
        Me.KryptonRemainCharLabel.SetBounds(12, 12 + 11 * 30 + 95, 300, 20)
        Me.kryptonPanel4.Controls.AddRange(New Control() {Me.kryptonLabel43, Me.kryptonCheckButton1, Me.kryptonCheckButton2, Me.kryptonMonthCalendar1, Me.kryptonMonthCalendar2, Me.kryptonTextBox6, Me.KryptonRemainCharLabel})
        Me.tabPageData.Controls.Add(Me.kryptonPanel4)

        ' tab 2: programmers; the one that fits the loco's capability is shown
        Me.kryptonPanel5 = New KryptonPanel()
        Me.kdccProgramControlEmbedded1 = New CvProgrammerControl()
        Me.ksX1ProgramControlEmbedded1 = New ChannelConfigPanel()
        Me.kChangeDecoderEmbedded1 = New CapabilityPickerPanel()
        Me.kryptonPanel5.Dock = DockStyle.Fill
        Me.kryptonPanel5.Name = "kryptonPanel5"
        Me.kdccProgramControlEmbedded1.Dock = DockStyle.Fill
        Me.kdccProgramControlEmbedded1.Name = "kdccProgramControlEmbedded1"
        Me.kdccProgramControlEmbedded1.Visible = False
        Me.ksX1ProgramControlEmbedded1.Dock = DockStyle.Fill
        Me.ksX1ProgramControlEmbedded1.Name = "ksX1ProgramControlEmbedded1"
        Me.ksX1ProgramControlEmbedded1.Visible = False
        Me.kChangeDecoderEmbedded1.Dock = DockStyle.Fill
        Me.kChangeDecoderEmbedded1.Name = "kChangeDecoderEmbedded1"
        Me.kChangeDecoderEmbedded1.Visible = False
        Me.kryptonPanel5.Controls.AddRange(New Control() {Me.kdccProgramControlEmbedded1, Me.ksX1ProgramControlEmbedded1, Me.kChangeDecoderEmbedded1})
        Me.tabPageProgramming.Controls.Add(Me.kryptonPanel5)

        ' tab 3: settings (SX address, options, functions)
        Me.kryptonGroup2 = New KryptonGroup()
        Me.kryptonGroup3 = New KryptonGroup()
        Me.kryptonGroup4 = New KryptonGroup()
        Me.kryptonLabel4 = New KryptonLabel()
        Me.kryptonLabel5 = New KryptonLabel()
        Me.kryptonLabel6 = New KryptonLabel()
        Me.kryptonLabel9 = New KryptonLabel()
        Me.kryptonLabel10 = New KryptonLabel()
        Me.kryptonLabel11 = New KryptonLabel()
        Me.sxaddrKryptonNumericUpDown = New KryptonNumericUpDown()
        Me.ZADDR1KryptonNumericUpDown = New KryptonNumericUpDown()
        Me.ZADDR2KryptonNumericUpDown = New KryptonNumericUpDown()
        Me.accelerationKryptonNumericUpDown = New KryptonNumericUpDown()
        Me.decelerationKryptonNumericUpDown = New KryptonNumericUpDown()
        Me.zaddr1KryptonCheckBox = New KryptonCheckBox()
        Me.zaddr2KryptonCheckBox = New KryptonCheckBox()
        Me.belrebex1KryptonCheckBox = New KryptonCheckBox()
        Me.vsx2KryptonCheckBox = New KryptonCheckBox()
        Me.vsx3KryptonCheckBox = New KryptonCheckBox()
        Me.vsx4KryptonCheckBox = New KryptonCheckBox()
        Me.vsx5KryptonCheckBox = New KryptonCheckBox()
        Me.vsx6KryptonCheckBox = New KryptonCheckBox()
        Me.vsx7KryptonCheckBox = New KryptonCheckBox()
        Me.vsx8KryptonCheckBox = New KryptonCheckBox()
        Me.r2KryptonCheckBox = New KryptonCheckBox()
        Me.r3KryptonCheckBox = New KryptonCheckBox()
        Me.r4KryptonCheckBox = New KryptonCheckBox()
        Me.r5KryptonCheckBox = New KryptonCheckBox()
        Me.r6KryptonCheckBox = New KryptonCheckBox()
        Me.r7KryptonCheckBox = New KryptonCheckBox()
        Me.r8KryptonCheckBox = New KryptonCheckBox()
        Me.r9KryptonCheckBox = New KryptonCheckBox()
        Me.r10KryptonCheckBox = New KryptonCheckBox()
        Me.r11KryptonCheckBox = New KryptonCheckBox()
        Me.r12KryptonCheckBox = New KryptonCheckBox()
        Me.R13KryptonCheckBox = New KryptonCheckBox()
        Me.R14KryptonCheckBox = New KryptonCheckBox()
        Me.R15KryptonCheckBox = New KryptonCheckBox()
        Me.R16KryptonCheckBox = New KryptonCheckBox()
        Me.R17KryptonCheckBox = New KryptonCheckBox()
        Me.R18KryptonCheckBox = New KryptonCheckBox()
        Me.FlowLayoutPanel1 = New FlowLayoutPanel()
        Me.FlowLayoutPanel2 = New FlowLayoutPanel()
        Me.kryptonGroup2.SetBounds(8, 8, 300, 200)
        Me.kryptonGroup2.Name = "kryptonGroup2"
        Me.kryptonLabel11.SetBounds(8, 8, 120, 20)
        Me.kryptonLabel11.Name = "kryptonLabel11"
        Me.sxaddrKryptonNumericUpDown.SetBounds(130, 8, 70, 22)
        Me.sxaddrKryptonNumericUpDown.Name = "sxaddrKryptonNumericUpDown"
        Me.sxaddrKryptonNumericUpDown.Maximum = 103
        Me.ZADDR1KryptonNumericUpDown.SetBounds(130, 34, 70, 22)
        Me.ZADDR1KryptonNumericUpDown.Name = "ZADDR1KryptonNumericUpDown"
        Me.ZADDR1KryptonNumericUpDown.Maximum = 103
        Me.ZADDR2KryptonNumericUpDown.SetBounds(130, 60, 70, 22)
        Me.ZADDR2KryptonNumericUpDown.Name = "ZADDR2KryptonNumericUpDown"
        Me.ZADDR2KryptonNumericUpDown.Maximum = 103
        Me.zaddr1KryptonCheckBox.SetBounds(8, 34, 120, 22)
        Me.zaddr1KryptonCheckBox.Name = "zaddr1KryptonCheckBox"
        Me.zaddr2KryptonCheckBox.SetBounds(8, 60, 120, 22)
        Me.zaddr2KryptonCheckBox.Name = "zaddr2KryptonCheckBox"
        Me.belrebex1KryptonCheckBox.SetBounds(8, 86, 120, 22)
        Me.belrebex1KryptonCheckBox.Name = "belrebex1KryptonCheckBox"
        Me.kryptonLabel4.SetBounds(8, 112, 120, 20)
        Me.kryptonLabel4.Name = "kryptonLabel4"
        Me.FlowLayoutPanel1.SetBounds(8, 136, 280, 50)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        For Each vsx As KryptonCheckBox In New KryptonCheckBox() {Me.vsx2KryptonCheckBox, Me.vsx3KryptonCheckBox, Me.vsx4KryptonCheckBox, Me.vsx5KryptonCheckBox, Me.vsx6KryptonCheckBox, Me.vsx7KryptonCheckBox, Me.vsx8KryptonCheckBox}
            vsx.Width = 60
            Me.FlowLayoutPanel1.Controls.Add(vsx)
        Next
        Me.kryptonGroup2.Panel.Controls.AddRange(New Control() {Me.kryptonLabel11, Me.sxaddrKryptonNumericUpDown, Me.ZADDR1KryptonNumericUpDown, Me.ZADDR2KryptonNumericUpDown, Me.zaddr1KryptonCheckBox, Me.zaddr2KryptonCheckBox, Me.belrebex1KryptonCheckBox, Me.kryptonLabel4, Me.FlowLayoutPanel1})
        Me.kryptonGroup3.SetBounds(8, 214, 300, 150)
        Me.kryptonGroup3.Name = "kryptonGroup3"
        Me.kryptonLabel9.SetBounds(8, 8, 120, 20)
        Me.kryptonLabel9.Name = "kryptonLabel9"
        Me.accelerationKryptonNumericUpDown.SetBounds(130, 8, 70, 22)
        Me.accelerationKryptonNumericUpDown.Name = "accelerationKryptonNumericUpDown"
        Me.kryptonLabel10.SetBounds(8, 34, 120, 20)
        Me.kryptonLabel10.Name = "kryptonLabel10"
        Me.decelerationKryptonNumericUpDown.SetBounds(130, 34, 70, 22)
        Me.decelerationKryptonNumericUpDown.Name = "decelerationKryptonNumericUpDown"
        Me.kryptonLabel6.SetBounds(8, 60, 120, 20)
        Me.kryptonLabel6.Name = "kryptonLabel6"
        Me.FlowLayoutPanel2.SetBounds(8, 84, 280, 50)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        For Each rbox As KryptonCheckBox In New KryptonCheckBox() {Me.r2KryptonCheckBox, Me.r3KryptonCheckBox, Me.r4KryptonCheckBox, Me.r5KryptonCheckBox, Me.r6KryptonCheckBox}
            rbox.Width = 50
            Me.FlowLayoutPanel2.Controls.Add(rbox)
        Next
        Me.kryptonGroup3.Panel.Controls.AddRange(New Control() {Me.kryptonLabel9, Me.accelerationKryptonNumericUpDown, Me.kryptonLabel10, Me.decelerationKryptonNumericUpDown, Me.kryptonLabel6, Me.FlowLayoutPanel2})
        Me.kryptonGroup4.SetBounds(8, 370, 300, 120)
        Me.kryptonGroup4.Name = "kryptonGroup4"
        Me.kryptonLabel5.SetBounds(8, 8, 120, 20)
        Me.kryptonLabel5.Name = "kryptonLabel5"
        Dim rIndex As Integer = 0
        For Each rbox As KryptonCheckBox In New KryptonCheckBox() {Me.r7KryptonCheckBox, Me.r8KryptonCheckBox, Me.r9KryptonCheckBox, Me.r10KryptonCheckBox, Me.r11KryptonCheckBox, Me.r12KryptonCheckBox, Me.R13KryptonCheckBox, Me.R14KryptonCheckBox, Me.R15KryptonCheckBox, Me.R16KryptonCheckBox, Me.R17KryptonCheckBox, Me.R18KryptonCheckBox}
            rbox.SetBounds(8 + (rIndex Mod 6) * 46, 32 + (rIndex \ 6) * 26, 44, 22)
            Me.kryptonGroup4.Panel.Controls.Add(rbox)
            rIndex += 1
        Next
        Me.kryptonGroup4.Panel.Controls.Add(Me.kryptonLabel5)

        ' function names: per function a class combo (list items with icons) and a free-text combo
        Me.functionNameGroup = New KryptonGroup()
        Me.functionNameGroup.SetBounds(320, 8, 540, 490)
        Me.functionNameGroup.Name = "functionNameGroup"
        Me.KryptonUltraComboBox1 = New ListItemComboBox()
        Me.KryptonUltraComboBox2 = New ListItemComboBox()
        Me.KryptonUltraComboBox3 = New ListItemComboBox()
        Me.KryptonUltraComboBox4 = New ListItemComboBox()
        Me.KryptonUltraComboBox5 = New ListItemComboBox()
        Me.KryptonUltraComboBox6 = New ListItemComboBox()
        Me.KryptonUltraComboBox7 = New ListItemComboBox()
        Me.KryptonUltraComboBox8 = New ListItemComboBox()
        Me.KryptonUltraComboBox9 = New ListItemComboBox()
        Me.KryptonUltraComboBox10 = New ListItemComboBox()
        Me.KryptonUltraComboBox11 = New ListItemComboBox()
        Me.KryptonUltraComboBox12 = New ListItemComboBox()
        Me.KryptonUltraComboBox13 = New ListItemComboBox()
        Me.KryptonUltraComboBox14 = New ListItemComboBox()
        Me.KryptonUltraComboBox15 = New ListItemComboBox()
        Me.KryptonUltraComboBox16 = New ListItemComboBox()
        Me.KryptonUltraComboBox17 = New ListItemComboBox()
        Me.KryptonComboBox1 = New KryptonComboBox()
        Me.KryptonComboBox2 = New KryptonComboBox()
        Me.KryptonComboBox3 = New KryptonComboBox()
        Me.KryptonComboBox4 = New KryptonComboBox()
        Me.KryptonComboBox5 = New KryptonComboBox()
        Me.KryptonComboBox12 = New KryptonComboBox()
        Me.KryptonComboBox13 = New KryptonComboBox()
        Me.KryptonComboBox14 = New KryptonComboBox()
        Me.KryptonComboBox15 = New KryptonComboBox()
        Me.KryptonComboBox16 = New KryptonComboBox()
        Me.KryptonComboBox17 = New KryptonComboBox()
        Me.KryptonComboBox18 = New KryptonComboBox()
        Me.KryptonComboBox19 = New KryptonComboBox()
        Me.KryptonComboBox20 = New KryptonComboBox()
        Me.KryptonComboBox21 = New KryptonComboBox()
        Me.KryptonComboBox22 = New KryptonComboBox()
        Me.KryptonComboBox23 = New KryptonComboBox()
        Me.kryptonLabel12 = New KryptonLabel()
        Me.kryptonLabel13 = New KryptonLabel()
        Me.kryptonLabel14 = New KryptonLabel()
        Me.kryptonLabel15 = New KryptonLabel()
        Me.kryptonLabel16 = New KryptonLabel()
        Me.kryptonLabel17 = New KryptonLabel()
        Me.kryptonLabel18 = New KryptonLabel()
        Me.kryptonLabel19 = New KryptonLabel()
        Me.kryptonLabel20 = New KryptonLabel()
        Me.kryptonLabel21 = New KryptonLabel()
        Me.kryptonLabel22 = New KryptonLabel()
        Me.kryptonLabel23 = New KryptonLabel()
        Me.kryptonLabel24 = New KryptonLabel()
        Me.kryptonLabel25 = New KryptonLabel()
        Me.kryptonLabel26 = New KryptonLabel()
        Me.kryptonLabel27 = New KryptonLabel()
        Me.kryptonLabel28 = New KryptonLabel()
        Me.kryptonLabel29 = New KryptonLabel()
        Dim classCombos() As ListItemComboBox = {Me.KryptonUltraComboBox1, Me.KryptonUltraComboBox2, Me.KryptonUltraComboBox3, Me.KryptonUltraComboBox4, Me.KryptonUltraComboBox5, Me.KryptonUltraComboBox6, Me.KryptonUltraComboBox7, Me.KryptonUltraComboBox8, Me.KryptonUltraComboBox9, Me.KryptonUltraComboBox10, Me.KryptonUltraComboBox11, Me.KryptonUltraComboBox12, Me.KryptonUltraComboBox13, Me.KryptonUltraComboBox14, Me.KryptonUltraComboBox15, Me.KryptonUltraComboBox16, Me.KryptonUltraComboBox17}
        Dim nameCombos() As KryptonComboBox = {Me.KryptonComboBox1, Me.KryptonComboBox2, Me.KryptonComboBox3, Me.KryptonComboBox4, Me.KryptonComboBox5, Me.KryptonComboBox12, Me.KryptonComboBox13, Me.KryptonComboBox14, Me.KryptonComboBox15, Me.KryptonComboBox16, Me.KryptonComboBox17, Me.KryptonComboBox18, Me.KryptonComboBox19, Me.KryptonComboBox20, Me.KryptonComboBox21, Me.KryptonComboBox22, Me.KryptonComboBox23}
        Dim functionLabels() As KryptonLabel = {Me.kryptonLabel12, Me.kryptonLabel13, Me.kryptonLabel14, Me.kryptonLabel15, Me.kryptonLabel16, Me.kryptonLabel17, Me.kryptonLabel18, Me.kryptonLabel19, Me.kryptonLabel20, Me.kryptonLabel21, Me.kryptonLabel22, Me.kryptonLabel23, Me.kryptonLabel24, Me.kryptonLabel25, Me.kryptonLabel26, Me.kryptonLabel27, Me.kryptonLabel28}
        For f As Integer = 0 To 16
            functionLabels(f).Text = "F" & CStr(f)
            functionLabels(f).SetBounds(8, 8 + f * 27, 40, 22)
            classCombos(f).Name = "KryptonUltraComboBox" & CStr(f + 1)
            classCombos(f).Tag = "F" & CStr(f)
            classCombos(f).DropDownStyle = ComboBoxStyle.DropDownList
            classCombos(f).SetBounds(50, 8 + f * 27, 200, 22)
            nameCombos(f).Tag = "F" & CStr(f)
            nameCombos(f).SetBounds(260, 8 + f * 27, 260, 22)
            Me.functionNameGroup.Panel.Controls.Add(functionLabels(f))
            Me.functionNameGroup.Panel.Controls.Add(classCombos(f))
            Me.functionNameGroup.Panel.Controls.Add(nameCombos(f))
        Next
        Me.kryptonLabel29.SetBounds(8, 8 + 17 * 27, 300, 20)
        Me.kryptonLabel29.Name = "kryptonLabel29"
        Me.functionNameGroup.Panel.Controls.Add(Me.kryptonLabel29)
        Me.tabPageSettings.Controls.AddRange(New Control() {Me.kryptonGroup2, Me.kryptonGroup3, Me.kryptonGroup4, Me.functionNameGroup})

        ' tab 4: loco photo and symbol
        Me.kryptonPanel3 = New KryptonPanel()
        Me.locoPictureBox = New PictureBox()
        Me.loadPictureButton = New KryptonButton()
        Me.pastePictureButton = New KryptonButton()
        Me.DeletePictureButton = New KryptonButton()
        Me.SavePictureButton = New KryptonButton()
        Me.showPictureOnControlCheckBox = New KryptonCheckBox()
        Me.kryptonGroup5 = New KryptonGroup()
        Me.kryptonGroup1 = New KryptonGroup()
        Me.kryptonLabel7 = New KryptonLabel()
        Me.kryptonLabel8 = New KryptonLabel()
        Me.locoIconPictureBox = New PictureBox()
        Me.loadIconButton = New KryptonButton()
        Me.pasteIconButton = New KryptonButton()
        Me.DBIconButton = New KryptonButton()
        Me.SaveIconButton = New KryptonButton()
        Me.customIconRadioButton = New KryptonRadioButton()
        Me.electricRadioButton = New KryptonRadioButton()
        Me.dieselRadioButton = New KryptonRadioButton()
        Me.steamRadioButton = New KryptonRadioButton()
        Me.DBIconRadioButton = New KryptonRadioButton()
        Me.NoSymbolRadioButton = New KryptonRadioButton()
        Me.kryptonPanel3.Dock = DockStyle.Fill
        Me.kryptonPanel3.Name = "kryptonPanel3"
        Me.kryptonGroup1.SetBounds(8, 8, 440, 420)
        Me.kryptonGroup1.Name = "kryptonGroup1"
        Me.kryptonLabel7.SetBounds(8, 4, 300, 20)
        Me.kryptonLabel7.Name = "kryptonLabel7"
        Me.locoPictureBox.SetBounds(8, 28, 420, 280)
        Me.locoPictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Me.locoPictureBox.BorderStyle = BorderStyle.FixedSingle
        Me.locoPictureBox.Name = "locoPictureBox"
        Me.loadPictureButton.SetBounds(8, 316, 100, 26)
        Me.loadPictureButton.Name = "loadPictureButton"
        Me.loadPictureButton.Text = "Load"
        Me.pastePictureButton.SetBounds(112, 316, 100, 26)
        Me.pastePictureButton.Name = "pastePictureButton"
        Me.pastePictureButton.Text = "Paste"
        Me.DeletePictureButton.SetBounds(216, 316, 100, 26)
        Me.DeletePictureButton.Name = "DeletePictureButton"
        Me.DeletePictureButton.Text = "Clear"
        Me.DeletePictureButton.Enabled = False
        Me.SavePictureButton.SetBounds(320, 316, 100, 26)
        Me.SavePictureButton.Name = "SavePictureButton"
        Me.SavePictureButton.Text = "Export"
        Me.SavePictureButton.Enabled = False
        Me.showPictureOnControlCheckBox.SetBounds(8, 350, 300, 22)
        Me.showPictureOnControlCheckBox.Name = "showPictureOnControlCheckBox"
        Me.showPictureOnControlCheckBox.Enabled = False
        Me.kryptonGroup1.Panel.Controls.AddRange(New Control() {Me.kryptonLabel7, Me.locoPictureBox, Me.loadPictureButton, Me.pastePictureButton, Me.DeletePictureButton, Me.SavePictureButton, Me.showPictureOnControlCheckBox})
        Me.kryptonGroup5.SetBounds(456, 8, 400, 420)
        Me.kryptonGroup5.Name = "kryptonGroup5"
        Me.kryptonLabel8.SetBounds(8, 4, 300, 20)
        Me.kryptonLabel8.Name = "kryptonLabel8"
        Me.locoIconPictureBox.SetBounds(8, 28, 200, 100)
        Me.locoIconPictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Me.locoIconPictureBox.BorderStyle = BorderStyle.FixedSingle
        Me.locoIconPictureBox.Name = "locoIconPictureBox"
        Dim symbolRadios() As KryptonRadioButton = {Me.electricRadioButton, Me.dieselRadioButton, Me.steamRadioButton, Me.NoSymbolRadioButton, Me.DBIconRadioButton, Me.customIconRadioButton}
        Dim symbolRadioNames() As String = {"electricRadioButton", "dieselRadioButton", "steamRadioButton", "NoSymbolRadioButton", "DBIconRadioButton", "customIconRadioButton"}
        For i As Integer = 0 To symbolRadios.Length - 1
            symbolRadios(i).Name = symbolRadioNames(i)
            symbolRadios(i).SetBounds(216, 28 + i * 26, 170, 22)
            Me.kryptonGroup5.Panel.Controls.Add(symbolRadios(i))
        Next
        Me.DBIconButton.SetBounds(8, 190, 100, 26)
        Me.DBIconButton.Name = "DBIconButton"
        Me.DBIconButton.Text = "Symbols..."
        Me.DBIconButton.Enabled = False
        Me.loadIconButton.SetBounds(112, 190, 90, 26)
        Me.loadIconButton.Name = "loadIconButton"
        Me.loadIconButton.Text = "Browse"
        Me.pasteIconButton.SetBounds(206, 190, 90, 26)
        Me.pasteIconButton.Name = "pasteIconButton"
        Me.pasteIconButton.Text = "Paste"
        Me.SaveIconButton.SetBounds(300, 190, 90, 26)
        Me.SaveIconButton.Name = "SaveIconButton"
        Me.SaveIconButton.Text = "Export"
        Me.kryptonGroup5.Panel.Controls.AddRange(New Control() {Me.kryptonLabel8, Me.locoIconPictureBox, Me.DBIconButton, Me.loadIconButton, Me.pasteIconButton, Me.SaveIconButton})
        Me.kryptonPanel3.Controls.AddRange(New Control() {Me.kryptonGroup1, Me.kryptonGroup5})
        Me.tabPagePictures.Controls.Add(Me.kryptonPanel3)

        ' tab 5: attachments with their preview, scanned pictures
        Me.kryptonPanel6 = New KryptonPanel()
        Me.KryptonSplitContainer1 = New KryptonSplitContainer()
        Me.documentListBox = New KryptonListBox()
        Me.loadFileButton = New KryptonButton()
        Me.OpenFileButton = New KryptonButton()
        Me.deleteFileButton = New KryptonButton()
        Me.saveFileButton = New KryptonButton()
        Me.PrintButton = New KryptonButton()
        Me.ScanButton = New KryptonButton()
        Me.PreviewHost = New PreviewHost()
        Me.PreviewPictureBox = New PictureBox()
        Me.PreviewBrowser = New WebBrowser()
        Me.PreviewTextBox = New TextBox()
        Me.kryptonPanel6.Dock = DockStyle.Fill
        Me.kryptonPanel6.Name = "kryptonPanel6"
        Me.KryptonSplitContainer1.Dock = DockStyle.Fill
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.documentListBox.Dock = DockStyle.Fill
        Me.documentListBox.Name = "documentListBox"
        Me.documentListBox.AllowDrop = True
        Me.documentListBox.DataSource = Me.LocoUserFilesBindingSource
        Me.documentListBox.DisplayMember = "Attachment_Filename"
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.documentListBox)
        Dim docButtons() As KryptonButton = {Me.loadFileButton, Me.OpenFileButton, Me.deleteFileButton, Me.saveFileButton, Me.PrintButton, Me.ScanButton}
        Dim docButtonNames() As String = {"loadFileButton", "OpenFileButton", "deleteFileButton", "saveFileButton", "PrintButton", "ScanButton"}
        Dim docButtonTexts() As String = {"Add", "Open", "Delete", "Save copy", "Print", "Scan"}
        Me.kryptonPanel6.Controls.Add(Me.KryptonSplitContainer1)
        Dim docBar As New FlowLayoutPanel()
        docBar.Dock = DockStyle.Top
        docBar.Height = 34
        For i As Integer = 0 To docButtons.Length - 1
            docButtons(i).Name = docButtonNames(i)
            docButtons(i).Text = docButtonTexts(i)
            docButtons(i).Size = New Size(90, 26)
            docBar.Controls.Add(docButtons(i))
        Next
        Me.kryptonPanel6.Controls.Add(docBar)
        For Each preview As Control In New Control() {Me.PreviewHost, Me.PreviewPictureBox, Me.PreviewBrowser, Me.PreviewTextBox}
            preview.Dock = DockStyle.Fill
            Me.KryptonSplitContainer1.Panel2.Controls.Add(preview)
        Next
        Me.PreviewHost.Name = "PreviewHost"
        Me.PreviewHost.Visible = False
        Me.PreviewBrowser.Name = "PreviewBrowser"
        Me.PreviewBrowser.Visible = False
        Me.PreviewTextBox.Name = "PreviewTextBox"
        Me.PreviewTextBox.Multiline = True
        Me.PreviewTextBox.ReadOnly = True
        Me.PreviewTextBox.ScrollBars = ScrollBars.Both
        Me.PreviewTextBox.Visible = False
        Me.PreviewPictureBox.Name = "PreviewPictureBox"
        Me.tabPageDocuments.Controls.Add(Me.kryptonPanel6)

        ' handlers
        AddHandler Me.Shown, AddressOf LoadAttachmentTables
        AddHandler Me.locoDataSaveButton.Click, AddressOf OnConfirmClicked
        AddHandler Me.locoDataCancelButton.Click, AddressOf OnCancelClicked
        AddHandler Me.SaveButton.Click, AddressOf OnRefreshClick
        AddHandler Me.kryptonTabControl1.SelectedIndexChanged, AddressOf UpdateTabVisibility
        AddHandler Me.kryptonMonthCalendar1.DateSelected, AddressOf OnCalendarDateSelected
        AddHandler Me.kryptonCheckButton1.CheckedChanged, AddressOf ToggleCalendarVisibility
        AddHandler Me.kryptonMonthCalendar1.VisibleChanged, AddressOf SyncCalendarToDate
        AddHandler Me.kryptonMonthCalendar2.DateSelected, AddressOf OnSecondCalendarDateSelected
        AddHandler Me.kryptonCheckButton2.CheckedChanged, AddressOf ToggleSecondCalendar
        AddHandler Me.kryptonMonthCalendar2.VisibleChanged, AddressOf SyncSecondCalendar
        AddHandler Me.loadPictureButton.Click, AddressOf LoadImageFromFile
        AddHandler Me.pastePictureButton.Click, AddressOf PasteImageFromClipboard
        AddHandler Me.locoPictureBox.DragEnter, AddressOf AllowDragCopy
        AddHandler Me.locoPictureBox.DragDrop, AddressOf ListDroppedFormats
        AddHandler Me.DeletePictureButton.Click, AddressOf OnClearFileClick
        AddHandler Me.SavePictureButton.Click, AddressOf OnSaveAsClick
        AddHandler Me.electricRadioButton.CheckedChanged, AddressOf UsePlaceholderOne
        AddHandler Me.dieselRadioButton.CheckedChanged, AddressOf UsePlaceholderTwo
        AddHandler Me.steamRadioButton.CheckedChanged, AddressOf UsePlaceholderThree
        AddHandler Me.NoSymbolRadioButton.CheckedChanged, AddressOf UsePlaceholderFour
        AddHandler Me.DBIconRadioButton.CheckedChanged, AddressOf SelectSymbolImage
        AddHandler Me.customIconRadioButton.CheckedChanged, AddressOf LoadLinkedFileImage
        AddHandler Me.loadIconButton.Click, AddressOf BrowseForImage
        AddHandler Me.pasteIconButton.Click, AddressOf PasteImageFromClipboard2
        AddHandler Me.DBIconButton.Click, AddressOf ChooseSymbolImage
        AddHandler Me.SaveIconButton.Click, AddressOf OnSaveImageClick
        AddHandler Me.loadFileButton.Click, AddressOf ImportFileToStore
        AddHandler Me.documentListBox.DragEnter, AddressOf HandleDragEnter
        AddHandler Me.documentListBox.DragDrop, AddressOf HandleFilesDropped
        AddHandler Me.OpenFileButton.Click, AddressOf OpenSelectedFile
        AddHandler Me.deleteFileButton.Click, AddressOf DeleteSelectedRecord
        AddHandler Me.saveFileButton.Click, AddressOf OnSaveCopyClick
        AddHandler Me.PrintButton.Click, AddressOf OnPrintClick
        AddHandler Me.ScanButton.Click, AddressOf OnAddFileClick
        AddHandler Me.sxaddrKryptonNumericUpDown.ValueChanged, AddressOf OnCopiesChanged
        AddHandler Me.kryptonTextBox6.TextChanged, AddressOf OnNoteTextChanged

        ' form
        Me.ClientSize = New Size(900, 640)
        Me.Controls.Add(Me.kryptonPanel)
        Me.Name = "LocoDataForm"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Loco "
    End Sub

End Class
End Namespace
