Option Strict Off
Option Explicit On

Namespace SYNOLIA
Partial Public NotInheritable Class SignalDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public NotInheritable Class SoftSignalTypesDataTable
        Inherits Global.System.Data.TypedTableBase(Of SoftSignalTypesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddSoftSignalType(ByVal row As SoftSignalTypesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddSoftSignalTypeWithLinks(ByVal parentHardwareSignalTypesRowByFK_SoftSignalTypes_HardwareSignalTypes As HardwareSignalTypesRow, ByVal Text As String, ByVal parentRailwaysRowByFK_SoftSignalTypes_Railways As RailwaysRow) As SoftSignalTypesRow
            Dim rowSoftSignalTypesRow As SoftSignalTypesRow = CType(Me.NewRow,SoftSignalTypesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Text, Nothing}
            If (Not (parentHardwareSignalTypesRowByFK_SoftSignalTypes_HardwareSignalTypes) Is Nothing) Then
                columnValuesArray(1) = parentHardwareSignalTypesRowByFK_SoftSignalTypes_HardwareSignalTypes(0)
            End If
            If (Not (parentRailwaysRowByFK_SoftSignalTypes_Railways) Is Nothing) Then
                columnValuesArray(3) = parentRailwaysRowByFK_SoftSignalTypes_Railways(0)
            End If
            rowSoftSignalTypesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSoftSignalTypesRow)
            Return rowSoftSignalTypesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindById(ByVal ID As Integer) As SoftSignalTypesRow
            Return CType(Me.Rows.Find(New Object() {ID}),SoftSignalTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SoftSignalTypesDataTable = CType(MyBase.Clone,SoftSignalTypesDataTable)
            cln.AssignColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SoftSignalTypesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub AssignColumns()
            Me._idColumn = MyBase.Columns(StringResources.LookupString(1433156550))
            Me._labelColumn = MyBase.Columns(StringResources.LookupString(1433249712))
            Me._firstDataColumn = MyBase.Columns(StringResources.LookupString(1433155292))
            Me._descriptionColumn = MyBase.Columns(StringResources.LookupString(1433249695))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub CreateColumns()
            Me._idColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156550), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._idColumn)
            Me._labelColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433249712), GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._labelColumn)
            Me._firstDataColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433155292), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._firstDataColumn)
            Me._descriptionColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433249695), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._descriptionColumn)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResources.LookupString(1433156155), New Global.System.Data.DataColumn() {Me._idColumn}, true))
            Me._idColumn.AutoIncrement = true
            Me._idColumn.AutoIncrementSeed = 1
            Me._idColumn.AllowDBNull = false
            Me._idColumn.Unique = true
            Me._labelColumn.AllowDBNull = false
            Me._firstDataColumn.AllowDBNull = false
            Me._descriptionColumn.AllowDBNull = false
            Me._descriptionColumn.DefaultValue = StringResources.LookupString(1433249901)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewSoftSignalTypesRow() As SoftSignalTypesRow
            Return CType(Me.NewRow,SoftSignalTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SoftSignalTypesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SoftSignalTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChanged) Is Nothing) Then
                Dim handler As SoftSignalTypesRowChangeEventHandler = Me._rowChanged
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New SoftSignalTypesRowChangeEvent(CType(e.Row,SoftSignalTypesRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._rowChanging) Is Nothing) Then
                Dim handler As SoftSignalTypesRowChangeEventHandler = Me._rowChanging
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New SoftSignalTypesRowChangeEvent(CType(e.Row,SoftSignalTypesRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._rowDeleted) Is Nothing) Then
                Dim handler As SoftSignalTypesRowChangeEventHandler = Me._rowDeleted
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New SoftSignalTypesRowChangeEvent(CType(e.Row,SoftSignalTypesRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._rowDeleting) Is Nothing) Then
                Dim handler As SoftSignalTypesRowChangeEventHandler = Me._rowDeleting
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New SoftSignalTypesRowChangeEvent(CType(e.Row,SoftSignalTypesRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveSoftSignalType(ByVal row As SoftSignalTypesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SignalDataSet = New SignalDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = StringResources.LookupString(1433156105)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = StringResources.LookupString(1433156322)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = StringResources.LookupString(1433156306)
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = StringResources.LookupString(1433156258)
            attribute2.FixedValue = StringResources.LookupString(1433249891)
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class HardwareSignalPinsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _hardwareSignalPinsRow As HardwareSignalPinsRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As HardwareSignalPinsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._hardwareSignalPinsRow = row
            Me._action = action
        End Sub
        
        Public Function GetRow() As HardwareSignalPinsRow
            Return Me._hardwareSignalPinsRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._action
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Reflection.DefaultMember("Item"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public NotInheritable Class HardwareEffectPinsTable
        Inherits Global.System.Data.TypedTableBase(Of HardwareEffectPinsRow)
        
        Private _typeIdColumn As Global.System.Data.DataColumn
        
        Private _pinColumn As Global.System.Data.DataColumn
        
        Private _levelColumn As Global.System.Data.DataColumn
        
        Private _delayColumn As Global.System.Data.DataColumn
        
        Private _hardwareEffectPinsRowChanging As HardwareEffectPinsRowChangeEventHandler
        
        Private _hardwareEffectPinsRowChanged As HardwareEffectPinsRowChangeEventHandler
        
        Private _hardwareEffectPinsRowDeleting As HardwareEffectPinsRowChangeEventHandler
        
        Private _hardwareEffectPinsRowDeleted As HardwareEffectPinsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433248447)
            Me.BeginInit
            Me.CreateColumns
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
            Me.AssignColumns
        End Sub
        
        Public Function GetTypeIdColumn() As Global.System.Data.DataColumn
            Return Me._typeIdColumn
        End Function
        
        Public Function GetPinColumn() As Global.System.Data.DataColumn
            Return Me._pinColumn
        End Function
        
        Public Function GetLevelColumn() As Global.System.Data.DataColumn
            Return Me._levelColumn
        End Function
        
        Public Function GetDelayColumn() As Global.System.Data.DataColumn
            Return Me._delayColumn
        End Function
        
        Public Function RowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetHardwareEffectPinsRow(ByVal index As Integer) As HardwareEffectPinsRow
            Return CType(Me.Rows(index),HardwareEffectPinsRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddHardwareEffectPinsRowChanging(ByVal handler As HardwareEffectPinsRowChangeEventHandler)
            Me._hardwareEffectPinsRowChanging = CType(Global.System.Delegate.Combine(Me._hardwareEffectPinsRowChanging, handler),HardwareEffectPinsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveHardwareEffectPinsRowChanging(ByVal handler As HardwareEffectPinsRowChangeEventHandler)
            Me._hardwareEffectPinsRowChanging = CType(Global.System.Delegate.Remove(Me._hardwareEffectPinsRowChanging, handler),HardwareEffectPinsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddHardwareEffectPinsRowChanged(ByVal handler As HardwareEffectPinsRowChangeEventHandler)
            Me._hardwareEffectPinsRowChanged = CType(Global.System.Delegate.Combine(Me._hardwareEffectPinsRowChanged, handler),HardwareEffectPinsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveHardwareEffectPinsRowChanged(ByVal handler As HardwareEffectPinsRowChangeEventHandler)
            Me._hardwareEffectPinsRowChanged = CType(Global.System.Delegate.Remove(Me._hardwareEffectPinsRowChanged, handler),HardwareEffectPinsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddHardwareEffectPinsRowDeleting(ByVal handler As HardwareEffectPinsRowChangeEventHandler)
            Me._hardwareEffectPinsRowDeleting = CType(Global.System.Delegate.Combine(Me._hardwareEffectPinsRowDeleting, handler),HardwareEffectPinsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveHardwareEffectPinsRowDeleting(ByVal handler As HardwareEffectPinsRowChangeEventHandler)
            Me._hardwareEffectPinsRowDeleting = CType(Global.System.Delegate.Remove(Me._hardwareEffectPinsRowDeleting, handler),HardwareEffectPinsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddHardwareEffectPinsRowDeleted(ByVal handler As HardwareEffectPinsRowChangeEventHandler)
            Me._hardwareEffectPinsRowDeleted = CType(Global.System.Delegate.Combine(Me._hardwareEffectPinsRowDeleted, handler),HardwareEffectPinsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveHardwareEffectPinsRowDeleted(ByVal handler As HardwareEffectPinsRowChangeEventHandler)
            Me._hardwareEffectPinsRowDeleted = CType(Global.System.Delegate.Remove(Me._hardwareEffectPinsRowDeleted, handler),HardwareEffectPinsRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddHardwareEffectPinsRow(ByVal row As HardwareEffectPinsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddHardwareEffectPinsRowWithType(ByVal parentHardwareSignalTypesRowByFK_HardwareEffectPins_HardwareSignalTypes As HardwareSignalTypesRow, ByVal NbOr As Byte, ByVal NbAND As Byte, ByVal PWM As Integer) As HardwareEffectPinsRow
            Dim rowHardwareEffectPinsRow As HardwareEffectPinsRow = CType(Me.NewRow,HardwareEffectPinsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, NbOr, NbAND, PWM}
            If (Not (parentHardwareSignalTypesRowByFK_HardwareEffectPins_HardwareSignalTypes) Is Nothing) Then
                columnValuesArray(0) = parentHardwareSignalTypesRowByFK_HardwareEffectPins_HardwareSignalTypes(0)
            End If
            rowHardwareEffectPinsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHardwareEffectPinsRow)
            Return rowHardwareEffectPinsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HardwareEffectPinsTable = CType(MyBase.Clone,HardwareEffectPinsTable)
            cln.AssignColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HardwareEffectPinsTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub AssignColumns()
            Me._typeIdColumn = MyBase.Columns(StringResources.LookupString(1433248390))
            Me._pinColumn = MyBase.Columns(StringResources.LookupString(1433156378))
            Me._levelColumn = MyBase.Columns(StringResources.LookupString(1433248407))
            Me._delayColumn = MyBase.Columns(StringResources.LookupString(1433248621))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub CreateColumns()
            Me._typeIdColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433248390), GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._typeIdColumn)
            Me._pinColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156378), GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._pinColumn)
            Me._levelColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433248407), GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._levelColumn)
            Me._delayColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433248621), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._delayColumn)
            Me._typeIdColumn.AllowDBNull = false
            Me._levelColumn.Caption = StringResources.LookupString(1433248638)
            Me._delayColumn.AllowDBNull = false
            Me._delayColumn.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewHardwareEffectPinsRow() As HardwareEffectPinsRow
            Return CType(Me.NewRow,HardwareEffectPinsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HardwareEffectPinsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HardwareEffectPinsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._hardwareEffectPinsRowChanged) Is Nothing) Then
                Dim handler As HardwareEffectPinsRowChangeEventHandler = Me._hardwareEffectPinsRowChanged
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New HardwareEffectPinsRowChangeEvent(CType(e.Row,HardwareEffectPinsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._hardwareEffectPinsRowChanging) Is Nothing) Then
                Dim handler As HardwareEffectPinsRowChangeEventHandler = Me._hardwareEffectPinsRowChanging
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New HardwareEffectPinsRowChangeEvent(CType(e.Row,HardwareEffectPinsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._hardwareEffectPinsRowDeleted) Is Nothing) Then
                Dim handler As HardwareEffectPinsRowChangeEventHandler = Me._hardwareEffectPinsRowDeleted
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New HardwareEffectPinsRowChangeEvent(CType(e.Row,HardwareEffectPinsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._hardwareEffectPinsRowDeleting) Is Nothing) Then
                Dim handler As HardwareEffectPinsRowChangeEventHandler = Me._hardwareEffectPinsRowDeleting
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New HardwareEffectPinsRowChangeEvent(CType(e.Row,HardwareEffectPinsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveHardwareEffectPinsRow(ByVal row As HardwareEffectPinsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SignalDataSet = New SignalDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = StringResources.LookupString(1433156105)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = StringResources.LookupString(1433156322)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = StringResources.LookupString(1433156306)
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = StringResources.LookupString(1433156258)
            attribute2.FixedValue = StringResources.LookupString(1433248589)
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class RailwaysRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _railwaysRow As RailwaysRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As RailwaysRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._railwaysRow = row
            Me._action = action
        End Sub
        
        Public Function GetRow() As RailwaysRow
            Return Me._railwaysRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._action
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class SimpleProgTypesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _simpleProgTypesRow As SimpleProgTypesRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As SimpleProgTypesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._simpleProgTypesRow = row
            Me._action = action
        End Sub
        
        Public Function GetRow() As SimpleProgTypesRow
            Return Me._simpleProgTypesRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._action
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Reflection.DefaultMember("Item"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class RailwaysTable
        Inherits Global.System.Data.TypedTableBase(Of RailwaysRow)
        
        Private _nameColumn As Global.System.Data.DataColumn
        
        Private _railwaysRowChanging As RailwaysRowChangeEventHandler
        
        Private _railwaysRowChanged As RailwaysRowChangeEventHandler
        
        Private _railwaysRowDeleting As RailwaysRowChangeEventHandler
        
        Private _railwaysRowDeleted As RailwaysRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433249323)
            Me.BeginInit
            Me.CreateRailwayColumns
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
            Me.BindRailwayColumns
        End Sub
        
        Public Function GetNameColumn() As Global.System.Data.DataColumn
            Return Me._nameColumn
        End Function
        
        Public Function RowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetRailwaysRow(ByVal index As Integer) As RailwaysRow
            Return CType(Me.Rows(index),RailwaysRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRailwaysRowChanging(ByVal handler As RailwaysRowChangeEventHandler)
            Me._railwaysRowChanging = CType(Global.System.Delegate.Combine(Me._railwaysRowChanging, handler),RailwaysRowChangeEventHandler)
        End Sub
    End Class
    
End Class
End Namespace
