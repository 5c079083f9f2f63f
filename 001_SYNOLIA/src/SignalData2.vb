' Stand-in for the signal data library that the signal screens read SignalDataSet from
' (SignalData2.DataReader.GetData gives the data set's XML). The library and its data are not in the
' repository: the reader gives the signal types that SYNOLIA.SignalTypesEditDialog saved
' (Startup.AppDataRoot + "SignalTypes.xml", the file that dialog reads and writes) when there are
' any, else an empty SignalDataSet document, so the screens start with empty signal tables.
Namespace SignalData2
    Public NotInheritable Class DataReader
        Private Sub New()
        End Sub

        Public Shared Function GetData() As IO.StringReader
            Dim fileName As String = Startup.AppDataRoot + "SignalTypes.xml"
            If IO.File.Exists(fileName) Then
                Return New IO.StringReader(IO.File.ReadAllText(fileName))
            End If
            Dim ds As New SYNOLIA.SignalDataSet()
            Return New IO.StringReader(ds.GetXml())
        End Function
    End Class
End Namespace
