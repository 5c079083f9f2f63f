Option Strict Off
Option Explicit On

<Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
 Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
Public NotInheritable Class DecoderTableAdapter3
    Inherits Global.System.ComponentModel.Component
    
    Private WithEvents _adapter As Global.System.Data.SqlServerCe.SqlCeDataAdapter
    
    Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection
    
    Private _transaction As Global.System.Data.SqlServerCe.SqlCeTransaction
    
    Private _commandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand
    
    Private _clearBeforeFill As Boolean
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.SetClearBeforeFill(true)
    End Sub
    
    Protected Friend Function GetAdapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
        If (Me._adapter Is Nothing) Then
            Me.InitAdapter
        End If
        Return Me._adapter
    End Function
    
    Friend Function GetConnection() As Global.System.Data.SqlServerCe.SqlCeConnection
        If (Me._connection Is Nothing) Then
            Me.InitConnection
        End If
        Return Me._connection
    End Function
    
    Friend Sub SetConnection(ByVal value As Global.System.Data.SqlServerCe.SqlCeConnection)
        Me._connection = value
        If (Not (Me.GetAdapter.InsertCommand) Is Nothing) Then
            Me.GetAdapter.InsertCommand.Connection = value
        End If
        If (Not (Me.GetAdapter.DeleteCommand) Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Connection = value
        End If
        If (Not (Me.GetAdapter.UpdateCommand) Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Connection = value
        End If
        Dim i As Integer = 0
        Do While (i < Me.GetCommands.Length)
            If (Not (Me.GetCommands(i)) Is Nothing) Then
                CType(Me.GetCommands(i),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = value
            End If
            i = (i + 1)
        Loop
    End Sub
    
    Friend Function GetTransaction() As Global.System.Data.SqlServerCe.SqlCeTransaction
        Return Me._transaction
    End Function
    
    Friend Sub SetTransaction(ByVal value As Global.System.Data.SqlServerCe.SqlCeTransaction)
        Me._transaction = value
        Dim i As Integer = 0
        Do While (i < Me.GetCommands.Length)
            Me.GetCommands(i).Transaction = Me._transaction
            i = (i + 1)
        Loop
        If ((Not (Me.GetAdapter) Is Nothing)  _
                    AndAlso (Not (Me.GetAdapter.DeleteCommand) Is Nothing)) Then
            Me.GetAdapter.DeleteCommand.Transaction = Me._transaction
        End If
        If ((Not (Me.GetAdapter) Is Nothing)  _
                    AndAlso (Not (Me.GetAdapter.InsertCommand) Is Nothing)) Then
            Me.GetAdapter.InsertCommand.Transaction = Me._transaction
        End If
        If ((Not (Me.GetAdapter) Is Nothing)  _
                    AndAlso (Not (Me.GetAdapter.UpdateCommand) Is Nothing)) Then
            Me.GetAdapter.UpdateCommand.Transaction = Me._transaction
        End If
    End Sub
    
    Protected Function GetCommands() As Global.System.Data.SqlServerCe.SqlCeCommand()
        If (Me._commandCollection Is Nothing) Then
            Me.InitCommandCollection
        End If
        Return Me._commandCollection
    End Function
    
    Public Function GetClearBeforeFill() As Boolean
        Return Me._clearBeforeFill
    End Function
    
    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        Me._clearBeforeFill = value
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitAdapter()
        Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter()
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        tableMapping.SourceTable = StringResources.LookupString(1433149548)
        tableMapping.DataSetTable = StringResources.LookupString(1433147087)
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433147032), StringResources.LookupString(1433147032))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433155292), StringResources.LookupString(1433155292))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156013), StringResources.LookupString(1433156013))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433143339), StringResources.LookupString(1433143339))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156091), StringResources.LookupString(1433156091))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156043), StringResources.LookupString(1433156043))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156033), StringResources.LookupString(1433156033))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156055), StringResources.LookupString(1433156055))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433143303), StringResources.LookupString(1433143303))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433143316), StringResources.LookupString(1433143316))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433147154), StringResources.LookupString(1433147154))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156019), StringResources.LookupString(1433156019))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433155970), StringResources.LookupString(1433155970))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433155985), StringResources.LookupString(1433155985))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156193), StringResources.LookupString(1433156193))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156208), StringResources.LookupString(1433156208))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156191), StringResources.LookupString(1433156191))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156143), StringResources.LookupString(1433156143))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433147391), StringResources.LookupString(1433147391))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433156134), StringResources.LookupString(1433156134))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433147343), StringResources.LookupString(1433147343))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433147139), StringResources.LookupString(1433147139))
        tableMapping.ColumnMappings.Add(StringResources.LookupString(1433147186), StringResources.LookupString(1433147186))
        CType(Me._adapter,Global.System.Data.Common.DataAdapter).TableMappings.Add(tableMapping)
        Me._adapter.DeleteCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.DeleteCommand.Connection = Me.GetConnection
        Me._adapter.DeleteCommand.CommandText = StringResources.LookupString(1433149536)
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661),Global.System.Data.SqlDbType.UniqueIdentifier,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147032),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149651),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143339),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149609),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156091),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149631),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143303),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149621),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143316),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.InsertCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.InsertCommand.Connection = Me.GetConnection
        Me._adapter.InsertCommand.CommandText = StringResources.LookupString(1433149579)
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661),Global.System.Data.SqlDbType.UniqueIdentifier,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147032),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149651),Global.System.Data.SqlDbType.NVarChar,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433155292),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149609),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143339),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149631),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156091),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149621),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156043),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150011),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156033),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150001),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156055),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149959),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143303),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149981),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143316),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149971),Global.System.Data.SqlDbType.NVarChar,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156013),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150184),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147154),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150205),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156019),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150194),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433155970),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150151),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433155985),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150172),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156193),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150161),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156208),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150118),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156191),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150139),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156143),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150128),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147391),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150085),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156134),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150106),Global.System.Data.SqlDbType.NVarChar,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147343),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150319),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147139),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150308),Global.System.Data.SqlDbType.NVarChar,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147186),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.UpdateCommand.Connection = Me.GetConnection
        Me._adapter.UpdateCommand.CommandText = StringResources.LookupString(1433150329)
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661),Global.System.Data.SqlDbType.UniqueIdentifier,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147032),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149651),Global.System.Data.SqlDbType.NVarChar,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433155292),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149609),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143339),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149631),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156091),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149621),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156043),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150011),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156033),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150001),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156055),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149959),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143303),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149981),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143316),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149971),Global.System.Data.SqlDbType.NVarChar,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156013),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150184),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147154),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150205),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156019),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150194),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433155970),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150151),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433155985),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150172),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156193),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150161),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156208),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150118),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156191),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150139),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156143),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150128),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147391),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150085),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156134),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150106),Global.System.Data.SqlDbType.NVarChar,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147343),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150319),Global.System.Data.SqlDbType.Bit,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147139),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150308),Global.System.Data.SqlDbType.NVarChar,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147186),Global.System.Data.DataRowVersion.Current,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150686),Global.System.Data.SqlDbType.UniqueIdentifier,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147032),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150675),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143339),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150632),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433156091),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150653),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143303),Global.System.Data.DataRowVersion.Original,Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433150642),Global.System.Data.SqlDbType.Int,0,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433143316),Global.System.Data.DataRowVersion.Original,Nothing))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitConnection()
        Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection()
        Me._connection.ConnectionString = Global.My.MySettings.Default.DecoderDataConnectionString
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitCommandCollection()
        Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(1) {}
        Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._commandCollection(0).Connection = Me.GetConnection
        Me._commandCollection(0).CommandText = StringResources.LookupString(1433150599)
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(1) = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._commandCollection(1).Connection = Me.GetConnection
        Me._commandCollection(1).CommandText = StringResources.LookupString(1433151074)
        Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter(StringResources.LookupString(1433149661),Global.System.Data.SqlDbType.UniqueIdentifier,16,Global.System.Data.ParameterDirection.Input,true,CType(0,Byte),CType(0,Byte),StringResources.LookupString(1433147032),Global.System.Data.DataRowVersion.Current,Nothing))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Function FillTable(ByVal dataTable As Global.SYNOLIA.DecoderDataSet.DecoderTable) As Integer
        Me.GetAdapter.SelectCommand = Me.GetCommands(0)
        If (Me.GetClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.GetAdapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Function GetData() As Global.SYNOLIA.DecoderDataSet.DecoderTable
        Me.GetAdapter.SelectCommand = Me.GetCommands(0)
        Dim dataTable As Global.SYNOLIA.DecoderDataSet.DecoderTable = New Global.SYNOLIA.DecoderDataSet.DecoderTable()
        Me.GetAdapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Function FillById(ByVal dataTable As Global.SYNOLIA.DecoderDataSet.DecoderTable, ByVal DeviceEntry As System.Guid) As Integer
        Me.GetAdapter.SelectCommand = Me.GetCommands(1)
        Me.GetAdapter.SelectCommand.Parameters(0).Value = CType(DeviceEntry,System.Guid)
        If (Me.GetClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.GetAdapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
    Public Function GetDataById(ByVal DeviceEntry As System.Guid) As Global.SYNOLIA.DecoderDataSet.DecoderTable
        Me.GetAdapter.SelectCommand = Me.GetCommands(1)
        Me.GetAdapter.SelectCommand.Parameters(0).Value = CType(DeviceEntry,System.Guid)
        Dim dataTable As Global.SYNOLIA.DecoderDataSet.DecoderTable = New Global.SYNOLIA.DecoderDataSet.DecoderTable()
        Me.GetAdapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateTable(ByVal dataTable As Global.SYNOLIA.DecoderDataSet.DecoderTable) As Integer
        Return Me.GetAdapter.Update(dataTable)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateDataSet(ByVal dataSet As Global.SYNOLIA.DecoderDataSet) As Integer
        Return Me.GetAdapter.Update(dataSet, StringResources.LookupString(1433147087))
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateRow(ByVal dataRow As Global.System.Data.DataRow) As Integer
        Return Me.GetAdapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateRows(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        Return Me.GetAdapter.Update(dataRows)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
    Public Function Delete(ByVal Original_DeviceEntry As System.Guid, ByVal Original_CMAC As Integer, ByVal Original_EMAC As Integer, ByVal Original_DeviceSerialNumebr As Integer, ByVal Original_DeviceModel As Integer) As Integer
        Me.GetAdapter.DeleteCommand.Parameters(0).Value = CType(Original_DeviceEntry,System.Guid)
        Me.GetAdapter.DeleteCommand.Parameters(1).Value = CType(Original_CMAC,Integer)
        Me.GetAdapter.DeleteCommand.Parameters(2).Value = CType(Original_EMAC,Integer)
        Me.GetAdapter.DeleteCommand.Parameters(3).Value = CType(Original_DeviceSerialNumebr,Integer)
        Me.GetAdapter.DeleteCommand.Parameters(4).Value = CType(Original_DeviceModel,Integer)
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.DeleteCommand.Connection.State
        If ((Me.GetAdapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.GetAdapter.DeleteCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.GetAdapter.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.DeleteCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Function Insert(ByVal DeviceEntry As System.Guid, ByVal DeviceLabel As String, ByVal CMAC As Integer, ByVal EMAC As Integer, ByVal SerialPort As Boolean, ByVal Cellular As Boolean, ByVal Wifi As Boolean, ByVal DeviceSerialNumebr As Integer, ByVal DeviceModel As Integer, ByVal ScreenUsed As String, ByVal Inactive As Boolean, ByVal Operational As Boolean, ByVal Failure As Boolean, ByVal Communication As Boolean, ByVal Production As Boolean, ByVal Maintenance As Boolean, ByVal Decoupage As Boolean, ByVal ExtraFlag As Boolean, ByVal Decoent As Integer, ByVal Camera As Boolean, ByVal DeviceSystem As String, ByVal GPS As Boolean, ByVal UserType As String) As Integer
        Me.GetAdapter.InsertCommand.Parameters(0).Value = CType(DeviceEntry,System.Guid)
        If (DeviceLabel Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151284))
        Else
            Me.GetAdapter.InsertCommand.Parameters(1).Value = CType(DeviceLabel,String)
        End If
        Me.GetAdapter.InsertCommand.Parameters(2).Value = CType(CMAC,Integer)
        Me.GetAdapter.InsertCommand.Parameters(3).Value = CType(EMAC,Integer)
        Me.GetAdapter.InsertCommand.Parameters(4).Value = CType(SerialPort,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(5).Value = CType(Cellular,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(6).Value = CType(Wifi,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(7).Value = CType(DeviceSerialNumebr,Integer)
        Me.GetAdapter.InsertCommand.Parameters(8).Value = CType(DeviceModel,Integer)
        If (ScreenUsed Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151243))
        Else
            Me.GetAdapter.InsertCommand.Parameters(9).Value = CType(ScreenUsed,String)
        End If
        Me.GetAdapter.InsertCommand.Parameters(10).Value = CType(Inactive,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(11).Value = CType(Operational,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(12).Value = CType(Failure,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(13).Value = CType(Communication,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(14).Value = CType(Production,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(15).Value = CType(Maintenance,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(16).Value = CType(Decoupage,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(17).Value = CType(ExtraFlag,Boolean)
        Me.GetAdapter.InsertCommand.Parameters(18).Value = CType(Decoent,Integer)
        Me.GetAdapter.InsertCommand.Parameters(19).Value = CType(Camera,Boolean)
        If (DeviceSystem Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151233))
        Else
            Me.GetAdapter.InsertCommand.Parameters(20).Value = CType(DeviceSystem,String)
        End If
        Me.GetAdapter.InsertCommand.Parameters(21).Value = CType(GPS,Boolean)
        If (UserType Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151255))
        Else
            Me.GetAdapter.InsertCommand.Parameters(22).Value = CType(UserType,String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.InsertCommand.Connection.State
        If ((Me.GetAdapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.GetAdapter.InsertCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.GetAdapter.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.InsertCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Function UpdateRecord(ByVal DeviceEntry As System.Guid, ByVal DeviceLabel As String, ByVal CMAC As Integer, ByVal EMAC As Integer, ByVal SerialPort As Boolean, ByVal Cellular As Boolean, ByVal Wifi As Boolean, ByVal DeviceSerialNumebr As Integer, ByVal DeviceModel As Integer, ByVal ScreenUsed As String, ByVal Inactive As Boolean, ByVal Operational As Boolean, ByVal Failure As Boolean, ByVal Communication As Boolean, ByVal Production As Boolean, ByVal Maintenance As Boolean, ByVal Decoupage As Boolean, ByVal ExtraFlag As Boolean, ByVal Decoent As Integer, ByVal Camera As Boolean, ByVal DeviceSystem As String, ByVal GPS As Boolean, ByVal UserType As String, ByVal Original_DeviceEntry As System.Guid, ByVal Original_CMAC As Integer, ByVal Original_EMAC As Integer, ByVal Original_DeviceSerialNumebr As Integer, ByVal Original_DeviceModel As Integer) As Integer
        Me.GetAdapter.UpdateCommand.Parameters(0).Value = CType(DeviceEntry,System.Guid)
        If (DeviceLabel Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151284))
        Else
            Me.GetAdapter.UpdateCommand.Parameters(1).Value = CType(DeviceLabel,String)
        End If
        Me.GetAdapter.UpdateCommand.Parameters(2).Value = CType(CMAC,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(3).Value = CType(EMAC,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(4).Value = CType(SerialPort,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(5).Value = CType(Cellular,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(6).Value = CType(Wifi,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(7).Value = CType(DeviceSerialNumebr,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(8).Value = CType(DeviceModel,Integer)
        If (ScreenUsed Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151243))
        Else
            Me.GetAdapter.UpdateCommand.Parameters(9).Value = CType(ScreenUsed,String)
        End If
        Me.GetAdapter.UpdateCommand.Parameters(10).Value = CType(Inactive,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(11).Value = CType(Operational,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(12).Value = CType(Failure,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(13).Value = CType(Communication,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(14).Value = CType(Production,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(15).Value = CType(Maintenance,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(16).Value = CType(Decoupage,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(17).Value = CType(ExtraFlag,Boolean)
        Me.GetAdapter.UpdateCommand.Parameters(18).Value = CType(Decoent,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(19).Value = CType(Camera,Boolean)
        If (DeviceSystem Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151233))
        Else
            Me.GetAdapter.UpdateCommand.Parameters(20).Value = CType(DeviceSystem,String)
        End If
        Me.GetAdapter.UpdateCommand.Parameters(21).Value = CType(GPS,Boolean)
        If (UserType Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringResources.LookupString(1433151255))
        Else
            Me.GetAdapter.UpdateCommand.Parameters(22).Value = CType(UserType,String)
        End If
        Me.GetAdapter.UpdateCommand.Parameters(23).Value = CType(Original_DeviceEntry,System.Guid)
        Me.GetAdapter.UpdateCommand.Parameters(24).Value = CType(Original_CMAC,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(25).Value = CType(Original_EMAC,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(26).Value = CType(Original_DeviceSerialNumebr,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(27).Value = CType(Original_DeviceModel,Integer)
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.UpdateCommand.Connection.State
        If ((Me.GetAdapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.GetAdapter.UpdateCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.GetAdapter.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.UpdateCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Function UpdateRecordAlt(ByVal DeviceLabel As String, ByVal SerialPort As Boolean, ByVal Cellular As Boolean, ByVal Wifi As Boolean, ByVal ScreenUsed As String, ByVal Inactive As Boolean, ByVal Operational As Boolean, ByVal Failure As Boolean, ByVal Communication As Boolean, ByVal Production As Boolean, ByVal Maintenance As Boolean, ByVal Decoupage As Boolean, ByVal ExtraFlag As Boolean, ByVal Decoent As Integer, ByVal Camera As Boolean, ByVal DeviceSystem As String, ByVal GPS As Boolean, ByVal UserType As String, ByVal Original_DeviceEntry As System.Guid, ByVal Original_CMAC As Integer, ByVal Original_EMAC As Integer, ByVal Original_DeviceSerialNumebr As Integer, ByVal Original_DeviceModel As Integer) As Integer
        Return Me.UpdateRecord(Original_DeviceEntry, DeviceLabel, Original_CMAC, Original_EMAC, SerialPort, Cellular, Wifi, Original_DeviceSerialNumebr, Original_DeviceModel, ScreenUsed, Inactive, Operational, Failure, Communication, Production, Maintenance, Decoupage, ExtraFlag, Decoent, Camera, DeviceSystem, GPS, UserType, Original_DeviceEntry, Original_CMAC, Original_EMAC, Original_DeviceSerialNumebr, Original_DeviceModel)
    End Function
End Class
