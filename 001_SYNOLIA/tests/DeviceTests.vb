Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' The command-station stand-in (stubs/CommandStation) on one end of a socat pty pair; the driver opens the other.
' Started once for the device tests and stopped after them. The test process needs LD_PRELOAD=ptyshim.so (see
' stubs/CommandStation/README.md) so that Mono's SerialPort can open the pty.
Public NotInheritable Class CommandStationFixture
    Implements IDisposable

    Public ProgramPort As String
    Private folder As String
    Private socat As Process
    Private station As Process
    Private ReadOnly lines As New List(Of String)

    Public Sub New()
        Try
            Start()
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    Private Sub Start()
        folder = Path.Combine(Path.GetTempPath(), "cs" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ProgramPort = Path.Combine(folder, "ttyCS0")
        Dim stationPort As String = Path.Combine(folder, "ttyCS1")
        socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & ProgramPort & " pty,raw,echo=0,link=" & stationPort) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim until As Date = Now.AddSeconds(10)
        While Not (File.Exists(ProgramPort) AndAlso File.Exists(stationPort)) AndAlso Now < until
            Thread.Sleep(20)
        End While
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(CommandStationFixture).Assembly.Location), "CommandStation.exe")
        station = New Process With {.StartInfo = New ProcessStartInfo("mono", """" & exe & """ " & stationPort) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}}
        AddHandler station.OutputDataReceived, Sub(s, e)
                                                   If e.Data Is Nothing Then Return
                                                   SyncLock lines
                                                       lines.Add(e.Data)
                                                   End SyncLock
                                               End Sub
        station.Start()
        station.BeginOutputReadLine()
        Assert.True(WaitFor(0, "READY", 1, 20000), "the stand-in did not start")

        ' The program's start (My.MyApplication) registers the code pages that names go to and from the station in.
        ProjectInstances.GetKf()
        ' The session as the program has it behind the licence check (ProcessGuard.Initialize, XMP kinds). The log
        ' (LogCore.FileLogWriter) goes into the documents folder, which a fresh home may lack.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))
        oldEncoder = DeviceProtocol.PacketEncoder
        oldLogger = DeviceProtocol.Logger
        oldInstallPath = Startup.QuotedInstallPath
        Dim database As String = Path.Combine(folder, "settings.sdf")
        File.WriteAllBytes(database, New Byte() {})
        Startup.QuotedInstallPath = "Data Source=" & database
        If Startup.AppState Is Nothing Then Startup.AppState = New DecoderDataSetModule.SqlCeDataAccess()
        If Startup.wBELREBEX Is Nothing Then Startup.wBELREBEX = New DeviceProtocol.BelrebexDevice()
        Driver = New DeviceProtocol.FirmwareLoadTask()
        Programmer = New DeviceProtocol.Heartbeat()
    End Sub

    Private oldEncoder As Object, oldLogger As Object, oldInstallPath As String
    Friend Driver As DeviceProtocol.FirmwareLoadTask
    Friend Programmer As DeviceProtocol.Heartbeat

    ' Lines the stand-in has printed so far (RX/TX frames and what it did with them).
    Public Function Mark() As Integer
        SyncLock lines
            Return lines.Count
        End SyncLock
    End Function

    ' Waits until the stand-in has printed count lines containing text after line from.
    Public Function WaitFor(ByVal from As Integer, ByVal text As String, ByVal count As Integer, ByVal timeout As Integer) As Boolean
        Dim until As Date = Now.AddMilliseconds(timeout)
        Do
            SyncLock lines
                If lines.Skip(from).Count(Function(l) l.Contains(text)) >= count Then Return True
            End SyncLock
            If Now > until Then Return False
            Application.DoEvents() ' the driver's threads may Invoke onto screens made on this thread by other tests
            Thread.Sleep(20)
        Loop
    End Function

    Public Sub Command(ByVal text As String)
        station.StandardInput.WriteLine(text)
        station.StandardInput.Flush()
    End Sub

    ' The driver as ProcessGuard sets it up, and a running link opened with the call ControlGroup.StartPollAfterDelay
    ' makes (its port setting is read with hidden SQL, so only the default empty port would reach it).
    Friend Function Connect() As DeviceProtocol.FirmwareLoadTask
        DeviceProtocol.PacketEncoder = Driver
        DeviceProtocol.Logger = Programmer
        If Not Driver.IsBusy() Then
            Dim result As Boolean = Driver.__nf2feabf6f7df87533e7829b4(ProgramPort, 115200)
            Driver.GetBelrebexChannel().SetIsRunning(result)
        End If
        Return Driver
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If Driver IsNot Nothing AndAlso Driver.IsBusy() Then Driver.__nbd8009f9bc12bdab01309f3a()
        Finally
            StopProcesses()
            DeviceProtocol.PacketEncoder = CType(oldEncoder, DeviceProtocol.DeviceBase)
            DeviceProtocol.Logger = CType(oldLogger, DeviceProtocol.ProgrammerBase)
            Startup.QuotedInstallPath = oldInstallPath
        End Try
    End Sub

    Private Sub StopProcesses()
        For Each p As Process In {station, socat}
            If p Is Nothing Then Continue For
            Try
                If Not p.HasExited Then p.Kill()
                p.WaitForExit(5000)
            Catch ex As InvalidOperationException
            End Try
            p.Dispose()
        Next
        If folder IsNot Nothing AndAlso Directory.Exists(folder) Then Directory.Delete(folder, True)
    End Sub
End Class

' The command-station link (FirmwareLoadTask) against the stand-in, and the TCP server.
Public Class DeviceTests
    Implements IClassFixture(Of CommandStationFixture)

    Private ReadOnly cs As CommandStationFixture

    Public Sub New(ByVal fixture As CommandStationFixture)
        cs = fixture
    End Sub

    Private Shared Function WaitUntil(ByVal condition As Func(Of Boolean), ByVal timeout As Integer) As Boolean
        Dim until As Date = Now.AddMilliseconds(timeout)
        While Not condition()
            If Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return True
    End Function

    ' ControlPanel's connect button: ControlGroup.StartPollAfterDelay runs the driver's open routine (see Connect).
    <Fact>
    Public Sub OpenHandshakesAndLinkOutlivesTwoHeartbeats()
        If cs.Driver.IsBusy() Then cs.Driver.__nbd8009f9bc12bdab01309f3a()
        Dim m As Integer = cs.Mark()
        Dim link = cs.Connect()
        Assert.True(link.IsBusy())
        Assert.True(link.GetBelrebexChannel().GetIsRunning())
        ' reset {3,0,2}, probes {3,0,32} {3,1,32}, handshake {3,0,4}, start {3,0,8}, block query {D0,0}
        For Each frame As String In {"RX 7D-06-03-00-02-7A", "RX 7D-06-03-00-20-58", "RX 7D-06-03-01-20-59", "RX 7D-06-03-00-04-7C", "RX 7D-06-03-00-08-70", "RX 7D-05-D0-00-A8"}
            Assert.True(cs.WaitFor(m, frame, 1, 1000), frame)
        Next
        ' heartbeat {4,0} every 3 s, answered with the status bits 32 and 64
        Assert.True(cs.WaitFor(m, "RX 7D-05-04-00-7C", 2, 8000), "two heartbeats")
        ' the reply to the second heartbeat does not drop the link
        Assert.False(WaitUntil(Function() Not link.IsBusy(), 300))
        Assert.True(link.GetBelrebexChannel().GetIsRunning())
    End Sub

    ' What the cab's DelayedCounter posts (CommitValue, SetTarget, SetFlag) for a locomotive of the list (with a group).
    <Fact>
    Public Sub SpeedDirectionAndFunctionReachTheStation()
        Dim link = cs.Connect()
        Dim session = link.GetBelrebexChannel()
        Dim m As Integer = cs.Mark()
        session.SetGroup(3, 1)
        session.PostFlagsA(3, 10)
        session.PostStatusChanged(3, 1)
        session.PostValueChanged(3, 5)
        Assert.True(cs.WaitFor(m, "address 3 speed 10 dir 1", 1, 3000), "speed and direction")
        Assert.True(cs.WaitFor(m, "address 3 5 0 0", 1, 3000), "function byte")
        ' the slot the station gave (frame 32) is kept for the locomotive
        Assert.True(cs.WaitFor(0, "SLOT 1 address 3", 1, 0))
        Assert.Equal(1, session.GetBalance(3))
    End Sub

    ' A loco stored in the station (frame 8) goes out and comes back in the echo with its name in code page 20106.
    <Fact>
    Public Sub LocoStoredInTheStationReadsBackWithItsName()
        Dim link = cs.Connect()
        Dim m As Integer = cs.Mark()
        Assert.True(link.SetValue(5, 1, 12, "Lok ÄÖÜ"))
        Assert.True(cs.WaitFor(m, "-08-00-05-01-0C-4C-6F-6B-20-5B-5C-5D-", 2, 1000), "name bytes out and back")
        Assert.Equal("Lok ÄÖÜ", link.GetBelrebexChannel().GetTitle(5))
    End Sub

    ' The CV programmer screens go through RegisterAccessor: TryReadValueWide writes, TryReadValue reads.
    <Fact>
    Public Sub CvWrittenOnTheProgrammingTrackReadsBack()
        cs.Connect()
        Dim m As Integer = cs.Mark()
        Dim cv As New DeviceProtocol.RegisterAccessor()
        Dim value As Byte = 42
        Assert.True(cv.TryReadValueWide(17, value, 0, False, 0))
        Assert.True(cs.WaitFor(m, "CV write 17 = 42", 1, 1000))
        Dim read As Byte = 0
        Assert.True(cv.TryReadValue(17, read, 0, False, 0))
        Assert.Equal(42, read)
    End Sub

    ' A wrong checksum (here on the answer to the next heartbeat), or stray bytes before a frame, is one error: the poll
    ' loop closes the link. ReadFrame keeps the start byte it found after the stray bytes, and the next open still finds
    ' the station.
    <Fact>
    Public Sub BadChecksumOrStrayBytesCloseTheLink()
        For Each fault As String In {"bad", "junk"}
            Dim link = cs.Connect()
            Assert.True(link.IsBusy(), fault)
            Dim m As Integer = cs.Mark()
            cs.Command(fault)
            Assert.True(cs.WaitFor(m, If(fault = "bad", "TX-BADSUM", "TX 11-22-33"), 1, 4000), fault)
            Assert.True(WaitUntil(Function() Not link.GetBelrebexChannel().GetIsRunning(), 2000), fault)
            Assert.False(link.IsBusy(), fault)
        Next
        Assert.True(cs.Connect().IsBusy())
    End Sub

    ' ControlPanel's disconnect button: ControlGroup.StartBackgroundTask runs the shutdown routine.
    <Fact>
    Public Sub CloseStopsTheStationAndTheLink()
        Dim link = cs.Connect()
        Dim m As Integer = cs.Mark()
        Call New DeviceProtocol.ControlGroup().StartBackgroundTask()
        Assert.True(WaitUntil(Function() Not link.GetBelrebexChannel().GetIsRunning(), 5000))
        Assert.False(link.IsBusy())
        Assert.False(link.GetComPort().IsOpen)
        ' reset {3,0,2}, stop {3,0,16} and {3,1,16}
        For Each frame As String In {"RX 7D-06-03-00-02-7A", "RX 7D-06-03-00-10-68", "RX 7D-06-03-01-10-69"}
            Assert.True(cs.WaitFor(m, frame, 1, 1000), frame)
        Next
        ' with the port closed the programming track answers nothing
        Dim value As Byte
        Assert.False(New DeviceProtocol.RegisterAccessor().TryReadValue(1, value, 0, False, 0))
    End Sub

    ' The TCP server (ProcessGuard's InputHooks, started by ControlGroup.StartDelayedLatch while the link runs) answers
    ' a status query (124, LEN, 4, XOR) with 124, LEN, 4, phase, running, XOR.
    <Fact>
    Public Sub TcpClientGetsTheStatusFromServerListener()
        Dim session = cs.Connect().GetBelrebexChannel()
        Dim server As New DeviceProtocol.ServerListener()
        Dim oldHooks = DeviceProtocol.InputHooks
        ' Its port setting is read with hidden SQL and the default is a hidden string: a free port is set instead.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        GetType(DeviceProtocol.ServerListener).GetField("_port", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(server, port)
        DeviceProtocol.InputHooks = server
        Call New DeviceProtocol.ControlGroup().StartDelayedLatch(0)
        Try
            Assert.True(WaitUntil(Function() server.IsRunning() AndAlso session.GetIsVisible(), 2000))
            Using client As New TcpClient("127.0.0.1", port)
                Dim stream = client.GetStream()
                stream.ReadTimeout = 3000
                stream.Write(New Byte() {124, 4, 4, 124}, 0, 4)
                Dim answer(5) As Byte
                Dim count As Integer = 0
                While count < answer.Length
                    Dim got As Integer = stream.Read(answer, count, answer.Length - count)
                    If got = 0 Then Exit While
                    count += got
                End While
                Assert.Equal(New Byte() {124, 6, 4, CByte(session.GetPhase()), 1}, answer.Take(5).ToArray())
                Assert.Equal(CByte(124 Xor 6 Xor 4 Xor session.GetPhase() Xor 1), answer(5))
            End Using
        Finally
            server.Stop2()
            DeviceProtocol.InputHooks = oldHooks
        End Try
        Assert.False(server.IsRunning())
        Assert.False(session.GetIsVisible())
    End Sub

End Class
