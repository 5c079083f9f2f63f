' The decoder database page: the decoder page, the CV programmer and their dialogs, driven through their
' own buttons on a decoder database that the program makes from its shipped script. Column, table and filter names
' of the decoder data set are hidden strings: the tests name them by their ids as the program does.
Public Class DecoderTests
    Implements IDisposable

    Private Const Maker As Integer = 97
    Private Shared ReadOnly NoKindDriver As New DeviceProtocol.LegacyPortSource()
    Private ReadOnly oldLogger As DeviceProtocol.ProgrammerBase = DeviceProtocol.Logger
    Private ReadOnly oldEncoder As DeviceProtocol.DeviceBase = DeviceProtocol.PacketEncoder
    Private ReadOnly oldDecoderData As SYNOLIA.DecoderDataSet = DecoderDataSetModule.MainDecoderDataSet
    Private ReadOnly oldDataDirectory As Object = AppDomain.CurrentDomain.GetData("DataDirectory")
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "dec" & Guid.NewGuid().ToString("N"))

    ' The program's start (My.MyApplication) registers the code pages that the programmer shows a byte's letter in.
    Shared Sub New()
        ProjectInstances.GetKf()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DeviceProtocol.Logger = oldLogger
        DeviceProtocol.PacketEncoder = oldEncoder
        DecoderDataSetModule.MainDecoderDataSet = oldDecoderData
        AppDomain.CurrentDomain.SetData("DataDirectory", oldDataDirectory)
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
    End Sub

    Private Shared Function L(ByVal id As Integer) As String
        Return StringResources.LookupString(id)
    End Function

    ''' <summary>
    ''' Makes DecoderData.sdf from the shipped script (DatabaseFiles) in a fresh data folder, writes a manufacturer
    ''' through the program's adapter and reads it back into a new decoder data set, adds one decoder type of it,
    ''' and makes that set the program's decoder data; then the device layer as behind the licence check.
    ''' </summary>
    Private Function MakeDecoderData() As Guid
        IO.Directory.CreateDirectory(folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        Dim script As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(DecoderTests).Assembly.Location), "Database", DatabaseFiles.DecoderDataScript)
        ' The first use of My.Settings may have made it already (MySettings.vb); else it is made here.
        DatabaseFiles.EnsureDatabase(Global.My.MySettings.Default.DecoderDataConnectionString, script)
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "DecoderData.sdf")))

        Dim data As New SYNOLIA.DecoderDataSet()
        Dim makers As DataTable = data.Tables(L(1433156602))
        Dim adapter As New ManufacturersTableAdapter()
        Dim row As DataRow = makers.NewRow()
        For Each column As DataColumn In makers.Columns
            If column.DataType Is GetType(Boolean) Then row(column) = False
        Next
        row(L(1433156550)) = Maker
        row(L(1433155292)) = "Hersteller"
        makers.Rows.Add(row)
        adapter.Update(makers)
        adapter.Fill(makers)
        Assert.Equal(1, makers.Rows.Count)

        Dim decoders As DataTable = data.Tables(L(1433147087))
        Dim id As Guid = Guid.NewGuid()
        row = decoders.NewRow()
        For Each column As DataColumn In decoders.Columns
            If column.DataType Is GetType(Boolean) Then row(column) = False
            If column.DataType Is GetType(Integer) Then row(column) = 0
            If column.DataType Is GetType(String) Then row(column) = String.Empty
        Next
        row(L(1433147032)) = id
        row(L(1433155292)) = "Typ A"
        row(L(1433143339)) = Maker
        decoders.Rows.Add(row)
        data.AcceptChanges()
        DecoderDataSetModule.MainDecoderDataSet = data

        If Startup.wBELREBEX Is Nothing Then Startup.wBELREBEX = New DeviceProtocol.BelrebexDevice()
        ' The driver and the programmer facade that ProcessGuard.Initialize picks behind the licence check for a key
        ' of no command-station kind (its later steps need the settings store, whose connection string is hidden).
        DeviceProtocol.PacketEncoder = NoKindDriver
        DeviceProtocol.Logger = New DeviceProtocol.Heartbeat()
        Return id
    End Function

    ''' <summary>
    ''' The programmer as the decoder page prepares it for a DCC decoder type. LoadAddress finds the eight bit labels
    ''' by a hidden name prefix (KDCCProgramControlNew.3.vb:361); under the stand-in that prefix is its id, so the
    ''' labels get that name here.
    ''' </summary>
    Private Shared Function OpenProgrammer(ByVal programmer As SYNOLIA.KDCCProgramControlNew, ByVal id As Guid) As SYNOLIA.KDCCProgramControlNew
        For bit As Integer = 0 To 7
            programmer.BitPanel.Controls("BitLabel" & bit).Name = L(1433179521) & bit
        Next
        programmer.InitializeEditState()
        programmer.SelectParamByLetter(Maker, id.ToString(), L(1433157120))
        Return programmer
    End Function

    ''' <summary>
    ''' The page and the SX1 editor live as long as the program and take the device's shared events; a test's ones
    ''' let go of them at its end, so that a later raise (another test's device thread) reaches no disposed control.
    ''' </summary>
    Private Shared Sub LetGo(ByVal ParamArray controls() As Control)
        For Each control As Control In controls
            control.GetType().GetProperty("BELREBEX", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(control, Nothing, Nothing)
        Next
    End Sub

    Private Shared Sub WaitFor(ByVal busy As Func(Of Boolean))
        Dim until As Date = Date.Now.AddSeconds(20)
        While busy() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Application.DoEvents()
        Assert.False(busy())
    End Sub

    <Fact>
    Public Sub ProgrammerReadsAndWritesTheSelectedCvThroughTheDevice()
        Dim id As Guid = MakeDecoderData()
        Using host As New Form(), answers As New DialogAnswerer()
            Dim programmer As SYNOLIA.KDCCProgramControlNew = OpenProgrammer(New SYNOLIA.KDCCProgramControlNew(), id)
            host.Controls.Add(programmer)
            host.Show()
            Assert.Equal(1D, programmer.ParamNumericUpDown.Value)
            programmer.ParamNumericUpDown.Value = 3

            ' Read: the device's answer decides; the driver of no licence kind answers no CV, so the read's own
            ' failure path shows its text and unlocks the screen.
            programmer.ReadButton.PerformClick()
            Assert.True(programmer.ProgrammingLock)
            WaitFor(Function() programmer.ReadBackgroundWorker.IsBusy OrElse programmer.ProgrammingLock)
            Assert.Equal(L(1433181525), programmer.ProgStatusTextLabel.Text)

            ' Write: the same CV goes to the device; its refusal shows the write's failure text.
            programmer.WriteButton.PerformClick()
            WaitFor(Function() programmer.WriteBackgroundWorker.IsBusy OrElse programmer.ProgrammingLock)
            Assert.Equal(L(1433181470), programmer.ProgStatusTextLabel.Text)
            Assert.Equal(3D, programmer.ParamNumericUpDown.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingARangeStopsAtTheFirstCvTheDeviceDoesNotAnswer()
        Dim id As Guid = MakeDecoderData()
        Using host As New Form(), answers As New DialogAnswerer()
            Dim programmer As SYNOLIA.KDCCProgramControlNew = OpenProgrammer(New SYNOLIA.KDCCProgramControlNew(), id)
            host.Controls.Add(programmer)
            host.Show()
            answers.Handler = Sub(dialog As Form)
                                  answers.Handler = Nothing
                                  Dim range As SYNOLIA.CVRangeReaderDialog = DirectCast(dialog, SYNOLIA.CVRangeReaderDialog)
                                  range.ReadRangeRadioButton.Checked = True
                                  range.MaxNumericUpDown.Value = 8
                                  range.MinNumericUpDown.Value = 3
                                  range.ReadButton.PerformClick()
                              End Sub
            programmer.ReadAllButton.PerformClick()
            WaitFor(Function() programmer.ReadAllBackgroundWorker.IsBusy OrElse programmer.ProgrammingLock OrElse answers.Messages.Count = 0)
            Assert.Equal(L(1433181669) & L(1433157120) & "3" & L(1433182192), answers.Messages.Single())
            Assert.Equal(L(1433181525), programmer.ProgStatusTextLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ByteShowsItsBitsAndLetterAndALetterSetsTheByte()
        Dim id As Guid = MakeDecoderData()
        Using host As New Form()
            Dim programmer As SYNOLIA.KDCCProgramControlNew = OpenProgrammer(New SYNOLIA.KDCCProgramControlNew(), id)
            host.Controls.Add(programmer)
            host.Show()
            programmer.ParamNumericUpDown.Value = 3
            programmer.ParamLetterTextBox.Text = "A"
            Assert.Equal(65D, programmer.ParamValueNumericUpDown.Value)
            Assert.True(programmer.BitCheckBox0.Checked AndAlso programmer.BitCheckBox6.Checked)
            Assert.False(programmer.BitCheckBox1.Checked OrElse programmer.BitCheckBox7.Checked)

            programmer.ParamValueNumericUpDown.Value = 66
            Assert.Equal("B", programmer.ParamLetterTextBox.Text)
            Assert.True(programmer.BitCheckBox1.Checked AndAlso Not programmer.BitCheckBox0.Checked)

            ' A CV without a bit definition hides the bit panel; its boxes then change nothing.
            Assert.False(programmer.BitPanel.Visible)
            programmer.BitCheckBox0.Checked = True
            Assert.Equal(66D, programmer.ParamValueNumericUpDown.Value)
        End Using
    End Sub

    ' The CV programmer's edit-parameter dialog (OnEditParam): a letter typed in its letter box becomes the default
    ' value's byte, and the byte shows as its letter, in code page 20106 (91 "Ä", 92 "Ö"). Its parameter constructor
    ' stops under the stand-in at the display-type list, which the designer binds by a plain table name where the data
    ' set names its tables by hidden strings; so the dialog is made as its designer makes it, and the byte is shown by
    ' the step that the constructor ends with (DoValueOperations).
    <Fact>
    Public Sub EditParamDialogShowsAByteAsItsLetterAndStoresATypedLetter()
        Using dialog As New SYNOLIA.KEditParamDialog()
            Assert.Equal(65D, dialog.ParamDefaultValueNumericUpDown.Value)
            dialog.ParamLetterTextBox.Text = "Ö"
            Assert.Equal(92D, dialog.ParamDefaultValueNumericUpDown.Value)
            dialog.ParamDefaultValueNumericUpDown.Value = 91
            GetType(SYNOLIA.KEditParamDialog).GetMethod("DoValueOperations", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog, Nothing)
            Assert.Equal("Ä", dialog.ParamLetterTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Sx1EditorReadsAndWritesTheConfigBytesThroughTheDevice()
        MakeDecoderData()
        Using host As New Form(), editor As New BitFlagEditor()
            host.Controls.Add(editor)
            host.Show()
            editor.ApplyButton.PerformClick()
            Assert.True(editor.IsBusy())
            Assert.False(editor.PageNumeric.Enabled)
            WaitFor(Function() editor.LoadWorker.IsBusy OrElse editor.IsBusy())
            Assert.Equal(L(1433181525), editor.TargetLabel.Text)
            Assert.True(editor.PageNumeric.Enabled)

            editor.RunButton.PerformClick()
            Assert.True(editor.IsBusy())
            WaitFor(Function() editor.ScanWorker.IsBusy OrElse editor.IsBusy())
            Assert.Equal(L(1433203014), editor.TargetLabel.Text)
            LetGo(editor)
        End Using
    End Sub

    <Fact>
    Public Sub ProgrammerEditModeLocksTheDecoderPageUntilItIsLeft()
        Dim id As Guid = MakeDecoderData()
        Using host As New Form(), page As New DecoderManagerControl()
            OpenProgrammer(page.DccProgramControl, id)
            host.Controls.Add(page)
            host.Show()
            ' The programming tabs open only while the device reports that it runs.
            Assert.False(page.NavigatorTabs.Enabled)
            Startup.wBELREBEX.SetIsRunning(True)
            Assert.True(page.NavigatorTabs.Enabled)
            page.DccProgramControl.EditParamsButton.PerformClick()
            Assert.False(page.ManufacturerComboBox.Enabled)
            Assert.False(page.DeleteDecoderButton.Enabled)
            Assert.True(page.DccProgramControl.CancelEditButton.Visible)

            page.DccProgramControl.CancelEditButton.PerformClick()
            Assert.True(page.ManufacturerComboBox.Enabled)
            Assert.True(page.DeleteDecoderButton.Enabled)
            Assert.False(page.DccProgramControl.CancelEditButton.Visible)
            Startup.wBELREBEX.SetIsRunning(False)
            Assert.False(page.NavigatorTabs.Enabled)
            LetGo(page, page.Sx1ProgramControl)
        End Using
    End Sub

    <Fact>
    Public Sub DetectAsksTheDeviceForCv8AndCv7AndOffersNothingWithoutAnAnswer()
        MakeDecoderData()
        Dim status As String = Nothing
        Dim okEnabled As Boolean = True
        Using page As New DecoderManagerControl(), answers As New DialogAnswerer()
            answers.Handler = Sub(dialog As Form)
                                  Dim panel As DecoderDetectPanel = DirectCast(dialog, SYNOLIA.KDetectDecoderProgDialog).GetProgress()
                                  panel.DetectButton.PerformClick()
                                  WaitFor(Function() panel.IsRunning())
                                  status = panel.StatusLabel.Text
                                  okEnabled = panel.OkButton.Enabled
                                  panel.AbortButton.PerformClick()
                              End Sub
            page.DetectButton.PerformClick()
            LetGo(page, page.Sx1ProgramControl)
        End Using
        Assert.Equal("Kein Decoder erkannt", status)
        Assert.False(okEnabled)
    End Sub

    <Fact>
    Public Sub LongAddressIsSplitIntoCv17And18AndValuesOutOfRangeAreRefused()
        Dim id As Guid = MakeDecoderData()
        Using host As New Form()
            Dim programmer As SYNOLIA.KDCCProgramControlNew = OpenProgrammer(New SYNOLIA.KDCCProgramControlNew(), id)
            host.Controls.Add(programmer)
            host.Show()
            programmer.ParamNumericUpDown.Value = 17
            programmer.LongAddressNumericUpDown.Value = 1000
            Assert.Equal(195D, programmer.ParamValueNumericUpDown.Value)
            programmer.ParamNumericUpDown.Value = 18
            Assert.Equal(232D, programmer.ParamValueNumericUpDown.Value)

            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() programmer.LongAddressNumericUpDown.Value = 10240)
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() programmer.ParamNumericUpDown.Value = 1025)
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() programmer.ParamValueNumericUpDown.Value = 256)
            Assert.Equal(1000D, programmer.LongAddressNumericUpDown.Value)
            Assert.Equal(232D, programmer.ParamValueNumericUpDown.Value)
        End Using
    End Sub
End Class
