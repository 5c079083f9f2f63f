Option Strict Off
Option Explicit On

'''<summary>
'''Represents the connection and commands used to retrieve and save data.
'''</summary>
<Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
    ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
Public NotInheritable Class DecoderTableAdapter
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
        Me.ClearBeforeFill = true
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
        Get
            If (Me._adapter Is Nothing) Then
                Me.InitAdapter
            End If
            Return Me._adapter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Property Connection() As Global.System.Data.SqlServerCe.SqlCeConnection
        Get
            If (Me._connection Is Nothing) Then
                Me.InitConnection
            End If
            Return Me._connection
        End Get
        Set
            Me._connection = value
            If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                Me.Adapter.InsertCommand.Connection = value
            End If
            If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                Me.Adapter.DeleteCommand.Connection = value
            End If
            If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                Me.Adapter.UpdateCommand.Connection = value
            End If
            Dim i As Integer = 0
            Do While (i < Me.CommandCollection.Length)
                If (Not (Me.CommandCollection(i)) Is Nothing) Then
                    CType(Me.CommandCollection(i),Global.System.Data.SqlServerCe.SqlCeCommand).Connection = value
                End If
                i = (i + 1)
            Loop
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Property Transaction() As Global.System.Data.SqlServerCe.SqlCeTransaction
        Get
            Return Me._transaction
        End Get
        Set
            Me._transaction = value
            Dim i As Integer = 0
            Do While (i < Me.CommandCollection.Length)
                Me.CommandCollection(i).Transaction = Me._transaction
                i = (i + 1)
            Loop
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                Me.Adapter.DeleteCommand.Transaction = Me._transaction
            End If
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                Me.Adapter.InsertCommand.Transaction = Me._transaction
            End If
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                Me.Adapter.UpdateCommand.Transaction = Me._transaction
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand()
        Get
            If (Me._commandCollection Is Nothing) Then
                Me.InitCommandCollection
            End If
            Return Me._commandCollection
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me._clearBeforeFill
        End Get
        Set
            Me._clearBeforeFill = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitAdapter()
        Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter()
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        tableMapping.SourceTable = "Nozzle"
        tableMapping.DataSetTable = "tblConfigNozzle"
        tableMapping.ColumnMappings.Add("NozzleID", "NozzleID")
        tableMapping.ColumnMappings.Add("NozzleNr", "NozzleNr")
        tableMapping.ColumnMappings.Add("Name", "Name")
        tableMapping.ColumnMappings.Add("CreatedAt", "CreatedAt")
        tableMapping.ColumnMappings.Add("NrOfNozzles", "NrOfNozzles")
        tableMapping.ColumnMappings.Add("NozzleType", "NozzleType")
        tableMapping.ColumnMappings.Add("NozzleSize", "NozzleSize")
        tableMapping.ColumnMappings.Add("SprayWith", "SprayWith")
        tableMapping.ColumnMappings.Add("SprayWithout", "SprayWithout")
        tableMapping.ColumnMappings.Add("SerialData1", "SerialData1")
        tableMapping.ColumnMappings.Add("SerialData2", "SerialData2")
        tableMapping.ColumnMappings.Add("SerialData3", "SerialData3")
        Me._adapter.TableMappings.Add(tableMapping)
        Me._adapter.DeleteCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.DeleteCommand.Connection = Me.Connection
        Me._adapter.DeleteCommand.CommandText = "DELETE FROM [tblConfigNozzle] WHERE (([NozzleID] = @Original_NozzleID) AND ([Noz"& _ 
            "zleNr] = @Original_NozzleNr) AND ([Name] = @Original_Name))"
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Original_NozzleID", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleID", Global.System.Data.DataRowVersion.Original, Nothing))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Original_NozzleNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleNr", Global.System.Data.DataRowVersion.Original, Nothing))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Original_Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, Nothing))
        Me._adapter.InsertCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.InsertCommand.Connection = Me.Connection
        Me._adapter.InsertCommand.CommandText = "INSERT INTO [tblConfigNozzle] ([NozzleID], [NozzleNr], [Name], [CreatedAt], [Noz"& _ 
            "zleType], [NozzleSize], [SprayWith], [SprayWithout], [NrOfNozzles], [SerialData1"& _ 
            "], [SerialData2], [SerialData3]) VALUES (@NozzleID, @NozzleNr, @Name, @CreatedAt"& _ 
            ", @NozzleType, @NozzleSize, @SprayWith, @SprayWithout, @NrOfNozzles, @SerialData"& _ 
            "1, @SerialData2, @SerialData3)"
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NozzleID", Global.System.Data.SqlDbType.UniqueIdentifier, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleID", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NozzleNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleNr", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@CreatedAt", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "CreatedAt", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NrOfNozzles", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NrOfNozzles", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NozzleType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleType", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NozzleSize", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleSize", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SprayWith", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SprayWith", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SprayWithout", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SprayWithout", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SerialData1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SerialData1", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SerialData2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SerialData2", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SerialData3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SerialData3", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._adapter.UpdateCommand.Connection = Me.Connection
        Me._adapter.UpdateCommand.CommandText = "UPDATE [tblConfigNozzle] SET [Name] = @Name, [NozzleSize] = @NozzleSize, [NrOfNo"& _ 
            "zzles] = @NrOfNozzles, [NozzleType] = @NozzleType, [SprayWith] = @SprayWith, [Sp"& _ 
            "rayWithout] = @SprayWithout, [SerialData1] = @SerialData1, [SerialData2] = @Seri"& _ 
            "alData2, [SerialData3] = @SerialData3 WHERE (([NozzleID] = @Original_NozzleID) A"& _ 
            "ND ([NozzleNr] = @Original_NozzleNr) AND ([Name] = @Original_Name))"
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NozzleSize", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleSize", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NrOfNozzles", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NrOfNozzles", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NozzleType", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleType", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SprayWith", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SprayWith", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SerialData1", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SerialData1", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SerialData2", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SerialData2", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SerialData3", Global.System.Data.SqlDbType.NVarChar, 2048, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SerialData3", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@SprayWithout", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "SprayWithout", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Original_NozzleID", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleID", Global.System.Data.DataRowVersion.Original, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Original_NozzleNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleNr", Global.System.Data.DataRowVersion.Original, Nothing))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Original_Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, Nothing))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitConnection()
        Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection()
        Me._connection.ConnectionString = My.MySettings.Default.DecoderDataConnectionString
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitCommandCollection()
        Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(3) {}
        Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._commandCollection(0).Connection = Me.Connection
        Me._commandCollection(0).CommandText = "SELECT NozzleID, NozzleNr, Name, CreatedAt, NozzleType, NozzleSize, SprayWith, S"& _ 
            "prayWithout, NrOfNozzles, SerialData1, SerialData2, SerialData3 FROM tblConfigNo"& _ 
            "zzle"
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(1) = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._commandCollection(1).Connection = Me.Connection
        Me._commandCollection(1).CommandText = "SELECT NozzleID, NozzleNr, Name, CreatedAt, NozzleType, NozzleSize, SprayWith, S"& _ 
            "prayWithout, NrOfNozzles, SerialData1, SerialData2, SerialData3 FROM tblConfigNo"& _ 
            "zzle WHERE (NozzleID = @NozzleID) AND (Name = @Name)"
        Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NozzleID", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleID", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._commandCollection(2) = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._commandCollection(2).Connection = Me.Connection
        Me._commandCollection(2).CommandText = "SELECT NozzleID, NozzleNr, Name, CreatedAt, NozzleType, NozzleSize, SprayWith, S"& _ 
            "prayWithout, NrOfNozzles, SerialData1, SerialData2, SerialData3 FROM tblConfigNo"& _ 
            "zzle WHERE (NozzleID = @NozzleID) ORDER BY NrOfNozzles"
        Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@NozzleID", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "NozzleID", Global.System.Data.DataRowVersion.Current, Nothing))
        Me._commandCollection(3) = New Global.System.Data.SqlServerCe.SqlCeCommand()
        Me._commandCollection(3).Connection = Me.Connection
        Me._commandCollection(3).CommandText = "SELECT NozzleID, NozzleNr, Name, CreatedAt, NozzleType, NozzleSize, SprayWith, S"& _ 
            "prayWithout, NrOfNozzles, SerialData1, SerialData2, SerialData3 FROM tblConfigNo"& _ 
            "zzle WHERE (Name = @Name)"
        Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@Name", Global.System.Data.SqlDbType.NVarChar, 100, Global.System.Data.ParameterDirection.Input, true, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, Nothing))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overloads Function Fill(ByVal dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable) As Integer
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overloads Function GetData() As SYNOLIA.DecoderDataSet.ParamTableDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        Dim dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable = New SYNOLIA.DecoderDataSet.ParamTableDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Overloads Function Fill(ByVal dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable, ByVal NozzleID As System.Guid, ByVal Name As String) As Integer
        Me.Adapter.SelectCommand = Me.CommandCollection(1)
        Me.Adapter.SelectCommand.Parameters(0).Value = CType(NozzleID,System.Guid)
        If (Name Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Name")
        Else
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Name,String)
        End If
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
    Public Overloads Function GetData(ByVal NozzleID As System.Guid, ByVal Name As String) As SYNOLIA.DecoderDataSet.ParamTableDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(1)
        Me.Adapter.SelectCommand.Parameters(0).Value = CType(NozzleID,System.Guid)
        If (Name Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Name")
        Else
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Name,String)
        End If
        Dim dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable = New SYNOLIA.DecoderDataSet.ParamTableDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Overloads Function FillByID(ByVal dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable, ByVal NozzleID As System.Guid) As Integer
        Me.Adapter.SelectCommand = Me.CommandCollection(2)
        Me.Adapter.SelectCommand.Parameters(0).Value = CType(NozzleID,System.Guid)
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
    Public Overloads Function GetDataByID(ByVal NozzleID As System.Guid) As SYNOLIA.DecoderDataSet.ParamTableDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(2)
        Me.Adapter.SelectCommand.Parameters(0).Value = CType(NozzleID,System.Guid)
        Dim dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable = New SYNOLIA.DecoderDataSet.ParamTableDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Overloads Function FillByName(ByVal dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable, ByVal Name As String) As Integer
        Me.Adapter.SelectCommand = Me.CommandCollection(3)
        If (Name Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Name")
        Else
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Name,String)
        End If
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
    Public Overloads Function GetDataByName(ByVal Name As String) As SYNOLIA.DecoderDataSet.ParamTableDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(3)
        If (Name Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Name")
        Else
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Name,String)
        End If
        Dim dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable = New SYNOLIA.DecoderDataSet.ParamTableDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function Update(ByVal dataTable As SYNOLIA.DecoderDataSet.ParamTableDataTable) As Integer
        Return Me.Adapter.Update(dataTable)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function Update(ByVal dataSet As SYNOLIA.DecoderDataSet) As Integer
        Return Me.Adapter.Update(dataSet, "tblConfigNozzle")
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(dataRows)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
    Public Overloads Function Delete(ByVal Original_NozzleID As System.Guid, ByVal Original_NozzleNr As Integer, ByVal Original_Name As String) As Integer
        Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_NozzleID,System.Guid)
        Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_NozzleNr,Integer)
        If (Original_Name Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_Name")
        Else
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Name,String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
        If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.DeleteCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.DeleteCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Overloads Function Insert(ByVal NozzleID As System.Guid, ByVal NozzleNr As Integer, ByVal Name As String, ByVal CreatedAt As String, ByVal NrOfNozzles As Integer, ByVal NozzleType As Integer, ByVal NozzleSize As Integer, ByVal SprayWith As String, ByVal SprayWithout As Boolean, ByVal SerialData1 As String, ByVal SerialData2 As String, ByVal SerialData3 As String) As Integer
        Me.Adapter.InsertCommand.Parameters(0).Value = CType(NozzleID,System.Guid)
        Me.Adapter.InsertCommand.Parameters(1).Value = CType(NozzleNr,Integer)
        If (Name Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Name")
        Else
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(Name,String)
        End If
        If (CreatedAt Is Nothing) Then
            Throw New Global.System.ArgumentNullException("CreatedAt")
        Else
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(CreatedAt,String)
        End If
        Me.Adapter.InsertCommand.Parameters(4).Value = CType(NrOfNozzles,Integer)
        Me.Adapter.InsertCommand.Parameters(5).Value = CType(NozzleType,Integer)
        Me.Adapter.InsertCommand.Parameters(6).Value = CType(NozzleSize,Integer)
        If (SprayWith Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SprayWith")
        Else
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(SprayWith,String)
        End If
        Me.Adapter.InsertCommand.Parameters(8).Value = CType(SprayWithout,Boolean)
        If (SerialData1 Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SerialData1")
        Else
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(SerialData1,String)
        End If
        If (SerialData2 Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SerialData2")
        Else
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(SerialData2,String)
        End If
        If (SerialData3 Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SerialData3")
        Else
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(SerialData3,String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
        If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.InsertCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.InsertCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function Update(ByVal Name As String, ByVal NozzleSize As Integer, ByVal NrOfNozzles As Integer, ByVal NozzleType As Integer, ByVal SprayWith As String, ByVal SerialData1 As String, ByVal SerialData2 As String, ByVal SerialData3 As String, ByVal SprayWithout As Boolean, ByVal Original_NozzleID As System.Guid, ByVal Original_NozzleNr As Integer, ByVal Original_Name As String) As Integer
        If (Name Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Name")
        Else
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Name,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(1).Value = CType(NozzleSize,Integer)
        Me.Adapter.UpdateCommand.Parameters(2).Value = CType(NrOfNozzles,Integer)
        Me.Adapter.UpdateCommand.Parameters(3).Value = CType(NozzleType,Integer)
        If (SprayWith Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SprayWith")
        Else
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(SprayWith,String)
        End If
        If (SerialData1 Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SerialData1")
        Else
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(SerialData1,String)
        End If
        If (SerialData2 Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SerialData2")
        Else
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(SerialData2,String)
        End If
        If (SerialData3 Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SerialData3")
        Else
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(SerialData3,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(8).Value = CType(SprayWithout,Boolean)
        Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_NozzleID,System.Guid)
        Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_NozzleNr,Integer)
        If (Original_Name Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_Name")
        Else
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_Name,String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
        If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.UpdateCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.UpdateCommand.Connection.Close
            End If
        End Try
    End Function
    
    Friend Function GetConnection() As Global.System.Data.SqlServerCe.SqlCeConnection
        Return Me.Connection
    End Function
    
    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        Me.ClearBeforeFill = value
    End Sub
End Class
