Imports System.Threading

' The SX-bus module programmers (hosted in SettingsView, the main window's fifth page), the parameter
' programmer, the DCC test, the bus mapper (KBM dialog) and the signal types dialog, started behind the licence check
' as MainForm2 opens them. The SX module's side of the handshake is played through SxDevice (see SxModule below).
Public Class SxProgrammerTests
    Implements IDisposable

    Private ReadOnly window As New Form() With {.Width = 1000, .Height = 760}
    Private ReadOnly oldLogger As Object = DeviceProtocol.Logger
    Private ReadOnly oldEncoder As Object = DeviceProtocol.PacketEncoder
    Private ReadOnly oldContext As SynchronizationContext = SynchronizationContext.Current
    Private view As SettingsView

    Public Sub New()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' The session and the programmer facade that Init_Main_Window's ProcessGuard.Initialize creates.
        Startup.GetSession()
        DeviceProtocol.Logger = New DeviceProtocol.Heartbeat()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
        DeviceProtocol.Logger = CType(oldLogger, DeviceProtocol.ProgrammerBase)
        DeviceProtocol.PacketEncoder = CType(oldEncoder, DeviceProtocol.DeviceBase)
        SynchronizationContext.SetSynchronizationContext(oldContext)
    End Sub

    ' Picks the programmer's tab on the main window's SettingsView page (which runs its Load).
    Private Function Page(Of T As UserControl)() As T
        If view Is Nothing Then
            view = New SettingsView() With {.Dock = DockStyle.Fill}
            window.Controls.Add(view)
            window.Show()
        End If
        For Each tab As TabPage In view.ProgrammerTabs.TabPages
            If TypeOf tab.Controls(0) Is T Then
                view.ProgrammerTabs.SelectedTab = tab
                WaitFor(Function() tab.Controls(0).Visible)
                Return DirectCast(CObj(tab.Controls(0)), T)
            End If
        Next
        Throw New InvalidOperationException(GetType(T).Name & " is not on the page")
    End Function

    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not condition() AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(5)
        End While
        Assert.True(condition(), "timed out")
    End Sub

    ' Program, then Continue at each of the operator's prompts, then wait until the screen is free again.
    Private Shared Sub Program(ByVal programButton As Button, ByVal continueButton As Button, ByVal prompts As Integer)
        programButton.PerformClick()
        For i As Integer = 1 To prompts
            WaitFor(Function() continueButton.Visible)
            continueButton.PerformClick()
        Next
        WaitFor(Function() programButton.Enabled)
    End Sub

    ' The SX module on the bus: a command written to its cell (index 1) is answered with FF, then 00.
    Private NotInheritable Class SxModule
        Implements IDisposable
        Public ReadOnly Commands As New List(Of String)
        Private ReadOnly listener As DeviceProtocol.SxDevice.SxEventHandler = AddressOf OnWritten

        Public Sub New()
            DeviceProtocol.SxDevice.AddCellWrittenListener(listener)
        End Sub

        Private Sub OnWritten(ByVal address As Byte, ByVal value As Byte, ByVal index As Byte)
            If index <> 1 OrElse value = 0 OrElse value = &HFF Then Return
            SyncLock Commands
                Commands.Add(address & ":" & value)
            End SyncLock
            Dim answer As New Thread(Sub()
                                         Dim sx As New DeviceProtocol.SxDevice()
                                         Thread.Sleep(20)
                                         sx.WriteCellReversed(address, &HFF, 1)
                                         Thread.Sleep(300)
                                         sx.WriteCellReversed(address, 0, 1)
                                     End Sub)
            answer.IsBackground = True
            answer.Start()
        End Sub

        Public Function Take() As String
            SyncLock Commands
                Take = String.Join(" ", Commands)
                Commands.Clear()
            End SyncLock
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            DeviceProtocol.SxDevice.RemoveCellWrittenListener(listener)
        End Sub
    End Class

    ' Stands at the driver's place (PacketEncoder) and keeps what the screens hand the command station.
    Private NotInheritable Class StationLine
        Inherits DeviceProtocol.DeviceBase
        Public ReadOnly Sent As New List(Of String)
        Public Reply As Byte

        Public Overrides Function OpenPort(ByVal PortName As String, ByVal BaudRate As Integer) As Boolean
            Return False
        End Function
        Public Overrides Sub ClosePort()
        End Sub
        Public Overrides Function SetValue(ByVal Adr As Integer, ByVal De0 As Byte, ByVal De3 As Byte, ByVal De4 As String, Optional ByVal FahrE As Boolean = False) As Boolean
            Return False
        End Function
        Public Overrides Property IsEnabled As Boolean
        Public Overrides Function ValidateFrame(ByVal EnArray() As Byte) As Boolean
            Sent.Add(BitConverter.ToString(EnArray))
            Return True
        End Function
        Public Overrides Function TryEncodeFrame(ByVal command As Byte, ByRef result As Byte, ByVal first As Byte, ByVal second As Byte, ByVal third As Byte) As Boolean
            Sent.Add(String.Join(",", command, result, first, second, third))
            If (second And &H80) = 0 Then result = Reply
            Return True
        End Function
    End Class

    <Fact>
    Public Sub ModuleProgrammersHandshakeAndProgramTheirModules()
        Dim sx As New DeviceProtocol.SxDevice()
        Using bus As New SxModule()
            ' Two addresses with release: main processor 4 (2 without release), release processor 1.
            Dim pc = Page(Of ProgramControl)()
            pc.ADDR1UpDown.Value = 20
            Assert.Equal(21D, pc.ADDR2UpDown.Value)
            pc.ReleaseCheckBox.Checked = True
            Program(pc.ProgramButton, pc.ContinueButton, 2)
            Assert.Equal("Programming Complete !", pc.StatusLabel.Text)
            Assert.Equal("20:4 21:1", bus.Take())
            ' Without release only the main processor is programmed, after one prompt.
            pc.ReleaseCheckBox.Checked = False
            Program(pc.ProgramButton, pc.ContinueButton, 1)
            Assert.Equal("Programming Complete !", pc.StatusLabel.Text)
            Assert.Equal("20:2", bus.Take())

            ' Push input with single-input mode: config 0x20 to the first, 1 to the second address.
            Dim pp = Page(Of ProgrammingPanel)()
            pp.SingleInputCheckBox.Checked = True
            ' The second address follows the first, and stays at the highest, 103.
            pp.ADDR1UpDown.Value = 103
            Assert.Equal(103D, pp.ADDR2UpDown.Value)
            pp.ADDR1UpDown.Value = 30
            Program(pp.ProgramButton, pp.ContinueButton, 2)
            Assert.Equal("Pairing Completed.", pp.StatusLabel.Text)
            Assert.Equal("30:32 31:1", bus.Take())

            ' Mix module: 64 to the sensor, mix module number 2 to the second address; it waits for that module too.
            Dim p4 = Page(Of ProgramControl4)()
            p4.SeparateCheckBox.Checked = True
            p4.Addr1UpDown.Value = 103
            Assert.Equal(103D, p4.Addr2UpDown.Value)
            p4.SeparateCheckBox.Checked = False
            p4.MixRadioButton.Checked = True
            p4.Addr1UpDown.Value = 40
            p4.Addr2UpDown.Value = 3
            Program(p4.ProgramButton, p4.ContinueButton, 2)
            Assert.Equal("Programmierung erfolgreich", p4.StatusLabel.Text)
            Assert.Equal("40:64 3:2", bus.Take())
            Assert.Equal(0, sx.PeekCell(3, 1))

            ' Variable output: 0x40, then 1 to the second address (0.45 / 0.15 = 3).
            Dim d2 = Page(Of DeviceProgrammerPanel2)()
            d2.VariabelRadioButton.Checked = True
            d2.ADDR1UpDown.Value = 50
            d2.ADDR2UpDown.Value = 0.45D
            Program(d2.ProgramButton, d2.ContinueButton, 2)
            Assert.Equal("Parameters overgemaakt...", d2.StatusLabel.Text)
            Assert.Equal("50:64 3:1", bus.Take())
            Assert.Equal(0, sx.PeekCell(3, 1))

            ' Single address: bootloader start 2 with release; switch type Maerklin 4.
            Dim pf = Page(Of ProgrammerForm)()
            pf.ADDR1UpDown.Value = 60
            pf.ReleaseCheckBox.Checked = True
            Program(pf.ProgramButton, pf.ContinueButton, 1)
            Assert.Equal("Programming Complete.", pf.StatusLabel.Text)
            Dim pl = Page(Of ProgrammerPanel)()
            pl.MaerklinRadioButton.Checked = True
            pl.ADDR1UpDown.Value = 61
            Program(pl.ProgramButton, pl.ContinueButton, 1)
            Assert.Equal("Weiter ...", pl.StatusLabel.Text)
            Assert.Equal("60:2 61:4", bus.Take())

            ' Bus mode to ADDR1, impulse parameter to ADDR2, feedback to ADDR3, one prompt each.
            Dim bp = Page(Of ProgramPanel)()
            bp.BMCheckBox.Checked = True
            bp.FDCheckBox.Checked = True
            bp.FeedbackCheckBox.Checked = True
            bp.ADDR1UpDown.Value = 71
            bp.ADDR2UpDown.Value = 72
            bp.ADDR3UpDown.Value = 73
            Program(bp.ProgramButton, bp.ContinueButton, 3)
            Assert.Equal(My.Resources.STR_ComleteUserInterface, bp.StatusLabel.Text)
            Assert.Equal("71:2 72:64 73:1", bus.Take())
        End Using
    End Sub

    <Fact>
    Public Sub ProgramFormReadsTheVersionThenWritesTheNewAddress()
        Dim sx As New DeviceProtocol.SxDevice()
        Dim written As New List(Of String)
        Dim listener As DeviceProtocol.SxDevice.SxEventHandler = Sub(a, v, i)
                                                                     If a > 2 OrElse i <> 1 Then Return
                                                                     SyncLock written
                                                                         written.Add(a & ":" & v)
                                                                     End SyncLock
                                                                 End Sub
        Dim pf = Page(Of ProgramForm)()
        pf.ReadButton.PerformClick()
        WaitFor(Function() pf.StatusLabel.Text = "Accensione trasmettitore...")
        ' The transmitter reports address 12, release 5 with the stop bit, build 31 in cells 0-2.
        sx.WriteCellReversed(0, 12, 1)
        sx.WriteCellReversed(1, 5 Or &H80, 1)
        sx.WriteCellReversed(2, 31, 1)
        WaitFor(Function() pf.ProgramButton.Enabled)
        Assert.Equal(12D, pf.ADDR1UpDown.Value)
        Assert.Equal("3.1", pf.VersionTextBox.Text)
        Assert.Equal(0.4D, pf.ReleaseUpDown.Value)
        Assert.True(pf.STOPCheckBox.Checked AndAlso pf.STOPCheckBox.Enabled)

        DeviceProtocol.SxDevice.AddCellWrittenListener(listener)
        Try
            pf.ADDR1UpDown.Value = 44
            pf.ReleaseUpDown.Value = 0.8D
            pf.ProgramButton.PerformClick()
            WaitFor(Function() pf.ReadButton.Enabled)
        Finally
            DeviceProtocol.SxDevice.RemoveCellWrittenListener(listener)
        End Try
        Assert.Equal("Configurazione avvenuta con succcesso", pf.StatusLabel.Text)
        Assert.Equal("0:44 1:138 0:0 1:0 2:0", String.Join(" ", written))
    End Sub

    <Fact>
    Public Sub ClashingOrRepeatedAddressesAreRefused()
        Using answers As New DialogAnswerer(window), bus As New SxModule()
            Dim bp = Page(Of ProgramPanel)()
            bp.BMCheckBox.Checked = True
            bp.FDCheckBox.Checked = True
            bp.ADDR1UpDown.Value = 5
            bp.ADDR2UpDown.Value = 5
            bp.ProgramButton.PerformClick()
            Assert.Equal({My.Resources.MSB_18}, answers.Messages.ToArray())
            ' Feedback to the address of the parameter is refused as well.
            bp.ADDR2UpDown.Value = 6
            bp.FeedbackCheckBox.Checked = True
            bp.ADDR3UpDown.Value = 6
            bp.ProgramButton.PerformClick()
            Assert.Equal(2, answers.Messages.Count)
            Assert.True(bp.ProgramButton.Enabled)
            Application.DoEvents()
            Assert.Equal("", bus.Take())
        End Using
    End Sub

    <Fact>
    Public Sub ParameterProgrammerReadsAndWritesThroughTheStation()
        Dim line As New StationLine() With {.Reply = 77}
        DeviceProtocol.PacketEncoder = line
        Dim dp = Page(Of DeviceProgrammerPanel)()
        dp.ADDR1UpDown.Value = 9
        dp.DeviceTypeNumericUpDown.Value = 3
        dp.ParamNumericUpDown.Value = 4
        dp.ReadButton.PerformClick()
        WaitFor(Function() dp.ReadButton.Enabled)
        Assert.Equal(77D, dp.ParamValueNumericUpDown.Value)

        dp.ParamValueNumericUpDown.Value = 200
        dp.RestartCheckBox.Checked = True
        dp.ProgramButton.PerformClick()
        WaitFor(Function() dp.ProgramButton.Enabled)
        ' command (parameter), value, address, flags (0x80 write, 0x40 restart), device type
        Assert.Equal({"4,0,9,0,3", "4,200,9,192,3"}, line.Sent.ToArray())
    End Sub

    <Fact>
    Public Sub DccTestSendsAccessoryAndFunctionPackets()
        Dim line As New StationLine()
        DeviceProtocol.PacketEncoder = line
        Using dialog As New SYNOLIA.DCCTestDialog()
            dialog.Show()
            ' Accessory decoder 5, pair 2, output 1, on: 10AAAAAA 1AAACDDD XOR, after the count byte.
            dialog.AddrNumericUpDown1.Value = 5
            dialog.PairNumericUpDown1.Value = 2
            dialog.OutputNumericUpDown1.Value = 1
            dialog.OnRadioButton1.Checked = True
            dialog.Button1.PerformClick()
            ' Loco 1000 (long address), function 5 on.
            dialog.LongAddressCheckBox1.Checked = True
            dialog.AddrNumericUpDown3.Value = 1000
            dialog.FunctionNumericUpDown3.Value = 5
            dialog.OnRadioButton3.Checked = True
            dialog.Button3.PerformClick()
        End Using
        Assert.Equal({"01-85-FD-78", "03-C3-E8-DD-85-73"}, line.Sent.ToArray())
    End Sub

    <Fact>
    Public Sub BusMapperLoadsEditsAndSavesItsGrid()
        ' The profile database that InitialiseStorage points Startup.QuotedInstallPath at, made from the schema script.
        Dim oldPath As String = Startup.QuotedInstallPath
        Dim bin As String = IO.Path.GetDirectoryName(GetType(SxProgrammerTests).Assembly.Location)
        Startup.QuotedInstallPath = "Data Source=" & IO.Path.Combine(IO.Path.GetTempPath(), "sxtest-" & Guid.NewGuid().ToString("N") & ".sdf")
        Dim resets As Integer = 0
        Dim onReset As DeviceProtocol.SxDevice.ResetStartingHandler = Sub() Interlocked.Increment(resets)
        AddHandler DeviceProtocol.SxDevice.ResetStarting, onReset
        Try
            Assert.True(DatabaseFiles.EnsureDatabase(Startup.QuotedInstallPath, IO.Path.Combine(bin, "Database", "BELREBEXData.sql")))
            Using answers As New DialogAnswerer(window)
                ' KBM dialog as the main window opens it: a bus row is added in the grid and saved with OK.
                answers.Handler = Sub(f)
                                      Dim grid = DirectCast(f, SYNOLIA.KBMDialog).KbmControl1
                                      Dim row = DirectCast(grid.BusMapperBindingSource.AddNew(), DataRowView)
                                      row("Bus") = 7
                                      row("WP") = True
                                      row("Relay") = False
                                      DirectCast(f, SYNOLIA.KBMDialog).KryptonButton1.PerformClick()
                                  End Sub
                Call New SYNOLIA.KBMDialog().ShowDialog()
                WaitFor(Function() resets = 1)
                ' Opened again, the grid holds the saved row.
                Dim saved As DataRow() = Nothing
                answers.Handler = Sub(f)
                                      saved = DirectCast(f, SYNOLIA.KBMDialog).KbmControl1.BELREBEXDataDataSet.BusMapper.Select()
                                      DirectCast(f, SYNOLIA.KBMDialog).KryptonButton2.PerformClick()
                                  End Sub
                Call New SYNOLIA.KBMDialog().ShowDialog()
                Assert.Equal(1, saved.Length)
                Assert.Equal({7, True, False}, {saved(0)("Bus"), saved(0)("WP"), saved(0)("Relay")})
            End Using
        Finally
            RemoveHandler DeviceProtocol.SxDevice.ResetStarting, onReset
            Startup.QuotedInstallPath = oldPath
        End Try
    End Sub

    <Fact>
    Public Sub FirmwareUpdateIsNotOfferedWithoutALicence()
        ' The firmware screen as the main window opens it; with no licence kind it reads nothing from the station.
        Using answers As New DialogAnswerer(window)
            Dim status As String = Nothing, canRead As Boolean = True
            answers.Handler = Sub(f)
                                  Dim tools = DirectCast(f, DialogForm).KCentralTools1
                                  status = tools.CentralStatusLabel.Text
                                  canRead = tools.VersionButton.Enabled OrElse tools.UpdateButton.Enabled
                                  f.Close()
                              End Sub
            Assert.Equal(Activation.LicenseKind.None, Activation.KeyKind)
            Call New DialogForm().ShowDialog()
            Assert.Equal("A atualização não é necessária.", status)
            Assert.False(canRead)
        End Using
    End Sub

    <Fact>
    Public Sub SignalTypesAreSavedToSignalTypesXmlAndCancelKeepsTheFile()
        Dim oldRoot As String = Startup.AppDataRoot
        Startup.AppDataRoot = IO.Path.Combine(IO.Path.GetTempPath(), "sxtest-" & Guid.NewGuid().ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(Startup.AppDataRoot)
        Try
            Dim file As String = Startup.AppDataRoot & "SignalTypes.xml"
            Using answers As New DialogAnswerer(window)
                ' The "signal types" dialog as the extended signal programmer opens it; a railway is added and saved.
                answers.Handler = Sub(f)
                                      Dim d = DirectCast(f, SYNOLIA.SignalTypesEditDialog)
                                      d.SignalDataSet.GetRailways().Rows.Add("Kleinbahn")
                                      d.OK_Button.PerformClick()
                                  End Sub
                Assert.Equal(DialogResult.OK, New SYNOLIA.SignalTypesEditDialog().ShowDialog())
                Assert.Contains("Kleinbahn", IO.File.ReadAllText(file))
                Assert.Contains("Kleinbahn", SignalData2.DataReader.GetData().ReadToEnd())

                ' Reopened it loads the file; an edit given up with Cancel is not written.
                Dim rows As Integer = -1
                answers.Handler = Sub(f)
                                      Dim d = DirectCast(f, SYNOLIA.SignalTypesEditDialog)
                                      rows = d.SignalDataSet.GetRailways().Rows.Count
                                      d.SignalDataSet.GetRailways().Rows.Add("Hauptbahn")
                                      d.Cancel_Button.PerformClick()
                                  End Sub
                Assert.Equal(DialogResult.Cancel, New SYNOLIA.SignalTypesEditDialog().ShowDialog())
                Assert.Equal(1, rows)
                Assert.DoesNotContain("Hauptbahn", IO.File.ReadAllText(file))
            End Using
        Finally
            Startup.AppDataRoot = oldRoot
        End Try
    End Sub
End Class
