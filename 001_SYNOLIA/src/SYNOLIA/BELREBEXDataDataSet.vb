''' <summary>
''' The data set of BELREBEXData.sdf, which the screens, the device layer and the adapters name and no
''' file defines. Each table stands under the name that its callers use; where the files show a
''' table's columns in plain text (the SQL of BelrebexDataTableAdapter, BelrebexDataTableAdapter2 and
''' BelrebexDataTableAdapter3, the names the loco screens bind to), the table declares them; the
''' other tables take their columns from the database when they are filled.
''' </summary>
Namespace SYNOLIA
Partial Public Class BELREBEXDataDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>A table of this data set: rows are plain DataRows, reached by column name.</summary>
    Public Class BelrebexTable
        Inherits Global.System.Data.TypedTableBase(Of Global.System.Data.DataRow)

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal name As String)
            MyBase.New()
            Me.TableName = name
        End Sub

        Public Sub New(ByVal name As String, ByVal ParamArray columns As Object())
            MyBase.New()
            Me.TableName = name
            For i As Integer = 0 To columns.Length - 2 Step 2
                Me.Columns.Add(CStr(columns(i)), CType(columns(i + 1), Global.System.Type))
            Next
        End Sub

        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function

        Public Function GetRowAt(ByVal index As Integer) As Global.System.Data.DataRow
            Return Me.Rows(index)
        End Function
    End Class

    ''' <summary>Table qc of BelrebexDataTableAdapter.</summary>
    Public Class BELREBEXDataTable
        Inherits BelrebexTable

        Public Sub New()
            MyBase.New("qc", "ID", GetType(Short), "Name", GetType(Integer))
        End Sub
    End Class

    ''' <summary>Table QRInfo of BelrebexDataTableAdapter3.</summary>
    Public Class qr
        Inherits BelrebexTable

        Public Sub New()
            MyBase.New("qr", "ID", GetType(Decimal), "Name", GetType(String), "InvalidPrefix", GetType(Boolean), "InvalidSuffix", GetType(String), "InvalidZero", GetType(Boolean))
        End Sub
    End Class

    ''' <summary>The table of RecordTableAdapter; its columns come from the database.</summary>
    Public Class COMPORTDataTable
        Inherits BelrebexTable

        Public Sub New()
            MyBase.New("COMPORT")
        End Sub
    End Class

    ''' <summary>The loco bus list that the device layer reads by column position.</summary>
    Public Class LocoRowList
        Inherits BelrebexTable

        Public Sub New()
            MyBase.New("LocoRowList")
        End Sub
    End Class

    Private ReadOnly _qc As New BELREBEXDataTable()
    Private ReadOnly _qr As New qr()
    Private ReadOnly _comPort As New COMPORTDataTable()
    Private ReadOnly _locoBus As New LocoRowList()
    Private ReadOnly _busMapper As New BelrebexTable("BusMapper", "Bus", GetType(Integer), "WP", GetType(Boolean), "VDD", GetType(Boolean), "VDDQ", GetType(Boolean), "VPP", GetType(Boolean), "WSS", GetType(Boolean), "WPWR", GetType(Boolean), "Relay", GetType(Boolean), "Temperature", GetType(Boolean))
    Private ReadOnly _translater As New BelrebexTable("Translater")
    Private ReadOnly _switchBoard As New BelrebexTable("SwitchBoard", "Source", GetType(Integer), "Destination", GetType(Byte))
    ' Columns under the names the screens read them by (hidden strings), in the order of the schema script's columns.
    Private ReadOnly _opModeNames As New BelrebexTable("OPMODENames", StringResources.LookupString(1433148666), GetType(Integer))
    ' The loco's decoder table stands under the name that the decoder page and the detect dialog bind it by.
    Private ReadOnly _locoDecoder As New BelrebexTable(StringResources.LookupString(1433166887), StringResources.LookupString(1433146161), GetType(Integer), StringResources.LookupString(1433167307), GetType(Guid), StringResources.LookupString(1433143339), GetType(Integer), StringResources.LookupString(1433143350), GetType(Integer), StringResources.LookupString(1433143303), GetType(Integer), StringResources.LookupString(1433143316), GetType(Integer))
    Private ReadOnly _locoValue As New BelrebexTable("LocoValue", StringResources.LookupString(1433146161), GetType(Integer), StringResources.LookupString(1433156510), GetType(String), StringResources.LookupString(1433156492), GetType(Integer), StringResources.LookupString(1433174047), GetType(Integer))
    Private ReadOnly _locoData As New BelrebexTable("LocoData")
    Private ReadOnly _locoUserData As New BelrebexTable("LocoUserData", "ID_LOCO", GetType(Integer), "OBJ_NAME", GetType(String), "VALUE", GetType(String))
    Private ReadOnly _locoClass As New BelrebexTable("LocoClass")
    Private ReadOnly _locoFuncClass As New BelrebexTable("LocoFuncClass")
    Private ReadOnly _locoFuncDesc As New BelrebexTable("LocoFuncDesc")
    Private ReadOnly _funcTemplate As New BelrebexTable("FuncTemplate")
    Private ReadOnly _locoDataPicture As New BelrebexTable("LocoDataPicture")
    Private ReadOnly _lsoMechanicsType As New BelrebexTable("LsoMechanicsType")
    Private ReadOnly _lsoDiagrams As New BelrebexTable("LsoDIAGRAMS")
    Private ReadOnly _lsoPowerSourceType As New BelrebexTable("LsoPowerSourceType")
    Private ReadOnly _locoUserFiles As New BelrebexTable("LocoUserFiles", "Loco_Attachment_fkLoco_SyID", GetType(Integer), "Attachment_Filename", GetType(String), "Attachment_Original_Path", GetType(String))
    Private ReadOnly _locoPictures As New BelrebexTable("LocoPictures", "locomotive_id", GetType(Integer), "picture_notes", GetType(String), "picture_file_name", GetType(String))

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "BELREBEXDataDataSet"
        _locoPictures.PrimaryKey = New Global.System.Data.DataColumn() {_locoPictures.Columns(0), _locoPictures.Columns(2)}
        _locoUserData.PrimaryKey = New Global.System.Data.DataColumn() {_locoUserData.Columns(0), _locoUserData.Columns(1)}
        _locoUserFiles.PrimaryKey = New Global.System.Data.DataColumn() {_locoUserFiles.Columns(0), _locoUserFiles.Columns(1)}
        For Each table As Global.System.Data.DataTable In New Global.System.Data.DataTable() {_qc, _qr, _comPort, _locoBus, _busMapper, _translater, _switchBoard, _opModeNames, _locoDecoder, _locoValue, _locoData, _locoUserData, _locoClass, _locoFuncClass, _locoFuncDesc, _funcTemplate, _locoDataPicture, _lsoMechanicsType, _lsoDiagrams, _lsoPowerSourceType, _locoUserFiles, _locoPictures}
            Me.Tables.Add(table)
        Next
    End Sub

    Public ReadOnly Property qc() As BELREBEXDataTable
        Get
            Return _qc
        End Get
    End Property

    Public ReadOnly Property QRInfo() As qr
        Get
            Return _qr
        End Get
    End Property

    Public ReadOnly Property COMPORT() As COMPORTDataTable
        Get
            Return _comPort
        End Get
    End Property

    Public Function GetLocoBus() As LocoRowList
        Return _locoBus
    End Function

    Public ReadOnly Property BusMapper() As BelrebexTable
        Get
            Return _busMapper
        End Get
    End Property

    Public ReadOnly Property Translater() As BelrebexTable
        Get
            Return _translater
        End Get
    End Property

    Public ReadOnly Property SwitchBoard() As BelrebexTable
        Get
            Return _switchBoard
        End Get
    End Property

    Public ReadOnly Property OPMODENames() As BelrebexTable
        Get
            Return _opModeNames
        End Get
    End Property

    Public ReadOnly Property LocoDecoder() As BelrebexTable
        Get
            Return _locoDecoder
        End Get
    End Property

    Public ReadOnly Property LocoValue() As BelrebexTable
        Get
            Return _locoValue
        End Get
    End Property

    Public ReadOnly Property LocoData() As BelrebexTable
        Get
            Return _locoData
        End Get
    End Property

    Public ReadOnly Property LocoUserData() As BelrebexTable
        Get
            Return _locoUserData
        End Get
    End Property

    Public ReadOnly Property LocoClass() As BelrebexTable
        Get
            Return _locoClass
        End Get
    End Property

    Public ReadOnly Property LocoFuncClass() As BelrebexTable
        Get
            Return _locoFuncClass
        End Get
    End Property

    Public ReadOnly Property LocoFuncDesc() As BelrebexTable
        Get
            Return _locoFuncDesc
        End Get
    End Property

    Public ReadOnly Property FuncTemplate() As BelrebexTable
        Get
            Return _funcTemplate
        End Get
    End Property

    Public ReadOnly Property LocoDataPicture() As BelrebexTable
        Get
            Return _locoDataPicture
        End Get
    End Property

    ' The loco record saves its status, class and owner rows under these three names (LocoDataForm.4.vb:236-238,
    ' after EndEdit on the LocoUserData, LocoClass and LocoFuncClass sources).
    Public ReadOnly Property LsoMechanicsType() As BelrebexTable
        Get
            Return _locoUserData
        End Get
    End Property

    Public ReadOnly Property LsoDIAGRAMS() As BelrebexTable
        Get
            Return _locoClass
        End Get
    End Property

    Public ReadOnly Property LsoPowerSourceType() As BelrebexTable
        Get
            Return _locoFuncClass
        End Get
    End Property

    Public ReadOnly Property LocoUserFiles() As BelrebexTable
        Get
            Return _locoUserFiles
        End Get
    End Property

    Public ReadOnly Property LocoPictures() As BelrebexTable
        Get
            Return _locoPictures
        End Get
    End Property

    Public ReadOnly Property Shadow() As BelrebexTable
        Get
            Return _locoUserData
        End Get
    End Property

    Public Function GetSettingsTable() As BelrebexTable
        Return _locoUserData
    End Function

    Public Function GetDevicesTable() As BelrebexTable
        Return _locoUserData
    End Function

    Public Function GetUnitsTable() As BelrebexTable
        Return _locoDecoder
    End Function

    Public Function msm() As BelrebexTable
        Return _locoUserData
    End Function

    Public Function msn() As BelrebexTable
        Return _locoDecoder
    End Function

    Public Function GetLoaderTable() As BelrebexTable
        Return _locoDecoder
    End Function

    Public Function GetConfigTable() As BelrebexTable
        Return _locoUserData
    End Function

    Public Function GetColorTable() As BelrebexTable
        Return _locoValue
    End Function

    Public Function msc() As BelrebexTable
        Return _opModeNames
    End Function

    Public Function GetLevelTable() As BelrebexTable
        Return _locoValue
    End Function

    Public Function mso() As BelrebexTable
        Return _locoValue
    End Function
End Class
End Namespace

Namespace LocoData
    ''' <summary>
    ''' BelrebexDataTableAdapter2 names the data set under the LocoData namespace, with its table
    ''' VinList as BelrebexDataTable (a name that in SYNOLIA's data set is the table qc).
    ''' </summary>
    Public Class BELREBEXDataDataSet
        Inherits Global.SYNOLIA.BELREBEXDataDataSet

        ''' <summary>Table VinList of BelrebexDataTableAdapter2.</summary>
        Public Shadows Class BelrebexDataTable
            Inherits Global.SYNOLIA.BELREBEXDataDataSet.BelrebexTable

            Public Sub New()
                MyBase.New("VinList", "AutoID", GetType(Integer), "snID", GetType(Integer), "TimeStamp", GetType(Date), "ControlUnit", GetType(Short), "Channel", GetType(Integer), "Label", GetType(String))
            End Sub
        End Class

        Private ReadOnly _vinList As New BelrebexDataTable()

        Public Sub New()
            MyBase.New()
            Me.Tables.Add(_vinList)
        End Sub

        Public ReadOnly Property VinList() As BelrebexDataTable
            Get
                Return _vinList
            End Get
        End Property
    End Class
End Namespace
