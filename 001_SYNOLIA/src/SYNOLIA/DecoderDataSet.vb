' Defines two typed ADO.NET tables nested in DecoderDataSet: DecoderTable holds one row per
' decoder, and UpdateFilesTable holds file rows that point back to a decoder. DecoderTable builds
' 23 typed columns in InitClass, each with a default value, and some with a maximum length, plus a
' five-column primary key, and keeps a field for each column that the accessor functions return.
' Each table also keeps its own handler fields for the four row events, updated under a lock and
' fired from the row-event overrides. AssignNewRowGuid gives every row from DecoderTable.NewRow a
' fresh Guid in column 0. UpdateFilesTable rows copy that value from a parent decoder row into
' their own column 0. Column names come from StringResources.LookupString keys, so InitClass and
' InitColumns must use the same key for each column, and InitColumns must run after cloning or
' deserialization so the column fields point at the columns that actually exist.
Option Strict Off
Option Explicit On

Namespace SYNOLIA
Partial Public NotInheritable Class DecoderDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public NotInheritable Class DecoderTable
        Inherits Global.System.Data.TypedTableBase(Of DecoderTableRow)
        
        ''' <summary>
        ''' Builds a typed table from a plain DataTable, copying its name, prefix and minimum
        ''' capacity. CaseSensitive, Locale and Namespace are copied only when they differ from the
        ''' owning DataSet's values, so a value equal to the dataset's stays inherited from it
        ''' instead of being pinned on the table. The code reads table.DataSet without a Nothing
        ''' check, so the source table must belong to a DataSet or this throws
        ''' NullReferenceException.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString text, which is the culture name, not by
            ' object identity, so two equal cultures count as the same.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base constructor restores the schema and rows from
        ''' info. InitColumns then binds each typed column field to its restored column by name,
        ''' because the fields are not part of the serialized data.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitColumns
        End Sub
        
        ''' <summary>
        ''' This accessor and the ones below do no lookup of their own; they hand back whatever
        ''' InitClass or InitColumns stored, so they are only as current as the last of those two
        ''' calls.
        ''' </summary>
        Public Function IdColumn() As Global.System.Data.DataColumn
            Return Me._idColumn
        End Function
        
        Public Function NameColumn() As Global.System.Data.DataColumn
            Return Me._nameColumn
        End Function
        
        Public Function SlotColumn() As Global.System.Data.DataColumn
            Return Me._slotColumn
        End Function
        
        Public Function LevelColumn() As Global.System.Data.DataColumn
            Return Me._levelColumn
        End Function
        
        Public Function IsEnabledColumn() As Global.System.Data.DataColumn
            Return Me._isEnabledColumn
        End Function
        
        Public Function IsHiddenColumn() As Global.System.Data.DataColumn
            Return Me._isHiddenColumn
        End Function
        
        Public Function IsVisibleColumn() As Global.System.Data.DataColumn
            Return Me._isVisibleColumn
        End Function
        
        Public Function ManufacturerIdColumn() As Global.System.Data.DataColumn
            Return Me._manufacturerIdColumn
        End Function
        
        Public Function ModelIdColumn() As Global.System.Data.DataColumn
            Return Me._modelIdColumn
        End Function
        
        Public Function CategoryColumn() As Global.System.Data.DataColumn
            Return Me._categoryColumn
        End Function
        
        Public Function IsSupportedColumn() As Global.System.Data.DataColumn
            Return Me._isSupportedColumn
        End Function
        
        Public Function IsCompressedColumn() As Global.System.Data.DataColumn
            Return Me._isCompressedColumn
        End Function
        
        Public Function IsEncryptedColumn() As Global.System.Data.DataColumn
            Return Me._isEncryptedColumn
        End Function
        
        Public Function IsSignedColumn() As Global.System.Data.DataColumn
            Return Me._isSignedColumn
        End Function
        
        Public Function IsLockedColumn() As Global.System.Data.DataColumn
            Return Me._isLockedColumn
        End Function
        
        Public Function IsDefaultColumn() As Global.System.Data.DataColumn
            Return Me._isDefaultColumn
        End Function
        
        Public Function IsReadOnlyColumn() As Global.System.Data.DataColumn
            Return Me._isReadOnlyColumn
        End Function
        
        Public Function IsBootableColumn() As Global.System.Data.DataColumn
            Return Me._isBootableColumn
        End Function
        
        Public Function RevisionColumn() As Global.System.Data.DataColumn
            Return Me._revisionColumn
        End Function
        
        Public Function IsActiveColumn() As Global.System.Data.DataColumn
            Return Me._isActiveColumn
        End Function
        
        Public Function PathColumn() As Global.System.Data.DataColumn
            Return Me._pathColumn
        End Function
        
        Public Function IsPrimaryColumn() As Global.System.Data.DataColumn
            Return Me._isPrimaryColumn
        End Function
        
        Public Function DescriptionColumn() As Global.System.Data.DataColumn
            Return Me._descriptionColumn
        End Function
        
        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted that are still waiting for
        ''' AcceptChanges, so the result can exceed the number of live decoders.
        ''' </summary>
        Public Function RowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        ''' <summary>
        ''' Indexes Rows directly, so an index outside 0 to RowCount minus 1 throws
        ''' IndexOutOfRangeException. The cast holds because NewRowFromBuilder makes every row of
        ''' this table a DecoderTableRow.
        ''' </summary>
        Public Function GetRow(ByVal index As Integer) As DecoderTableRow
            Return CType(Me.Rows(index),DecoderTableRow)
        End Function
        
        ''' <summary>
        ''' Each of the four events has its own delegate field: _decoderRowHandler1 is read by
        ''' OnRowChanging, 2 by OnRowChanged, 3 by OnRowDeleting and 4 by OnRowDeleted.
        ''' MethodImplOptions.Synchronized locks on the table instance, so concurrent add and remove
        ''' calls cannot overwrite each other's result. Delegate.Combine accepts a Nothing list, so
        ''' the first handler needs no special case, and adding the same handler twice makes it run
        ''' twice.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangingHandler(ByVal handler As DecoderRowChangeEventHandler)
            Me._decoderRowHandler1 = CType(Global.System.Delegate.Combine(Me._decoderRowHandler1, handler),DecoderRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangingHandler(ByVal handler As DecoderRowChangeEventHandler)
            ' Delegate.Remove drops only the last matching occurrence and returns the list
            ' unchanged if the handler was never added. Removing the only handler sets the field
            ' back to Nothing, which the matching OnRow override checks before invoking.
            Me._decoderRowHandler1 = CType(Global.System.Delegate.Remove(Me._decoderRowHandler1, handler),DecoderRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangedHandler(ByVal handler As DecoderRowChangeEventHandler)
            Me._decoderRowHandler2 = CType(Global.System.Delegate.Combine(Me._decoderRowHandler2, handler),DecoderRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangedHandler(ByVal handler As DecoderRowChangeEventHandler)
            Me._decoderRowHandler2 = CType(Global.System.Delegate.Remove(Me._decoderRowHandler2, handler),DecoderRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletingHandler(ByVal handler As DecoderRowChangeEventHandler)
            Me._decoderRowHandler3 = CType(Global.System.Delegate.Combine(Me._decoderRowHandler3, handler),DecoderRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletingHandler(ByVal handler As DecoderRowChangeEventHandler)
            Me._decoderRowHandler3 = CType(Global.System.Delegate.Remove(Me._decoderRowHandler3, handler),DecoderRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletedHandler(ByVal handler As DecoderRowChangeEventHandler)
            Me._decoderRowHandler4 = CType(Global.System.Delegate.Combine(Me._decoderRowHandler4, handler),DecoderRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletedHandler(ByVal handler As DecoderRowChangeEventHandler)
            Me._decoderRowHandler4 = CType(Global.System.Delegate.Remove(Me._decoderRowHandler4, handler),DecoderRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddRow(ByVal row As DecoderTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddDecoderRow( _
                    ByVal id As System.Guid,  _
                    ByVal name As String,  _
                    ByVal parentManufacturersRow As ManufacturersRow,  _
                    ByVal level As Integer,  _
                    ByVal isEnabled As Boolean,  _
                    ByVal isHidden As Boolean,  _
                    ByVal isVisible As Boolean,  _
                    ByVal manufacturerId As Integer,  _
                    ByVal modelId As Integer,  _
                    ByVal category As String,  _
                    ByVal isSupported As Boolean,  _
                    ByVal isCompressed As Boolean,  _
                    ByVal isEncrypted As Boolean,  _
                    ByVal isSigned As Boolean,  _
                    ByVal isLocked As Boolean,  _
                    ByVal isDefault As Boolean,  _
                    ByVal isReadOnly As Boolean,  _
                    ByVal isBootable As Boolean,  _
                    ByVal revision As Integer,  _
                    ByVal isActive As Boolean,  _
                    ByVal path As String,  _
                    ByVal isPrimary As Boolean,  _
                    ByVal description As String) As DecoderTableRow
            ' NewRow raises TableNewRow, so AssignNewRowGuid has already put a fresh Guid in
            ' column 0 by the time the array below overwrites it with the id argument.
            Dim rowDecoderTableRow As DecoderTableRow = CType(Me.NewRow,DecoderTableRow)
            ' The entries follow the order in which InitClass adds the columns, 23 in all, so
            ' level lands at index 3 and description at index 22. Index 2 is the slot column,
            ' which has no parameter of its own and is filled from the parent manufacturers row
            ' below.
            Dim columnValuesArray() As Object = New Object() {id, name, Nothing, level, isEnabled, isHidden, isVisible, manufacturerId, modelId, category, isSupported, isCompressed, isEncrypted, isSigned, isLocked, isDefault, isReadOnly, isBootable, revision, isActive, path, isPrimary, description}
            ' When parentManufacturersRow is Nothing, index 2 stays Nothing. ItemArray skips
            ' Nothing entries, so slot keeps the value the new row already holds, which is the
            ' column default 0. Otherwise the first column of the parent row is used, and it must
            ' convert to Integer.
            If (Not (parentManufacturersRow) Is Nothing) Then
                columnValuesArray(2) = parentManufacturersRow(0)
            End If
            ' Assigning ItemArray checks every value against its column's type and MaxLength, so a
            ' name longer than 100 characters throws here and the row is never added.
            rowDecoderTableRow.ItemArray = columnValuesArray
            ' The row joins the table only at this point, and this is where the five-column key
            ' (manufacturerId, modelId, level, slot, id) is checked for duplicates.
            Me.Rows.Add(rowDecoderTableRow)
            Return rowDecoderTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindRow(ByVal manufacturerId As Integer, ByVal modelId As Integer, ByVal level As Integer, ByVal slot As Integer, ByVal id As System.Guid) As DecoderTableRow
            ' Rows.Find searches on the primary key that the unique constraint in InitClass sets
            ' up, so the values must follow that key's column order rather than this parameter
            ' order. It returns Nothing when no row matches. For example, FindRow(3, 7, 0, 2, g)
            ' finds a row only if its manufacturerId is 3, modelId 7, level 0, slot 2 and id g.
            Return CType(Me.Rows.Find(New Object() {manufacturerId, modelId, level, slot, id}),DecoderTableRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' MyBase.Clone makes the copy through CreateInstance and copies the schema onto it.
            ' InitColumns then rebinds the copy's typed fields to the copy's own columns by name,
            ' so its accessors never refer to this table's columns.
            Dim cln As DecoderTable = CType(MyBase.Clone,DecoderTable)
            cln.InitColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base Clone and Copy call this to get an instance of the typed class instead of a
            ' plain DataTable, so the casts in Clone succeed.
            Return New DecoderTable()
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitColumns()
            ' Each field is found by the same LookupString key that InitClass used to name its
            ' column, so renaming a column means changing the key in both methods. The string
            ' indexer returns Nothing for a name that is not present, so a mismatched key leaves
            ' that field Nothing without raising an error.
            Me._idColumn = MyBase.Columns(StringResources.LookupString(1433147032))
            Me._nameColumn = MyBase.Columns(StringResources.LookupString(1433155292))
            Me._slotColumn = MyBase.Columns(StringResources.LookupString(1433143339))
            Me._levelColumn = MyBase.Columns(StringResources.LookupString(1433156091))
            Me._isEnabledColumn = MyBase.Columns(StringResources.LookupString(1433156043))
            Me._isHiddenColumn = MyBase.Columns(StringResources.LookupString(1433156033))
            Me._isVisibleColumn = MyBase.Columns(StringResources.LookupString(1433156055))
            Me._manufacturerIdColumn = MyBase.Columns(StringResources.LookupString(1433143303))
            Me._modelIdColumn = MyBase.Columns(StringResources.LookupString(1433143316))
            Me._categoryColumn = MyBase.Columns(StringResources.LookupString(1433156013))
            Me._isSupportedColumn = MyBase.Columns(StringResources.LookupString(1433147154))
            Me._isCompressedColumn = MyBase.Columns(StringResources.LookupString(1433156019))
            Me._isEncryptedColumn = MyBase.Columns(StringResources.LookupString(1433155970))
            Me._isSignedColumn = MyBase.Columns(StringResources.LookupString(1433155985))
            Me._isLockedColumn = MyBase.Columns(StringResources.LookupString(1433156193))
            Me._isDefaultColumn = MyBase.Columns(StringResources.LookupString(1433156208))
            Me._isReadOnlyColumn = MyBase.Columns(StringResources.LookupString(1433156191))
            Me._isBootableColumn = MyBase.Columns(StringResources.LookupString(1433156143))
            Me._revisionColumn = MyBase.Columns(StringResources.LookupString(1433147391))
            Me._isActiveColumn = MyBase.Columns(StringResources.LookupString(1433156134))
            Me._pathColumn = MyBase.Columns(StringResources.LookupString(1433147343))
            Me._isPrimaryColumn = MyBase.Columns(StringResources.LookupString(1433147139))
            Me._descriptionColumn = MyBase.Columns(StringResources.LookupString(1433147186))
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The order of the Columns.Add calls fixes each column's position. id is position 0,
            ' which AssignNewRowGuid writes and UpdateFilesTable rows copy from a parent. slot is
            ' position 2, which AddDecoderRow fills from its parent row. The ItemArray in
            ' AddDecoderRow follows this same order.
            Me._idColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147032), GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._idColumn)
            Me._nameColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433155292), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._nameColumn)
            Me._slotColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433143339), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._slotColumn)
            Me._levelColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156091), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._levelColumn)
            Me._isEnabledColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156043), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isEnabledColumn)
            Me._isHiddenColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156033), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isHiddenColumn)
            Me._isVisibleColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156055), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isVisibleColumn)
            Me._manufacturerIdColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433143303), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._manufacturerIdColumn)
            Me._modelIdColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433143316), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._modelIdColumn)
            Me._categoryColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156013), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._categoryColumn)
            Me._isSupportedColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147154), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isSupportedColumn)
            Me._isCompressedColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156019), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isCompressedColumn)
            Me._isEncryptedColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433155970), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isEncryptedColumn)
            Me._isSignedColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433155985), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isSignedColumn)
            Me._isLockedColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156193), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isLockedColumn)
            Me._isDefaultColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156208), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isDefaultColumn)
            Me._isReadOnlyColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156191), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isReadOnlyColumn)
            Me._isBootableColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156143), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isBootableColumn)
            Me._revisionColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147391), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._revisionColumn)
            Me._isActiveColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433156134), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isActiveColumn)
            Me._pathColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147343), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._pathColumn)
            Me._isPrimaryColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147139), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._isPrimaryColumn)
            Me._descriptionColumn = New Global.System.Data.DataColumn(StringResources.LookupString(1433147186), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._descriptionColumn)
            ' The final True makes this constraint the table's primary key over five columns, in
            ' the order FindRow passes its values. Two rows may share any four of the five values
            ' as long as the fifth differs, so the same id can appear under different slots.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResources.LookupString(1433156155), New Global.System.Data.DataColumn() {Me._manufacturerIdColumn, Me._modelIdColumn, Me._levelColumn, Me._slotColumn, Me._idColumn}, true))
            ' From here on, every column rejects DBNull, and each non-key column gets a
            ' DefaultValue that a new row starts with. For example, a row made by NewDecoderRow
            ' and added without touching any Boolean column has True in isVisible and False in all
            ' the other Boolean columns.
            Me._idColumn.AllowDBNull = false
            Me._nameColumn.AllowDBNull = false
            Me._nameColumn.DefaultValue = CType(String.Empty,String)
            ' MaxLength applies to the string columns only: name and category allow 100
            ' characters, path and description allow 1024. Assigning a longer string throws
            ' ArgumentException.
            Me._nameColumn.MaxLength = 100
            Me._slotColumn.AllowDBNull = false
            ' This default of 0 is also the slot a row keeps when AddDecoderRow gets no parent
            ' manufacturers row.
            Me._slotColumn.DefaultValue = CType(0,Integer)
            Me._levelColumn.AllowDBNull = false
            Me._levelColumn.DefaultValue = CType(0,Integer)
            Me._isEnabledColumn.AllowDBNull = false
            Me._isEnabledColumn.DefaultValue = CType(false,Boolean)
            Me._isHiddenColumn.AllowDBNull = false
            Me._isHiddenColumn.DefaultValue = CType(false,Boolean)
            Me._isVisibleColumn.AllowDBNull = false
            Me._isVisibleColumn.DefaultValue = CType(true,Boolean)
            Me._manufacturerIdColumn.AllowDBNull = false
            Me._manufacturerIdColumn.DefaultValue = CType(0,Integer)
            Me._modelIdColumn.AllowDBNull = false
            Me._modelIdColumn.DefaultValue = CType(0,Integer)
            Me._categoryColumn.AllowDBNull = false
            ' The category default is resolved through a lookup key once, at this point, so later
            ' rows all share that text.
            Me._categoryColumn.DefaultValue = CType(StringResources.LookupString(1433156055),String)
            Me._categoryColumn.MaxLength = 100
            Me._isSupportedColumn.AllowDBNull = false
            Me._isSupportedColumn.DefaultValue = CType(false,Boolean)
            Me._isCompressedColumn.AllowDBNull = false
            Me._isCompressedColumn.DefaultValue = CType(false,Boolean)
            Me._isEncryptedColumn.AllowDBNull = false
            Me._isEncryptedColumn.DefaultValue = CType(false,Boolean)
            Me._isSignedColumn.AllowDBNull = false
            Me._isSignedColumn.DefaultValue = CType(false,Boolean)
            Me._isLockedColumn.AllowDBNull = false
            Me._isLockedColumn.DefaultValue = CType(false,Boolean)
            Me._isDefaultColumn.AllowDBNull = false
            Me._isDefaultColumn.DefaultValue = CType(false,Boolean)
            Me._isReadOnlyColumn.AllowDBNull = false
            Me._isReadOnlyColumn.DefaultValue = CType(false,Boolean)
            Me._isBootableColumn.AllowDBNull = false
            Me._isBootableColumn.DefaultValue = CType(false,Boolean)
            Me._revisionColumn.AllowDBNull = false
            Me._revisionColumn.DefaultValue = CType(0,Integer)
            Me._isActiveColumn.AllowDBNull = false
            Me._isActiveColumn.DefaultValue = CType(false,Boolean)
            Me._pathColumn.AllowDBNull = false
            Me._pathColumn.DefaultValue = CType(String.Empty,String)
            Me._pathColumn.MaxLength = 1024
            Me._isPrimaryColumn.AllowDBNull = false
            Me._isPrimaryColumn.DefaultValue = CType(false,Boolean)
            Me._descriptionColumn.AllowDBNull = false
            Me._descriptionColumn.DefaultValue = CType(String.Empty,String)
            Me._descriptionColumn.MaxLength = 1024
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDecoderRow() As DecoderTableRow
            ' Returns a row that is not yet in Rows; it already holds the column defaults and a
            ' fresh Guid id from AssignNewRowGuid, and it must be passed to AddRow to become part
            ' of the table.
            Return CType(Me.NewRow,DecoderTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base calls this for every row it creates, which is why the casts to
            ' DecoderTableRow elsewhere in this class cannot fail.
            Return New DecoderTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Lets the base build arrays of the typed row class, such as the arrays returned by
            ' Select.
            Return GetType(DecoderTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base runs first, so ordinary DataTable.RowChanged subscribers see the change
            ' before the typed handlers. The field is copied into a local so that a handler
            ' removed between the check and the call cannot leave a Nothing delegate to invoke.
            MyBase.OnRowChanged(e)
            If (Not (Me._decoderRowHandler2) Is Nothing) Then
                Dim handler As DecoderRowChangeEventHandler = Me._decoderRowHandler2
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New DecoderRowChangeEvent(CType(e.Row,DecoderTableRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the change is committed; e.Action tells the handler whether the row is
            ' being added, changed or committed.
            MyBase.OnRowChanging(e)
            If (Not (Me._decoderRowHandler1) Is Nothing) Then
                Dim handler As DecoderRowChangeEventHandler = Me._decoderRowHandler1
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New DecoderRowChangeEvent(CType(e.Row,DecoderTableRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By the time this runs the row is in the Deleted state, so a handler that reads its
            ' current values gets DeletedRowInaccessibleException and must read the Original
            ' version instead.
            MyBase.OnRowDeleted(e)
            If (Not (Me._decoderRowHandler4) Is Nothing) Then
                Dim handler As DecoderRowChangeEventHandler = Me._decoderRowHandler4
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New DecoderRowChangeEvent(CType(e.Row,DecoderTableRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before the row is marked Deleted, so handlers can still read its current
            ' values.
            MyBase.OnRowDeleting(e)
            If (Not (Me._decoderRowHandler3) Is Nothing) Then
                Dim handler As DecoderRowChangeEventHandler = Me._decoderRowHandler3
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New DecoderRowChangeEvent(CType(e.Row,DecoderTableRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveRow(ByVal row As DecoderTableRow)
            ' Rows.Remove deletes the row and accepts the change at once, so the row leaves the
            ' table immediately instead of waiting for AcceptChanges, and the deleting and deleted
            ' handlers still run.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' Describes the table for XML schema generation as a sequence of two wildcard elements
            ' plus two fixed attributes, and makes sure the set xs also holds the dataset's own
            ' schema.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DecoderDataSet = New DecoderDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = StringResources.LookupString(1433156105)
            any1.MinOccurs = New Decimal(0)
            ' MinOccurs 0 with MaxOccurs set to Decimal.MaxValue makes this wildcard optional and
            ' unbounded, and Lax processing validates its content only where a matching schema is
            ' known.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = StringResources.LookupString(1433156322)
            ' This second wildcard has MinOccurs 1 and the default MaxOccurs of 1, so exactly one
            ' such element is required after any number of the first.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = StringResources.LookupString(1433156306)
            ' The fixed value is the namespace of a freshly built DecoderDataSet, and that same
            ' instance provides the dataset schema compared below.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = StringResources.LookupString(1433156258)
            attribute2.FixedValue = StringResources.LookupString(1433156238)
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The dataset schema is added to xs only when no schema already in its target
            ' namespace matches it byte for byte, so repeated calls with the same set add it only
            ' once.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is serialized once into s1. Each candidate schema is then
                    ' serialized into s2, which SetLength(0) empties before every write so nothing
                    ' is left over from the previous candidate.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different lengths cannot match, so the byte comparison runs
                        ' only when the lengths are equal, after both positions are rewound to 0.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads one byte from each stream per pass and stops at the first pair
                            ' that differs. Because ReadByte moves the position past the byte it
                            ' reads, two 500-byte streams that differ at index 40 stop at position
                            ' 41, which is not the end, so the search moves on to the next schema.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 is taken to mean the schema is already in xs,
                            ' so the type is returned without adding anything.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams on every exit from the Try,
                    ' including the early Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs has no schema in that target namespace, or when none of its schemas
            ' matched.
            xs.Add(dsSchema)
            Return type
        End Function
        
        ''' <summary>
        ''' Handles TableNewRow, which NewRow raises, so every row created through NewRow or
        ''' NewDecoderRow starts with a new Guid in column 0. That satisfies id's non-null rule and
        ''' makes the key unique even when the four other key columns keep their 0 defaults. Callers
        ''' can still overwrite the id, as AddDecoderRow does.
        ''' </summary>
        Private Sub AssignNewRowGuid(ByVal sender As Object, ByVal e As Global.System.Data.DataTableNewRowEventArgs) Handles Me.TableNewRow
            e.Row(0) = Global.System.Guid.NewGuid()
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class UpdateFilesTable
        Inherits Global.System.Data.TypedTableBase(Of UpdateFilesRow)
        
        ''' <summary>
        ''' Names the table from a lookup key and builds its schema between BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResources.LookupString(1433157332)
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds a typed table from a plain one, following the same rules as the DecoderTable
        ''' constructor above: the source table must belong to a DataSet, and CaseSensitive, Locale
        ''' and Namespace are copied only when they differ from the dataset's values.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        ''' <summary>
        ''' Deserialization constructor: the base constructor restores the columns, and InitColumns
        ''' rebinds the typed fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitColumns
        End Sub
        
        ''' <summary>
        ''' These accessors return fields whose names differ from their own: DecoderIdColumn returns
        ''' IdColumn, FileNameColumn returns NameColumn, ManufacturerIdColumn returns IndexColumn,
        ''' ModelIdColumn returns VersionColumn, UrlColumn returns PathColumn and HashColumn returns
        ''' ContentColumn. The field names are the ones that match the parameter names of
        ''' AddUpdateFilesRow and FindRow.
        ''' </summary>
        Public Function DecoderIdColumn() As Global.System.Data.DataColumn
            Return Me.IdColumn
        End Function
        
        Public Function FileNameColumn() As Global.System.Data.DataColumn
            Return Me.NameColumn
        End Function
        
        Public Function ManufacturerIdColumn() As Global.System.Data.DataColumn
            Return Me.IndexColumn
        End Function
        
        Public Function ModelIdColumn() As Global.System.Data.DataColumn
            Return Me.VersionColumn
        End Function
        
        Public Function UrlColumn() As Global.System.Data.DataColumn
            Return Me.PathColumn
        End Function
        
        Public Function HashColumn() As Global.System.Data.DataColumn
            Return Me.ContentColumn
        End Function
        
        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted that have not yet been
        ''' accepted.
        ''' </summary>
        Public Function RowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        ''' <summary>
        ''' Throws IndexOutOfRangeException for an index outside 0 to RowCount minus 1.
        ''' </summary>
        Public Function GetRow(ByVal index As Integer) As UpdateFilesRow
            Return CType(Me.Rows(index),UpdateFilesRow)
        End Function
        
        ''' <summary>
        ''' The four handler lists are kept in _rowChanging, _rowChanged, _rowDeleting and
        ''' _rowDeleted. Synchronized locks on the table instance so concurrent updates are not
        ''' lost, and Combine accepts a Nothing list as the starting point.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangingHandler(ByVal handler As UpdateFilesRowChangeEventHandler)
            Me._rowChanging = CType(Global.System.Delegate.Combine(Me._rowChanging, handler),UpdateFilesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangingHandler(ByVal handler As UpdateFilesRowChangeEventHandler)
            ' Delegate.Remove drops the last matching occurrence and leaves the list unchanged
            ' when the handler is not in it.
            Me._rowChanging = CType(Global.System.Delegate.Remove(Me._rowChanging, handler),UpdateFilesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowChangedHandler(ByVal handler As UpdateFilesRowChangeEventHandler)
            Me._rowChanged = CType(Global.System.Delegate.Combine(Me._rowChanged, handler),UpdateFilesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowChangedHandler(ByVal handler As UpdateFilesRowChangeEventHandler)
            Me._rowChanged = CType(Global.System.Delegate.Remove(Me._rowChanged, handler),UpdateFilesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletingHandler(ByVal handler As UpdateFilesRowChangeEventHandler)
            Me._rowDeleting = CType(Global.System.Delegate.Combine(Me._rowDeleting, handler),UpdateFilesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletingHandler(ByVal handler As UpdateFilesRowChangeEventHandler)
            Me._rowDeleting = CType(Global.System.Delegate.Remove(Me._rowDeleting, handler),UpdateFilesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub AddRowDeletedHandler(ByVal handler As UpdateFilesRowChangeEventHandler)
            Me._rowDeleted = CType(Global.System.Delegate.Combine(Me._rowDeleted, handler),UpdateFilesRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>  _
        Public Sub RemoveRowDeletedHandler(ByVal handler As UpdateFilesRowChangeEventHandler)
            Me._rowDeleted = CType(Global.System.Delegate.Remove(Me._rowDeleted, handler),UpdateFilesRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddRow(ByVal row As UpdateFilesRow)
            ' The row must come from this table's NewRow and not already belong to a table;
            ' Rows.Add enforces the table's constraints when it is added.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function AddUpdateFilesRow(ByVal parentDecoderTableRow As DecoderTableRow, ByVal name As String, ByVal index As Integer, ByVal version As Integer, ByVal path As String, ByVal content As String) As UpdateFilesRow
            Dim rowUpdateFilesRow As UpdateFilesRow = CType(Me.NewRow,UpdateFilesRow)
            ' Six values in column order: id, name, index, version, path and content. id is
            ' position 0 and starts as Nothing so it can be taken from the parent row.
            Dim columnValuesArray() As Object = New Object() {Nothing, name, index, version, path, content}
            ' The parent's column 0 is the decoder's Guid id, so the file row records which
            ' decoder it belongs to. With no parent row, the Nothing entry is skipped by ItemArray
            ' and id keeps the value the new row already holds.
            If (Not (parentDecoderTableRow) Is Nothing) Then
                columnValuesArray(0) = parentDecoderTableRow(0)
            End If
            rowUpdateFilesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUpdateFilesRow)
            Return rowUpdateFilesRow
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindRow(ByVal id As System.Guid, ByVal index As Integer, ByVal version As Integer) As UpdateFilesRow
            ' Rows.Find matches against the table's primary key, so id, index and version must be
            ' given in that key's column order. It returns Nothing when no row matches.
            Return CType(Me.Rows.Find(New Object() {id, index, version}),UpdateFilesRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' As in DecoderTable.Clone, the copy comes from CreateInstance, and InitColumns then
            ' points its typed fields at its own columns.
            Dim cln As UpdateFilesTable = CType(MyBase.Clone,UpdateFilesTable)
            cln.InitColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UpdateFilesTable()
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitColumns()
            ' Columns are found by name. The name column uses the same key as DecoderTable's name
            ' column, and index and version use the same keys as DecoderTable's manufacturerId and
            ' modelId columns. A key with no matching column leaves that field Nothing.
            Me.IdColumn = MyBase.Columns(StringResources.LookupString(1433147245))
            Me.NameColumn = MyBase.Columns(StringResources.LookupString(1433155292))
            Me.IndexColumn = MyBase.Columns(StringResources.LookupString(1433143303))
            Me.VersionColumn = MyBase.Columns(StringResources.LookupString(1433143316))
            Me.PathColumn = MyBase.Columns(StringResources.LookupString(1433157282))
            Me.ContentColumn = MyBase.Columns(StringResources.LookupString(1433157303))
        End Sub
        
    End Class
    
End Class
End Namespace
