' Joystick input and the load test, behind the licence check. The mapping screen's joystick list and
' profiles, DeviceMapper, the data migration panel (its Load) and the launch settings all read and write through
' AppState / SettingsStore, whose connection strings and SQL are hidden strings: those jobs are left out.
Public Class ToolsTests

    Private Shared Sub PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal ms As Integer = 5000)
        Dim until = Now.AddMilliseconds(ms)
        While Not done() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub JoystickIsListedAttachedAndReportsInputUntilUnplugged()
        Dim pad = SlimDX.DirectInput.SimulatedDevices.Add("Testpad", 12, 2)
        Try
            JoystickBridge.DirectInputService = New SlimDX.DirectInput.DirectInput
            Dim list = JoystickBridge.JoystickDevice.ListDevices()
            Dim padId = Enumerable.Range(0, list.GetLength(0)).Where(Function(i) list(i, 1) = "Testpad").Select(Function(i) list(i, 0)).Single()
            Assert.Equal(12, JoystickBridge.JoystickDevice.GetButtonCount(padId))
            Assert.False(New JoystickBridge.JoystickDevice().AcquireDevice(Guid.NewGuid().ToString()))

            ' The mapping screen's session: Open (Apply / Edit) reads the attached device, EndEdit stops.
            Dim js As New JoystickBridge.JoystickDevice
            Dim seen As New Concurrent.ConcurrentQueue(Of String)
            AddHandler js.ButtonDown, Sub(b) seen.Enqueue("down " & b)
            AddHandler js.ButtonUp, Sub(b) seen.Enqueue("up " & b)
            AddHandler js.Disconnected, Sub() seen.Enqueue("lost")
            Assert.True(js.AcquireDevice(padId))
            js.Open()
            pad.SetButton(4, True)
            PumpUntil(Function() seen.Contains("down 4"))
            pad.SetButton(4, False)
            PumpUntil(Function() seen.Contains("up 4"))
            pad.Attached = False
            PumpUntil(Function() seen.Contains("lost"))
            js.EndEdit()
            Assert.Equal({"down 4", "up 4", "lost"}, seen.Distinct())

            ' A mapper that the bridge lets go of (Release, or Initialize again) stops listening to the session's shared
            ' events. Its device's flag is read with hidden SQL, so here it stays unattached.
            Startup.QuotedInstallPath = "Data Source=" & IO.Path.GetTempFileName()
            If Startup.AppState Is Nothing Then Startup.AppState = New DecoderDataSetModule.SqlCeDataAccess()
            Dim listeners = Function()
                                Dim handlers = CType(GetType(DeviceProtocol.BelrebexDevice).GetField("_jlStates", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), [Delegate])
                                Return If(handlers Is Nothing, 0, handlers.GetInvocationList().Length)
                            End Function
            Dim before As Integer = listeners()
            Dim mapper As New JoystickBridge.DeviceMapper()
            mapper.Attach(padId)
            Assert.Equal(before + 1, listeners())
            mapper.Detach()
            Assert.Equal(before, listeners())
        Finally
            SlimDX.DirectInput.SimulatedDevices.Remove(pad)
        End Try
    End Sub

    <Fact>
    Public Sub LoadTestCountsWritesUntilStopped()
        Using setup As New SetupForm()
            setup.Show()
            Dim test = setup.LoadTest1
            test.StartStopButton.PerformClick()
            PumpUntil(Function() CInt(test.CountLabel.Text) >= 3)
            test.StartStopButton.PerformClick()
            Dim count = CInt(test.CountLabel.Text)
            Assert.True(count >= 3)
            Assert.Equal("Start", test.StartStopButton.Text)
            PumpUntil(Function() False, 200)
            Assert.Equal(count, CInt(test.CountLabel.Text))
        End Using
    End Sub

End Class
