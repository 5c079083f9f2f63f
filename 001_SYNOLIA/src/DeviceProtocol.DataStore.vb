Partial Friend Module DeviceProtocol

    ''' <summary>
    ''' The adapter of the loco bus list that BelrebexDevice.LoadRows reads by column position
    ''' (0 id, 1 mode, 2 index, 3 name, 4 and 5 counters, 6 to 22 level flags, 23 group). It works
    ''' on the data set's LocoRowList table; the alphabetical forms order the rows by the name
    ''' column.
    ''' </summary>
    Friend NotInheritable Class DataStore
        Inherits BelrebexNamedTableAdapter

        Public Sub New()
            MyBase.New("LocoRowList")
        End Sub

        Public Shadows Function GetData() As SYNOLIA.BELREBEXDataDataSet.LocoRowList
            Dim table As New SYNOLIA.BELREBEXDataDataSet.LocoRowList()
            Me.Fill(table)
            Return table
        End Function

        Public Function FillByAlpha(ByVal table As SYNOLIA.BELREBEXDataDataSet.LocoRowList) As Integer
            Dim count As Integer = Me.Fill(table)
            SortByName(table)
            Return count
        End Function

        Public Function GetDataByAlpha() As SYNOLIA.BELREBEXDataDataSet.LocoRowList
            Dim table As SYNOLIA.BELREBEXDataDataSet.LocoRowList = GetData()
            SortByName(table)
            Return table
        End Function

        ''' <summary>
        ''' Re-adds the rows in the order of column 3 (the name).
        ''' </summary>
        Private Shared Sub SortByName(ByVal table As DataTable)
            If table.Columns.Count < 4 OrElse table.Rows.Count < 2 Then Return
            Dim sorted() As DataRow = table.Select(String.Empty, "[" & table.Columns(3).ColumnName & "] ASC")
            Dim values As New List(Of Object())
            For Each row As DataRow In sorted
                values.Add(row.ItemArray)
            Next
            table.Rows.Clear()
            For Each item As Object() In values
                table.Rows.Add(item)
            Next
            table.AcceptChanges()
        End Sub

    End Class

End Module
