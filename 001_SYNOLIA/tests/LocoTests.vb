' Decoder detection (DataEntryControl in KDetectDecoderDialog), the loco cab (DashboardPanel) and the loco
' record with its CV programmer, SX1 settings panel and decoder page, driven through their own buttons on the
' profile's databases (made from the shipped scripts) and against the command-station stand-in (CommandStationFixture
' of DeviceTests.vb). Where a screen stops at a hidden string, the test goes up to there (see the comments).
Public Class LocoTests
    Implements IClassFixture(Of CommandStationFixture), IDisposable

    Private ReadOnly cs As CommandStationFixture
    Private ReadOnly oldInstallPath As String = Startup.QuotedInstallPath
    Private ReadOnly oldBackupPath As String = Startup.QuotedBackupPath
    Private ReadOnly oldDecoderData As SYNOLIA.DecoderDataSet = DecoderDataSetModule.MainDecoderDataSet
    Private ReadOnly oldDataDirectory As Object = AppDomain.CurrentDomain.GetData("DataDirectory")

    Private Shared Function L(ByVal id As Integer) As String
        Return StringResources.LookupString(id)
    End Function

    ''' <summary>
    ''' A new profile: its database files made from the shipped scripts, the settings store on BELREBEXData.sdf (the
    ''' path Startup builds from hidden strings), one manufacturer and one decoder type (all formats) in the
    ''' decoder database as the program's decoder data, and the link to the stand-in open.
    ''' </summary>
    Public Sub New(ByVal fixture As CommandStationFixture)
        cs = fixture
        Dim folder As String = Path.Combine(Path.GetTempPath(), "loco" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        DatabaseFiles.EnsureDatabaseFiles(Global.My.MySettings.Default)
        Startup.QuotedInstallPath = "Data Source=" & Path.Combine(folder, "BELREBEXData.sdf")

        Dim data As New SYNOLIA.DecoderDataSet()
        Dim makers As DataTable = data.Tables(L(1433156602))
        Dim row As DataRow = makers.NewRow()
        For Each column As DataColumn In makers.Columns
            If column.DataType Is GetType(Boolean) Then row(column) = False
        Next
        row(L(1433156550)) = 97
        row(L(1433155292)) = "Hersteller"
        makers.Rows.Add(row)
        Call New ManufacturersTableAdapter().Update(makers)
        Dim decoders As DataTable = data.Tables(L(1433147087))
        row = decoders.NewRow()
        For Each column As DataColumn In decoders.Columns
            If column.DataType Is GetType(Boolean) Then row(column) = True
            If column.DataType Is GetType(Integer) Then row(column) = 0
            If column.DataType Is GetType(String) Then row(column) = String.Empty
        Next
        row(L(1433147032)) = Guid.NewGuid()
        row(L(1433155292)) = "Typ A"
        row(L(1433143339)) = 97
        decoders.Rows.Add(row)
        data.AcceptChanges()
        DecoderDataSetModule.MainDecoderDataSet = data
        cs.Connect()
        ' Init_Main_Window loads the session's loco list (MainForm.vb:397), empty in a new profile.
        Startup.GetSession().LoadRows()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Startup.QuotedInstallPath = oldInstallPath
        Startup.QuotedBackupPath = oldBackupPath
        DecoderDataSetModule.MainDecoderDataSet = oldDecoderData
        AppDomain.CurrentDomain.SetData("DataDirectory", oldDataDirectory)
    End Sub

    Private Shared Sub WaitWhile(ByVal busy As Func(Of Boolean), ByVal timeout As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(timeout)
        While busy() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Application.DoEvents()
        Assert.False(busy())
    End Sub

    ''' <summary>
    ''' The dialog as DecoderStatusControl's assist button opens it (shown here without blocking). Its Shown handler
    ''' binds the detection control to the decoder data; it stops at the SUSI makers' filter, a hidden string (set by
    ''' the layout, SYNOLIA/DataEntryControl.vb:553, applied when Shown binds that list, DataEntryControl.2.vb:34), after
    ''' which the buttons work on what is bound so far (the makers, decoder types and their formats).
    ''' </summary>
    Private Shared Function OpenDetection() As SYNOLIA.KDetectDecoderDialog
        Dim dialog As New SYNOLIA.KDetectDecoderDialog()
        Try
            dialog.Show()
        Catch ex As EvaluateException
        End Try
        Return dialog
    End Function

    ' Power, then detection: the decoder's format CV and its name (SX2 parameters 120-139) are read from the station.
    ' The read's result goes into the bound decoder lists, which stop at the hidden SUSI filter (see OpenDetection).
    <Fact>
    Public Sub PowerAndDetectGoToTheStation()
        Dim dialog = OpenDetection()
        Try
            Dim detect As DataEntryControl = dialog.KDetectDecoder1
            Dim m As Integer = cs.Mark()
            detect._powerButton.PerformClick()
            Assert.True(cs.WaitFor(m, "RX 7D-06-03-00-01-79", 1, 2000), "track power on {3,0,1}")
            Assert.True(detect.GetCommandUnit().IsActive())
            detect._powerButton.PerformClick()
            Assert.True(cs.WaitFor(m, "RX 7D-06-03-00-00-78", 1, 2000), "track power off {3,0,0}")
            Assert.False(detect.GetCommandUnit().IsActive())

            m = cs.Mark()
            detect._detectDecoderButton.PerformClick()
            Assert.True(detect.IsRunning())
            Assert.False(detect._saveProgLocoButton.Enabled)
            WaitWhile(Function() detect._detectBackgroundWorker.IsBusy, 20000)
            Assert.Equal(100, detect._progressBar1.Value)
            Assert.True(cs.WaitFor(m, "CV read 29 = 6", 1, 0))
            Assert.True(cs.WaitFor(m, "PAR read 139", 1, 0))
        Finally
            dialog.Dispose()
        End Try
    End Sub

    ' Program and save in a format of the decoder type picked in the decoder lists (from the decoder database). Program
    ' only writes the short DCC address (CV29, CV1; the station's decoder keeps its address 3 for the other tests) and
    ' the name (SX2 parameters 120 on), which reads back from the station. Program and save also stores the loco in the
    ' station (frame 8: address 3, loco number 3, format 12; its echo gives the session the format as the loco's group),
    ' then stops at the database step: the loco's row is written with hidden SQL (SaveDecoderEntry,
    ' DecoderDataSetModule.vb:1104).
    <Fact>
    Public Sub ProgramWritesAddressFormatAndName()
        Dim dialog = OpenDetection()
        Try
            Dim detect As DataEntryControl = dialog.KDetectDecoder1
            Using answers As New DialogAnswerer(dialog)
                Assert.Equal("Typ A", detect._decoderComboBox.Text)
                detect._formatComboBox.SelectedItem = L(1433165922)
                Assert.Equal(L(1433168984), detect._fsComboBox.SelectedItem)
                detect._locoNameTextBox.Text = "Lok 7"
                detect._addressNumericUpDown.Value = 3
                Dim m As Integer = cs.Mark()
                detect._progLocoButton.PerformClick()
                Assert.True(detect.IsRunning())
                WaitWhile(Function() detect._progBackgroundWorker.IsBusy, 20000)
                For Each line As String In {"PAR write 124 = 55", "CV write 29 = 6", "CV write 1 = 3"}
                    Assert.True(cs.WaitFor(m, line, 1, 0), line)
                Next
                Dim value As Byte
                Assert.True(DeviceProtocol.Logger.OnReadParameter(120, value))
                Assert.Equal(CByte(AscW("L"c)), value)
                Assert.Equal(L(1433187011), detect.GetStatusLabel().Text)

                m = cs.Mark()
                detect._saveProgLocoButton.PerformClick()
                WaitWhile(Function() detect._saveProgBackgroundWorker.IsBusy, 20000)
                Assert.True(cs.WaitFor(m, "CV write 1 = 3", 1, 0))
                Assert.True(cs.WaitFor(m, "-08-00-03-03-0C-", 1, 0), "loco entry")
                Assert.Equal(12, Startup.GetSession().GetGroup(3))
                Assert.Equal(L(1433169304), detect.GetStatusLabel().Text)
                Assert.False(detect.IsRunning())
                Assert.Empty(answers.Messages)
            End Using
        Finally
            dialog.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaveRefusesAnEmptyNameATakenAddressAndAnAddressOutOfRange()
        Dim dialog = OpenDetection()
        Try
            Dim detect As DataEntryControl = dialog.KDetectDecoder1
            Using answers As New DialogAnswerer(dialog)
                detect._locoNameTextBox.Text = String.Empty
                detect._saveProgLocoButton.PerformClick()
                detect._saveLocoButton.PerformClick()
                Assert.Equal({L(1433168918), L(1433168918)}, answers.Messages)
                Assert.False(detect.IsRunning())

                ' A loco of the session's list holds address 5 (the device keeps its format as the group).
                detect._locoNameTextBox.Text = "Lok 5"
                detect._addressNumericUpDown.Value = 5
                Startup.GetSession().SetGroup(5, 1)
                answers.Messages.Clear()
                detect._saveProgLocoButton.PerformClick()
                detect._saveLocoButton.PerformClick()
                Assert.Equal({L(1433169090), L(1433169090)}, answers.Messages)
                Assert.False(detect.IsRunning())
                Assert.False(detect._saveProgBackgroundWorker.IsBusy OrElse detect._saveBackgroundWorker.IsBusy)

                ' An address above the loco numbers disables both save buttons; a valid one enables them again.
                detect._addressNumericUpDown.Value = 10000
                Assert.False(detect._saveProgLocoButton.Enabled)
                Assert.False(detect._saveLocoButton.Enabled)
                detect._addressNumericUpDown.Value = 9999
                Assert.True(detect._saveProgLocoButton.Enabled AndAlso detect._saveLocoButton.Enabled)
                Assert.Equal(9999D, detect._locoNoNumericUpDown.Value)
            End Using
        Finally
            Startup.GetSession().SetGroup(5, 0)
            dialog.Close()
            dialog.Dispose()
        End Try
    End Sub

    ' The cab as the main window has it after the licence check: the profile database lists loco 3 (format 12, 31 speed
    ' steps) and loco 4 (format 1, 14 steps, in list 5), which Init_Main_Window's LoadRows puts into the session's lists
    ' and the cab's Initialize into its own. Picked by name, loco 3 drives: the speed bar, the direction and halt
    ' buttons and F0, F1 and F16 reach the station as its frames. Picked by number, loco 4's format leaves F2-F16 off.
    ' (The picture is read from the loco's stored data through a hidden filter, DashboardPanel.4.vb:15: none is stored.)
    <Fact>
    Public Sub CabDrivesTheListedLoco()
        Dim store As New DeviceProtocol.DataStore()
        store.Connection.ConnectionString = Startup.QuotedInstallPath
        Dim list As DataTable = store.GetData()
        For Each loco As Integer() In {New Integer() {3, 31, 12}, New Integer() {4, 14, 1}}
            Dim levels = Enumerable.Range(2, 17).Select(Function(level) CObj(level = 5 AndAlso loco(0) = 4))
            list.Rows.Add(New Object() {loco(0), 0, loco(1), "Lok " & loco(0), 0, 0}.Concat(levels).Concat({CObj(loco(2))}).ToArray())
        Next
        store.Update(list)
        Startup.GetSession().LoadRows()
        Assert.Equal({4}, Startup.GetSession().GetIdsForLevel(5).ToArray())

        Using host As New Form()
            Dim cab As New DashboardPanel()
            host.Controls.Add(cab)
            host.Show()
            cab.Initialize()
            Assert.Equal({0, 3, 4}, cab.KryptonDomainUpDown1.Items.Cast(Of Object)().ToArray())
            Dim m As Integer = cs.Mark()
            cab.KryptonComboBox1.SelectedItem = "Lok 3"
            Assert.Equal(3, cab.GetSelectedValue())
            Assert.Equal(31, cab.KryptonTrackBar2.Maximum)
            cab.KryptonTrackBar2.Value = 10
            Assert.True(cs.WaitFor(m, "address 3 speed 10 dir 0", 1, 3000), "speed")
            cab.KryptonButton2.PerformClick()
            Assert.True(cs.WaitFor(m, "address 3 speed 10 dir 1", 1, 3000), "direction")
            cab.KryptonButton4.PerformClick()
            Assert.True(cs.WaitFor(m, "address 3 speed 0 dir 1", 1, 3000), "halt")
            cab.LightButton.PerformClick()
            Assert.True(cs.WaitFor(m, "address 3 1 0 0", 1, 3000), "F0")
            For Each button As LatchCheckButton In {cab.F1Button, cab.F16Button}
                GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
            Next
            Assert.True(cs.WaitFor(m, "address 3 3 0 1", 1, 3000), "F1 and F16")

            cab.KryptonDomainUpDown1.SelectedItem = 4
            Assert.Equal("Lok 4", cab.KryptonComboBox1.SelectedItem)
            Assert.Equal(14, cab.KryptonTrackBar2.Maximum)
            Assert.True(cab.LightButton.Enabled AndAlso cab.F1Button.Enabled)
            Assert.False(cab.F2Button.Enabled OrElse cab.F9Button.Enabled OrElse cab.F16Button.Enabled)
            cab.Close()
        End Using
    End Sub

    ' The cab opens the record of its loco (LocoData/DashboardPanel.vb:358): the session's counter for the cab's list
    ' (PageStateSync restores it at start) names loco 7, which the loco list lacks, so the drive controls
    ' stay off while the record button opens loco 7's record as a modal window. Bound to one loco (BindToValue, as the
    ' CV programmer inside the record does), the cab fixes both lists and hides the record button.
    <Fact>
    Public Sub CabOpensTheRecordOfItsLoco()
        Dim files As New LocoUserFilesTableAdapter()
        files.Connection.ConnectionString = Startup.QuotedInstallPath
        Dim data As New SYNOLIA.BELREBEXDataDataSet()
        data.LocoUserFiles.Rows.Add(7, "plan.pdf", "plan.pdf")
        files.Update(data.LocoUserFiles)
        Startup.QuotedBackupPath = Startup.QuotedInstallPath ' ProgSettings, as in LocoRecordLoadsItsAttachments
        Startup.GetSession().SetCounter(100, 7)
        Try
            Using host As New Form()
                Dim cab As New DashboardPanel()
                Dim bound As New DashboardPanel() With {.Left = 210}
                host.Controls.AddRange({cab, bound})
                host.Show()
                cab.Initialize()
                bound.BindToValue(7)
                Assert.Equal(7, cab.GetSelectedValue())
                Assert.False(cab.KryptonTrackBar2.Enabled OrElse cab.LightButton.Enabled OrElse cab.KryptonButton2.Enabled)
                ' The record's load stops at its file-dialog filter (hidden string), which leaves ShowDialog.
                Assert.Throws(Of ArgumentException)(Sub() cab.KryptonButton6.PerformClick())
                Dim record As SYNOLIA.LocoDataForm = Application.OpenForms.OfType(Of SYNOLIA.LocoDataForm)().Single()
                Assert.Equal(1, record.LocoUserFilesBindingSource.Count)
                record.Dispose()

                Assert.Equal(7, bound.GetSelectedValue())
                Assert.False(bound.KryptonButton6.Visible)
                Assert.True(bound.KryptonPanel1.Visible)
                Assert.False(bound.KryptonComboBox1.Enabled OrElse bound.KryptonDomainUpDown1.Enabled)
            End Using
        Finally
            Startup.GetSession().SetCounter(100, 0)
        End Try
    End Sub

    ' The loco record as the cab's record button opens it (LocoData/DashboardPanel.vb:358, here without blocking), on a
    ' loco with attachments in the profile database. Its load (Shown) reads the record's tables and stops at the
    ' file dialog's filter, a hidden string (LocoDataForm.3.vb:249), before it shows the record's panel; the
    ' attachments of this loco are loaded before that.
    <Fact>
    Public Sub LocoRecordLoadsItsAttachments()
        Dim files As New LocoUserFilesTableAdapter()
        files.Connection.ConnectionString = Startup.QuotedInstallPath
        Dim data As New SYNOLIA.BELREBEXDataDataSet()
        data.LocoUserFiles.Rows.Add(7, "plan.pdf", "plan.pdf")
        data.LocoUserFiles.Rows.Add(7, "foto.png", "foto.png")
        data.LocoUserFiles.Rows.Add(8, "other.pdf", "other.pdf")
        files.Update(data.LocoUserFiles)
        ' ProgSettings is read over a path built from hidden strings: the profile database here.
        Startup.QuotedBackupPath = Startup.QuotedInstallPath

        Dim record As New SYNOLIA.LocoDataForm(7)
        Try
            Using answers As New DialogAnswerer()
                Try
                    record.Show()
                Catch ex As ArgumentException
                End Try
                Assert.Equal(2, record.LocoUserFilesBindingSource.Count)
                Assert.Equal({"foto.png", "plan.pdf"}, record.LocoUserFilesBindingSource.Cast(Of DataRowView)().Select(Function(r) CStr(r("Attachment_Filename"))).OrderBy(Function(n) n).ToArray())
                ' The record's panel (with its buttons) stays hidden; the window's close box is not refused without
                ' unsaved changes (HandleFormClosing).
                record.Close()
                Assert.False(record.Visible)
            End Using
        Finally
            record.Dispose()
        End Try
    End Sub

    ' The CV programmer of the loco record (HandIDint / SelectAddress): its cab is bound to the loco (BindToValue). The
    ' loco has no decoder row in the profile database, so it lists no CVs.
    <Fact>
    Public Sub CvProgrammerBindsItsCabToTheLoco()
        Using host As New Form()
            Dim programmer As New CvProgrammerControl()
            host.Controls.Add(programmer)
            host.Show()
            programmer.HandIDint(7)
            Application.DoEvents()
            Assert.Equal(7, programmer.KLoco1.GetSelectedValue())
            Assert.Equal({7}, programmer.KLoco1.KryptonDomainUpDown1.Items.Cast(Of Object)().ToArray())
            Assert.Equal(0, programmer.NodeTree.Nodes.Count)
        End Using
    End Sub

    ' The SX1 settings panel of the loco record (ArchiveInz): its load stops at a hidden filter
    ' (ChannelConfigPanel.2.vb:110).
    ' Read takes bytes 2-5 from the decoder on the station into the panel; save writes bytes 1-8 back.
    <Fact>
    Public Sub SettingsPanelReadsAndWritesTheDecoderBytes()
        Dim value As Byte = 17
        Assert.True(DeviceProtocol.Logger.OnWriteRegister(3, value, True))
        Using host As New Form(), answers As New DialogAnswerer(host)
            Dim panel As New ChannelConfigPanel()
            host.Controls.Add(panel)
            host.Show()
            panel.ArchiveInz(7)
            Dim m As Integer = cs.Mark()
            panel._readAllButton.PerformClick()
            WaitWhile(Function() panel._readWorker.IsBusy, 20000)
            Assert.True(cs.WaitFor(m, "PAR read 8 ", 1, 0))
            Assert.Equal("0 0 17 0 0", panel.legacySxLabel.Text)

            m = cs.Mark()
            panel._writeAllButton.PerformClick()
            WaitWhile(Function() panel._writeWorker.IsBusy, 20000)
            Assert.True(cs.WaitFor(m, "PAR write 3 = 17", 1, 0))
            Assert.True(cs.WaitFor(m, "PAR write 8 ", 1, 0))
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    ' The decoder page of the loco record (LocoData_Browser_Inz): its load stops at a hidden sort
    ' (CapabilityPickerPanel_Code.vb:59). Reading the identity takes the decoder on the programming track (its format CV and
    ' name); the decoder there (address 3) is not this loco's (7), so the panel asks before it takes it over.
    ' Programming with an empty name is refused before anything is collected.
    <Fact>
    Public Sub DecoderPageReadsTheIdentityAndRefusesAnEmptyName()
        Using host As New Form(), answers As New DialogAnswerer(host)
            Dim picker As New CapabilityPickerPanel()
            host.Controls.Add(picker)
            host.Show()
            Try
                picker.LocoData_Browser_Inz(7)
            Catch ex As ArgumentException
            End Try
            picker.NameBox.Text = String.Empty
            picker.SecondButton.PerformClick()
            Assert.Equal({L(1433168918)}, answers.Messages)

            Dim m As Integer = cs.Mark()
            picker.FirstButton.PerformClick()
            WaitWhile(Function() picker.Worker.IsBusy, 20000)
            Assert.True(cs.WaitFor(m, "CV read 29 = 6", 1, 0))
            Assert.True(cs.WaitFor(m, "PAR read 139", 1, 0))
            Assert.Equal({L(1433168918), L(1433167516)}, answers.Messages)
        End Using
    End Sub

End Class
