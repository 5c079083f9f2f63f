' The loco record's SX1 settings panel (ChannelConfigPanel) and its decoder page (CapabilityPickerPanel),
' driven through their own buttons on the profile's databases (made from the shipped scripts) and against the
' command-station stand-in (CommandStationFixture of DeviceTests.vb).
Public Class LocoPanelTests
    Implements IClassFixture(Of CommandStationFixture), IDisposable

    Private ReadOnly cs As CommandStationFixture
    Private ReadOnly decoderType As Guid
    Private ReadOnly oldInstallPath As String = Startup.QuotedInstallPath
    Private ReadOnly oldDecoderData As SYNOLIA.DecoderDataSet = DecoderDataSetModule.MainDecoderDataSet
    Private ReadOnly oldDataDirectory As Object = AppDomain.CurrentDomain.GetData("DataDirectory")

    Private Shared Function L(ByVal id As Integer) As String
        Return StringResources.LookupString(id)
    End Function

    ''' <summary>
    ''' A new profile: its database files made from the shipped scripts, and as the program's decoder data one maker
    ''' and one decoder type (all formats) with bytes 1-5 of the SX1 family (defaults 10 ... 50; display type not the
    ''' bits one, so each shows presets); the link to the stand-in open, and the session's loco list loaded as
    ''' Init_Main_Window loads it (empty in a new profile).
    ''' </summary>
    Public Sub New(ByVal fixture As CommandStationFixture)
        cs = fixture
        Dim folder As String = Path.Combine(Path.GetTempPath(), "panel" & Guid.NewGuid().ToString("N"))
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
        Dim decoders As DataTable = data.Tables(L(1433147087))
        row = decoders.NewRow()
        For Each column As DataColumn In decoders.Columns
            If column.DataType Is GetType(Boolean) Then row(column) = True
            If column.DataType Is GetType(Integer) Then row(column) = 0
            If column.DataType Is GetType(String) Then row(column) = String.Empty
        Next
        decoderType = Guid.NewGuid()
        row(L(1433147032)) = decoderType
        row(L(1433155292)) = "Typ A"
        row(L(1433143339)) = 97
        decoders.Rows.Add(row)
        ' The name, group and display lists that the byte rows point to stay empty.
        data.EnforceConstraints = False
        Dim bytes As DataTable = data.Tables(L(1433157002))
        For index As Integer = 1 To 5
            Dim byteRow As DataRow = bytes.NewRow()
            For Each column As DataColumn In bytes.Columns
                If column.DataType Is GetType(Boolean) Then byteRow(column) = False
                If column.DataType Is GetType(Integer) Then byteRow(column) = 0
            Next
            byteRow(L(1433147245)) = decoderType
            byteRow(L(1433156492)) = index
            byteRow(L(1433156510)) = L(1433156043)
            byteRow(L(1433157017)) = "Byte " & index
            byteRow(L(1433147208)) = 255
            byteRow(L(1433147220)) = index * 10
            bytes.Rows.Add(byteRow)
        Next
        data.AcceptChanges()
        DecoderDataSetModule.MainDecoderDataSet = data
        cs.Connect()
        Startup.GetSession().LoadRows()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Startup.QuotedInstallPath = oldInstallPath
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

    ' The SX1 settings panel as the loco record loads it (ArchiveInz). Its load reads the loco tables of the profile
    ' database and binds the decoder data, then stops at the makers' filter, a hidden string (ChannelConfigPanel.2.vb:110);
    ' the descriptors, the loco's decoder row and the manual's folder (.3.vb:333) come after it.
    Private Shared Function OpenSettingsPanel(ByVal host As Form) As ChannelConfigPanel
        Dim panel As New ChannelConfigPanel()
        host.Controls.Add(panel)
        host.Show()
        panel.ArchiveInz(7)
        Return panel
    End Function

    ' The decoder page as the loco record loads it (LocoData_Browser_Inz): its load reads the loco tables and stops at
    ' the decoder list's sort, a hidden string (CapabilityPickerPanel_Code.vb:59), before it shows the loco's name and
    ' address.
    Private Shared Function OpenDecoderPage(ByVal host As Form) As CapabilityPickerPanel
        Dim picker As New CapabilityPickerPanel()
        host.Controls.Add(picker)
        host.Show()
        Try
            picker.LocoData_Browser_Inz(7)
        Catch ex As ArgumentException
        End Try
        Return picker
    End Function

    ' Defaults asks first; on Yes the decoder type's default bytes (2-5; byte 1, the address, stays) go to the decoder.
    <Fact>
    Public Sub SettingsPanelDefaultsWriteTheDecoderTypesBytes()
        Using host As New Form(), answers As New DialogAnswerer(host)
            Dim panel = OpenSettingsPanel(host)
            Dim answer As DialogResult = DialogResult.No
            Dim questions As Integer = 0
            answers.Handler = Sub(question)
                                  questions += 1
                                  question.DialogResult = answer
                              End Sub
            Dim m As Integer = cs.Mark()
            panel._decoderResetButton.PerformClick()
            Application.DoEvents()
            Assert.False(panel._writeWorker.IsBusy)
            answer = DialogResult.Yes
            panel._decoderResetButton.PerformClick()
            WaitWhile(Function() panel._writeWorker.IsBusy, 20000)
            Assert.Equal(2, questions)
            Assert.True(cs.WaitFor(m, "PAR write 2 = 20", 1, 0))
            Assert.True(cs.WaitFor(m, "PAR write 5 = 50", 1, 0))
            Assert.False(cs.WaitFor(m, "PAR write 3 ", 2, 0), "No wrote nothing")
            Assert.Equal("0 20 30 40 50", panel.legacySxLabel.Text)
        End Using
    End Sub

    ' Refresh lists the decoder type's bytes; a byte picked in the list shows its presets (its display type is not the
    ' bits one). A preset and a typed value change the bytes that Save writes. Keeping the value as the loco's level
    ' value (TrySetLevelValue) needs the load's descriptors, so it stops with the load.
    <Fact>
    Public Sub SettingsPanelPresetsAndValuesGoToTheDecoder()
        Using host As New Form(), answers As New DialogAnswerer(host)
            Dim panel = OpenSettingsPanel(host)
            panel._reloadButton.PerformClick()
            Assert.Equal(5, panel._paramTreeView.Nodes.Count)
            panel._paramTreeView.SelectedNode = panel._paramTreeView.Nodes(2)
            Assert.Equal("Byte 3", panel._paramNameLabel.Text)
            Assert.True(panel.activationPanel.Visible)
            Assert.False(panel._bitPanel.Visible)
            panel.kryptonRadioButton3.Checked = True
            panel._paramTreeView.SelectedNode = panel._paramTreeView.Nodes(3)
            panel._paramValueNumericUpDown.Value = 99
            Assert.Equal("0 20 4 99 50", panel.legacySxLabel.Text)

            Dim m As Integer = cs.Mark()
            panel._writeAllButton.PerformClick()
            WaitWhile(Function() panel._writeWorker.IsBusy, 20000)
            Assert.True(cs.WaitFor(m, "PAR write 3 = 4", 1, 0))
            Assert.True(cs.WaitFor(m, "PAR write 4 = 99", 1, 0))
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsPanelPowerButtonSwitchesTrackPower()
        Using host As New Form()
            Dim panel = OpenSettingsPanel(host)
            Dim m As Integer = cs.Mark()
            panel.powerButton.PerformClick()
            Assert.True(cs.WaitFor(m, "RX 7D-06-03-00-01-79", 1, 2000), "track power on")
            panel.powerButton.PerformClick()
            Assert.True(cs.WaitFor(m, "RX 7D-06-03-00-00-78", 1, 2000), "track power off")
        End Using
    End Sub

    ' Save to the database only, with the loco's own name and address: the station's loco entry stays as it is and the
    ' loco's decoder row (the decoder list's current type and its maker) is written; the run then stops at the loco
    ' user data's filter, a hidden string (CapabilityPickerPanel.5.vb:124).
    <Fact>
    Public Sub DecoderPageSavesTheLocosDecoderRow()
        Dim oldTitle As String = Startup.GetSession().GetTitle(7)
        Startup.GetSession().SetTitle(7, "Lok 7")
        Try
            Using host As New Form(), answers As New DialogAnswerer(host)
                Dim picker = OpenDecoderPage(host)
                picker.NameBox.Text = "Lok 7"
                picker.DelayUpDown.Value = 7
                Dim m As Integer = cs.Mark()
                picker.FourthButton.PerformClick()
                WaitWhile(Function() picker.ThirdWorker.IsBusy, 20000)
                ' The save's worker ends in an error there, and the page leaves its busy state.
                Assert.True(picker.FourthButton.Enabled)
                Dim rows As New SYNOLIA.BELREBEXDataDataSet()
                Dim adapter As New LocoDecoderAdapter()
                adapter.Connection.ConnectionString = Startup.QuotedInstallPath
                adapter.Fill(rows.LocoDecoder)
                Assert.Equal(1, rows.LocoDecoder.Rows.Count)
                Assert.Equal({7, decoderType, 97}, rows.LocoDecoder.Rows(0).ItemArray.Take(3).ToArray())
                Assert.False(cs.WaitFor(m, "PAR write", 1, 0))
                Assert.Empty(answers.Messages)
            End Using
        Finally
            Startup.GetSession().SetTitle(7, oldTitle)
        End Try
    End Sub

    ' Program with a preset chosen (one whose mode carries the address): the name goes to the decoder (SX2 parameters
    ' 120 on) and the address to parameter 1, where it reads back from the station; the station's loco entry is moved
    ' after that, and the run stops at the database step, whose SQL is a hidden string (AppState.SetOption,
    ' CapabilityPickerPanel.5.vb:74).
    <Fact>
    Public Sub DecoderPageProgramsNameAndAddress()
        Using host As New Form(), answers As New DialogAnswerer(host)
            Dim picker = OpenDecoderPage(host)
            picker.PresetCombo.SelectedItem = L(1433165896)
            picker.NameBox.Text = "Lok 9"
            picker.DelayUpDown.Value = 9
            Dim m As Integer = cs.Mark()
            picker.SecondButton.PerformClick()
            WaitWhile(Function() picker.SecondWorker.IsBusy, 30000)
            Assert.True(cs.WaitFor(m, "PAR write 120 = 76", 1, 0))
            Assert.True(cs.WaitFor(m, "PAR write 124 = 57", 1, 0))
            Dim value As Byte
            Assert.True(DeviceProtocol.Logger.OnReadParameter(1, value))
            Assert.Equal(CByte(9), value)
            Assert.Empty(answers.Messages)
            ' The step that programs the address (ProgramDevice): a DCC mode on a decoder type that also has SX1
            ' writes the address to CV1 and to the decoder's SX1 record.
            m = cs.Mark()
            Assert.True(DeviceProtocol.Logger.OnCapabilityChanged(5, 9, DeviceProtocol.ProgCap.DCC_CV, DeviceProtocol.ProgCap.DCC_CV Or DeviceProtocol.ProgCap.SX1_STANDARD))
            Assert.True(cs.WaitFor(m, "CV write 1 = 5", 1, 0))
            Assert.True(cs.WaitFor(m, "REC write 5,", 1, 0))
        End Using
    End Sub

    ' The preset list follows the decoder type that the range list moves to: the modes that the type allows, and its
    ' own mode picked.
    <Fact>
    Public Sub DecoderPageOffersThePresetsOfThePickedDecoderType()
        Dim decoders As DataTable = DecoderDataSetModule.MainDecoderDataSet.Tables(L(1433147087))
        Dim row As DataRow = decoders.NewRow()
        row.ItemArray = decoders.Rows(0).ItemArray
        row(L(1433147032)) = Guid.NewGuid()
        row(L(1433155292)) = "Typ B"
        row(L(1433156033)) = False
        row(L(1433156143)) = False
        row(L(1433156013)) = L(1433156055)
        decoders.Rows.Add(row)
        decoders.AcceptChanges()
        Using host As New Form(), answers As New DialogAnswerer(host)
            Dim picker = OpenDecoderPage(host)
            picker.RangeBindingSource.Position = picker.RangeBindingSource.Find(L(1433155292), "Typ B")
            Assert.Equal({L(1433173920), L(1433165922), L(1433173916)}, picker.PresetCombo.Items.Cast(Of Object)())
            Assert.Equal(L(1433165922), picker.PresetCombo.SelectedItem)
        End Using
    End Sub

    ' An address that another loco of the session holds is refused by both save buttons. A CV slot switched on is named
    ' after the decoder chosen for it. Cancel resets the page (the reset button itself stays hidden) and closes the
    ' hosting dialog with Cancel.
    <Fact>
    Public Sub DecoderPageRefusesATakenAddressAndResetsAndCancels()
        Using host As New Form(), answers As New DialogAnswerer(host)
            Dim picker = OpenDecoderPage(host)
            picker.NameBox.Text = "Lok 5"
            picker.DelayUpDown.Value = 5
            Startup.GetSession().SetGroup(5, 1)
            Try
                picker.SecondButton.PerformClick()
                picker.FourthButton.PerformClick()
            Finally
                Startup.GetSession().SetGroup(5, 0)
            End Try
            Assert.Equal({L(1433169090), L(1433169090)}, answers.Messages)
            Assert.False(picker.SecondWorker.IsBusy OrElse picker.ThirdWorker.IsBusy)

            picker.ChannelCombo.SelectedIndex = 1
            picker.EnableCheck.Checked = True
            Assert.Equal(L(1433167474) & "2" & L(1433161004) & "Hersteller", picker.ChannelCombo.Items(1))
            Assert.True(picker.ListCombo.Visible)
            picker.EnableCheck.Checked = False
            Assert.Equal(L(1433167474) & "2", picker.ChannelCombo.Items(1))

            picker.ApplyButton.PerformClick()
            Assert.Equal(String.Empty, picker.NameBox.Text)
            Assert.Equal(0, picker.ChannelCombo.SelectedIndex)
            Assert.Equal(DialogResult.Cancel, host.DialogResult)
            Assert.False(host.Visible)
        End Using
    End Sub

End Class
