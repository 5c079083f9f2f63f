Public NotInheritable Class BusMapperControl
    Private WithEvents SX As DeviceProtocol.SxDevice

    Public Sub New()
        MyBase.New()
        SX = New DeviceProtocol.SxDevice
        Me.InitializeComponent()
        'This call is required by the designer.
        BusMapperTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath 'Change the connestion Stringto the sql ce file
        ' Must follow the connection string change above.
        BusMapperTableAdapter.Fill(BELREBEXDataDataSet.BusMapper)
        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub BusMapperBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BusMapperBindingNavigatorSaveItem.Click
        ' Commits the cell still being edited, else UpdateAll misses it.
        Me.Validate()
        Me.BusMapperBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.BELREBEXDataDataSet)
        ' Skipped if UpdateAll throws, so the reset only follows stored changes.
        Me.SX.QueueReset()
    End Sub

    Public Sub SaveChanges()
        Me.Validate()
        Me.BusMapperBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.BELREBEXDataDataSet)
        Me.SX.QueueReset()
    End Sub

End Class
