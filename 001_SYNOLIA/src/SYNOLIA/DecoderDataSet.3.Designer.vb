Option Strict Off
Option Explicit On

Namespace SYNOLIA
Partial Public Class DecoderDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ManufacturersDataTable
        Inherits Global.System.Data.TypedTableBase(Of ManufacturersRow)
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletedHandler(ByVal handler As ManufacturersRowChangeEventHandler)
            Me._manufacturersRowDeleted = CType(Global.System.Delegate.Remove(Me._manufacturersRowDeleted, handler),ManufacturersRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddManufacturersRow(ByVal row As ManufacturersRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddManufacturersRowFromValues(ByVal id As Integer, ByVal name As String, ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean, ByVal flag4 As Boolean, ByVal flag5 As Boolean, ByVal flag6 As Boolean, ByVal flag7 As Boolean) As ManufacturersRow
            Dim rowManufacturersRow As ManufacturersRow = CType(Me.NewRow,ManufacturersRow)
            Dim columnValuesArray() As Object = New Object() {id, name, flag1, flag2, flag3, flag4, flag5, flag6, flag7}
            rowManufacturersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowManufacturersRow)
            Return rowManufacturersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindById(ByVal id As Integer) As ManufacturersRow
            Return CType(Me.Rows.Find(New Object() {id}),ManufacturersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ManufacturersDataTable = CType(MyBase.Clone,ManufacturersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ManufacturersDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me._firstColumn = MyBase.Columns(StringResources.LookupString(1433156550))
            Me._nameColumn = MyBase.Columns(StringResources.LookupString(1433155292))
            Me._flag1Column = MyBase.Columns(StringResources.LookupString(1433156019))
            Me._flag2Column = MyBase.Columns(StringResources.LookupString(1433155970))
            Me._fifthColumn = MyBase.Columns(StringResources.LookupString(1433155985))
            Me._flag4Column = MyBase.Columns(StringResources.LookupString(1433156191))
            Me._flag5Column = MyBase.Columns(StringResources.LookupString(1433156134))
            Me._eighthColumn = MyBase.Columns(StringResources.LookupString(1433156143))
            Me._flag7Column = MyBase.Columns(StringResources.LookupString(1433156193))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me._firstColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156550), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._firstColumn)
            Me._nameColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433155292), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._nameColumn)
            Me._flag1Column = New Global.System.Data.DataColumn(StringResources.LookupString(1433156019), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._flag1Column)
            Me._flag2Column = New Global.System.Data.DataColumn(StringResources.LookupString(1433155970), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._flag2Column)
            Me._fifthColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433155985), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._fifthColumn)
            Me._flag4Column = New Global.System.Data.DataColumn(StringResources.LookupString(1433156191), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._flag4Column)
            Me._flag5Column = New Global.System.Data.DataColumn(StringResources.LookupString(1433156134), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._flag5Column)
            Me._eighthColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156143), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._eighthColumn)
            Me._flag7Column = New Global.System.Data.DataColumn(StringResources.LookupString(1433156193), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._flag7Column)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResources.LookupString(1433156155), New Global.System.Data.DataColumn() {Me._firstColumn}, true))
            Me._firstColumn.AllowDBNull = false
            Me._firstColumn.Unique = true
            Me._nameColumn.AllowDBNull = false
            Me._nameColumn.MaxLength = 100
            Me._flag1Column.AllowDBNull = false
            Me._flag1Column.DefaultValue = CType(false,Object)
            Me._flag2Column.AllowDBNull = false
            Me._flag2Column.DefaultValue = CType(false,Object)
            Me._fifthColumn.AllowDBNull = false
            Me._fifthColumn.DefaultValue = CType(false,Object)
            Me._flag4Column.AllowDBNull = false
            Me._flag4Column.DefaultValue = CType(false,Object)
            Me._flag5Column.AllowDBNull = false
            Me._flag5Column.DefaultValue = CType(false,Object)
            Me._eighthColumn.AllowDBNull = false
            Me._eighthColumn.DefaultValue = CType(false,Object)
            Me._flag7Column.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewManufacturersRow() As ManufacturersRow
            Return CType(Me.NewRow,ManufacturersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ManufacturersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ManufacturersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._manufacturersRowChanged) Is Nothing) Then
                Me._manufacturersRowChanged.Invoke(Me, New ManufacturersRowChangeEvent(CType(e.Row,ManufacturersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._manufacturersRowChanging) Is Nothing) Then
                Me._manufacturersRowChanging.Invoke(Me, New ManufacturersRowChangeEvent(CType(e.Row,ManufacturersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._manufacturersRowDeleted) Is Nothing) Then
                Me._manufacturersRowDeleted.Invoke(Me, New ManufacturersRowChangeEvent(CType(e.Row,ManufacturersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._manufacturersRowDeleting) Is Nothing) Then
                Me._manufacturersRowDeleting.Invoke(Me, New ManufacturersRowChangeEvent(CType(e.Row,ManufacturersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveManufacturersRow(ByVal row As ManufacturersRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DecoderDataSet = New DecoderDataSet()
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
            attribute2.FixedValue = StringResources.LookupString(1433156573)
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class InfoTable
        Inherits Global.System.Data.TypedTableBase(Of InfoRow)
        
        Private _keyColumn As Global.System.Data.DataColumn
        
        Private _valueColumn As Global.System.Data.DataColumn
        
        Private _infoRowChanging As InfoRowChangeEventHandler
        
        Private _infoRowChanged As InfoRowChangeEventHandler
        
        Private _infoRowDeleting As InfoRowChangeEventHandler
        
        Private _infoRowDeleted As InfoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433156401)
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
            Me.InitVars
        End Sub
        
        Public Function GetKeyColumn() As Global.System.Data.DataColumn
            Return Me._keyColumn
        End Function
        
        Public Function GetValueColumn() As Global.System.Data.DataColumn
            Return Me._valueColumn
        End Function
        
        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetInfoRow(ByVal index As Integer) As InfoRow
            Return CType(Me.Rows(index),InfoRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangingHandler(ByVal handler As InfoRowChangeEventHandler)
            Me._infoRowChanging = CType(Global.System.Delegate.Combine(Me._infoRowChanging, handler),InfoRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangingHandler(ByVal handler As InfoRowChangeEventHandler)
            Me._infoRowChanging = CType(Global.System.Delegate.Remove(Me._infoRowChanging, handler),InfoRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangedHandler(ByVal handler As InfoRowChangeEventHandler)
            Me._infoRowChanged = CType(Global.System.Delegate.Combine(Me._infoRowChanged, handler),InfoRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangedHandler(ByVal handler As InfoRowChangeEventHandler)
            Me._infoRowChanged = CType(Global.System.Delegate.Remove(Me._infoRowChanged, handler),InfoRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletingHandler(ByVal handler As InfoRowChangeEventHandler)
            Me._infoRowDeleting = CType(Global.System.Delegate.Combine(Me._infoRowDeleting, handler),InfoRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletingHandler(ByVal handler As InfoRowChangeEventHandler)
            Me._infoRowDeleting = CType(Global.System.Delegate.Remove(Me._infoRowDeleting, handler),InfoRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletedHandler(ByVal handler As InfoRowChangeEventHandler)
            Me._infoRowDeleted = CType(Global.System.Delegate.Combine(Me._infoRowDeleted, handler),InfoRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImplAttribute(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletedHandler(ByVal handler As InfoRowChangeEventHandler)
            Me._infoRowDeleted = CType(Global.System.Delegate.Remove(Me._infoRowDeleted, handler),InfoRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddInfoRow(ByVal row As InfoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddInfoRowFromValues(ByVal key As String, ByVal value As String) As InfoRow
            Dim rowInfoRow As InfoRow = CType(Me.NewRow,InfoRow)
            Dim columnValuesArray() As Object = New Object() {key, value}
            rowInfoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInfoRow)
            Return rowInfoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByKey(ByVal key As String) As InfoRow
            Return CType(Me.Rows.Find(New Object() {key}),InfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InfoTable = CType(MyBase.Clone,InfoTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InfoTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me._keyColumn = MyBase.Columns(StringResources.LookupString(1433156358))
            Me._valueColumn = MyBase.Columns(StringResources.LookupString(1433156378))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me._keyColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156358), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._keyColumn)
            Me._valueColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156378), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._valueColumn)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResources.LookupString(1433156155), New Global.System.Data.DataColumn() {Me._keyColumn}, true))
            Me._keyColumn.AllowDBNull = false
            Me._keyColumn.Unique = true
            Me._keyColumn.MaxLength = 2048
            Me._valueColumn.AllowDBNull = false
            Me._valueColumn.MaxLength = 2048
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewInfoRow() As InfoRow
            Return CType(Me.NewRow,InfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InfoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._infoRowChanged) Is Nothing) Then
                Me._infoRowChanged.Invoke(Me, New InfoRowChangeEvent(CType(e.Row,InfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._infoRowChanging) Is Nothing) Then
                Me._infoRowChanging.Invoke(Me, New InfoRowChangeEvent(CType(e.Row,InfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._infoRowDeleted) Is Nothing) Then
                Me._infoRowDeleted.Invoke(Me, New InfoRowChangeEvent(CType(e.Row,InfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._infoRowDeleting) Is Nothing) Then
                Me._infoRowDeleting.Invoke(Me, New InfoRowChangeEvent(CType(e.Row,InfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveInfoRow(ByVal row As InfoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DecoderDataSet = New DecoderDataSet()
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
            attribute2.FixedValue = StringResources.LookupString(1433156590)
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
    Public Class ParamCommonNamesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _commonNamesRow As ParamCommonNamesRow
        
        Private _rowAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As ParamCommonNamesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._commonNamesRow = row
            Me._rowAction = action
        End Sub
        
        Public Function GetRow() As ParamCommonNamesRow
            Return Me._commonNamesRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._rowAction
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class ParamBitRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _bitTableRow As ParamBitTableRow
        
        Private _rowAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As ParamBitTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._bitTableRow = row
            Me._rowAction = action
        End Sub
        
        Public Function GetRow() As ParamBitTableRow
            Return Me._bitTableRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._rowAction
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DecoderTable
        Inherits Global.System.Data.TypedTableBase(Of DecoderTableRow)
        
        Private _idColumn As Global.System.Data.DataColumn
        
        Private _nameColumn As Global.System.Data.DataColumn
        
        Private _slotColumn As Global.System.Data.DataColumn
        
        Private _levelColumn As Global.System.Data.DataColumn
        
        Private _isEnabledColumn As Global.System.Data.DataColumn
        
        Private _isHiddenColumn As Global.System.Data.DataColumn
        
        Private _isVisibleColumn As Global.System.Data.DataColumn
        
        Private _manufacturerIdColumn As Global.System.Data.DataColumn
        
        Private _modelIdColumn As Global.System.Data.DataColumn
        
        Private _categoryColumn As Global.System.Data.DataColumn
        
        Private _isSupportedColumn As Global.System.Data.DataColumn
        
        Private _isCompressedColumn As Global.System.Data.DataColumn
        
        Private _isEncryptedColumn As Global.System.Data.DataColumn
        
        Private _isSignedColumn As Global.System.Data.DataColumn
        
        Private _isLockedColumn As Global.System.Data.DataColumn
        
        Private _isDefaultColumn As Global.System.Data.DataColumn
        
        Private _isReadOnlyColumn As Global.System.Data.DataColumn
        
        Private _isBootableColumn As Global.System.Data.DataColumn
        
        Private _revisionColumn As Global.System.Data.DataColumn
        
        Private _isActiveColumn As Global.System.Data.DataColumn
        
        Private _pathColumn As Global.System.Data.DataColumn
        
        Private _isPrimaryColumn As Global.System.Data.DataColumn
        
        Private _descriptionColumn As Global.System.Data.DataColumn
        
        Private _decoderRowHandler1 As DecoderRowChangeEventHandler
        
        Private _decoderRowHandler2 As DecoderRowChangeEventHandler
        
        Private _decoderRowHandler3 As DecoderRowChangeEventHandler
        
        Private _decoderRowHandler4 As DecoderRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433147087)
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
End Namespace
