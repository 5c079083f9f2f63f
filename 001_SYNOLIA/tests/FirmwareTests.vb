Imports System.Threading

' The firmware screen (DialogForm hosting VersionUpdateForm, made as MainForm2's ShowSecondaryDialog2 makes
' it) against the command-station stand-in, behind the licence check: an XMP licence kind (whose driver is
' FirmwareLoadTask) and the key days that a valid key leaves in Activation.KeyDays.
Public Class FirmwareTests
    Implements IClassFixture(Of CommandStationFixture)

    Private ReadOnly cs As CommandStationFixture

    Public Sub New(ByVal fixture As CommandStationFixture)
        cs = fixture
    End Sub

    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not condition() AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(condition(), "timed out")
    End Sub

    ' VersionButton reads table 53, rows 1-3, columns 0, 1, 2, 4 from the station (the stand-in answers row * 16 +
    ' column) and shows the three versions. The download check then loads the firmware file under a hidden name: there
    ' the loader's own error path (its message for a file it cannot open) takes over, so UpdateButton is not offered
    ' and the upload (E8 block mode and the records) cannot be reached from the screen.
    <Fact>
    Public Sub VersionButtonReadsTheVersionsUpToTheHiddenFirmwareFile()
        Dim oldKind = Activation.KeyKind, oldDays = Activation.KeyDays
        Dim oldContext As SynchronizationContext = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Activation.KeyKind = Activation.LicenseKind.XMP_SINGLE
        Activation.KeyDays = 2
        Dim link = cs.Connect()
        Try
            Using answers As New DialogAnswerer(), dialog As New DialogForm()
                dialog.Show()
                Dim tools = dialog.KCentralTools1
                Assert.Equal("Leitura ok.", tools.CentralStatusLabel.Text)
                Assert.Equal(link.GetLabel(), tools.SerialLabel.Text)
                Assert.False(tools.UpdateButton.Enabled)

                tools.VersionButton.PerformClick()
                WaitFor(Function() answers.Messages.Count > 0, 20)
                Assert.Equal({"10.14.11.12", "20.24.21.22", "30.34.31.32"}, {tools.InterfaceVersionLabel.Text, tools.BusVersionLabel.Text, tools.TrackVersionLabel.Text})
                Assert.Contains(StringResources.LookupString(1433173530), answers.Messages.Single())
                Application.DoEvents()
                Assert.False(tools.UpdateButton.Enabled)
            End Using
        Finally
            Activation.KeyKind = oldKind
            Activation.KeyDays = oldDays
            SynchronizationContext.SetSynchronizationContext(oldContext)
        End Try
    End Sub
End Class
