' Edits a dataset of signal, pin, effect, railway and program tables that is stored as
' SignalTypes.xml under Startup.AppDataRoot. On load the dataset is cleared, refilled from the
' file when it exists, and marked unchanged. OK and the navigator save button commit pending edits
' in the listed binding sources and then write the whole dataset back to the file. Cancel rolls
' the dataset back instead.
Namespace SYNOLIA
Public Class SignalTypesEditDialog

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Validate()

        ' EndEdit pushes a row still being edited into the dataset, so it is included in the XML;
        ' Validate first commits the focused control's value.
        Me.HardwareSignalTypesBindingSource.EndEdit()
        Me.HardwareSignalPinsBindingSource.EndEdit()
        Me.HardwareEffectPinsBindingSource.EndEdit()
        Me.HardwareEffectTypesBindingSource.EndEdit()
        Me.RailwaysBindingSource.EndEdit()
        Me.SoftSignalTypesBindingSource.EndEdit()
        Me.SoftSignalPinsBindingSource.EndEdit()
        Me.SoftSignalValuesBindingSource.EndEdit()
        Me.SimpleProgTypesBindingSource.EndEdit()

        SignalDataSet.WriteXml(Startup.AppDataRoot + "SignalTypes.xml")
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' This rolls back only to the last AcceptChanges, which is made on load. A navigator save
        ' does not call AcceptChanges, so Cancel after a save reverts memory but leaves the saved
        ' file as written.
        Me.SignalDataSet.RejectChanges()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SignalTypesEditDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SignalDataSet.Clear()
        If My.Computer.FileSystem.FileExists(Startup.AppDataRoot + "SignalTypes.xml") Then
            SignalDataSet.ReadXml(Startup.AppDataRoot + "SignalTypes.xml")
        End If
        ' Marks the loaded rows unchanged, so Cancel reverts to the file's contents rather than
        ' discarding them.
        SignalDataSet.AcceptChanges()

    End Sub

    Private Sub BindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles HardwareSignalTypesBindingNavigatorSaveItem.Click
        Me.Validate()
        Me.HardwareSignalTypesBindingSource.EndEdit()
        Me.HardwareSignalPinsBindingSource.EndEdit()
        Me.HardwareEffectPinsBindingSource.EndEdit()
        Me.HardwareEffectTypesBindingSource.EndEdit()
        Me.RailwaysBindingSource.EndEdit()
        Me.SoftSignalTypesBindingSource.EndEdit()
        Me.SoftSignalPinsBindingSource.EndEdit()
        Me.SoftSignalValuesBindingSource.EndEdit()
        Me.SimpleProgTypesBindingSource.EndEdit()

        SignalDataSet.WriteXml(Startup.AppDataRoot + "SignalTypes.xml")
    End Sub

    Private Sub OnEnterHardwareSignalTypesDataGridView(sender As Object, e As EventArgs)
        Me.HardwareSignalTypesBindingSource.EndEdit()
    End Sub

    Private Sub OnEnterSoftSignalTypeDataGridView(sender As Object, e As EventArgs) Handles SoftSignalTypesDataGridView.Enter
        Me.HardwareSignalTypesBindingSource.EndEdit()
    End Sub

    Private Sub OnEnterSoftSignalPinsDataGridView(sender As Object, e As EventArgs) Handles SoftSignalPinsDataGridView.Enter
        ' Commits the pending soft signal type row before its pins grid is edited.
        Me.SoftSignalTypesBindingSource.EndEdit()
    End Sub

    Private Sub OnEnterSoftSignalValuesDataGridView(sender As Object, e As EventArgs) Handles SoftSignalValuesDataGridView.Enter
        Me.SoftSignalTypesBindingSource.EndEdit()
    End Sub

    Private Sub OnCellEnterRailwaysDataGridView(sender As Object, e As DataGridViewCellEventArgs) Handles RailwaysDataGridView.CellEnter
        Me.HardwareSignalTypesBindingSource.EndEdit()
    End Sub
End Class
End Namespace
