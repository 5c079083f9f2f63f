Imports ComponentFactory.Krypton.Toolkit

' The names under which the logic pieces (.2.vb to .4.vb) reach the controls of the layout.
Partial Friend NotInheritable Class SignalMonitorForm

    Private Function GetSignalData() As SYNOLIA.SignalDataSet
        Return SignalDataSet
    End Function

    Private Function GetRangeCombo() As KryptonComboBox
        Return RailwayNamesCombobox
    End Function

    Private Function GetUnitCombo() As KryptonComboBox
        Return ExtendedSignalTypeComboBox
    End Function

    Private Function GetChannelList() As KryptonListBox
        Return SignalListBox
    End Function

    Private Function GetContentPanel() As KryptonPanel
        Return UpperBitButtonPanel
    End Function

    Private Function GetStatusLabel() As KryptonLabel
        Return VersionLabel
    End Function

    Private Function GetPathTextBox() As KryptonTextBox
        Return VersionTextBox
    End Function

    Private Function GetAddPanel() As KryptonButton
        Return ExtendedProgButton
    End Function

    Private Function GetSaveButton() As KryptonButton
        Return ExtendedReadButton
    End Function

    Private Function GetResetButton() As KryptonButton
        Return AddSignalButton
    End Function

    Private Function GetOpenButton() As KryptonButton
        Return ContinueExtendedReadButton
    End Function

    Private Function GetBrowseButton() As KryptonButton
        Return CancelExtendedReadButton
    End Function

    Private Function GetStopButton() As KryptonButton
        Return ContinueExtendedWriteButton
    End Function

    Private Function GetStartButton() As KryptonButton
        Return CancelExtendedWriteButton
    End Function

    Private Function GetLoadWorker() As System.ComponentModel.BackgroundWorker
        Return ExtendedReadBackgroundWorker
    End Function

    Private Function GetUpdateWorker() As System.ComponentModel.BackgroundWorker
        Return ExtendedWriteBackgroundWorker
    End Function

    ''' <summary>
    ''' The signal module sits on the SX bus: its cells are read and written through the form's SX
    ''' device.
    ''' </summary>
    Private Function GetSerialPort() As DeviceProtocol.SxDevice
        Return SX
    End Function

    Private ReadOnly Property EncoderBoard() As DeviceProtocol.SxDevice
        Get
            Return SX
        End Get
    End Property

    Private ReadOnly Property btnZoneLink() As KryptonButton
        Get
            Return RemoveSignalButton
        End Get
    End Property

    Private ReadOnly Property btnConfPB() As KryptonButton
        Get
            Return ExtendedProgButton
        End Get
    End Property

    Private ReadOnly Property btnClose() As KryptonButton
        Get
            Return CloseButton
        End Get
    End Property

    Private ReadOnly Property cbxHardwareGroup() As KryptonNumericUpDown
        Get
            Return _addr1UpDown
        End Get
    End Property

    Private ReadOnly Property numZone() As KryptonNumericUpDown
        Get
            Return _addr2UpDown
        End Get
    End Property

    Private ReadOnly Property lblNoZones() As KryptonLabel
        Get
            Return _addr2Label
        End Get
    End Property

    Private ReadOnly Property prbStatus() As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Get
            Return _programProgressBar
        End Get
    End Property

    Private ReadOnly Property lblOSDTxt() As KryptonLabel
        Get
            Return _statusLabel
        End Get
    End Property

    Private ReadOnly Property bwVerify() As System.ComponentModel.BackgroundWorker
        Get
            Return ExtendedWriteBackgroundWorker
        End Get
    End Property

    Private Sub UpdateChannelView()
        RefreshDisplay()
    End Sub

    ''' <summary>
    ''' Palette change: the LED captions take the new theme colour.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)
        ApplyLedForeColor()
    End Sub

End Class
