' The row classes and row-change handlers of DecoderDataSet that none of its generated pieces holds,
' written in the generated pieces' own plain form on the columns that the table classes declare.
Namespace SYNOLIA
Partial Public Class DecoderDataSet

    Public Delegate Sub DecoderRowChangeEventHandler(ByVal sender As Object, ByVal e As DecoderRowChangeEvent)
    Public Delegate Sub InfoRowChangeEventHandler(ByVal sender As Object, ByVal e As InfoRowChangeEvent)
    Public Delegate Sub ManufacturersRowChangeEventHandler(ByVal sender As Object, ByVal e As ManufacturersRowChangeEvent)
    Public Delegate Sub ParamBitRowChangeHandler(ByVal sender As Object, ByVal e As ParamBitRowChangeEvent)
    Public Delegate Sub ParamCommonNamesRowChangeHandler(ByVal sender As Object, ByVal e As ParamCommonNamesRowChangeEvent)
    Public Delegate Sub ParamDisplayTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As ParamDisplayTypesRowChangeEvent)
    Public Delegate Sub ParamGroupsRowChangeEventHandler(ByVal sender As Object, ByVal e As ParamGroupsRowChangeEvent)
    Public Delegate Sub ParamTableRowChangeEventHandler(ByVal sender As Object, ByVal e As ParamTableRowChangeEvent)
    Public Delegate Sub UpdateFilesRowChangeEventHandler(ByVal sender As Object, ByVal e As UpdateFilesRowChangeEvent)

    Partial Public Class ParamDisplayTypesRow
        Inherits Global.System.Data.DataRow

        Private _table As ParamDisplayTypesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,ParamDisplayTypesDataTable)
        End Sub

        Public Property Name() As String
            Get
                Return CType(Me(Me._table.GetNameColumn()),String)
            End Get
            Set
                Me(Me._table.GetNameColumn()) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me._table.GetNameColumn())
        End Function

        Public Sub SetNameNull()
            Me(Me._table.GetNameColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property TypeList() As String
            Get
                Return CType(Me(Me._table.GetTypeListColumn()),String)
            End Get
            Set
                Me(Me._table.GetTypeListColumn()) = value
            End Set
        End Property

        Public Function IsTypeListNull() As Boolean
            Return Me.IsNull(Me._table.GetTypeListColumn())
        End Function

        Public Sub SetTypeListNull()
            Me(Me._table.GetTypeListColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class DecoderTableRow

        Public Property DCC() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsVisibleColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsVisibleColumn()) = value
            End Set
        End Property

        Public Function IsDCCNull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsVisibleColumn())
        End Function

        Public Sub SetDCCNull()
            Me(Me._decoderTable.IsVisibleColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property VersionMajor() As Integer
            Get
                Return CType(Me(Me._decoderTable.ManufacturerIdColumn()),Integer)
            End Get
            Set
                Me(Me._decoderTable.ManufacturerIdColumn()) = value
            End Set
        End Property

        Public Function IsVersionMajorNull() As Boolean
            Return Me.IsNull(Me._decoderTable.ManufacturerIdColumn())
        End Function

        Public Sub SetVersionMajorNull()
            Me(Me._decoderTable.ManufacturerIdColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property VersionMinor() As Integer
            Get
                Return CType(Me(Me._decoderTable.ModelIdColumn()),Integer)
            End Get
            Set
                Me(Me._decoderTable.ModelIdColumn()) = value
            End Set
        End Property

        Public Function IsVersionMinorNull() As Boolean
            Return Me.IsNull(Me._decoderTable.ModelIdColumn())
        End Function

        Public Sub SetVersionMinorNull()
            Me(Me._decoderTable.ModelIdColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property PreferredDataFormat() As String
            Get
                Return CType(Me(Me._decoderTable.CategoryColumn()),String)
            End Get
            Set
                Me(Me._decoderTable.CategoryColumn()) = value
            End Set
        End Property

        Public Function IsPreferredDataFormatNull() As Boolean
            Return Me.IsNull(Me._decoderTable.CategoryColumn())
        End Function

        Public Sub SetPreferredDataFormatNull()
            Me(Me._decoderTable.CategoryColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property FormatMaster() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsSupportedColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsSupportedColumn()) = value
            End Set
        End Property

        Public Function IsFormatMasterNull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsSupportedColumn())
        End Function

        Public Sub SetFormatMasterNull()
            Me(Me._decoderTable.IsSupportedColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property PROGSX1STD() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsCompressedColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsCompressedColumn()) = value
            End Set
        End Property

        Public Function IsPROGSX1STDNull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsCompressedColumn())
        End Function

        Public Sub SetPROGSX1STDNull()
            Me(Me._decoderTable.IsCompressedColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property PROGSX1EXT() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsEncryptedColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsEncryptedColumn()) = value
            End Set
        End Property

        Public Function IsPROGSX1EXTNull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsEncryptedColumn())
        End Function

        Public Sub SetPROGSX1EXTNull()
            Me(Me._decoderTable.IsEncryptedColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property PROGSX1PA() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsSignedColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsSignedColumn()) = value
            End Set
        End Property

        Public Function IsPROGSX1PANull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsSignedColumn())
        End Function

        Public Sub SetPROGSX1PANull()
            Me(Me._decoderTable.IsSignedColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property PROGSX1DCC() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsLockedColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsLockedColumn()) = value
            End Set
        End Property

        Public Function IsPROGSX1DCCNull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsLockedColumn())
        End Function

        Public Sub SetPROGSX1DCCNull()
            Me(Me._decoderTable.IsLockedColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property PROGSX2DCC() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsDefaultColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsDefaultColumn()) = value
            End Set
        End Property

        Public Function IsPROGSX2DCCNull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsDefaultColumn())
        End Function

        Public Sub SetPROGSX2DCCNull()
            Me(Me._decoderTable.IsDefaultColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property PROGSX2PA() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsReadOnlyColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsReadOnlyColumn()) = value
            End Set
        End Property

        Public Function IsPROGSX2PANull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsReadOnlyColumn())
        End Function

        Public Sub SetPROGSX2PANull()
            Me(Me._decoderTable.IsReadOnlyColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property AD() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsBootableColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsBootableColumn()) = value
            End Set
        End Property

        Public Function IsADNull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsBootableColumn())
        End Function

        Public Sub SetADNull()
            Me(Me._decoderTable.IsBootableColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property RELEVANCE() As Integer
            Get
                Return CType(Me(Me._decoderTable.RevisionColumn()),Integer)
            End Get
            Set
                Me(Me._decoderTable.RevisionColumn()) = value
            End Set
        End Property

        Public Function IsRELEVANCENull() As Boolean
            Return Me.IsNull(Me._decoderTable.RevisionColumn())
        End Function

        Public Sub SetRELEVANCENull()
            Me(Me._decoderTable.RevisionColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property SUSI() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsActiveColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsActiveColumn()) = value
            End Set
        End Property

        Public Function IsSUSINull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsActiveColumn())
        End Function

        Public Sub SetSUSINull()
            Me(Me._decoderTable.IsActiveColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property PREDEFINED() As Boolean
            Get
                Return CType(Me(Me._decoderTable.IsPrimaryColumn()),Boolean)
            End Get
            Set
                Me(Me._decoderTable.IsPrimaryColumn()) = value
            End Set
        End Property

        Public Function IsPREDEFINEDNull() As Boolean
            Return Me.IsNull(Me._decoderTable.IsPrimaryColumn())
        End Function

        Public Sub SetPREDEFINEDNull()
            Me(Me._decoderTable.IsPrimaryColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class ParamTableRow
        Inherits Global.System.Data.DataRow

        Private _table As ParamTableDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,ParamTableDataTable)
        End Sub

        Public Property ParentGUID() As Global.System.Guid
            Get
                Return CType(Me(Me._table.GuidColumn()),Global.System.Guid)
            End Get
            Set
                Me(Me._table.GuidColumn()) = value
            End Set
        End Property

        Public Function IsParentGUIDNull() As Boolean
            Return Me.IsNull(Me._table.GuidColumn())
        End Function

        Public Sub SetParentGUIDNull()
            Me(Me._table.GuidColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamID() As Integer
            Get
                Return CType(Me(Me._table.IndexColumn()),Integer)
            End Get
            Set
                Me(Me._table.IndexColumn()) = value
            End Set
        End Property

        Public Function IsParamIDNull() As Boolean
            Return Me.IsNull(Me._table.IndexColumn())
        End Function

        Public Sub SetParamIDNull()
            Me(Me._table.IndexColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamType() As String
            Get
                Return CType(Me(Me._table.NameColumn()),String)
            End Get
            Set
                Me(Me._table.NameColumn()) = value
            End Set
        End Property

        Public Function IsParamTypeNull() As Boolean
            Return Me.IsNull(Me._table.NameColumn())
        End Function

        Public Sub SetParamTypeNull()
            Me(Me._table.NameColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamName() As String
            Get
                Return CType(Me(Me._table.TextColumn()),String)
            End Get
            Set
                Me(Me._table.TextColumn()) = value
            End Set
        End Property

        Public Function IsParamNameNull() As Boolean
            Return Me.IsNull(Me._table.TextColumn())
        End Function

        Public Sub SetParamNameNull()
            Me(Me._table.TextColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamValueMin() As Integer
            Get
                Return CType(Me(Me._table.CountColumn()),Integer)
            End Get
            Set
                Me(Me._table.CountColumn()) = value
            End Set
        End Property

        Public Function IsParamValueMinNull() As Boolean
            Return Me.IsNull(Me._table.CountColumn())
        End Function

        Public Sub SetParamValueMinNull()
            Me(Me._table.CountColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamValueMax() As Integer
            Get
                Return CType(Me(Me._table.SizeColumn()),Integer)
            End Get
            Set
                Me(Me._table.SizeColumn()) = value
            End Set
        End Property

        Public Function IsParamValueMaxNull() As Boolean
            Return Me.IsNull(Me._table.SizeColumn())
        End Function

        Public Sub SetParamValueMaxNull()
            Me(Me._table.SizeColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamValueDefault() As Integer
            Get
                Return CType(Me(Me._table.OrderColumn()),Integer)
            End Get
            Set
                Me(Me._table.OrderColumn()) = value
            End Set
        End Property

        Public Function IsParamValueDefaultNull() As Boolean
            Return Me.IsNull(Me._table.OrderColumn())
        End Function

        Public Sub SetParamValueDefaultNull()
            Me(Me._table.OrderColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamGroup() As String
            Get
                Return CType(Me(Me._table.DescriptionColumn()),String)
            End Get
            Set
                Me(Me._table.DescriptionColumn()) = value
            End Set
        End Property

        Public Function IsParamGroupNull() As Boolean
            Return Me.IsNull(Me._table.DescriptionColumn())
        End Function

        Public Sub SetParamGroupNull()
            Me(Me._table.DescriptionColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamReadOnly() As Boolean
            Get
                Return CType(Me(Me._table.EnabledColumn()),Boolean)
            End Get
            Set
                Me(Me._table.EnabledColumn()) = value
            End Set
        End Property

        Public Function IsParamReadOnlyNull() As Boolean
            Return Me.IsNull(Me._table.EnabledColumn())
        End Function

        Public Sub SetParamReadOnlyNull()
            Me(Me._table.EnabledColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamCommonName() As String
            Get
                Return CType(Me(Me._table.LabelColumn()),String)
            End Get
            Set
                Me(Me._table.LabelColumn()) = value
            End Set
        End Property

        Public Function IsParamCommonNameNull() As Boolean
            Return Me.IsNull(Me._table.LabelColumn())
        End Function

        Public Sub SetParamCommonNameNull()
            Me(Me._table.LabelColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamDisplayType() As String
            Get
                Return CType(Me(Me._table.HintColumn()),String)
            End Get
            Set
                Me(Me._table.HintColumn()) = value
            End Set
        End Property

        Public Function IsParamDisplayTypeNull() As Boolean
            Return Me.IsNull(Me._table.HintColumn())
        End Function

        Public Sub SetParamDisplayTypeNull()
            Me(Me._table.HintColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamDescription() As String
            Get
                Return CType(Me(Me._table.NoteColumn()),String)
            End Get
            Set
                Me(Me._table.NoteColumn()) = value
            End Set
        End Property

        Public Function IsParamDescriptionNull() As Boolean
            Return Me.IsNull(Me._table.NoteColumn())
        End Function

        Public Sub SetParamDescriptionNull()
            Me(Me._table.NoteColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class ManufacturersRow
        Inherits Global.System.Data.DataRow

        Private _table As ManufacturersDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,ManufacturersDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me._table.FirstColumn()),Integer)
            End Get
            Set
                Me(Me._table.FirstColumn()) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me._table.FirstColumn())
        End Function

        Public Sub SetIDNull()
            Me(Me._table.FirstColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Name() As String
            Get
                Return CType(Me(Me._table.SecondColumn()),String)
            End Get
            Set
                Me(Me._table.SecondColumn()) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me._table.SecondColumn())
        End Function

        Public Sub SetNameNull()
            Me(Me._table.SecondColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Flag1() As Boolean
            Get
                Return CType(Me(Me._table.ThirdColumn()),Boolean)
            End Get
            Set
                Me(Me._table.ThirdColumn()) = value
            End Set
        End Property

        Public Function IsFlag1Null() As Boolean
            Return Me.IsNull(Me._table.ThirdColumn())
        End Function

        Public Sub SetFlag1Null()
            Me(Me._table.ThirdColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Flag2() As Boolean
            Get
                Return CType(Me(Me._table.FourthColumn()),Boolean)
            End Get
            Set
                Me(Me._table.FourthColumn()) = value
            End Set
        End Property

        Public Function IsFlag2Null() As Boolean
            Return Me.IsNull(Me._table.FourthColumn())
        End Function

        Public Sub SetFlag2Null()
            Me(Me._table.FourthColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Flag3() As Boolean
            Get
                Return CType(Me(Me._table.FifthColumn()),Boolean)
            End Get
            Set
                Me(Me._table.FifthColumn()) = value
            End Set
        End Property

        Public Function IsFlag3Null() As Boolean
            Return Me.IsNull(Me._table.FifthColumn())
        End Function

        Public Sub SetFlag3Null()
            Me(Me._table.FifthColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Flag4() As Boolean
            Get
                Return CType(Me(Me._table.SixthColumn()),Boolean)
            End Get
            Set
                Me(Me._table.SixthColumn()) = value
            End Set
        End Property

        Public Function IsFlag4Null() As Boolean
            Return Me.IsNull(Me._table.SixthColumn())
        End Function

        Public Sub SetFlag4Null()
            Me(Me._table.SixthColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Flag5() As Boolean
            Get
                Return CType(Me(Me._table.SeventhColumn()),Boolean)
            End Get
            Set
                Me(Me._table.SeventhColumn()) = value
            End Set
        End Property

        Public Function IsFlag5Null() As Boolean
            Return Me.IsNull(Me._table.SeventhColumn())
        End Function

        Public Sub SetFlag5Null()
            Me(Me._table.SeventhColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Flag6() As Boolean
            Get
                Return CType(Me(Me._table.EighthColumn()),Boolean)
            End Get
            Set
                Me(Me._table.EighthColumn()) = value
            End Set
        End Property

        Public Function IsFlag6Null() As Boolean
            Return Me.IsNull(Me._table.EighthColumn())
        End Function

        Public Sub SetFlag6Null()
            Me(Me._table.EighthColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Flag7() As Boolean
            Get
                Return CType(Me(Me._table.NinthColumn()),Boolean)
            End Get
            Set
                Me(Me._table.NinthColumn()) = value
            End Set
        End Property

        Public Function IsFlag7Null() As Boolean
            Return Me.IsNull(Me._table.NinthColumn())
        End Function

        Public Sub SetFlag7Null()
            Me(Me._table.NinthColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class InfoRow
        Inherits Global.System.Data.DataRow

        Private _table As InfoTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,InfoTable)
        End Sub

        Public Property Key() As String
            Get
                Return CType(Me(Me._table.GetKeyColumn()),String)
            End Get
            Set
                Me(Me._table.GetKeyColumn()) = value
            End Set
        End Property

        Public Function IsKeyNull() As Boolean
            Return Me.IsNull(Me._table.GetKeyColumn())
        End Function

        Public Sub SetKeyNull()
            Me(Me._table.GetKeyColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Value() As String
            Get
                Return CType(Me(Me._table.GetValueColumn()),String)
            End Get
            Set
                Me(Me._table.GetValueColumn()) = value
            End Set
        End Property

        Public Function IsValueNull() As Boolean
            Return Me.IsNull(Me._table.GetValueColumn())
        End Function

        Public Sub SetValueNull()
            Me(Me._table.GetValueColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class ParamGroupsRow
        Inherits Global.System.Data.DataRow

        Private _table As ParamGroupsTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,ParamGroupsTable)
        End Sub

        Public Property GroupName() As String
            Get
                Return CType(Me(Me._table.GetGroupNameColumn()),String)
            End Get
            Set
                Me(Me._table.GetGroupNameColumn()) = value
            End Set
        End Property

        Public Function IsGroupNameNull() As Boolean
            Return Me.IsNull(Me._table.GetGroupNameColumn())
        End Function

        Public Sub SetGroupNameNull()
            Me(Me._table.GetGroupNameColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property GroupKey() As String
            Get
                Return CType(Me(Me._table.GetGroupKeyColumn()),String)
            End Get
            Set
                Me(Me._table.GetGroupKeyColumn()) = value
            End Set
        End Property

        Public Function IsGroupKeyNull() As Boolean
            Return Me.IsNull(Me._table.GetGroupKeyColumn())
        End Function

        Public Sub SetGroupKeyNull()
            Me(Me._table.GetGroupKeyColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class ParamBitTableRow
        Inherits Global.System.Data.DataRow

        Private _table As ParamBitTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,ParamBitTable)
        End Sub

        Public Property ParentGUID() As Global.System.Guid
            Get
                Return CType(Me(Me._table.GetBitIndexColumn()),Global.System.Guid)
            End Get
            Set
                Me(Me._table.GetBitIndexColumn()) = value
            End Set
        End Property

        Public Function IsParentGUIDNull() As Boolean
            Return Me.IsNull(Me._table.GetBitIndexColumn())
        End Function

        Public Sub SetParentGUIDNull()
            Me(Me._table.GetBitIndexColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamID() As Integer
            Get
                Return CType(Me(Me._table.GetBitNameColumn()),Integer)
            End Get
            Set
                Me(Me._table.GetBitNameColumn()) = value
            End Set
        End Property

        Public Function IsParamIDNull() As Boolean
            Return Me.IsNull(Me._table.GetBitNameColumn())
        End Function

        Public Sub SetParamIDNull()
            Me(Me._table.GetBitNameColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamType() As String
            Get
                Return CType(Me(Me._table.GetBitValueColumn()),String)
            End Get
            Set
                Me(Me._table.GetBitValueColumn()) = value
            End Set
        End Property

        Public Function IsParamTypeNull() As Boolean
            Return Me.IsNull(Me._table.GetBitValueColumn())
        End Function

        Public Sub SetParamTypeNull()
            Me(Me._table.GetBitValueColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamBitNo() As Integer
            Get
                Return CType(Me(Me._table.GetBitMaskColumn()),Integer)
            End Get
            Set
                Me(Me._table.GetBitMaskColumn()) = value
            End Set
        End Property

        Public Function IsParamBitNoNull() As Boolean
            Return Me.IsNull(Me._table.GetBitMaskColumn())
        End Function

        Public Sub SetParamBitNoNull()
            Me(Me._table.GetBitMaskColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamBitName() As String
            Get
                Return CType(Me(Me._table.GetDescriptionColumn()),String)
            End Get
            Set
                Me(Me._table.GetDescriptionColumn()) = value
            End Set
        End Property

        Public Function IsParamBitNameNull() As Boolean
            Return Me.IsNull(Me._table.GetDescriptionColumn())
        End Function

        Public Sub SetParamBitNameNull()
            Me(Me._table.GetDescriptionColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ParamBitDescription() As String
            Get
                Return CType(Me(Me._table.GetOrderColumn()),String)
            End Get
            Set
                Me(Me._table.GetOrderColumn()) = value
            End Set
        End Property

        Public Function IsParamBitDescriptionNull() As Boolean
            Return Me.IsNull(Me._table.GetOrderColumn())
        End Function

        Public Sub SetParamBitDescriptionNull()
            Me(Me._table.GetOrderColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class ParamCommonNamesRow
        Inherits Global.System.Data.DataRow

        Private _table As ParamCommonNamesTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,ParamCommonNamesTable)
        End Sub

        Public Property Key() As String
            Get
                Return CType(Me(Me._table.GetKeyColumn()),String)
            End Get
            Set
                Me(Me._table.GetKeyColumn()) = value
            End Set
        End Property

        Public Function IsKeyNull() As Boolean
            Return Me.IsNull(Me._table.GetKeyColumn())
        End Function

        Public Sub SetKeyNull()
            Me(Me._table.GetKeyColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property [Alias]() As String
            Get
                Return CType(Me(Me._table.GetAliasColumn()),String)
            End Get
            Set
                Me(Me._table.GetAliasColumn()) = value
            End Set
        End Property

        Public Function IsAliasNull() As Boolean
            Return Me.IsNull(Me._table.GetAliasColumn())
        End Function

        Public Sub SetAliasNull()
            Me(Me._table.GetAliasColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class UpdateFilesRow
        Inherits Global.System.Data.DataRow

        Private _table As UpdateFilesTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,UpdateFilesTable)
        End Sub

        Public Property DecoderID() As Global.System.Guid
            Get
                Return CType(Me(Me._table.DecoderIdColumn()),Global.System.Guid)
            End Get
            Set
                Me(Me._table.DecoderIdColumn()) = value
            End Set
        End Property

        Public Function IsDecoderIDNull() As Boolean
            Return Me.IsNull(Me._table.DecoderIdColumn())
        End Function

        Public Sub SetDecoderIDNull()
            Me(Me._table.DecoderIdColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property FileName() As String
            Get
                Return CType(Me(Me._table.FileNameColumn()),String)
            End Get
            Set
                Me(Me._table.FileNameColumn()) = value
            End Set
        End Property

        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me._table.FileNameColumn())
        End Function

        Public Sub SetFileNameNull()
            Me(Me._table.FileNameColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ManufacturerID() As Integer
            Get
                Return CType(Me(Me._table.ManufacturerIdColumn()),Integer)
            End Get
            Set
                Me(Me._table.ManufacturerIdColumn()) = value
            End Set
        End Property

        Public Function IsManufacturerIDNull() As Boolean
            Return Me.IsNull(Me._table.ManufacturerIdColumn())
        End Function

        Public Sub SetManufacturerIDNull()
            Me(Me._table.ManufacturerIdColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property ModelID() As Integer
            Get
                Return CType(Me(Me._table.ModelIdColumn()),Integer)
            End Get
            Set
                Me(Me._table.ModelIdColumn()) = value
            End Set
        End Property

        Public Function IsModelIDNull() As Boolean
            Return Me.IsNull(Me._table.ModelIdColumn())
        End Function

        Public Sub SetModelIDNull()
            Me(Me._table.ModelIdColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Url() As String
            Get
                Return CType(Me(Me._table.UrlColumn()),String)
            End Get
            Set
                Me(Me._table.UrlColumn()) = value
            End Set
        End Property

        Public Function IsUrlNull() As Boolean
            Return Me.IsNull(Me._table.UrlColumn())
        End Function

        Public Sub SetUrlNull()
            Me(Me._table.UrlColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Hash() As String
            Get
                Return CType(Me(Me._table.HashColumn()),String)
            End Get
            Set
                Me(Me._table.HashColumn()) = value
            End Set
        End Property

        Public Function IsHashNull() As Boolean
            Return Me.IsNull(Me._table.HashColumn())
        End Function

        Public Sub SetHashNull()
            Me(Me._table.HashColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Public Class FailureRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

    End Class

End Class
End Namespace
