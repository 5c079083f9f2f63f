Option Strict Off
Option Explicit On

Namespace SYNOLIA
Partial Public Class DecoderDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public NotInheritable Class ParamDisplayTypesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParamDisplayTypesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            Dim handler As ParamDisplayTypesRowChangeEventHandler = Me._paramDisplayTypesRowChanging
            If (Not (handler) Is Nothing) Then
                handler.Invoke(Me, New ParamDisplayTypesRowChangeEvent(CType(e.Row,ParamDisplayTypesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            Dim handler As ParamDisplayTypesRowChangeEventHandler = Me._paramDisplayTypesRowDeleted
            If (Not (handler) Is Nothing) Then
                handler.Invoke(Me, New ParamDisplayTypesRowChangeEvent(CType(e.Row,ParamDisplayTypesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            Dim handler As ParamDisplayTypesRowChangeEventHandler = Me._paramDisplayTypesRowDeleting
            If (Not (handler) Is Nothing) Then
                handler.Invoke(Me, New ParamDisplayTypesRowChangeEvent(CType(e.Row,ParamDisplayTypesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveParamDisplayTypesRow(ByVal row As ParamDisplayTypesRow)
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
            attribute2.FixedValue = StringResources.LookupString(1433156872)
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
    Public NotInheritable Class ParamTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParamTableRow)
        
        Private _guidColumn As Global.System.Data.DataColumn
        
        Private _indexColumn As Global.System.Data.DataColumn
        
        Private _nameColumn As Global.System.Data.DataColumn
        
        Private _textColumn As Global.System.Data.DataColumn
        
        Private _countColumn As Global.System.Data.DataColumn
        
        Private _sizeColumn As Global.System.Data.DataColumn
        
        Private _orderColumn As Global.System.Data.DataColumn
        
        Private _descriptionColumn As Global.System.Data.DataColumn
        
        Private _enabledColumn As Global.System.Data.DataColumn
        
        Private _labelColumn As Global.System.Data.DataColumn
        
        Private _hintColumn As Global.System.Data.DataColumn
        
        Private _noteColumn As Global.System.Data.DataColumn
        
        Private _paramTableRowChanging As ParamTableRowChangeEventHandler
        
        Private _paramTableRowChanged As ParamTableRowChangeEventHandler
        
        Private _paramTableRowDeleting As ParamTableRowChangeEventHandler
        
        Private _paramTableRowDeleted As ParamTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433157002)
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
        
        Public Function GuidColumn() As Global.System.Data.DataColumn
            Return Me._guidColumn
        End Function
        
        Public Function IndexColumn() As Global.System.Data.DataColumn
            Return Me._indexColumn
        End Function
        
        Public Function NameColumn() As Global.System.Data.DataColumn
            Return Me._nameColumn
        End Function
        
        Public Function TextColumn() As Global.System.Data.DataColumn
            Return Me._textColumn
        End Function
        
        Public Function CountColumn() As Global.System.Data.DataColumn
            Return Me._countColumn
        End Function
        
        Public Function SizeColumn() As Global.System.Data.DataColumn
            Return Me._sizeColumn
        End Function
        
        Public Function OrderColumn() As Global.System.Data.DataColumn
            Return Me._orderColumn
        End Function
        
        Public Function DescriptionColumn() As Global.System.Data.DataColumn
            Return Me._descriptionColumn
        End Function
        
        Public Function EnabledColumn() As Global.System.Data.DataColumn
            Return Me._enabledColumn
        End Function
        
        Public Function LabelColumn() As Global.System.Data.DataColumn
            Return Me._labelColumn
        End Function
        
        Public Function HintColumn() As Global.System.Data.DataColumn
            Return Me._hintColumn
        End Function
        
        Public Function NoteColumn() As Global.System.Data.DataColumn
            Return Me._noteColumn
        End Function
        
        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetParamTableRowAt(ByVal index As Integer) As ParamTableRow
            Return CType(Me.Rows(index),ParamTableRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddParamTableRowChanging(ByVal handler As ParamTableRowChangeEventHandler)
            Me._paramTableRowChanging = CType(Global.System.Delegate.Combine(Me._paramTableRowChanging, handler),ParamTableRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveParamTableRowChanging(ByVal handler As ParamTableRowChangeEventHandler)
            Me._paramTableRowChanging = CType(Global.System.Delegate.Remove(Me._paramTableRowChanging, handler),ParamTableRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddParamTableRowChanged(ByVal handler As ParamTableRowChangeEventHandler)
            Me._paramTableRowChanged = CType(Global.System.Delegate.Combine(Me._paramTableRowChanged, handler),ParamTableRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveParamTableRowChanged(ByVal handler As ParamTableRowChangeEventHandler)
            Me._paramTableRowChanged = CType(Global.System.Delegate.Remove(Me._paramTableRowChanged, handler),ParamTableRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddParamTableRowDeleting(ByVal handler As ParamTableRowChangeEventHandler)
            Me._paramTableRowDeleting = CType(Global.System.Delegate.Combine(Me._paramTableRowDeleting, handler),ParamTableRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveParamTableRowDeleting(ByVal handler As ParamTableRowChangeEventHandler)
            Me._paramTableRowDeleting = CType(Global.System.Delegate.Remove(Me._paramTableRowDeleting, handler),ParamTableRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddParamTableRowDeleted(ByVal handler As ParamTableRowChangeEventHandler)
            Me._paramTableRowDeleted = CType(Global.System.Delegate.Combine(Me._paramTableRowDeleted, handler),ParamTableRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveParamTableRowDeleted(ByVal handler As ParamTableRowChangeEventHandler)
            Me._paramTableRowDeleted = CType(Global.System.Delegate.Remove(Me._paramTableRowDeleted, handler),ParamTableRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddParamTableRow(ByVal row As ParamTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddParamTableRowValues(ByVal decoderRow As DecoderTableRow, ByVal index As Integer, ByVal name As String, ByVal text As String, ByVal count As Integer, ByVal size As Integer, ByVal order As Integer, ByVal description As String, ByVal enabled As Boolean, ByVal label As String, ByVal hint As String, ByVal note As String) As ParamTableRow
            Dim rowParamTableRow As ParamTableRow = CType(Me.NewRow,ParamTableRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, index, name, text, count, size, order, description, enabled, label, hint, note}
            If (Not (decoderRow) Is Nothing) Then
                columnValuesArray(0) = decoderRow(0)
            End If
            rowParamTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParamTableRow)
            Return rowParamTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindParamTableRow(ByVal guidValue As Global.System.Guid, ByVal index As Integer, ByVal name As String) As ParamTableRow
            Return CType(Me.Rows.Find(New Object() {guidValue, index, name}),ParamTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParamTableDataTable = CType(MyBase.Clone,ParamTableDataTable)
            cln.BindColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParamTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub BindColumns()
            Me._guidColumn = MyBase.Columns(StringResources.LookupString(1433147245))
            Me._indexColumn = MyBase.Columns(StringResources.LookupString(1433156492))
            Me._nameColumn = MyBase.Columns(StringResources.LookupString(1433156510))
            Me._textColumn = MyBase.Columns(StringResources.LookupString(1433157017))
            Me._countColumn = MyBase.Columns(StringResources.LookupString(1433147260))
            Me._sizeColumn = MyBase.Columns(StringResources.LookupString(1433147208))
            Me._orderColumn = MyBase.Columns(StringResources.LookupString(1433147220))
            Me._descriptionColumn = MyBase.Columns(StringResources.LookupString(1433157225))
            Me._enabledColumn = MyBase.Columns(StringResources.LookupString(1433157240))
            Me._labelColumn = MyBase.Columns(StringResources.LookupString(1433157188))
            Me._hintColumn = MyBase.Columns(StringResources.LookupString(1433157166))
            Me._noteColumn = MyBase.Columns(StringResources.LookupString(1433157175))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitializeColumns()
            Me._guidColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147245), GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._guidColumn)
            Me._indexColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156492), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._indexColumn)
            Me._nameColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156510), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._nameColumn)
            Me._textColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433157017), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn)
            Me._countColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147260), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._countColumn)
            Me._sizeColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147208), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._sizeColumn)
            Me._orderColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147220), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._orderColumn)
            Me._descriptionColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433157225), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._descriptionColumn)
            Me._enabledColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433157240), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._enabledColumn)
            Me._labelColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433157188), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._labelColumn)
            Me._hintColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433157166), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._hintColumn)
            Me._noteColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433157175), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._noteColumn)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResources.LookupString(1433156155), New Global.System.Data.DataColumn() {Me._guidColumn, Me._indexColumn, Me._nameColumn}, true))
            Me._guidColumn.AllowDBNull = false
            Me._indexColumn.AllowDBNull = false
            Me._indexColumn.DefaultValue = CType(0,Integer)
            Me._nameColumn.AllowDBNull = false
            Me._nameColumn.DefaultValue = CType(StringResources.LookupString(1433157120),String)
            Me._nameColumn.MaxLength = 100
            Me._textColumn.AllowDBNull = false
            Me._textColumn.DefaultValue = CType(String.Empty,String)
            Me._textColumn.MaxLength = 100
            Me._countColumn.AllowDBNull = false
            Me._countColumn.DefaultValue = CType(0,Integer)
            Me._sizeColumn.AllowDBNull = false
            Me._sizeColumn.DefaultValue = CType(255,Integer)
            Me._orderColumn.AllowDBNull = false
            Me._orderColumn.DefaultValue = CType(0,Integer)
            Me._descriptionColumn.AllowDBNull = false
            Me._descriptionColumn.DefaultValue = CType(StringResources.LookupString(1433157143),String)
            Me._descriptionColumn.MaxLength = 100
            Me._enabledColumn.AllowDBNull = false
            Me._enabledColumn.DefaultValue = CType(false,Boolean)
            Me._labelColumn.AllowDBNull = false
            Me._labelColumn.DefaultValue = CType(StringResources.LookupString(1433157355),String)
            Me._labelColumn.MaxLength = 100
            Me._hintColumn.AllowDBNull = false
            Me._hintColumn.DefaultValue = CType(StringResources.LookupString(1433157372),String)
            Me._hintColumn.MaxLength = 100
            Me._noteColumn.AllowDBNull = false
            Me._noteColumn.DefaultValue = CType(String.Empty,String)
            Me._noteColumn.MaxLength = 2048
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewParamTableRow() As ParamTableRow
            Return CType(Me.NewRow,ParamTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParamTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParamTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            Dim handler As ParamTableRowChangeEventHandler = Me._paramTableRowChanged
            If (Not (handler) Is Nothing) Then
                handler.Invoke(Me, New ParamTableRowChangeEvent(CType(e.Row,ParamTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            Dim handler As ParamTableRowChangeEventHandler = Me._paramTableRowChanging
            If (Not (handler) Is Nothing) Then
                handler.Invoke(Me, New ParamTableRowChangeEvent(CType(e.Row,ParamTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            Dim handler As ParamTableRowChangeEventHandler = Me._paramTableRowDeleted
            If (Not (handler) Is Nothing) Then
                handler.Invoke(Me, New ParamTableRowChangeEvent(CType(e.Row,ParamTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            Dim handler As ParamTableRowChangeEventHandler = Me._paramTableRowDeleting
            If (Not (handler) Is Nothing) Then
                handler.Invoke(Me, New ParamTableRowChangeEvent(CType(e.Row,ParamTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveParamTableRow(ByVal row As ParamTableRow)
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
            attribute2.FixedValue = StringResources.LookupString(1433157326)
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
    Public NotInheritable Class ParamGroupsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _paramGroupsRow As DecoderDataSet.ParamGroupsRow
        
        Private _rowAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal changedRow As DecoderDataSet.ParamGroupsRow, ByVal rowAction As Global.System.Data.DataRowAction)
            MyBase.New
            Me._paramGroupsRow = changedRow
            Me._rowAction = rowAction
        End Sub
        
        Public Function ParamGroupsRow() As DecoderDataSet.ParamGroupsRow
            Return Me._paramGroupsRow
        End Function
        
        Public Function Action() As Global.System.Data.DataRowAction
            Return Me._rowAction
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class InfoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _infoRow As DecoderDataSet.InfoRow
        
        Private _rowAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal changedRow As DecoderDataSet.InfoRow, ByVal rowAction As Global.System.Data.DataRowAction)
            MyBase.New
            Me._infoRow = changedRow
            Me._rowAction = rowAction
        End Sub
        
        Public Function InfoRow() As DecoderDataSet.InfoRow
            Return Me._infoRow
        End Function
        
        Public Function Action() As Global.System.Data.DataRowAction
            Return Me._rowAction
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class ManufacturersDataTable
        Inherits Global.System.Data.TypedTableBase(Of ManufacturersRow)
        
        Private _firstColumn As Global.System.Data.DataColumn
        
        Private _nameColumn As Global.System.Data.DataColumn
        
        Private _flag1Column As Global.System.Data.DataColumn
        
        Private _flag2Column As Global.System.Data.DataColumn
        
        Private _fifthColumn As Global.System.Data.DataColumn
        
        Private _flag4Column As Global.System.Data.DataColumn
        
        Private _flag5Column As Global.System.Data.DataColumn
        
        Private _eighthColumn As Global.System.Data.DataColumn
        
        Private _flag7Column As Global.System.Data.DataColumn
        
        Private _manufacturersRowChanging As ManufacturersRowChangeEventHandler
        
        Private _manufacturersRowChanged As ManufacturersRowChangeEventHandler
        
        Private _manufacturersRowDeleting As ManufacturersRowChangeEventHandler
        
        Private _manufacturersRowDeleted As ManufacturersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433156602)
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
        
        Public Function FirstColumn() As Global.System.Data.DataColumn
            Return Me._firstColumn
        End Function
        
        Public Function SecondColumn() As Global.System.Data.DataColumn
            Return Me._nameColumn
        End Function
        
        Public Function ThirdColumn() As Global.System.Data.DataColumn
            Return Me._flag1Column
        End Function
        
        Public Function FourthColumn() As Global.System.Data.DataColumn
            Return Me._flag2Column
        End Function
        
        Public Function FifthColumn() As Global.System.Data.DataColumn
            Return Me._fifthColumn
        End Function
        
        Public Function SixthColumn() As Global.System.Data.DataColumn
            Return Me._flag4Column
        End Function
        
        Public Function SeventhColumn() As Global.System.Data.DataColumn
            Return Me._flag5Column
        End Function
        
        Public Function EighthColumn() As Global.System.Data.DataColumn
            Return Me._eighthColumn
        End Function
        
        Public Function NinthColumn() As Global.System.Data.DataColumn
            Return Me._flag7Column
        End Function
        
        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetManufacturersRowAt(ByVal index As Integer) As ManufacturersRow
            Return CType(Me.Rows(index),ManufacturersRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddManufacturersRowChanging(ByVal handler As ManufacturersRowChangeEventHandler)
            Me._manufacturersRowChanging = CType(Global.System.Delegate.Combine(Me._manufacturersRowChanging, handler),ManufacturersRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveManufacturersRowChanging(ByVal handler As ManufacturersRowChangeEventHandler)
            Me._manufacturersRowChanging = CType(Global.System.Delegate.Remove(Me._manufacturersRowChanging, handler),ManufacturersRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddManufacturersRowChanged(ByVal handler As ManufacturersRowChangeEventHandler)
            Me._manufacturersRowChanged = CType(Global.System.Delegate.Combine(Me._manufacturersRowChanged, handler),ManufacturersRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveManufacturersRowChanged(ByVal handler As ManufacturersRowChangeEventHandler)
            Me._manufacturersRowChanged = CType(Global.System.Delegate.Remove(Me._manufacturersRowChanged, handler),ManufacturersRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddManufacturersRowDeleting(ByVal handler As ManufacturersRowChangeEventHandler)
            Me._manufacturersRowDeleting = CType(Global.System.Delegate.Combine(Me._manufacturersRowDeleting, handler),ManufacturersRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveManufacturersRowDeleting(ByVal handler As ManufacturersRowChangeEventHandler)
            Me._manufacturersRowDeleting = CType(Global.System.Delegate.Remove(Me._manufacturersRowDeleting, handler),ManufacturersRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddManufacturersRowDeleted(ByVal handler As ManufacturersRowChangeEventHandler)
            Me._manufacturersRowDeleted = CType(Global.System.Delegate.Combine(Me._manufacturersRowDeleted, handler),ManufacturersRowChangeEventHandler)
        End Sub
        
    End Class
    
End Class
End Namespace
