' Partial user control that declares the dashboard's Krypton controls, meters, data-binding
' objects and device controllers, and exposes two events to its host. Setup runs from the Load
' handler, but only while the loaded flag is unset and outside the designer. Teardown goes through
' ReleaseResources, which detaches timers and handlers before disposing the control.
Imports ComponentFactory.Krypton.Toolkit
Imports LBSoft.IndustrialCtrls.Meters

Partial Friend NotInheritable Class DashboardPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents mainPanel As KryptonPanel
    Friend WithEvents modeComboBox As KryptonComboBox
    Friend WithEvents digitalMeter1 As LBDigitalMeter
    Friend WithEvents verticalProgressBar As SegmentBar
    Friend WithEvents digitalMeter2 As LBDigitalMeter
    Friend WithEvents borderEdge7 As KryptonBorderEdge
    Friend WithEvents borderEdge6 As KryptonBorderEdge
    Friend WithEvents borderEdge5 As KryptonBorderEdge
    Friend WithEvents borderEdge4 As KryptonBorderEdge
    Friend WithEvents borderEdge3 As KryptonBorderEdge
    Friend WithEvents borderEdge2 As KryptonBorderEdge
    Friend WithEvents borderEdge1 As KryptonBorderEdge
    Friend WithEvents borderEdge8 As KryptonBorderEdge
    Friend WithEvents borderEdge9 As KryptonBorderEdge
    Friend WithEvents borderEdge10 As KryptonBorderEdge
    Friend WithEvents borderEdge11 As KryptonBorderEdge
    Friend WithEvents borderEdge12 As KryptonBorderEdge
    Friend WithEvents borderEdge13 As KryptonBorderEdge
    Friend WithEvents borderEdge14 As KryptonBorderEdge
    Friend WithEvents button1 As KryptonButton
    Friend WithEvents button3 As KryptonButton
    Friend WithEvents button2 As KryptonButton
    Friend WithEvents button5 As KryptonButton
    Friend WithEvents button4 As KryptonButton
    Friend WithEvents contextMenuItems1 As KryptonContextMenuItems
    Friend WithEvents contextMenuItems2 As KryptonContextMenuItems
    Friend WithEvents domainUpDown1 As KryptonDomainUpDown
    Friend WithEvents label1 As KryptonLabel
    Friend WithEvents trackBar2 As KryptonTrackBar
    Friend WithEvents belrebexDataSet As SYNOLIA.BELREBEXDataDataSet
    Friend WithEvents locoUserBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents locoUserTableAdapter As LocoUserDataTableAdapter
    Friend WithEvents groupBox1 As KryptonGroupBox
    Friend WithEvents button6 As KryptonButton
    Friend WithEvents locoToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' These private WithEvents fields have their events handled inside this panel, and
    ''' lokController is cleared during teardown.
    ''' </summary>
    Private WithEvents lokController As DeviceProtocol.DelayedCounter
    Private WithEvents belrebexController As DeviceProtocol.BelrebexDevice
    Private WithEvents klfbButton As LatchCheckButton

    Friend Event LokState As IndexCallback
    Friend Event DataRefreshed As DataRefreshedHandler

    Friend Sub ReleaseResources()
        ' Timers are released while the reference still exists; setting the WithEvents field to
        ' Nothing then also detaches its Handles-clause handlers. A second call to
        ' ReleaseResources would throw here on the null field, so it must run only once.
        lokController.ReleaseTimers()
        lokController = Nothing
        ' Stopping before disposing keeps the timer from raising another tick into a panel being
        ' torn down.
        timer1.Stop()
        timer1.Dispose()
        ' Detached before Dispose so slider changes during teardown no longer reach
        ' OnSpeedValueChanged.
        RemoveHandler trackBar2.ValueChanged, AddressOf OnSpeedValueChanged
        ' The handler is registered on the BelrebexDevice type, not on an instance, so it outlives this
        ' panel. Left attached, it would keep the panel reachable and keep calling into it after
        ' disposal.
        DeviceProtocol.BelrebexDevice.RemoveEventHandlerJe(AddressOf OnDataChangedSafe)
        ' Dispose comes last, after the timers and handlers above are detached.
        Dispose()
    End Sub

    Private Sub DashboardPanel_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' Skipped in the designer so design-time hosting never runs Initialize, and skipped once
        ' the flag is set so a repeated Load does not initialize twice.
        If _isLoaded = True Or Me.DesignMode = True Then
            Exit Sub
        End If
        Initialize()
    End Sub

End Class
