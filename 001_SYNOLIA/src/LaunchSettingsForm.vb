' Edits and stores launch settings through a SettingsStore: a checkbox flag, the communication
' port and speed, and an optional program to launch with its command line. LoadValues fills the
' controls from stored values each time the form is shown, and SaveValues writes them back only
' when KryptonButton3 is clicked, just before closing. Each setting is keyed by a string from
' StringResources.LookupString, and save and load use the same lookup number for the same setting.
' The port list is built in two places with identical logic: on load and on refresh.
Partial Friend NotInheritable Class LaunchSettingsForm
    Private rep As New DecoderDataSetModule.SettingsStore

    Private Sub SaveValues()
        'Valeur cochée
        rep.SetSettingValue(StringResources.LookupString(1433203517), CStr(KryptonCheckBox1.Checked))
        'Port de communication
        If KryptonComboBox1.Text <> String.Empty Then
            ' The combo text may carry an appended description, so the bare port name is taken
            ' from GetPortNames at the selected position instead of from the text.
            rep.SetSettingValue(StringResources.LookupString(1433203463), DeviceProtocol.DeviceBase.GetPortNames()(KryptonComboBox1.SelectedIndex))
        End If
        rep.SetSettingValue(StringResources.LookupString(1433203480), KryptonComboBox2.Text)
        'Chemin du programme
        If IO.File.Exists(LaunchProgTextBox.Text) Then
            rep.SetSettingValue(StringResources.LookupString(1433203685), LaunchProgTextBox.Text)
            'Ligne de commande
            rep.SetSettingValue(StringResources.LookupString(1433203696), ParamTextBox.Text)
            rep.SetSettingValue(StringResources.LookupString(1433203673), CStr(LaunchProgCheckBox.Checked))

        Else
            rep.SetSettingValue(StringResources.LookupString(1433203685), String.Empty)
            rep.SetSettingValue(StringResources.LookupString(1433203696), String.Empty)
            rep.SetSettingValue(StringResources.LookupString(1433203673), CStr(False))
        End If

    End Sub

    Private Sub LoadValues()
        ' Stays 0 when the stored port is not found, so the first listed port is selected.
        Dim index As Integer = 0
        Dim i As Integer
        KryptonCheckBox1.Checked = CBool(rep.GetSettingValue(StringResources.LookupString(1433203517), CStr(False)))

        KryptonComboBox1.Items.Clear()
        KryptonComboBox2.Items.Clear()

        'Lecture du port
        Dim PortComName As String = rep.GetSettingValue(StringResources.LookupString(1433203463), String.Empty)
        i = 0
        For Each port_com In DeviceProtocol.DeviceBase.GetPortNames()
            ' Relies on GetSpeedNames lining up with GetPortNames by position. For example, port
            ' "COM3" with description "USB" is shown as "COM3 USB", and an empty description shows
            ' just "COM3".
            Dim port_desc As String = DeviceProtocol.DeviceBase.GetSpeedNames()(i)
            If port_com = PortComName Then index = i
            If port_desc <> String.Empty Then
                port_desc = " " + port_desc
            End If
            KryptonComboBox1.Items.Add(port_com & port_desc)
            i += 1
        Next

        'Sélection du premier port s'il y en a un de valide
        If i > 0 Then
            KryptonComboBox1.SelectedIndex = index
        End If

        'Lecture de la vitesse de communication
        KryptonComboBox2.Items.AddRange(DeviceProtocol.AlertRule.GetBaudRates())
        ' Falls back to 19200 when nothing is stored; setting Text shows a stored value even if it
        ' is not in the list.
        KryptonComboBox2.Text = rep.GetSettingValue(StringResources.LookupString(1433203480), CStr(19200))

        'Chemin du programme
        LaunchProgTextBox.Text = rep.GetSettingValue(StringResources.LookupString(1433203685), String.Empty)
        ParamTextBox.Text = rep.GetSettingValue(StringResources.LookupString(1433203696), String.Empty)
        ' If this changes the checkbox state, LaunchProgCheckBox_CheckedChanged enables or
        ' disables the path and parameter controls.
        LaunchProgCheckBox.Checked = CBool(rep.GetSettingValue(StringResources.LookupString(1433203673), CStr(False)))
    End Sub

    Private Sub ManageConfig_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Reloads from the store on every showing, discarding unsaved edits.
        Me.LoadValues()
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton3.Click
        ' Save runs before Close; closing the form any other way stores nothing.
        Me.SaveValues()
        Me.Close()
    End Sub

    Private Sub PortRefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortRefreshButton.Click
        Dim CurrentSelection As Integer = 0
        Dim port As New SerialPortLookup.PortNameLoader
        ' LoadPortNames runs before the list is rebuilt from GetPortNames.
        port.LoadPortNames()

        KryptonComboBox1.Items.Clear()
        ' Reselects the stored port, not the one currently picked on screen, and falls back to
        ' index 0.
        Dim PortComName As String = rep.GetSettingValue(StringResources.LookupString(1433203463), String.Empty)
        Dim i As Integer = 0

        For Each port_com In DeviceProtocol.DeviceBase.GetPortNames()
            Dim port_desc As String = DeviceProtocol.DeviceBase.GetSpeedNames()(i)

            If port_com = PortComName Then
                CurrentSelection = i
            End If

            If port_desc <> String.Empty Then
                port_desc = " " + port_desc
            End If

            KryptonComboBox1.Items.Add(port_com & port_desc)
            i += 1
        Next

        If i > 0 Then
            KryptonComboBox1.SelectedIndex = CurrentSelection
        End If
    End Sub

    Private Sub LaunchProgCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchProgCheckBox.CheckedChanged
        Dim AllEnable As Boolean

        AllEnable = LaunchProgCheckBox.Checked
        LaunchProgTextBox.Enabled = AllEnable
        ParamLabel.Enabled = AllEnable
        ParamTextBox.Enabled = AllEnable
        SearchProgButton.Enabled = AllEnable
    End Sub

    Private Sub SearchProgButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchProgButton.Click
        ' With no path, browsing starts in Program Files; otherwise it starts in the current
        ' file's folder with that file preselected.
        If LaunchProgTextBox.Text = String.Empty Then
            OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
        Else
            Dim f As New System.IO.FileInfo(LaunchProgTextBox.Text)
            OpenFileDialog1.InitialDirectory = f.Directory.FullName
            OpenFileDialog1.FileName = f.Name
            f = Nothing
        End If

        Dim result As DialogResult = OpenFileDialog1.ShowDialog

        ' Only OK replaces the path; a cancelled dialog leaves it unchanged.
        Select Case result
            Case System.Windows.Forms.DialogResult.OK
                LaunchProgTextBox.Text = OpenFileDialog1.FileName
        End Select

    End Sub
End Class
