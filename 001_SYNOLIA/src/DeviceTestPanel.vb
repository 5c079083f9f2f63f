''' <summary>
''' The bus monitor: picks a bus and an address, shows the value the session holds for it, tells
''' the host when the address changes and offers the pair for the switchboard.
''' </summary>
Friend Class DeviceTestPanel
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub ValueChangedHandler(ByVal value As Integer)
    Public Delegate Sub IncludeInSwitchBoardHandler(ByVal sourceID As Integer, ByVal destinationID As Byte)

    ''' <summary>Raised with the new address whenever the address changes.</summary>
    Public Event ValueChanged As ValueChangedHandler
    ''' <summary>Raised with bus and address when the user adds the pair to the switchboard.</summary>
    Public Event IncludeInSwitchBoard As IncludeInSwitchBoardHandler

    Friend WithEvents BusUpDown As New System.Windows.Forms.NumericUpDown
    Friend WithEvents AddressUpDown As New System.Windows.Forms.NumericUpDown
    Friend WithEvents ValueLabel As New System.Windows.Forms.Label
    Friend WithEvents TestModeCheckBox As New System.Windows.Forms.CheckBox
    Friend WithEvents AddButton As New System.Windows.Forms.Button
    Friend WithEvents RefreshTimer As New System.Windows.Forms.Timer
    Private SX As New DeviceProtocol.SxDevice

    Public Sub New()
        BusUpDown.Maximum = 16
        BusUpDown.Location = New System.Drawing.Point(6, 6)
        BusUpDown.Width = 50
        AddressUpDown.Maximum = 127
        AddressUpDown.Location = New System.Drawing.Point(62, 6)
        AddressUpDown.Width = 60
        ValueLabel.Location = New System.Drawing.Point(128, 8)
        ValueLabel.AutoSize = True
        TestModeCheckBox.Text = "Test"
        TestModeCheckBox.Location = New System.Drawing.Point(6, 34)
        AddButton.Text = "+"
        AddButton.Location = New System.Drawing.Point(62, 34)
        AddButton.Width = 60
        RefreshTimer.Interval = 500
        Controls.AddRange(New System.Windows.Forms.Control() {BusUpDown, AddressUpDown, ValueLabel, TestModeCheckBox, AddButton})
        Size = New System.Drawing.Size(946, 311)
    End Sub

    ''' <summary>The bus shown (0 to 16).</summary>
    Public Sub SetMode(ByVal value As Integer)
        BusUpDown.Value = Math.Max(0, Math.Min(16, value))
    End Sub

    ''' <summary>In test mode the value of the picked address is read again twice a second.</summary>
    Public Sub SetTestMode(ByVal value As Boolean)
        TestModeCheckBox.Checked = value
    End Sub

    Public Sub SetActive(ByVal value As Boolean)
        SetTestMode(value)
    End Sub

    Public Sub SetLevel(ByVal value As Byte)
        SetMode(value)
    End Sub

    Public Function GetUpperSetting() As Boolean
        Return TestModeCheckBox.Checked
    End Function

    Public Function GetLowerSetting() As Byte
        Return CByte(BusUpDown.Value)
    End Function

    Private Sub ShowValue()
        Try
            ValueLabel.Text = CStr(SX.ReadCell(CByte(AddressUpDown.Value), CByte(BusUpDown.Value)))
        Catch ex As Exception
            ValueLabel.Text = String.Empty
        End Try
    End Sub

    Private Sub AddressUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AddressUpDown.ValueChanged, BusUpDown.ValueChanged
        ShowValue()
        RaiseEvent ValueChanged(CInt(AddressUpDown.Value))
    End Sub

    Private Sub TestModeCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TestModeCheckBox.CheckedChanged
        RefreshTimer.Enabled = TestModeCheckBox.Checked
    End Sub

    Private Sub RefreshTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshTimer.Tick
        ShowValue()
    End Sub

    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        RaiseEvent IncludeInSwitchBoard(CInt(BusUpDown.Value), CByte(AddressUpDown.Value))
    End Sub

End Class
