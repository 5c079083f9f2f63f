''' <summary>
''' The third page: the list of locos that the session holds, id and name, in the order the
''' session loads them (alphabetic when the setting asks for it).
''' </summary>
Friend Class LocoTable
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents LocoGrid As New System.Windows.Forms.DataGridView

    Public Sub New()
        LocoGrid.Dock = System.Windows.Forms.DockStyle.Fill
        LocoGrid.AllowUserToAddRows = False
        LocoGrid.AllowUserToDeleteRows = False
        LocoGrid.ReadOnly = True
        LocoGrid.RowHeadersVisible = False
        LocoGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        LocoGrid.Columns.Add("Id", "Id")
        LocoGrid.Columns.Add("Name", "Name")
        LocoGrid.Columns(1).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Controls.Add(LocoGrid)
    End Sub

    ''' <summary>
    ''' Reloads the locos from the database into the session and shows them again.
    ''' </summary>
    Public Sub RefreshData()
        Dim session As DeviceProtocol.BelrebexDevice = Startup.GetSession()
        session.Refresh()
        Dim ids As List(Of Integer) = session.GetIdsForLevel(1)
        Dim names As List(Of String) = session.GetNamesForLevel(1)
        LocoGrid.Rows.Clear()
        For i As Integer = 0 To ids.Count - 1
            LocoGrid.Rows.Add(ids(i), names(i))
        Next
    End Sub

End Class
