' The CV programmer of the loco record (CvProgrammerControl), driven through its own buttons against the
' command-station stand-in (CommandStationFixture of DeviceTests.vb). Its load (HandIDint / SelectAddress) stops before
' it lists any CV (see the comments), so the CV jobs run as far as that leaves them.
Public Class CvProgrammerTests
    Implements IClassFixture(Of CommandStationFixture), IDisposable

    Private ReadOnly cs As CommandStationFixture
    Private ReadOnly oldInstallPath As String = Startup.QuotedInstallPath
    Private ReadOnly oldDataDirectory As Object = AppDomain.CurrentDomain.GetData("DataDirectory")

    Private Shared Function L(ByVal id As Integer) As String
        Return StringResources.LookupString(id)
    End Function

    ' A new profile (its database files made from the shipped scripts) and the link to the stand-in open, power off.
    Public Sub New(ByVal fixture As CommandStationFixture)
        cs = fixture
        Dim folder As String = Path.Combine(Path.GetTempPath(), "cvp" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        DatabaseFiles.EnsureDatabaseFiles(Global.My.MySettings.Default)
        Startup.QuotedInstallPath = "Data Source=" & Path.Combine(folder, "BELREBEXData.sdf")
        cs.Connect()
        DeviceProtocol.Logger.SetEnabledFlag(False)
        ' Init_Main_Window loads the session's loco list (empty in a new profile).
        Startup.GetSession().LoadRows()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Startup.QuotedInstallPath = oldInstallPath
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

    ' The programmer as the loco record hosts it, loaded for loco 7: the profile database holds no decoder row for it,
    ' so LoadLocoData leaves no decoder (no programming mode) and no CV.
    Private Shared Function Load(ByVal host As Form) As CvProgrammerControl
        Dim programmer As New CvProgrammerControl()
        host.Controls.Add(programmer)
        host.Show()
        programmer.HandIDint(7)
        Application.DoEvents()
        Return programmer
    End Function

    ' The power button switches the track power at the station; its text follows the station's state (level handler).
    <Fact>
    Public Sub PowerButtonSwitchesTrackPower()
        Using host As New Form()
            Dim programmer = Load(host)
            Dim m As Integer = cs.Mark()
            programmer.PowerButton.PerformClick()
            Assert.True(cs.WaitFor(m, "RX 7D-06-03-00-01-79", 1, 2000), "track power on {3,0,1}")
            Assert.True(DeviceProtocol.Logger.IsEnabledFlag())
            WaitWhile(Function() programmer.PowerButton.Text <> L(1433171775), 3000)
            programmer.PowerButton.PerformClick()
            Assert.True(cs.WaitFor(m, "RX 7D-06-03-00-00-78", 1, 2000), "track power off {3,0,0}")
            Assert.False(DeviceProtocol.Logger.IsEnabledFlag())
            WaitWhile(Function() programmer.PowerButton.Text <> L(1433171035), 3000)
        End Using
    End Sub

    ' Programming on the main: reading is offered only on the programming track. A write on the main switches the
    ' track power on for itself and back off after; with no decoder loaded (no programming mode) no CV goes out and
    ' the write reports its failure. A read on the programming track does the same.
    <Fact>
    Public Sub PomWriteForcesPowerAndWithoutDecoderSendsNoCv()
        Using host As New Form()
            Dim programmer = Load(host)
            programmer.POMRadioButton.Checked = True
            Assert.False(programmer.ResetButton.Enabled OrElse programmer.CancelButton.Enabled)
            Dim m As Integer = cs.Mark()
            programmer.BrowseButton.PerformClick()
            Assert.True(programmer.ExportButton.Enabled)
            WaitWhile(Function() programmer.DecodeWorker.IsBusy, 5000)
            Assert.True(cs.WaitFor(m, "RX 7D-06-03-00-01-79", 1, 0), "power on for the write")
            Assert.True(cs.WaitFor(m, "RX 7D-06-03-00-00-78", 1, 2000), "power restored")
            Assert.False(cs.WaitFor(m, "CV write", 1, 0))
            Assert.Equal(L(1433181470), programmer.HintLabel.Text)
            Assert.False(programmer.ExportButton.Enabled)

            programmer.ProgTrackRadioButton.Checked = True
            Assert.True(programmer.ResetButton.Enabled AndAlso programmer.CancelButton.Enabled)
            m = cs.Mark()
            programmer.ResetButton.PerformClick()
            WaitWhile(Function() programmer.SaveWorker.IsBusy, 5000)
            Assert.Equal(L(1433181525), programmer.HintLabel.Text)
            Assert.False(cs.WaitFor(m, "CV read", 1, 200))
        End Using
    End Sub

    ' The load with the loco's decoder row in the profile database: the load finds the row by the loco's address (its
    ' version shows), then stops at the decoder filter, a hidden string (CvProgrammerControl.2.vb:127): the control
    ' disables itself and lists no CV, so no CV job can be started.
    <Fact>
    Public Sub LoadFindsTheLocosDecoderAndStopsAtTheHiddenDecoderFilter()
        Using connection As New System.Data.SqlServerCe.SqlCeConnection() With {.ConnectionString = Startup.QuotedInstallPath}
            connection.Open()
            Using command As New System.Data.SqlServerCe.SqlCeCommand() With {.Connection = connection, .CommandText = "INSERT INTO [LocoDecoder] VALUES (7, @p, 97, 16, 1, 2)"}
                command.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter() With {.ParameterName = "@p", .Value = Guid.NewGuid()})
                command.ExecuteNonQuery()
            End Using
        End Using
        ' The program's decoder data: one decoder type (Mono takes the CV list's relation only from a list with rows).
        Dim data As New SYNOLIA.DecoderDataSet()
        Dim decoders As DataTable = data.Tables(L(1433147087))
        Dim row As DataRow = decoders.NewRow()
        For Each column As DataColumn In decoders.Columns
            If column.DataType Is GetType(Boolean) Then row(column) = True
            If column.DataType Is GetType(Integer) Then row(column) = 0
            If column.DataType Is GetType(String) Then row(column) = String.Empty
        Next
        row(L(1433147032)) = Guid.NewGuid()
        decoders.Rows.Add(row)
        Dim oldDecoderData = DecoderDataSetModule.MainDecoderDataSet
        DecoderDataSetModule.MainDecoderDataSet = data
        Try
            Using host As New Form()
                Dim programmer = Load(host)
                Assert.Equal("7", programmer.ADDRESSLabel.Text)
                Assert.Equal("1" & L(1433170903) & "2", programmer.VersionLabel.Text)
                Assert.False(programmer.Enabled)
                Assert.Equal(String.Empty, programmer.TitleLabel.Text)
                Assert.Equal(0, programmer.NodeTree.Nodes.Count)
            End Using
        Finally
            DecoderDataSetModule.MainDecoderDataSet = oldDecoderData
        End Try
    End Sub

End Class
