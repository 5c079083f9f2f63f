''' <summary>
''' Keeps a SwitchBoard table of source/destination pairs in step with a panel of closable bus-mask
''' child controls. A bus monitor's IncludeInSwitchBoard event stores a new pair, adds a child for
''' it and saves through the table adapter. A child's close request deletes the matching row. Each
''' device tick reloads the table and builds a child for every stored row, while a label shows only
''' when the panel holds a single control.
''' </summary>
Friend NotInheritable Class SwitchBoardControl
    Private WithEvents SwitcherChild As New BusBitMaskControl
    Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = Startup.GetSession()

    Private Sub BusMonitor1_ValueChanged(ByVal value As Integer) Handles BusMonitor1.ValueChanged
        KLoco1.SetSelectedValue(value)
    End Sub

    Private Sub IncludeInSwitchBoard(ByVal sourceID As Integer, _
                                     ByVal destinationID As Byte) Handles BusMonitor1.IncludeInSwitchBoard

        ' An exact-match filter, e.g. "Source = 3 AND Destination = 12", leaves a count of zero
        ' only when the pair is not yet stored, so duplicate pairs are skipped.
        SwitchBoardBindingSource.Filter = "Source = " & CType(sourceID, String) & " AND " & "Destination = " & CType(destinationID, String)
        If SwitchBoardBindingSource.Count = 0 Then
            AddNewConnectionToSwitchBoardDeviceChildren(sourceID, destinationID)
            SwitchBoardBindingSource.AddNew()
            SwitchBoardBindingSource.MoveLast()
            SwitchBoardBindingSource.Current("Source") = sourceID
            SwitchBoardBindingSource.Current("Destination") = destinationID
            ' EndEdit commits the new row into the data set before Update writes it to the
            ' database.
            SwitchBoardBindingSource.EndEdit()
            TableAdapterManager.SwitchBoardTableAdapter.Update(BELREBEXDataDataSet)
        End If
        ' The filter is cleared whether or not a row was added, so the binding source again shows
        ' every row.
        SwitchBoardBindingSource.RemoveFilter()

    End Sub

    Private Sub RemoveFromSwitchBoardDevice(ByVal sourceID As Integer, _
                                     ByVal destinationID As Byte) Handles SwitcherChild.CloseRequested


        SwitchBoardBindingSource.Filter = "Source = " & CType(sourceID, String) & " AND " & "Destination = " & CType(destinationID, String)
        ' Only the first row matching the pair is removed.
        SwitchBoardBindingSource.MoveFirst()
        SwitchBoardBindingSource.RemoveCurrent()
        SwitchBoardBindingSource.RemoveFilter()
        SwitchBoardBindingSource.EndEdit()
        TableAdapterManager.SwitchBoardTableAdapter.Update(BELREBEXDataDataSet)
    End Sub

    Private Sub AddNewConnectionToSwitchBoardDeviceChildren(ByVal source As Integer,
                                                            ByVal destination As Byte)

        Dim sP As New BusBitMaskControl
        AddHandler sP.CloseRequested, AddressOf RemoveFromSwitchBoardDevice

        sP.SetCloseIconVisible(True)
        ' CByte raises an OverflowException for a source outside 0 to 255.
        sP.SetBusNumber(CByte(source))
        sP.SetAddress(destination)

        FlowLayoutPanel1.Controls.Add(sP)

    End Sub

    Private Sub KryptonPanel7_SizeChanged(sender As Object, e As EventArgs) Handles KryptonPanel7.SizeChanged
        If DesignMode Then
            Exit Sub
        End If
        SizeChangedEvent(sender)
    End Sub

    Private Sub SizeChangedEvent(ByVal ctl As Control)

        Dim maxCtlXCoordinate As Integer

        ' Dashboard panels whose right edge passes this limit are hidden. With the designer sizes,
        ' 885 + 205 = 1090 is within 1098, so it stays shown.
        maxCtlXCoordinate = ctl.ClientSize.Width

        For Each thisCtl As Control In ctl.Controls

            If TypeOf thisCtl Is DashboardPanel Then
                ' A dashboard panel stays visible only if its right edge fits within the
                ' container's client width.
                If thisCtl.Location.X + thisCtl.ClientSize.Width > maxCtlXCoordinate Then
                    thisCtl.Visible = False
                Else
                    thisCtl.Visible = True
                End If
            End If
        Next
    End Sub

    Private Sub FlowLayoutPanel1_ControlAdded(sender As Object, e As ControlEventArgs) Handles FlowLayoutPanel1.ControlAdded
        ' The label is hidden when the count reaches two and shown again at one.
        If FlowLayoutPanel1.Controls.Count = 2 Then
            KryptonLabel1.Visible = False
        End If

    End Sub

    Private Sub FlowLayoutPanel1_ControlRemoved(sender As Object, e As ControlEventArgs) Handles FlowLayoutPanel1.ControlRemoved
        If FlowLayoutPanel1.Controls.Count = 1 Then
            KryptonLabel1.Visible = True
        End If
    End Sub


    Private Sub BELREBEX_Ticked() Handles BELREBEX.Ticked

        SwitchBoardTableAdapter.Connection.ConnectionString = Startup.QuotedInstallPath
        SwitchBoardTableAdapter.Fill(BELREBEXDataDataSet.SwitchBoard)

        For Each row As System.Data.DataRow In SwitchBoardTableAdapter.GetData
            ' Columns are read by position, with the first as source and the second as
            ' destination.
            AddNewConnectionToSwitchBoardDeviceChildren(CInt(row(0)), CByte(row(1)))
        Next

    End Sub
End Class
