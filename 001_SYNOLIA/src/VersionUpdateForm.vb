Imports ComponentFactory.Krypton.Toolkit

Partial Public Class VersionUpdateForm
    Inherits System.Windows.Forms.UserControl

#Region "Fields"
    ''' <summary>
    ''' Taken once, when the control is built.
    ''' </summary>
    Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()

    Private _controlGroup As New DeviceProtocol.ControlGroup

    ''' <summary>
    ''' Set True when the technician confirms cancel; prepareFSM clears it for each new run.
    ''' </summary>
    Private _updateInCourse As Boolean = False

    ''' <summary>
    ''' Assigned only in checkDownloads. UpdateButton is enabled only after that runs, so it is set
    ''' before an update can complete.
    ''' </summary>
    Private _info As DeviceProtocol.DeviceBase.DataBlock

    Private _settings As New DecoderDataSetModule.SettingsStore

#End Region

#Region "Methods"

    Friend Delegate Sub VoidAction()

    Friend Event Completed As VoidAction

#Region "Constructor"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Finite State Machine Functions"

    ''' <summary>
    ''' This function prepares the FSM in order to do the update.
    ''' </summary>
    Private Sub prepareFSM()

        ' ParentForm must exist, so the control has to be hosted on a form before an update
        ' starts.
        Me.ParentForm.Cursor = Cursors.WaitCursor

        DeviceProtocol.Logger.SetParameter(False)

        'Make sure the update is not in course
        _updateInCourse = False

        'Show Central Cancel Button
        CentralCancelButton.Visible = True

        CentralButtonGroup.Enabled = False
        CentralCloseButton.Enabled = False
        UpdateButton.Enabled = False
        VersionButton.Enabled = False
        OnlineUpdateButton.Enabled = False

        If BELREBEX.GetIsSuspended() Then
            DeviceProtocol.DbSync.PrepareUpdate()
        End If

        If BELREBEX.GetIsLoaded() Then
            DeviceProtocol.CentralDb.PrepareUpdate()
        End If

        If BELREBEX.GetIsEnabled() Then
            DeviceProtocol.ActiveSession.PrepareUpdate()
        End If

        If BELREBEX.GetIsVisible() Then
            DeviceProtocol.InputHooks.PrepareUpdate()
        End If

        'Refresh Info
        Me.Refresh()

        'LiveUpdate
        DeviceProtocol.PacketEncoder.AddProgressListener(AddressOf updateProgress)
        DeviceProtocol.PacketEncoder.AddStatusListener(AddressOf end_FSM)

    End Sub

    ''' <summary>
    ''' Revise and establish status.
    ''' </summary>
    Private Sub reviseStatus(ByVal flag As Boolean)

        ' Listeners are removed before failUpdate, because a retry goes through prepareFSM and
        ' registers them again.
        DeviceProtocol.PacketEncoder.RemoveProgressListener(AddressOf updateProgress)
        DeviceProtocol.PacketEncoder.RemoveStatusListener(AddressOf end_FSM)

        If flag Then
            updateVersionControls()
        Else
            failUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Updated Version Fields.
    ''' </summary>
    Private Sub updateVersionControls()

        ' Labels(1) is interface, 0 is track and 2 is bus. After success both columns show the
        ' _info versions.
        InterfaceUpdateLabel.Text = _info.Labels(1)
        TrackUpdateLabel.Text = _info.Labels(0)
        BusUpdateLabel.Text = _info.Labels(2)
        InterfaceVersionLabel.Text = _info.Labels(1)
        TrackVersionLabel.Text = _info.Labels(0)
        BusVersionLabel.Text = _info.Labels(2)

        ' Copying the version label colour clears the red set when the component was flagged.
        InterfaceUpdateLabel.StateCommon.ShortText.Color1 = InterfaceVersionLabel.StateCommon.ShortText.Color1
        TrackUpdateLabel.StateCommon.ShortText.Color1 = TrackVersionLabel.StateCommon.ShortText.Color1
        BusUpdateLabel.StateCommon.ShortText.Color1 = BusVersionLabel.StateCommon.ShortText.Color1


        Me.ParentForm.Cursor = Cursors.Default
        Me.CentralCloseButton.Enabled = True

        CentralCancelButton.Visible = False
        CentralButtonGroup.Enabled = True

        Me.Refresh()

        CentralStatusLabel.Text = "Finalizado"
        CentralProgressBar.Value = 100
        _controlGroup.StartBackgroundTask()

    End Sub

    ''' <summary>
    ''' Fail Update
    ''' </summary>
    Private Sub failUpdate()

        Dim varReturn As MsgBoxResult

        'Shows the errors if there is
        varReturn = MsgBox("The updating failed. Please check the status. Do you want to retry ? ", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.OkCancel, StringResources.LookupString(1433172829))

        ' YesNo (4) Or OkCancel (1) makes 5, which is RetryCancel, so the dialog offers Retry and
        ' Cancel and only Retry restarts.
        If varReturn = MsgBoxResult.Retry Then
            'Retry
            CentralStatusLabel.Text = "Tentando nova atualização"
            ' Listeners must be in place before StartLiveUpdate so no early progress or status is
            ' lost.
            prepareFSM()
            DeviceProtocol.PacketEncoder.StartLiveUpdate(True)
        End If

    End Sub

    ''' <summary>
    ''' Updated Progress
    ''' </summary>
    Private Sub updateProgress(ByVal [message] As String, ByVal [value] As Integer)

        ' While a cancel is confirmed only the progress display is frozen.
        If Not _updateInCourse Then

            'Show Status
            CentralStatusLabel.Text = String.Format("Atualizando componentes ({0}%)", CStr([value]))

            'Add value to progress
            Select Case [value]
                ' Values outside 0 to 100 leave the bar as it is, though the status text still
                ' shows them.
                Case 0 To 100
                    CentralProgressBar.Value = [value]
                Case Else
            End Select

        End If

    End Sub

    Private Sub end_FSM(ByVal [message] As String, ByVal [value] As Integer, ByVal [flag] As Boolean)

        updateProgress([message], [value])
        reviseStatus([flag])

    End Sub

    ''' <summary>
    ''' Close event occurs.
    ''' </summary>
    Private Sub CentralCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentralCloseButton.Click

        ' The host decides what Close does by handling Completed.
        RaiseEvent Completed()

    End Sub

    ''' <summary>
    ''' Abort event occurs.
    ''' </summary>
    Private Sub CentralCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentralCancelButton.Click

        Dim varResp As MsgBoxResult

        varResp = MsgBox("Realmente deseja cancelar a atualização ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, StringResources.LookupString(1433172829))

        ' Critical (16) Or Question (32) makes 48, the Exclamation icon, shown with Yes and No
        ' buttons.
        If varResp = MsgBoxResult.Yes Then

            ' Set before OnReset so progress callbacks arriving during the reset no longer
            ' overwrite the abort text. The status callback still reaches reviseStatus.
            _updateInCourse = True
            CentralStatusLabel.Text = "Abortando atualização."
            'Cancel Update
            DeviceProtocol.PacketEncoder.OnReset()

        End If

    End Sub

    Private Sub OnlineUpdateButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OnlineUpdateButton.Click
    End Sub

#End Region

#End Region

#Region "Private Interface Methods"

    Private Sub UserControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _info(2) As String
        CentralStatusLabel.Text = "Verificando a versão atual..."

        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        ' In the designer no device or license calls are made.
        If Not Me.DesignMode Then

            If Activation.KeyKind <> Activation.LicenseKind.None Then

                ' Any other label is taken as the serial text shown below.
                If DeviceProtocol.PacketEncoder.GetLabel() <> "USB Connected" Then

                    'Start Version
                    SerialLabel.Text = DeviceProtocol.PacketEncoder.GetLabel()

                    ' KeyDays 0 needs checkInterface, 1 to 3 are accepted directly, and any other
                    ' value shows no response. RunWorkerCompleted uses the same split.
                    Select Case Activation.KeyDays
                        Case 0
                            If checkInterface() Then
                                PictureBox1.Image = ImageResources2.GetBitmap38()
                                _controlGroup.SetStoredFlag(False)

                                'Read the available databases
                                CentralStatusLabel.Text = "Leitura ok."
                            Else
                                CentralTypeLabel.Text = "Verificação desnecessária"
                                CentralStatusLabel.Text = "Verificação desnecessária"
                                CentralStatusLabel.Visible = True
                                PictureBox1.Image = ImageResources2.GetBitmap40()
                                VersionButton.Enabled = False
                            End If

                        Case 1, 2, 3
                            PictureBox1.Image = ImageResources2.GetBitmap38()
                            _controlGroup.SetStoredFlag(False)

                            'Read the available databases
                            CentralStatusLabel.Text = "Leitura ok."

                        Case Else
                            PictureBox1.Image = ImageResources2.GetBitmap38()
                            CentralStatusLabel.Text = "Sem resposta"
                            CentralStatusLabel.Visible = True
                            VersionButton.Enabled = False
                    End Select
                Else
                    PictureBox1.Image = ImageResources2.GetBitmap38()
                    CentralStatusLabel.Text = "Sem resposta"
                    CentralStatusLabel.Visible = True
                    VersionButton.Enabled = False
                End If
            Else
                PictureBox1.Image = ImageResources2.GetBitmap38()
                CentralStatusLabel.Text = "A atualização não é necessária."
                CentralStatusLabel.Visible = True
                VersionButton.Enabled = False
            End If

        End If

        Me.Cursor = Windows.Forms.Cursors.Default

    End Sub

    Private Function checkInterface() As Boolean

        Dim WorkIndex As Integer
        Dim status As String
        Dim x As Integer

        WorkIndex = 0

        ' A matching setting accepts the interface without checking ports.
        If _settings.GetSettingValue(StringResources.LookupString(1433173482), StringResources.LookupString(1433173496)) = StringResources.LookupString(1433173452) Then
            Return True
        End If

        Dim selectedPort As String = _settings.GetSettingValue(StringResources.LookupString(1433173471), String.Empty)

        'Reads the ports of the machine.
        Dim sTemp() As String = DeviceProtocol.DeviceBase.GetPortNames()

        ' Port names and GetSpeedNames are paired by position, and GetSpeedNames must have at
        ' least as many entries. An empty port list returns False.
        For Each str As String In sTemp
            status = DeviceProtocol.DeviceBase.GetSpeedNames()(WorkIndex)

            ' The match on "Versão Atual" is case-sensitive.
            If str = selectedPort AndAlso (Not status = String.Empty And InStr(status, "Versão Atual", CompareMethod.Binary) > 0) Then
                Return True
            End If
            WorkIndex = WorkIndex + 1
        Next

        Return False

    End Function

    Private Sub checkDownloads(ByVal model As String)

        Dim check As Boolean = DeviceProtocol.PacketEncoder.ValidateInfo(model)

        Dim importVersion(2) As Integer
        Dim currentInfo() As String = New String(2) {}
        Dim currentVersion(2) As Integer
        Dim importInfo() As String = New String(2) {}

        _info = DeviceProtocol.PacketEncoder.GetState()

        ' _info is replaced even when the check fails. The update labels change only when
        ' ValidateInfo passes and Caption equals "B.00.23" exactly.
        If check And _info.Caption = "B.00.23" Then
            InterfaceUpdateLabel.Text = _info.Labels(1)
            TrackUpdateLabel.Text = _info.Labels(0)
            BusUpdateLabel.Text = _info.Labels(2)

        End If
    End Sub

#End Region

#Region "More Versions"

    Private Sub UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButton.Click
        Dim varResp As MsgBoxResult
        varResp = MsgBox(StringResources.LookupString(1433172877), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, StringResources.LookupString(1433172829))
        If varResp = MsgBoxResult.Yes Then
            CentralStatusLabel.Text = "Tentando nova atualização"
            CentralStatusLabel.Visible = True
            prepareFSM()
            DeviceProtocol.PacketEncoder.StartLiveUpdate(True)
        End If
    End Sub

#End Region

#Region "Online BackgroundWorker"

    ''' <summary>
    ''' The button is disabled so RunWorkerAsync is not called while the worker is busy, which
    ''' BackgroundWorker rejects. Completion re-enables it.
    ''' </summary>
    Private Sub VersionButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VersionButton.Click
        Me.CentralCloseButton.Visible = False
        Me.UpdateButton.Enabled = False
        Me.VersionButton.Enabled = False
        Me.CentralStatusLabel.Text = "Lendo as versões armazenadas"
        Me.CentralStatusLabel.Visible = True
        Me.VersionBackgroundWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Arguments are value then message, the reverse of updateProgress.
    ''' </summary>
    Private Sub updateProgress_Online(ByVal [value] As Integer, ByVal [message] As String)
        Me.CentralStatusLabel.Text = [message]
        Select Case [value]
            Case 0 To 100
                CentralProgressBar.Value = [value]
            Case Else
        End Select
    End Sub

#Region "Background Worker"

    ''' <summary>
    ''' Runs on the worker thread, so it touches no controls and reports through ReportProgress.
    ''' </summary>
    Private Function Get_List(ByRef MyBackGroundWorker As System.ComponentModel.BackgroundWorker) As Boolean

        ' This function is run on the background thread and it reads firmware
        ' versions and returns information back on the main thread for display

        'Declares the variables
        Dim intProgress As Integer
        Dim varValue As Boolean = True

        'Prepare the version cache
        Dim cachebytX(2, 4) As Byte

        'Pre defines them
        intProgress = 0

        _controlGroup.SetStoredFlag(False)

        MyBackGroundWorker.ReportProgress(intProgress, "Lendo as versões armazenadas")

        DeviceProtocol.PacketEncoder.Ports = New String(2) {}

        'Read to get firmware version
        For index As Integer = 0 To 2
            For loopIndex As Integer = 0 To 4
                If Not loopIndex = 3 Then
                    ' A failed read is only noticed at the next step. A failure on the very last
                    ' read falls through, is logged and is returned as False. Earlier failures
                    ' leave the later Ports entries as Nothing.
                    If varValue Then
                        ' The slot number sent is 1-based (1 to 3), while the cache row is
                        ' 0-based.
                        varValue = varValue AndAlso DeviceProtocol.PacketEncoder.TryReadPair(53, CByte(index + 1), cachebytX(index, loopIndex), CByte(loopIndex))

                        ' Four reads per slot over three slots is 12 steps of 8, so progress tops
                        ' out at 96 and the completed handler sets 100.
                        intProgress = intProgress + 8
                        MyBackGroundWorker.ReportProgress(intProgress, "Lendo as versões armazenadas")
                    Else
                        Return False
                    End If
                End If
            Next
            DeviceProtocol.PacketEncoder.Ports(index) = cachebytX(index, 0).ToString("X2") & "." & cachebytX(index, 4).ToString("X2") & "." & cachebytX(index, 1).ToString("X2") & "." & cachebytX(index, 2).ToString("X2")
        Next

        LogCore.FileLogWriter.WriteEntry("bytCache_T1: " & DeviceProtocol.PacketEncoder.Ports(0))
        LogCore.FileLogWriter.WriteEntry("bytCache_T2: " & DeviceProtocol.PacketEncoder.Ports(1))
        LogCore.FileLogWriter.WriteEntry("bytCache_T3: " & DeviceProtocol.PacketEncoder.Ports(2))

        Return varValue

    End Function

    Private Sub VersionBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles VersionBackgroundWorker.DoWork

        ' The BackgroundWorker object raises the DoWork event.
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        e.Result = Get_List(worker) ' OK, do the work
    End Sub

    Private Sub VersionBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles VersionBackgroundWorker.ProgressChanged
        ' This event is executed on the main thread and enables
        ' the main thread to be updated with progress information
        updateProgress_Online(e.ProgressPercentage, CStr(e.UserState))
    End Sub

    Private Sub VersionBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles VersionBackgroundWorker.RunWorkerCompleted

        ' Reading e.Result rethrows if Get_List raised, so a worker exception surfaces here.
        If CBool(e.Result) Then

            Dim strSworkingValue(2) As String
            Dim onlineComponents(2) As String
            Dim currentVersions(2) As Integer
            Dim importedVersions(2) As Integer
            Dim success As Boolean

            success = False

            DeviceProtocol.PacketEncoder.FillPortNames(strSworkingValue)

            InterfaceVersionLabel.Text = strSworkingValue(0)
            BusVersionLabel.Text = strSworkingValue(1)
            TrackVersionLabel.Text = strSworkingValue(2)

            Select Case Activation.KeyDays
                Case 0
                    If checkInterface() Then
                        checkDownloads(StringResources.LookupString(1433173518))
                        success = True
                    End If

                Case 1
                    ' And evaluates all three tests. Comparing Nothing with a string does not
                    ' throw in VB, and Mid is only reached inside.
                    If Not IsNothing(strSworkingValue(1)) And Not strSworkingValue(1) = "..." And Not strSworkingValue(1) = String.Empty Then
                        If IsNumeric(Mid(strSworkingValue(1), 1, 2)) Then
                            If CInt(Mid(strSworkingValue(1), 1, 2)) >= 20 Then
                                checkDownloads(StringResources.LookupString(1433173530))
                                success = True
                            Else
                                checkDownloads(StringResources.LookupString(1433173518))
                                success = True
                            End If
                        End If
                    End If

                Case 2
                    checkDownloads(StringResources.LookupString(1433173530))
                    success = True

                Case 3
                    checkDownloads(StringResources.LookupString(1433173732))
                    success = True

                Case Else
                    PictureBox1.Image = ImageResources2.GetBitmap38()
                    CentralStatusLabel.Text = "Sem resposta"
                    CentralStatusLabel.Visible = True
                    VersionButton.Enabled = False

            End Select

            ' This block reads _info, which checkDownloads assigns in every branch that sets
            ' success.
            If success Then

                ' Without a full license the button starts off, and only an outdated component
                ' below turns it back on. With a full license it stays on even when nothing is
                ' outdated.
                If Activation.KeyKind <> Activation.LicenseKind.Full Then
                    success = False
                End If

                For Index As Integer = 0 To 2
                    strSworkingValue(Index) = Replace(strSworkingValue(Index), ".", String.Empty)
                    onlineComponents(Index) = Replace(_info.Labels(Index), ".", String.Empty)
                    importedVersions(Index) = CInt(strSworkingValue(Index))
                    currentVersions(Index) = CInt(onlineComponents(Index))
                Next

                ' The two arrays use different orders. _info.Labels is track, interface, bus, as
                ' in updateVersionControls. The device values are interface, bus, track, as in the
                ' labels above. Each test pairs the same component and flags it only when the
                ' _info number is strictly greater.
                If currentVersions(1) > importedVersions(0) Then
                    InterfaceUpdateLabel.LabelStyle = LabelStyle.BoldPanel
                    InterfaceUpdateLabel.StateCommon.ShortText.Color1 = Color.Red
                    success = True
                Else
                    InterfaceUpdateLabel.LabelStyle = LabelStyle.NormalPanel
                    InterfaceUpdateLabel.StateCommon.ShortText.Color1 = InterfaceVersionLabel.StateCommon.ShortText.Color1
                End If

                If currentVersions(0) > importedVersions(2) Then
                    TrackUpdateLabel.LabelStyle = LabelStyle.BoldPanel
                    TrackUpdateLabel.StateCommon.ShortText.Color1 = Color.Red
                    success = True
                Else
                    TrackUpdateLabel.LabelStyle = LabelStyle.NormalPanel
                    TrackUpdateLabel.StateCommon.ShortText.Color1 = TrackVersionLabel.StateCommon.ShortText.Color1
                End If

                If currentVersions(2) > importedVersions(1) Then
                    BusUpdateLabel.LabelStyle = LabelStyle.BoldPanel
                    BusUpdateLabel.StateCommon.ShortText.Color1 = Color.Red
                    success = True
                Else
                    BusUpdateLabel.LabelStyle = LabelStyle.NormalPanel
                    BusUpdateLabel.StateCommon.ShortText.Color1 = BusVersionLabel.StateCommon.ShortText.Color1
                End If

                UpdateButton.Enabled = success

            End If

            updateProgress_Online(100, "Finalizado")

        Else
            updateProgress_Online(100, "Verificação Falhou")

        End If

        ' Runs on every path, so it undoes the disable done in Case Else.
        VersionButton.Enabled = True
        CentralCloseButton.Visible = True

    End Sub

#End Region

#End Region

End Class
