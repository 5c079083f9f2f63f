' Runs a firmware programming handshake over the serial port on a BackgroundWorker, alongside
' button handlers that hide buttons, request worker cancellation and show other dialogs. The
' _isRunning flag is shared state: the start and retry clicks set it, and ProgramDevice waits for
' it and then clears it. After that wait, ProgramDevice writes values to the FirstReading register
' on Channel in a fixed order: &HEF, eight step values, a final value and then zero. It sends each
' next value only after the device answers &HFF in that register.
Imports System.ComponentModel
Imports System.Threading

Partial Friend NotInheritable Class SignalMonitorForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Structure ChannelState
        Public _attempts As Byte
        Public _label As String
        Public _address As Byte
        Public _flags As Byte
        Public _colors As Color()
        Public _names As String()
        Public _level As Byte
        Public _title As String
        Public _isEnabled As Boolean
        Public _isVisible As Boolean
        Public _isLocked As Boolean
        Public _isDefault As Boolean
    End Structure

#Region "Internal Updates"

    ''' <summary>
    ''' Setting _isRunning releases ProgramDevice from its initial wait loop.
    ''' </summary>
    Private Sub OnStartButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Interlocked.Exchange(_isRunning, True)
        GetOpenButton().[Visible] = False
    End Sub
    ''' <summary>
    ''' CancelAsync only raises CancellationPending, so the worker's code must poll that flag for
    ''' the cancel to take effect.
    ''' </summary>
    Private Sub OnStopButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        GetBrowseButton().[Visible] = False
        GetOpenButton().[Visible] = False
        GetLoadWorker().CancelAsync()
    End Sub
    ''' <summary>
    ''' Retry releases the same wait in ProgramDevice that the start click does.
    ''' </summary>
    Private Sub OnRetryClick(ByVal sender As Object, ByVal e As EventArgs)
        Interlocked.Exchange(_isRunning, True)
        GetStopButton().[Visible] = False
    End Sub
    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        GetStartButton().[Visible] = False
        GetStopButton().[Visible] = False
        GetUpdateWorker().CancelAsync()
    End Sub


    ''' <summary>
    ''' Returns True only after every write is acknowledged. Each failure first reports 100 percent
    ''' with a message and then returns False.
    ''' </summary>
    Private Function ProgramDevice(ByVal worker As BackgroundWorker) As Boolean
        Dim step1 As Integer = 1
        Dim value As Byte = 0
        ' Writes zero to the register before waiting for the user.
        GetSerialPort().SetFirmwareValue(FirstReading, value, Channel)

        worker.ReportProgress(step1)

        ' The user has five minutes to click start or retry. Each loop pass sleeps 1 ms to avoid
        ' spinning hard.
        Dim exitTime As DateTime = Now.AddMinutes(5)
        While Interlocked.Read(_isRunning) <> True
            If worker.CancellationPending Then
                worker.ReportProgress(100, StringResources.LookupString(1433181880))
                Interlocked.Exchange(_isRunning, False)
                Return False
            Else
                If Now > exitTime Then
                    worker.ReportProgress(100, StringResources.LookupString(1433146029))
                    Interlocked.Exchange(_isRunning, False)
                    Return False
                End If
            End If

            Thread.Sleep(1)
        End While
        ' Clears the flag so that a later call waits for a fresh click.
        Interlocked.Exchange(_isRunning, False)
        worker.ReportProgress(5, StringResources.LookupString(1433263231))

        value = &HEF
        Thread.Sleep(250)
        GetSerialPort().SetFirmwareValue(FirstReading, value, Channel)

        ' The device must replace the written value with &HFF within 3000 ms.
        Dim responseTimeExpired As DateTime = Now.AddMilliseconds(3000)
        While GetSerialPort().GetFirmwareValue(FirstReading, Channel) <> &HFFS
            If worker.CancellationPending Then
                worker.ReportProgress(100, StringResources.LookupString(1433181880))
                Interlocked.Exchange(_isRunning, False)
                Return False
            Else
                If Now > responseTimeExpired Then
                    worker.ReportProgress(100, String.Format(StringResources.LookupString(1433263197), step1))
                    ' On timeout, zero is written back to the register.
                    GetSerialPort().SetFirmwareValue(FirstReading, 0, Channel)
                    Return False
                End If
            End If

            Thread.Sleep(1)
        End While

        ' Progress for a step is step*10-2 before sending and step*10 after the echo, so step 3
        ' reports 28 and then 30, and step 8 ends at 80.
        For step1 = 1 To 8
            If worker.CancellationPending Then
                worker.ReportProgress(100, StringResources.LookupString(1433181880))
                Interlocked.Exchange(_isRunning, False)
                Return False
            End If

            ' StepHistory is indexed from zero and chooses which Steps entry's _attempts byte is
            ' sent for this step.
            value = Interlocked.Read(Steps(StepHistory(step1 - 1))._attempts)

            worker.ReportProgress(step1 * 10 - 2, String.Format(StringResources.LookupString(1433263105), step1))
            Thread.Sleep(250)

            GetSerialPort().SetFirmwareValue(FirstReading, value, Channel)
            Thread.Sleep(250)

            responseTimeExpired = Now.AddMilliseconds(3000)
            ' Inside this wait, only the timeout ends the loop early. Cancellation is checked once
            ' per step, before the write.
            While GetSerialPort().GetFirmwareValue(FirstReading, Channel) <> &HFFS

                If Now > responseTimeExpired Then
                    worker.ReportProgress(100, String.Format(StringResources.LookupString(1433262258), step1))
                    GetSerialPort().SetFirmwareValue(FirstReading, 0, Channel)
                    Return False
                End If

                Thread.Sleep(1)
            End While
            worker.ReportProgress(step1 * 10)
        Next

        ' When IsBusy is set, the final value sent is SecondReading; otherwise it is zero.
        If Interlocked.Read(IsBusy) = True Then
            value = Interlocked.Read(SecondReading)
        Else
            value = 0
        End If
        worker.ReportProgress(88, StringResources.LookupString(1433263332))
        Thread.Sleep(250)
        GetSerialPort().SetFirmwareValue(FirstReading, value, Channel)
        Thread.Sleep(250)
        responseTimeExpired = Now.AddMilliseconds(3000)

        While GetSerialPort().GetFirmwareValue(FirstReading, Channel) <> &HFFS

            If worker.CancellationPending Then
                worker.ReportProgress(100, StringResources.LookupString(1433181880))
                Interlocked.Exchange(_isRunning, False)
                Return False
            Else
                If Now > responseTimeExpired Then
                    worker.ReportProgress(100, StringResources.LookupString(1433251001))
                    GetSerialPort().SetFirmwareValue(FirstReading, 0, Channel)
                    Return False
                End If
            End If

            Thread.Sleep(1)
        End While

        ' False converts to 0, so this last write resets the register after the final
        ' acknowledgement.
        value = False
        Thread.Sleep(250)

        GetSerialPort().SetFirmwareValue(FirstReading, value, Channel)

        worker.ReportProgress(100, StringResources.LookupString(1433146006))
        Return True
    End Function

    ''' <summary>
    ''' ShowDialog blocks this form until the firmware disk form closes.
    ''' </summary>
    Private Sub OnShowOptionsClick(ByVal sender As Object, ByVal e As EventArgs)
        ProjectInstances.GetForms().FirmwareDiskForm.ShowDialog()
    End Sub

    Private Sub OnIdleClick(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' SelectedValue must not be Nothing here, or ToString throws.
    ''' </summary>
    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        ItemFilter = GetRangeCombo().SelectedValue.ToString
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub

#End Region

End Class
