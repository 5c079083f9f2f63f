' The row classes and row-change handlers of SignalDataSet that none of its generated pieces holds,
' written in the generated pieces' own plain form on the columns that the table classes declare.
Namespace SYNOLIA
Partial Public Class SignalDataSet

    Public Delegate Sub HardwareEffectPinsRowChangeEventHandler(ByVal sender As Object, ByVal e As HardwareEffectPinsRowChangeEvent)
    Public Delegate Sub HardwareEffectTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As HardwareEffectTypesRowChangeEvent)
    Public Delegate Sub HardwareSignalPinsRowChangeEventHandler(ByVal sender As Object, ByVal e As HardwareSignalPinsRowChangeEvent)
    Public Delegate Sub HardwareSignalTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As SignalRowChangeEventArgs)
    Public Delegate Sub RailwaysRowChangeEventHandler(ByVal sender As Object, ByVal e As RailwaysRowChangeEvent)
    Public Delegate Sub SimpleProgTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As SimpleProgTypesRowChangeEvent)
    Public Delegate Sub SoftSignalPinsRowChangeEventHandler(ByVal sender As Object, ByVal e As SoftSignalPinsRowChangeEvent)
    Public Delegate Sub SoftSignalTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As SoftSignalTypesRowChangeEvent)
    Public Delegate Sub SoftSignalValuesRowChangeEventHandler(ByVal sender As Object, ByVal e As SoftSignalValuesRowChangeEvent)

    Partial Public Class SimpleProgTypesRow
        Inherits Global.System.Data.DataRow

        Private _table As SimpleProgTypesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,SimpleProgTypesDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me._table.GetIdColumn()),Integer)
            End Get
            Set
                Me(Me._table.GetIdColumn()) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me._table.GetIdColumn())
        End Function

        Public Sub SetIDNull()
            Me(Me._table.GetIdColumn()) = Global.System.Convert.DBNull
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

        Public Property S1() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnOne()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnOne()) = value
            End Set
        End Property

        Public Function IsS1Null() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnOne())
        End Function

        Public Sub SetS1Null()
            Me(Me._table.GetByteColumnOne()) = Global.System.Convert.DBNull
        End Sub

        Public Property S2() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnTwo()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnTwo()) = value
            End Set
        End Property

        Public Function IsS2Null() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnTwo())
        End Function

        Public Sub SetS2Null()
            Me(Me._table.GetByteColumnTwo()) = Global.System.Convert.DBNull
        End Sub

        Public Property S3() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnThree()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnThree()) = value
            End Set
        End Property

        Public Function IsS3Null() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnThree())
        End Function

        Public Sub SetS3Null()
            Me(Me._table.GetByteColumnThree()) = Global.System.Convert.DBNull
        End Sub

        Public Property S4() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnFour()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnFour()) = value
            End Set
        End Property

        Public Function IsS4Null() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnFour())
        End Function

        Public Sub SetS4Null()
            Me(Me._table.GetByteColumnFour()) = Global.System.Convert.DBNull
        End Sub

        Public Property S5() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnFive()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnFive()) = value
            End Set
        End Property

        Public Function IsS5Null() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnFive())
        End Function

        Public Sub SetS5Null()
            Me(Me._table.GetByteColumnFive()) = Global.System.Convert.DBNull
        End Sub

        Public Property S6() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnSix()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnSix()) = value
            End Set
        End Property

        Public Function IsS6Null() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnSix())
        End Function

        Public Sub SetS6Null()
            Me(Me._table.GetByteColumnSix()) = Global.System.Convert.DBNull
        End Sub

        Public Property S7() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnSeven()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnSeven()) = value
            End Set
        End Property

        Public Function IsS7Null() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnSeven())
        End Function

        Public Sub SetS7Null()
            Me(Me._table.GetByteColumnSeven()) = Global.System.Convert.DBNull
        End Sub

        Public Property S8() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnEight()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnEight()) = value
            End Set
        End Property

        Public Function IsS8Null() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnEight())
        End Function

        Public Sub SetS8Null()
            Me(Me._table.GetByteColumnEight()) = Global.System.Convert.DBNull
        End Sub

        Public Property Decoderversion() As Byte
            Get
                Return CType(Me(Me._table.GetByteColumnNine()),Byte)
            End Get
            Set
                Me(Me._table.GetByteColumnNine()) = value
            End Set
        End Property

        Public Function IsDecoderversionNull() As Boolean
            Return Me.IsNull(Me._table.GetByteColumnNine())
        End Function

        Public Sub SetDecoderversionNull()
            Me(Me._table.GetByteColumnNine()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class SoftSignalPinsRow
        Inherits Global.System.Data.DataRow

        Private _table As SoftSignalPinsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,SoftSignalPinsDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me._table.GetIdColumn()),Integer)
            End Get
            Set
                Me(Me._table.GetIdColumn()) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me._table.GetIdColumn())
        End Function

        Public Sub SetIDNull()
            Me(Me._table.GetIdColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Pin() As String
            Get
                Return CType(Me(Me._table.GetNameColumn()),String)
            End Get
            Set
                Me(Me._table.GetNameColumn()) = value
            End Set
        End Property

        Public Function IsPinNull() As Boolean
            Return Me.IsNull(Me._table.GetNameColumn())
        End Function

        Public Sub SetPinNull()
            Me(Me._table.GetNameColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Color() As String
            Get
                Return CType(Me(Me._table.GetDescriptionColumn()),String)
            End Get
            Set
                Me(Me._table.GetDescriptionColumn()) = value
            End Set
        End Property

        Public Function IsColorNull() As Boolean
            Return Me.IsNull(Me._table.GetDescriptionColumn())
        End Function

        Public Sub SetColorNull()
            Me(Me._table.GetDescriptionColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class SoftSignalTypesRow
        Inherits Global.System.Data.DataRow

        Private _table As SoftSignalTypesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,SoftSignalTypesDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me._table.GetKeyColumn()),Integer)
            End Get
            Set
                Me(Me._table.GetKeyColumn()) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me._table.GetKeyColumn())
        End Function

        Public Sub SetIDNull()
            Me(Me._table.GetKeyColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property HardwareID() As Byte
            Get
                Return CType(Me(Me._table.GetLabelColumn()),Byte)
            End Get
            Set
                Me(Me._table.GetLabelColumn()) = value
            End Set
        End Property

        Public Function IsHardwareIDNull() As Boolean
            Return Me.IsNull(Me._table.GetLabelColumn())
        End Function

        Public Sub SetHardwareIDNull()
            Me(Me._table.GetLabelColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Name() As String
            Get
                Return CType(Me(Me._table.GetFirstDataColumn()),String)
            End Get
            Set
                Me(Me._table.GetFirstDataColumn()) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me._table.GetFirstDataColumn())
        End Function

        Public Sub SetNameNull()
            Me(Me._table.GetFirstDataColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property RailwayName() As String
            Get
                Return CType(Me(Me._table.GetSecondDataColumn()),String)
            End Get
            Set
                Me(Me._table.GetSecondDataColumn()) = value
            End Set
        End Property

        Public Function IsRailwayNameNull() As Boolean
            Return Me.IsNull(Me._table.GetSecondDataColumn())
        End Function

        Public Sub SetRailwayNameNull()
            Me(Me._table.GetSecondDataColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Partial Public Class SoftSignalValuesRow
        Inherits Global.System.Data.DataRow

        Private _table As SoftSignalValuesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._table = CType(Me.Table,SoftSignalValuesDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me(Me._table.GetValueColumn()),Integer)
            End Get
            Set
                Me(Me._table.GetValueColumn()) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me._table.GetValueColumn())
        End Function

        Public Sub SetIDNull()
            Me(Me._table.GetValueColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Value() As Byte
            Get
                Return CType(Me(Me._table.GetTimeColumn()),Byte)
            End Get
            Set
                Me(Me._table.GetTimeColumn()) = value
            End Set
        End Property

        Public Function IsValueNull() As Boolean
            Return Me.IsNull(Me._table.GetTimeColumn())
        End Function

        Public Sub SetValueNull()
            Me(Me._table.GetTimeColumn()) = Global.System.Convert.DBNull
        End Sub

        Public Property Name() As String
            Get
                Return CType(Me(Me._table.GetStatusColumn()),String)
            End Get
            Set
                Me(Me._table.GetStatusColumn()) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me._table.GetStatusColumn())
        End Function

        Public Sub SetNameNull()
            Me(Me._table.GetStatusColumn()) = Global.System.Convert.DBNull
        End Sub

    End Class

    Public Function GetSimpleProgTypesTable() As SimpleProgTypesDataTable
        Return Me.GetSimpleProgTypes()
    End Function

    Public Function GetPinsTable() As SoftSignalPinsDataTable
        Return Me.GetSoftSignalPins()
    End Function

    Public Function GetSignalPinsTable() As SoftSignalPinsDataTable
        Return Me.GetSoftSignalPins()
    End Function

    Public Function GetSoftSignalValuesTable() As SoftSignalValuesDataTable
        Return Me.GetSoftSignalValues()
    End Function

    Public Function GetSignalValuesTable() As SoftSignalValuesDataTable
        Return Me.GetSoftSignalValues()
    End Function

    Partial Public NotInheritable Class HardwareSignalTypesDataTable

        Public Custom Event HardwareSignalTypesRowChanging As HardwareSignalTypesRowChangeEventHandler
            AddHandler(ByVal value As HardwareSignalTypesRowChangeEventHandler)
                Me.AddRowChangingHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As HardwareSignalTypesRowChangeEventHandler)
                Me.RemoveRowChangingHandler(value)
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As SignalRowChangeEventArgs)
                If (Not (Me._rowChangingDelegate) Is Nothing) Then
                    Me._rowChangingDelegate.Invoke(sender, e)
                End If
            End RaiseEvent
        End Event

        Public Custom Event HardwareSignalTypesRowChanged As HardwareSignalTypesRowChangeEventHandler
            AddHandler(ByVal value As HardwareSignalTypesRowChangeEventHandler)
                Me.AddRowChangedHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As HardwareSignalTypesRowChangeEventHandler)
                Me.RemoveRowChangedHandler(value)
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As SignalRowChangeEventArgs)
                If (Not (Me._rowChangedDelegate) Is Nothing) Then
                    Me._rowChangedDelegate.Invoke(sender, e)
                End If
            End RaiseEvent
        End Event

        Public Custom Event HardwareSignalTypesRowDeleting As HardwareSignalTypesRowChangeEventHandler
            AddHandler(ByVal value As HardwareSignalTypesRowChangeEventHandler)
                Me.AddRowDeletingHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As HardwareSignalTypesRowChangeEventHandler)
                Me.RemoveRowDeletingHandler(value)
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As SignalRowChangeEventArgs)
                If (Not (Me._rowDeletingDelegate) Is Nothing) Then
                    Me._rowDeletingDelegate.Invoke(sender, e)
                End If
            End RaiseEvent
        End Event

        Public Custom Event HardwareSignalTypesRowDeleted As HardwareSignalTypesRowChangeEventHandler
            AddHandler(ByVal value As HardwareSignalTypesRowChangeEventHandler)
                Me.AddRowDeletedHandler(value)
            End AddHandler
            RemoveHandler(ByVal value As HardwareSignalTypesRowChangeEventHandler)
                Me.RemoveRowDeletedHandler(value)
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As SignalRowChangeEventArgs)
                If (Not (Me._rowDeletedDelegate) Is Nothing) Then
                    Me._rowDeletedDelegate.Invoke(sender, e)
                End If
            End RaiseEvent
        End Event

        Public Function gethstByID(ByVal ID As Byte) As HardwareSignalTypesRow
            Return Me.FindByID(ID)
        End Function

    End Class

    Partial Public Class RailwaysRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._railwaysTable = CType(Me.Table,RailwaysTable)
        End Sub

        Public Property Name() As String
            Get
                Return CType(Me(Me._railwaysTable.GetNameColumn()),String)
            End Get
            Set
                Me(Me._railwaysTable.GetNameColumn()) = value
            End Set
        End Property

    End Class

End Class
End Namespace
