Namespace SYNOLIA
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DecoderDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public NotInheritable Class DecoderDataSet
    Inherits Global.System.Data.DataSet
    
    Private _programTable As ManufacturersDataTable
    
    Private _paramTable As DecoderTable
    
    Private _valueTable As ParamCommonNamesTable
    
    Private _paramDisplayTypesTable As ParamDisplayTypesDataTable
    
    Private _scriptTable As ParamGroupsTable
    
    Private _scriptParamTable As ParamBitTable
    
    Private _paramValueTable As ParamTableDataTable
    
    Private _noteTable As InfoTable
    
    Private _changeTable As UpdateFilesTable
    
    Private _paramRelation As Global.System.Data.DataRelation
    
    Private _scriptParamRelation As Global.System.Data.DataRelation
    
    Private _paramTypesRelation As Global.System.Data.DataRelation
    
    Private _changeRelation As Global.System.Data.DataRelation
    
    Private _serializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitializeSchema
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnCollectionChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.BindTables(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnCollectionChanged
            AddHandler Me.GetTables().CollectionChanged, schemaChangedHandler1
            AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CStr(info.GetValue(StringResources.LookupString(1433157416), GetType(String)))
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables(StringResources.LookupString(1433156602))) Is Nothing) Then
                MyBase.Tables.Add(New ManufacturersDataTable(ds.Tables(StringResources.LookupString(1433156602))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433147087))) Is Nothing) Then
                MyBase.Tables.Add(New DecoderTable(ds.Tables(StringResources.LookupString(1433147087))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433156773))) Is Nothing) Then
                MyBase.Tables.Add(New ParamCommonNamesTable(ds.Tables(StringResources.LookupString(1433156773))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433156936))) Is Nothing) Then
                MyBase.Tables.Add(New ParamDisplayTypesDataTable(ds.Tables(StringResources.LookupString(1433156936))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433157095))) Is Nothing) Then
                MyBase.Tables.Add(New ParamGroupsTable(ds.Tables(StringResources.LookupString(1433157095))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433156512))) Is Nothing) Then
                MyBase.Tables.Add(New ParamBitTable(ds.Tables(StringResources.LookupString(1433156512))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433157002))) Is Nothing) Then
                MyBase.Tables.Add(New ParamTableDataTable(ds.Tables(StringResources.LookupString(1433157002))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433156401))) Is Nothing) Then
                MyBase.Tables.Add(New InfoTable(ds.Tables(StringResources.LookupString(1433156401))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433157332))) Is Nothing) Then
                MyBase.Tables.Add(New UpdateFilesTable(ds.Tables(StringResources.LookupString(1433157332))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitializeTables
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnCollectionChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler
    End Sub
    
    Public Function GetProgramTable() As ManufacturersDataTable
        Return Me._programTable
    End Function
    
    Public Function GetParamTable() As DecoderTable
        Return Me._paramTable
    End Function
    
    Public Function GetValueTable() As ParamCommonNamesTable
        Return Me._valueTable
    End Function
    
    Public Function GetParamDisplayTypesTable() As ParamDisplayTypesDataTable
        Return Me._paramDisplayTypesTable
    End Function
    
    Public Function GetScriptTable() As ParamGroupsTable
        Return Me._scriptTable
    End Function
    
    Public Function GetScriptParamTable() As ParamBitTable
        Return Me._scriptParamTable
    End Function
    
    Public Function GetParamValueTable() As ParamTableDataTable
        Return Me._paramValueTable
    End Function
    
    Public Function GetNoteTable() As InfoTable
        Return Me._noteTable
    End Function
    
    Public Function GetChangeTable() As UpdateFilesTable
        Return Me._changeTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._serializationMode
        End Get
        Set
            Me._serializationMode = value
        End Set
    End Property
    
    Public Function GetTables() As Global.System.Data.DataTableCollection
        Return MyBase.Tables
    End Function
    
    Public Function GetRelations() As Global.System.Data.DataRelationCollection
        Return MyBase.Relations
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitializeSchema
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DecoderDataSet = CType(MyBase.Clone,DecoderDataSet)
        cln.InitializeTables
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables(StringResources.LookupString(1433156602))) Is Nothing) Then
                MyBase.Tables.Add(New ManufacturersDataTable(ds.Tables(StringResources.LookupString(1433156602))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433147087))) Is Nothing) Then
                MyBase.Tables.Add(New DecoderTable(ds.Tables(StringResources.LookupString(1433147087))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433156773))) Is Nothing) Then
                MyBase.Tables.Add(New ParamCommonNamesTable(ds.Tables(StringResources.LookupString(1433156773))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433156936))) Is Nothing) Then
                MyBase.Tables.Add(New ParamDisplayTypesDataTable(ds.Tables(StringResources.LookupString(1433156936))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433157095))) Is Nothing) Then
                MyBase.Tables.Add(New ParamGroupsTable(ds.Tables(StringResources.LookupString(1433157095))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433156512))) Is Nothing) Then
                MyBase.Tables.Add(New ParamBitTable(ds.Tables(StringResources.LookupString(1433156512))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433157002))) Is Nothing) Then
                MyBase.Tables.Add(New ParamTableDataTable(ds.Tables(StringResources.LookupString(1433157002))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433156401))) Is Nothing) Then
                MyBase.Tables.Add(New InfoTable(ds.Tables(StringResources.LookupString(1433156401))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433157332))) Is Nothing) Then
                MyBase.Tables.Add(New UpdateFilesTable(ds.Tables(StringResources.LookupString(1433157332))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitializeTables
        Else
            Me.ReadXml(reader)
            Me.InitializeTables
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Sub InitializeTables()
        Me.BindTables(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Sub BindTables(ByVal initTable As Boolean)
        Me._programTable = CType(MyBase.Tables(StringResources.LookupString(1433156602)),ManufacturersDataTable)
        If (initTable = true) Then
            If (Not (Me._programTable) Is Nothing) Then
                Me._programTable.InitVars
            End If
        End If
        Me._paramTable = CType(MyBase.Tables(StringResources.LookupString(1433147087)),DecoderTable)
        If (initTable = true) Then
            If (Not (Me._paramTable) Is Nothing) Then
                Me._paramTable.InitColumns
            End If
        End If
        Me._valueTable = CType(MyBase.Tables(StringResources.LookupString(1433156773)),ParamCommonNamesTable)
        If (initTable = true) Then
            If (Not (Me._valueTable) Is Nothing) Then
                Me._valueTable.InitVars
            End If
        End If
        Me._paramDisplayTypesTable = CType(MyBase.Tables(StringResources.LookupString(1433156936)),ParamDisplayTypesDataTable)
        If (initTable = true) Then
            If (Not (Me._paramDisplayTypesTable) Is Nothing) Then
                Me._paramDisplayTypesTable.BindColumns
            End If
        End If
        Me._scriptTable = CType(MyBase.Tables(StringResources.LookupString(1433157095)),ParamGroupsTable)
        If (initTable = true) Then
            If (Not (Me._scriptTable) Is Nothing) Then
                Me._scriptTable.InitVars
            End If
        End If
        Me._scriptParamTable = CType(MyBase.Tables(StringResources.LookupString(1433156512)),ParamBitTable)
        If (initTable = true) Then
            If (Not (Me._scriptParamTable) Is Nothing) Then
                Me._scriptParamTable.InitVars
            End If
        End If
        Me._paramValueTable = CType(MyBase.Tables(StringResources.LookupString(1433157002)),ParamTableDataTable)
        If (initTable = true) Then
            If (Not (Me._paramValueTable) Is Nothing) Then
                Me._paramValueTable.BindColumns
            End If
        End If
        Me._noteTable = CType(MyBase.Tables(StringResources.LookupString(1433156401)),InfoTable)
        If (initTable = true) Then
            If (Not (Me._noteTable) Is Nothing) Then
                Me._noteTable.InitVars
            End If
        End If
        Me._changeTable = CType(MyBase.Tables(StringResources.LookupString(1433157332)),UpdateFilesTable)
        If (initTable = true) Then
            If (Not (Me._changeTable) Is Nothing) Then
                Me._changeTable.InitColumns
            End If
        End If
        Me._paramRelation = Me.GetRelations()(StringResources.LookupString(1433156430))
        Me._scriptParamRelation = Me.GetRelations()(StringResources.LookupString(1433156807))
        Me._paramTypesRelation = Me.GetRelations()(StringResources.LookupString(1433156242))
        Me._changeRelation = Me.GetRelations()(StringResources.LookupString(1433156432))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitializeSchema()
        Me.DataSetName = StringResources.LookupString(1433157432)
        Me.Prefix = ""
        Me.Namespace = StringResources.LookupString(1433157379)
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me._programTable = New ManufacturersDataTable()
        MyBase.Tables.Add(Me._programTable)
        Me._paramTable = New DecoderTable()
        MyBase.Tables.Add(Me._paramTable)
        Me._valueTable = New ParamCommonNamesTable()
        MyBase.Tables.Add(Me._valueTable)
        Me._paramDisplayTypesTable = New ParamDisplayTypesDataTable()
        MyBase.Tables.Add(Me._paramDisplayTypesTable)
        Me._scriptTable = New ParamGroupsTable()
        MyBase.Tables.Add(Me._scriptTable)
        Me._scriptParamTable = New ParamBitTable()
        MyBase.Tables.Add(Me._scriptParamTable)
        Me._paramValueTable = New ParamTableDataTable()
        MyBase.Tables.Add(Me._paramValueTable)
        Me._noteTable = New InfoTable()
        MyBase.Tables.Add(Me._noteTable)
        Me._changeTable = New UpdateFilesTable()
        MyBase.Tables.Add(Me._changeTable)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint(StringResources.LookupString(1433157623), New Global.System.Data.DataColumn() {Me._valueTable.GetKeyColumn}, New Global.System.Data.DataColumn() {Me._paramValueTable.LabelColumn})
        Me._paramValueTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint(StringResources.LookupString(1433157586), New Global.System.Data.DataColumn() {Me._paramDisplayTypesTable.GetNameColumn}, New Global.System.Data.DataColumn() {Me._paramValueTable.HintColumn})
        Me._paramValueTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint(StringResources.LookupString(1433157516), New Global.System.Data.DataColumn() {Me._scriptTable.GetGroupNameColumn}, New Global.System.Data.DataColumn() {Me._paramValueTable.DescriptionColumn})
        Me._paramValueTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me._paramRelation = New Global.System.Data.DataRelation(StringResources.LookupString(1433156430), New Global.System.Data.DataColumn() {Me._paramTable.IdColumn}, New Global.System.Data.DataColumn() {Me._paramValueTable.GuidColumn}, false)
        Me.GetRelations().Add(Me._paramRelation)
        Me._scriptParamRelation = New Global.System.Data.DataRelation(StringResources.LookupString(1433156807), New Global.System.Data.DataColumn() {Me._paramValueTable.GuidColumn, Me._paramValueTable.IndexColumn, Me._paramValueTable.NameColumn}, New Global.System.Data.DataColumn() {Me._scriptParamTable.GetBitIndexColumn, Me._scriptParamTable.GetBitNameColumn, Me._scriptParamTable.GetBitValueColumn}, false)
        Me.GetRelations().Add(Me._scriptParamRelation)
        Me._paramTypesRelation = New Global.System.Data.DataRelation(StringResources.LookupString(1433156242), New Global.System.Data.DataColumn() {Me._programTable.FirstColumn}, New Global.System.Data.DataColumn() {Me._paramTable.SlotColumn}, false)
        Me.GetRelations().Add(Me._paramTypesRelation)
        Me._changeRelation = New Global.System.Data.DataRelation(StringResources.LookupString(1433156432), New Global.System.Data.DataColumn() {Me._paramTable.IdColumn}, New Global.System.Data.DataColumn() {Me._changeTable.DecoderIdColumn}, false)
        Me.GetRelations().Add(Me._changeRelation)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot5() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot6() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot7() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot8() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSlot9() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub OnCollectionChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitializeTables
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DecoderDataSet = New DecoderDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class ParamDisplayTypesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParamDisplayTypesRow)
        
        Private _nameColumn As Global.System.Data.DataColumn
        
        Private _typeListColumn As Global.System.Data.DataColumn
        
        Private _paramDisplayTypesRowChanging As ParamDisplayTypesRowChangeEventHandler
        
        Private _rowChangedHandlers As ParamDisplayTypesRowChangeEventHandler
        
        Private _paramDisplayTypesRowDeleting As ParamDisplayTypesRowChangeEventHandler
        
        Private _paramDisplayTypesRowDeleted As ParamDisplayTypesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433156936)
            Me.BeginInit
            Me.InitializeColumns
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.BindColumns
        End Sub
        
        Public Function GetNameColumn() As Global.System.Data.DataColumn
            Return Me._nameColumn
        End Function
        
        Public Function GetTypeListColumn() As Global.System.Data.DataColumn
            Return Me._typeListColumn
        End Function
        
        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetRowAt(ByVal index As Integer) As ParamDisplayTypesRow
            Return CType(Me.Rows(index),ParamDisplayTypesRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChanging(ByVal handler As ParamDisplayTypesRowChangeEventHandler)
            Me._paramDisplayTypesRowChanging = CType(Global.System.Delegate.Combine(Me._paramDisplayTypesRowChanging, handler),ParamDisplayTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChanging(ByVal handler As ParamDisplayTypesRowChangeEventHandler)
            Me._paramDisplayTypesRowChanging = CType(Global.System.Delegate.Remove(Me._paramDisplayTypesRowChanging, handler),ParamDisplayTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChanged(ByVal handler As ParamDisplayTypesRowChangeEventHandler)
            Me._rowChangedHandlers = CType(Global.System.Delegate.Combine(Me._rowChangedHandlers, handler),ParamDisplayTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChanged(ByVal handler As ParamDisplayTypesRowChangeEventHandler)
            Me._rowChangedHandlers = CType(Global.System.Delegate.Remove(Me._rowChangedHandlers, handler),ParamDisplayTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeleting(ByVal handler As ParamDisplayTypesRowChangeEventHandler)
            Me._paramDisplayTypesRowDeleting = CType(Global.System.Delegate.Combine(Me._paramDisplayTypesRowDeleting, handler),ParamDisplayTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeleting(ByVal handler As ParamDisplayTypesRowChangeEventHandler)
            Me._paramDisplayTypesRowDeleting = CType(Global.System.Delegate.Remove(Me._paramDisplayTypesRowDeleting, handler),ParamDisplayTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeleted(ByVal handler As ParamDisplayTypesRowChangeEventHandler)
            Me._paramDisplayTypesRowDeleted = CType(Global.System.Delegate.Combine(Me._paramDisplayTypesRowDeleted, handler),ParamDisplayTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeleted(ByVal handler As ParamDisplayTypesRowChangeEventHandler)
            Me._paramDisplayTypesRowDeleted = CType(Global.System.Delegate.Remove(Me._paramDisplayTypesRowDeleted, handler),ParamDisplayTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddRow(ByVal row As ParamDisplayTypesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddRowFromValues(ByVal name As String, ByVal typeList As String) As ParamDisplayTypesRow
            Dim rowParamDisplayTypesRow As ParamDisplayTypesRow = CType(Me.NewRow,ParamDisplayTypesRow)
            Dim columnValuesArray() As Object = New Object() {name, typeList}
            rowParamDisplayTypesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParamDisplayTypesRow)
            Return rowParamDisplayTypesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindRowByName(ByVal name As String) As ParamDisplayTypesRow
            Return CType(Me.Rows.Find(New Object() {name}),ParamDisplayTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParamDisplayTypesDataTable = CType(MyBase.Clone,ParamDisplayTypesDataTable)
            cln.BindColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParamDisplayTypesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub BindColumns()
            Me._nameColumn = MyBase.Columns(StringResources.LookupString(1433156944))
            Me._typeListColumn = MyBase.Columns(StringResources.LookupString(1433156926))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitializeColumns()
            Me._nameColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156944), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._nameColumn)
            Me._typeListColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156926), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._typeListColumn)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResources.LookupString(1433156155), New Global.System.Data.DataColumn() {Me._nameColumn}, true))
            Me._nameColumn.AllowDBNull = false
            Me._nameColumn.Unique = true
            Me._nameColumn.MaxLength = 100
            Me._typeListColumn.AllowDBNull = false
            Me._typeListColumn.MaxLength = 1024
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewParamDisplayTypesRow() As ParamDisplayTypesRow
            Return CType(Me.NewRow,ParamDisplayTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParamDisplayTypesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParamDisplayTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChangedHandlers) Is Nothing) Then
                Me._rowChangedHandlers.Invoke(Me, New ParamDisplayTypesRowChangeEvent(CType(e.Row,ParamDisplayTypesRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
End Namespace
