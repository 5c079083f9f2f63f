Option Strict Off
Option Explicit On

Namespace SYNOLIA
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("SignalDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public NotInheritable Class SignalDataSet
    Inherits Global.System.Data.DataSet
    
    Private _hardwareEffectPinsTable As HardwareSignalTypesDataTable
    
    Private _softSignalPinsTable As SoftSignalTypesDataTable
    
    Private _softSignalPins As SoftSignalPinsDataTable
    
    Private _softSignalValues As SoftSignalValuesDataTable
    
    Private _hardwareSignalPins As HardwareSignalPinsDataTable
    
    Private _railways As RailwaysTable
    
    Private _hardwareEffectTypes As HardwareEffectTypesDataTable
    
    Private _hardwareEffectPins As HardwareEffectPinsTable
    
    Private _simpleProgTypes As SimpleProgTypesDataTable
    
    Private _relation1 As Global.System.Data.DataRelation
    
    Private _relation2 As Global.System.Data.DataRelation
    
    Private _relation3 As Global.System.Data.DataRelation
    
    Private _relation4 As Global.System.Data.DataRelation
    
    Private _relation5 As Global.System.Data.DataRelation
    
    Private _relation6 As Global.System.Data.DataRelation
    
    Private _relation7 As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitializeSchema
        Dim handler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnCollectionChanged
        AddHandler MyBase.Tables.CollectionChanged, handler
        AddHandler MyBase.Relations.CollectionChanged, handler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.BindTables(false)
            Dim handler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnCollectionChanged
            AddHandler Me.GetTables.CollectionChanged, handler1
            AddHandler Me.GetRelations.CollectionChanged, handler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue(StringResources.LookupString(1433157416), GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables(StringResources.LookupString(1433249107))) Is Nothing) Then
                MyBase.Tables.Add(New HardwareSignalTypesDataTable(ds.Tables(StringResources.LookupString(1433249107))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249702))) Is Nothing) Then
                MyBase.Tables.Add(New SoftSignalTypesDataTable(ds.Tables(StringResources.LookupString(1433249702))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249648))) Is Nothing) Then
                MyBase.Tables.Add(New SoftSignalPinsDataTable(ds.Tables(StringResources.LookupString(1433249648))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249855))) Is Nothing) Then
                MyBase.Tables.Add(New SoftSignalValuesDataTable(ds.Tables(StringResources.LookupString(1433249855))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433248997))) Is Nothing) Then
                MyBase.Tables.Add(New HardwareSignalPinsDataTable(ds.Tables(StringResources.LookupString(1433248997))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249323))) Is Nothing) Then
                MyBase.Tables.Add(New RailwaysTable(ds.Tables(StringResources.LookupString(1433249323))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433248876))) Is Nothing) Then
                MyBase.Tables.Add(New HardwareEffectTypesDataTable(ds.Tables(StringResources.LookupString(1433248876))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433248447))) Is Nothing) Then
                MyBase.Tables.Add(New HardwareEffectPinsTable(ds.Tables(StringResources.LookupString(1433248447))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249506))) Is Nothing) Then
                MyBase.Tables.Add(New SimpleProgTypesDataTable(ds.Tables(StringResources.LookupString(1433249506))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitializeTableReferences
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim handler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnCollectionChanged
        AddHandler MyBase.Tables.CollectionChanged, handler
        AddHandler Me.GetRelations.CollectionChanged, handler
    End Sub
    
    Public Function GetHardwareEffectPinsTable() As HardwareSignalTypesDataTable
        Return Me._hardwareEffectPinsTable
    End Function
    
    Public Function GetSoftSignalPinsTable() As SoftSignalTypesDataTable
        Return Me._softSignalPinsTable
    End Function
    
    Public Function GetSoftSignalPins() As SoftSignalPinsDataTable
        Return Me._softSignalPins
    End Function
    
    Public Function GetSoftSignalValues() As SoftSignalValuesDataTable
        Return Me._softSignalValues
    End Function
    
    Public Function GetHardwareSignalPins() As HardwareSignalPinsDataTable
        Return Me._hardwareSignalPins
    End Function
    
    Public Function GetRailways() As RailwaysTable
        Return Me._railways
    End Function
    
    Public Function GetHardwareEffectTypes() As HardwareEffectTypesDataTable
        Return Me._hardwareEffectTypes
    End Function
    
    Public Function GetHardwareEffectPins() As HardwareEffectPinsTable
        Return Me._hardwareEffectPins
    End Function
    
    Public Function GetSimpleProgTypes() As SimpleProgTypesDataTable
        Return Me._simpleProgTypes
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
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
        Dim cln As SignalDataSet = CType(MyBase.Clone,SignalDataSet)
        cln.InitializeTableReferences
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
            If (Not (ds.Tables(StringResources.LookupString(1433249107))) Is Nothing) Then
                MyBase.Tables.Add(New HardwareSignalTypesDataTable(ds.Tables(StringResources.LookupString(1433249107))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249702))) Is Nothing) Then
                MyBase.Tables.Add(New SoftSignalTypesDataTable(ds.Tables(StringResources.LookupString(1433249702))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249648))) Is Nothing) Then
                MyBase.Tables.Add(New SoftSignalPinsDataTable(ds.Tables(StringResources.LookupString(1433249648))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249855))) Is Nothing) Then
                MyBase.Tables.Add(New SoftSignalValuesDataTable(ds.Tables(StringResources.LookupString(1433249855))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433248997))) Is Nothing) Then
                MyBase.Tables.Add(New HardwareSignalPinsDataTable(ds.Tables(StringResources.LookupString(1433248997))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249323))) Is Nothing) Then
                MyBase.Tables.Add(New RailwaysTable(ds.Tables(StringResources.LookupString(1433249323))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433248876))) Is Nothing) Then
                MyBase.Tables.Add(New HardwareEffectTypesDataTable(ds.Tables(StringResources.LookupString(1433248876))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433248447))) Is Nothing) Then
                MyBase.Tables.Add(New HardwareEffectPinsTable(ds.Tables(StringResources.LookupString(1433248447))))
            End If
            If (Not (ds.Tables(StringResources.LookupString(1433249506))) Is Nothing) Then
                MyBase.Tables.Add(New SimpleProgTypesDataTable(ds.Tables(StringResources.LookupString(1433249506))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitializeTableReferences
        Else
            Me.ReadXml(reader)
            Me.InitializeTableReferences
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
    Friend Overloads Sub InitializeTableReferences()
        Me.BindTables(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub BindTables(ByVal initTable As Boolean)
        Me._hardwareEffectPinsTable = CType(MyBase.Tables(StringResources.LookupString(1433249107)),HardwareSignalTypesDataTable)
        If (initTable = true) Then
            If (Not (Me._hardwareEffectPinsTable) Is Nothing) Then
                Me._hardwareEffectPinsTable.InitVars
            End If
        End If
        Me._softSignalPinsTable = CType(MyBase.Tables(StringResources.LookupString(1433249702)),SoftSignalTypesDataTable)
        If (initTable = true) Then
            If (Not (Me._softSignalPinsTable) Is Nothing) Then
                Me._softSignalPinsTable.AssignColumns
            End If
        End If
        Me._softSignalPins = CType(MyBase.Tables(StringResources.LookupString(1433249648)),SoftSignalPinsDataTable)
        If (initTable = true) Then
            If (Not (Me._softSignalPins) Is Nothing) Then
                Me._softSignalPins.BindSoftSignalPinsColumns
            End If
        End If
        Me._softSignalValues = CType(MyBase.Tables(StringResources.LookupString(1433249855)),SoftSignalValuesDataTable)
        If (initTable = true) Then
            If (Not (Me._softSignalValues) Is Nothing) Then
                Me._softSignalValues.InitVars
            End If
        End If
        Me._hardwareSignalPins = CType(MyBase.Tables(StringResources.LookupString(1433248997)),HardwareSignalPinsDataTable)
        If (initTable = true) Then
            If (Not (Me._hardwareSignalPins) Is Nothing) Then
                Me._hardwareSignalPins.InitVars
            End If
        End If
        Me._railways = CType(MyBase.Tables(StringResources.LookupString(1433249323)),RailwaysTable)
        If (initTable = true) Then
            If (Not (Me._railways) Is Nothing) Then
                Me._railways.BindRailwayColumns
            End If
        End If
        Me._hardwareEffectTypes = CType(MyBase.Tables(StringResources.LookupString(1433248876)),HardwareEffectTypesDataTable)
        If (initTable = true) Then
            If (Not (Me._hardwareEffectTypes) Is Nothing) Then
                Me._hardwareEffectTypes.InitColumns
            End If
        End If
        Me._hardwareEffectPins = CType(MyBase.Tables(StringResources.LookupString(1433248447)),HardwareEffectPinsTable)
        If (initTable = true) Then
            If (Not (Me._hardwareEffectPins) Is Nothing) Then
                Me._hardwareEffectPins.AssignColumns
            End If
        End If
        Me._simpleProgTypes = CType(MyBase.Tables(StringResources.LookupString(1433249506)),SimpleProgTypesDataTable)
        If (initTable = true) Then
            If (Not (Me._simpleProgTypes) Is Nothing) Then
                Me._simpleProgTypes.InitColumns
            End If
        End If
        Me._relation1 = Me.GetRelations(StringResources.LookupString(1433249284))
        Me._relation2 = Me.GetRelations(StringResources.LookupString(1433249741))
        Me._relation3 = Me.GetRelations(StringResources.LookupString(1433249860))
        Me._relation4 = Me.GetRelations(StringResources.LookupString(1433249120))
        Me._relation5 = Me.GetRelations(StringResources.LookupString(1433248697))
        Me._relation6 = Me.GetRelations(StringResources.LookupString(1433249397))
        Me._relation7 = Me.GetRelations(StringResources.LookupString(1433249152))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitializeSchema()
        Me.DataSetName = StringResources.LookupString(1433250024)
        Me.Prefix = ""
        Me.Namespace = StringResources.LookupString(1433250036)
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me._hardwareEffectPinsTable = New HardwareSignalTypesDataTable()
        MyBase.Tables.Add(Me._hardwareEffectPinsTable)
        Me._softSignalPinsTable = New SoftSignalTypesDataTable()
        MyBase.Tables.Add(Me._softSignalPinsTable)
        Me._softSignalPins = New SoftSignalPinsDataTable()
        MyBase.Tables.Add(Me._softSignalPins)
        Me._softSignalValues = New SoftSignalValuesDataTable()
        MyBase.Tables.Add(Me._softSignalValues)
        Me._hardwareSignalPins = New HardwareSignalPinsDataTable()
        MyBase.Tables.Add(Me._hardwareSignalPins)
        Me._railways = New RailwaysTable()
        MyBase.Tables.Add(Me._railways)
        Me._hardwareEffectTypes = New HardwareEffectTypesDataTable()
        MyBase.Tables.Add(Me._hardwareEffectTypes)
        Me._hardwareEffectPins = New HardwareEffectPinsTable()
        MyBase.Tables.Add(Me._hardwareEffectPins)
        Me._simpleProgTypes = New SimpleProgTypesDataTable()
        MyBase.Tables.Add(Me._simpleProgTypes)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint(StringResources.LookupString(1433249284), New Global.System.Data.DataColumn() {Me._railways.GetNameColumn}, New Global.System.Data.DataColumn() {Me._softSignalPinsTable.GetSecondDataColumn})
        Me._softSignalPinsTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Dim fkc2 As Global.System.Data.ForeignKeyConstraint
        fkc2 = New Global.System.Data.ForeignKeyConstraint(StringResources.LookupString(1433249961), New Global.System.Data.DataColumn() {Me._hardwareEffectTypes.GetIdColumn}, New Global.System.Data.DataColumn() {Me._hardwareEffectPins.GetDelayColumn})
        Me._hardwareEffectPins.Constraints.Add(fkc2)
        fkc2.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc2.DeleteRule = Global.System.Data.Rule.Cascade
        fkc2.UpdateRule = Global.System.Data.Rule.Cascade
        Me._relation1 = New Global.System.Data.DataRelation(StringResources.LookupString(1433249284), New Global.System.Data.DataColumn() {Me._railways.GetNameColumn}, New Global.System.Data.DataColumn() {Me._softSignalPinsTable.GetSecondDataColumn}, false)
        Me.GetRelations.Add(Me._relation1)
        Me._relation2 = New Global.System.Data.DataRelation(StringResources.LookupString(1433249741), New Global.System.Data.DataColumn() {Me._softSignalPinsTable.GetKeyColumn}, New Global.System.Data.DataColumn() {Me._softSignalPins.GetIdColumn}, false)
        Me.GetRelations.Add(Me._relation2)
        Me._relation3 = New Global.System.Data.DataRelation(StringResources.LookupString(1433249860), New Global.System.Data.DataColumn() {Me._softSignalPinsTable.GetKeyColumn}, New Global.System.Data.DataColumn() {Me._softSignalValues.GetValueColumn}, false)
        Me.GetRelations.Add(Me._relation3)
        Me._relation4 = New Global.System.Data.DataRelation(StringResources.LookupString(1433249120), New Global.System.Data.DataColumn() {Me._hardwareEffectPinsTable.GetFirstColumn}, New Global.System.Data.DataColumn() {Me._hardwareSignalPins.GetKeyColumn}, false)
        Me.GetRelations.Add(Me._relation4)
        Me._relation5 = New Global.System.Data.DataRelation(StringResources.LookupString(1433248697), New Global.System.Data.DataColumn() {Me._hardwareEffectPinsTable.GetFirstColumn}, New Global.System.Data.DataColumn() {Me._hardwareEffectPins.GetTypeIdColumn}, false)
        Me.GetRelations.Add(Me._relation5)
        Me._relation6 = New Global.System.Data.DataRelation(StringResources.LookupString(1433249397), New Global.System.Data.DataColumn() {Me._hardwareEffectPinsTable.GetFirstColumn}, New Global.System.Data.DataColumn() {Me._softSignalPinsTable.GetLabelColumn}, false)
        Me.GetRelations.Add(Me._relation6)
        Me._relation7 = New Global.System.Data.DataRelation(StringResources.LookupString(1433249152), New Global.System.Data.DataColumn() {Me._softSignalPinsTable.GetLabelColumn}, New Global.System.Data.DataColumn() {Me._hardwareEffectPinsTable.GetFirstColumn}, false)
        Me.GetRelations.Add(Me._relation7)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue5() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue6() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue7() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue8() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function HasNoCustomValue9() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub OnCollectionChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitializeTableReferences
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As SignalDataSet = New SignalDataSet()
        Dim complexType As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        complexType.Particle = sequence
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
                            Return complexType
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
        Return complexType
    End Function
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class HardwareEffectPinsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _row As HardwareEffectPinsRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As HardwareEffectPinsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._row = row
            Me._action = action
        End Sub
        
        Public Function GetRow() As HardwareEffectPinsRow
            Return Me._row
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._action
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class SoftSignalPinsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _row As SoftSignalPinsRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As SoftSignalPinsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._row = row
            Me._action = action
        End Sub
        
        Public Function GetRow() As SoftSignalPinsRow
            Return Me._row
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._action
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class SimpleProgTypesDataTable
        Inherits Global.System.Data.TypedTableBase(Of SimpleProgTypesRow)
        
        Private _id As Global.System.Data.DataColumn
        
        Private _labelColumn As Global.System.Data.DataColumn
        
        Private _byteColumnOne As Global.System.Data.DataColumn
        
        Private _byteColumnTwo As Global.System.Data.DataColumn
        
        Private _byteColumnThree As Global.System.Data.DataColumn
        
        Private _byteColumnFour As Global.System.Data.DataColumn
        
        Private _byteColumnFive As Global.System.Data.DataColumn
        
        Private _byteColumnSix As Global.System.Data.DataColumn
        
        Private _byteColumnSeven As Global.System.Data.DataColumn
        
        Private _byteColumnEight As Global.System.Data.DataColumn
        
        Private _byteColumnNine As Global.System.Data.DataColumn
        
        Private _rowChanging As SimpleProgTypesRowChangeEventHandler
        
        Private _rowChanged As SimpleProgTypesRowChangeEventHandler
        
        Private _rowDeleting As SimpleProgTypesRowChangeEventHandler
        
        Private _rowDeleted As SimpleProgTypesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433249506)
            Me.BeginInit
            Me.InitClass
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
            Me.InitColumns
        End Sub
        
        Public Function GetIdColumn() As Global.System.Data.DataColumn
            Return Me._id
        End Function
        
        Public Function GetNameColumn() As Global.System.Data.DataColumn
            Return Me._labelColumn
        End Function
        
        Public Function GetByteColumnOne() As Global.System.Data.DataColumn
            Return Me._byteColumnOne
        End Function
        
        Public Function GetByteColumnTwo() As Global.System.Data.DataColumn
            Return Me._byteColumnTwo
        End Function
        
        Public Function GetByteColumnThree() As Global.System.Data.DataColumn
            Return Me._byteColumnThree
        End Function
        
        Public Function GetByteColumnFour() As Global.System.Data.DataColumn
            Return Me._byteColumnFour
        End Function
        
        Public Function GetByteColumnFive() As Global.System.Data.DataColumn
            Return Me._byteColumnFive
        End Function
        
        Public Function GetByteColumnSix() As Global.System.Data.DataColumn
            Return Me._byteColumnSix
        End Function
        
        Public Function GetByteColumnSeven() As Global.System.Data.DataColumn
            Return Me._byteColumnSeven
        End Function
        
        Public Function GetByteColumnEight() As Global.System.Data.DataColumn
            Return Me._byteColumnEight
        End Function
        
        Public Function GetByteColumnNine() As Global.System.Data.DataColumn
            Return Me._byteColumnNine
        End Function
        
        Public Function GetCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetRow(ByVal index As Integer) As SimpleProgTypesRow
            Return CType(Me.Rows(index),SimpleProgTypesRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangingHandler(ByVal handler As SimpleProgTypesRowChangeEventHandler)
            Me._rowChanging = CType(Global.System.Delegate.Combine(Me._rowChanging, handler),SimpleProgTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangingHandler(ByVal handler As SimpleProgTypesRowChangeEventHandler)
            Me._rowChanging = CType(Global.System.Delegate.Remove(Me._rowChanging, handler),SimpleProgTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangedHandler(ByVal handler As SimpleProgTypesRowChangeEventHandler)
            Me._rowChanged = CType(Global.System.Delegate.Combine(Me._rowChanged, handler),SimpleProgTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangedHandler(ByVal handler As SimpleProgTypesRowChangeEventHandler)
            Me._rowChanged = CType(Global.System.Delegate.Remove(Me._rowChanged, handler),SimpleProgTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletingHandler(ByVal handler As SimpleProgTypesRowChangeEventHandler)
            Me._rowDeleting = CType(Global.System.Delegate.Combine(Me._rowDeleting, handler),SimpleProgTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletingHandler(ByVal handler As SimpleProgTypesRowChangeEventHandler)
            Me._rowDeleting = CType(Global.System.Delegate.Remove(Me._rowDeleting, handler),SimpleProgTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletedHandler(ByVal handler As SimpleProgTypesRowChangeEventHandler)
            Me._rowDeleted = CType(Global.System.Delegate.Combine(Me._rowDeleted, handler),SimpleProgTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletedHandler(ByVal handler As SimpleProgTypesRowChangeEventHandler)
            Me._rowDeleted = CType(Global.System.Delegate.Remove(Me._rowDeleted, handler),SimpleProgTypesRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddRow(ByVal row As SimpleProgTypesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddNewRow(ByVal id As Integer, ByVal typeName As String, ByVal value1 As Byte, ByVal value2 As Byte, ByVal value3 As Byte, ByVal value4 As Byte, ByVal value5 As Byte, ByVal value6 As Byte, ByVal value7 As Byte, ByVal value8 As Byte, ByVal value9 As Byte) As SimpleProgTypesRow
            Dim rowSimpleProgTypesRow As SimpleProgTypesRow = CType(Me.NewRow,SimpleProgTypesRow)
            Dim columnValuesArray() As Object = New Object() {id, typeName, value1, value2, value3, value4, value5, value6, value7, value8, value9}
            rowSimpleProgTypesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSimpleProgTypesRow)
            Return rowSimpleProgTypesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindById(ByVal id As Integer) As SimpleProgTypesRow
            Return CType(Me.Rows.Find(New Object() {id}),SimpleProgTypesRow)
        End Function
        
    End Class
    
End Class
End Namespace
