Option Strict Off
Option Explicit On

Namespace SYNOLIA
Partial Public NotInheritable Class SignalDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public NotInheritable Class HardwareSignalTypesDataTable
        Inherits Global.System.Data.TypedTableBase(Of HardwareSignalTypesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddHardwareSignalTypesRow(ByVal parentSoftSignalTypesRow As SoftSignalTypesRow, ByVal bits As Byte, ByVal pins As Byte, ByVal isHP As Boolean, ByVal requiresHP As Boolean, ByVal switchOffType As Boolean, ByVal supportSwitchOffType As Boolean, ByVal decoderVersion As Byte) As HardwareSignalTypesRow
            Dim hardwareSignalTypesRow0 As HardwareSignalTypesRow = CType(Me.NewRow,HardwareSignalTypesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, bits, pins, isHP, requiresHP, switchOffType, supportSwitchOffType, decoderVersion}
            If (Not (parentSoftSignalTypesRow) Is Nothing) Then
                columnValuesArray(0) = parentSoftSignalTypesRow(1)
            End If
            hardwareSignalTypesRow0.ItemArray = columnValuesArray
            Me.Rows.Add(hardwareSignalTypesRow0)
            Return hardwareSignalTypesRow0
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Byte) As HardwareSignalTypesRow
            Return CType(Me.Rows.Find(New Object() {ID}),HardwareSignalTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim dt As HardwareSignalTypesDataTable = CType(MyBase.Clone,HardwareSignalTypesDataTable)
            dt.InitVars
            Return dt
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HardwareSignalTypesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me._firstColumn = MyBase.Columns(Global.StringResources.LookupString(1433156550))
            Me._bitsColumn = MyBase.Columns(Global.StringResources.LookupString(1433249081))
            Me._pinsColumn = MyBase.Columns(Global.StringResources.LookupString(1433249038))
            Me._fourthColumn = MyBase.Columns(Global.StringResources.LookupString(1433249027))
            Me._fifthColumn = MyBase.Columns(Global.StringResources.LookupString(1433249048))
            Me._sixthColumn = MyBase.Columns(Global.StringResources.LookupString(1433249255))
            Me._seventhColumn = MyBase.Columns(Global.StringResources.LookupString(1433249267))
            Me._decoderVersionColumn = MyBase.Columns(Global.StringResources.LookupString(1433249240))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me._firstColumn = New Global.System.Data.DataColumn(Global.StringResources.LookupString(1433156550), GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._firstColumn)
            Me._bitsColumn = New Global.System.Data.DataColumn(Global.StringResources.LookupString(1433249081), GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._bitsColumn)
            Me._pinsColumn = New Global.System.Data.DataColumn(Global.StringResources.LookupString(1433249038), GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._pinsColumn)
            Me._fourthColumn = New Global.System.Data.DataColumn(Global.StringResources.LookupString(1433249027), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._fourthColumn)
            Me._fifthColumn = New Global.System.Data.DataColumn(Global.StringResources.LookupString(1433249048), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._fifthColumn)
            Me._sixthColumn = New Global.System.Data.DataColumn(Global.StringResources.LookupString(1433249255), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._sixthColumn)
            Me._seventhColumn = New Global.System.Data.DataColumn(Global.StringResources.LookupString(1433249267), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._seventhColumn)
            Me._decoderVersionColumn = New Global.System.Data.DataColumn(Global.StringResources.LookupString(1433249240), GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._decoderVersionColumn)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(Global.StringResources.LookupString(1433156155), New Global.System.Data.DataColumn() {Me._firstColumn}, true))
            Me._firstColumn.AllowDBNull = false
            Me._firstColumn.Unique = true
            Me._fourthColumn.AllowDBNull = false
            Me._fourthColumn.DefaultValue = false
            Me._fifthColumn.AllowDBNull = false
            Me._fifthColumn.DefaultValue = false
            Me._sixthColumn.AllowDBNull = false
            Me._sixthColumn.DefaultValue = false
            Me._seventhColumn.AllowDBNull = false
            Me._seventhColumn.DefaultValue = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewHardwareSignalTypesRow() As HardwareSignalTypesRow
            Return CType(Me.NewRow,HardwareSignalTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HardwareSignalTypesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HardwareSignalTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HardwareSignalTypesRowChanged(Me, New SignalRowChangeEventArgs(CType(e.Row,HardwareSignalTypesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HardwareSignalTypesRowChanging(Me, New SignalRowChangeEventArgs(CType(e.Row,HardwareSignalTypesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HardwareSignalTypesRowDeleted(Me, New SignalRowChangeEventArgs(CType(e.Row,HardwareSignalTypesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HardwareSignalTypesRowDeleting(Me, New SignalRowChangeEventArgs(CType(e.Row,HardwareSignalTypesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveHardwareSignalTypesRow(ByVal row As HardwareSignalTypesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SignalDataSet = New SignalDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = Global.StringResources.LookupString(1433156105)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = Global.StringResources.LookupString(1433156322)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = Global.StringResources.LookupString(1433156306)
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = Global.StringResources.LookupString(1433156258)
            attribute2.FixedValue = Global.StringResources.LookupString(1433249187)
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
    Public NotInheritable Class SignalRowChangeEventArgs
        Inherits Global.System.EventArgs
        
        Private _changedRow As HardwareSignalTypesRow
        
        Private _changeAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As HardwareSignalTypesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._changedRow = row
            Me._changeAction = action
        End Sub
        
        Public Function GetRow() As HardwareSignalTypesRow
            Return Me._changedRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._changeAction
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class HardwareEffectPinsRow
        Inherits Global.System.Data.DataRow
        
        Private _effectPinsTable As HardwareEffectPinsTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._effectPinsTable = CType(Me.Table,HardwareEffectPinsTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ParentID As Byte
            Get
                Return CType(Me(Me._effectPinsTable.GetTypeIdColumn()),Byte)
            End Get
            Set
                Me(Me._effectPinsTable.GetTypeIdColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Value As Byte
            Get
                Try 
                    Return CType(Me(Me._effectPinsTable.GetPinColumn()),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.StringResources.LookupString(1433248555), e)
                End Try
            End Get
            Set
                Me(Me._effectPinsTable.GetPinColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pin As Byte
            Get
                Try 
                    Return CType(Me(Me._effectPinsTable.GetLevelColumn()),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.StringResources.LookupString(1433248737), e)
                End Try
            End Get
            Set
                Me(Me._effectPinsTable.GetLevelColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EffectID As Integer
            Get
                Return CType(Me(Me._effectPinsTable.GetDelayColumn()),Integer)
            End Get
            Set
                Me(Me._effectPinsTable.GetDelayColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HardwareSignalTypesRow As HardwareSignalTypesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations(Global.StringResources.LookupString(1433248697))),HardwareSignalTypesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations(Global.StringResources.LookupString(1433248697)))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsValueNull() As Boolean
            Return Me.IsNull(Me._effectPinsTable.GetPinColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetValueNull()
            Me(Me._effectPinsTable.GetPinColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPinNull() As Boolean
            Return Me.IsNull(Me._effectPinsTable.GetLevelColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPinNull()
            Me(Me._effectPinsTable.GetLevelColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class HardwareEffectTypesRow
        Inherits Global.System.Data.DataRow
        
        Private _effectTypesTable As HardwareEffectTypesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._effectTypesTable = CType(Me.Table,HardwareEffectTypesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID As Integer
            Get
                Return CType(Me(Me._effectTypesTable.GetIdColumn()),Integer)
            End Get
            Set
                Me(Me._effectTypesTable.GetIdColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Name As String
            Get
                Try 
                    Return CType(Me(Me._effectTypesTable.GetLabelColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.StringResources.LookupString(1433248815), e)
                End Try
            End Get
            Set
                Me(Me._effectTypesTable.GetLabelColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me._effectTypesTable.GetLabelColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNameNull()
            Me(Me._effectTypesTable.GetLabelColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class HardwareSignalPinsRow
        Inherits Global.System.Data.DataRow
        
        Private _signalPinsTable As HardwareSignalPinsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._signalPinsTable = CType(Me.Table,HardwareSignalPinsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ParentID As Byte
            Get
                Return CType(Me(Me._signalPinsTable.GetKeyColumn()),Byte)
            End Get
            Set
                Me(Me._signalPinsTable.GetKeyColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Value As Byte
            Get
                Try 
                    Return CType(Me(Me._signalPinsTable.GetNameColumn()),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Global.StringResources.LookupString(1433248938), e)
                End Try
            End Get
            Set
                Me(Me._signalPinsTable.GetNameColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActivePins As Byte
            Get
                Return CType(Me(Me._signalPinsTable.GetOrderColumn()),Byte)
            End Get
            Set
                Me(Me._signalPinsTable.GetOrderColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HardwareSignalTypesRow As HardwareSignalTypesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations(Global.StringResources.LookupString(1433249120))),HardwareSignalTypesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations(Global.StringResources.LookupString(1433249120)))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsValueNull() As Boolean
            Return Me.IsNull(Me._signalPinsTable.GetNameColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetValueNull()
            Me(Me._signalPinsTable.GetNameColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class HardwareSignalTypesRow
        Inherits Global.System.Data.DataRow
        
        Private _signalTypesTable As HardwareSignalTypesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._signalTypesTable = CType(Me.Table,HardwareSignalTypesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID As Byte
            Get
                Return CType(Me(Me._signalTypesTable.GetFirstColumn()),Byte)
            End Get
            Set
                Me(Me._signalTypesTable.GetFirstColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Bits As Byte
            Get
                If Me.IsBitsNull() Then
                    Return CType(0,Byte)
                Else
                    Return CType(Me(Me._signalTypesTable.GetSecondColumn()),Byte)
                End If
            End Get
            Set
                Me(Me._signalTypesTable.GetSecondColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pins As Byte
            Get
                If Me.IsPinsNull() Then
                    Return CType(0,Byte)
                Else
                    Return CType(Me(Me._signalTypesTable.GetThirdColumn()),Byte)
                End If
            End Get
            Set
                Me(Me._signalTypesTable.GetThirdColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IsHP As Boolean
            Get
                Return CType(Me(Me._signalTypesTable.GetFourthColumn()),Boolean)
            End Get
            Set
                Me(Me._signalTypesTable.GetFourthColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RequiresHP As Boolean
            Get
                Return CType(Me(Me._signalTypesTable.GetFifthColumn()),Boolean)
            End Get
            Set
                Me(Me._signalTypesTable.GetFifthColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SwitchOffType As Boolean
            Get
                Return CType(Me(Me._signalTypesTable.GetSixthColumn()),Boolean)
            End Get
            Set
                Me(Me._signalTypesTable.GetSixthColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SupportSwitchOffType As Boolean
            Get
                Return CType(Me(Me._signalTypesTable.GetSeventhColumn()),Boolean)
            End Get
            Set
                Me(Me._signalTypesTable.GetSeventhColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DecoderVersion As Byte
            Get
                If Me.IsDecoderVersionNull() Then
                    Return CType(255,Byte)
                Else
                    Return CType(Me(Me._signalTypesTable.GetEighthColumn()),Byte)
                End If
            End Get
            Set
                Me(Me._signalTypesTable.GetEighthColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SoftSignalTypesRow As SoftSignalTypesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations(Global.StringResources.LookupString(1433249152))),SoftSignalTypesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations(Global.StringResources.LookupString(1433249152)))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBitsNull() As Boolean
            Return Me.IsNull(Me._signalTypesTable.GetSecondColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBitsNull()
            Me(Me._signalTypesTable.GetSecondColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPinsNull() As Boolean
            Return Me.IsNull(Me._signalTypesTable.GetThirdColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPinsNull()
            Me(Me._signalTypesTable.GetThirdColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDecoderVersionNull() As Boolean
            Return Me.IsNull(Me._signalTypesTable.GetEighthColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDecoderVersionNull()
            Me(Me._signalTypesTable.GetEighthColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetHardwareSignalPinsRows() As HardwareSignalPinsRow()
            If (Me.Table.ChildRelations(Global.StringResources.LookupString(1433249120)) Is Nothing) Then
                Return New HardwareSignalPinsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations(Global.StringResources.LookupString(1433249120))),HardwareSignalPinsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetHardwareEffectPinsRows() As HardwareEffectPinsRow()
            If (Me.Table.ChildRelations(Global.StringResources.LookupString(1433248697)) Is Nothing) Then
                Return New HardwareEffectPinsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations(Global.StringResources.LookupString(1433248697))),HardwareEffectPinsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetSoftSignalTypesRows() As SoftSignalTypesRow()
            If (Me.Table.ChildRelations(Global.StringResources.LookupString(1433249397)) Is Nothing) Then
                Return New SoftSignalTypesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations(Global.StringResources.LookupString(1433249397))),SoftSignalTypesRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RailwaysRow
        Inherits Global.System.Data.DataRow
        
        Private _railwaysTable As RailwaysTable
        
    End Class
    
End Class
End Namespace
