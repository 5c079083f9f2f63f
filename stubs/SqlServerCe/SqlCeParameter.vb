' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. SqlCeParameter holds what a typed table adapter sets (name, SqlDbType,
' size, direction, nullability, SourceColumn, SourceVersion, value); SqlCeCommand binds its value to
' the matching marker of the SQL when it runs.

Namespace System.Data.SqlServerCe

    Public NotInheritable Class SqlCeParameter
        Inherits DbParameter

        Private _name As String = String.Empty
        Private _sqlDbType As SqlDbType = SqlDbType.NVarChar
        Private _dbType As Global.System.Data.DbType = Global.System.Data.DbType.String
        Private _typeSet As Boolean
        Private _size As Integer
        Private _direction As ParameterDirection = ParameterDirection.Input
        Private _isNullable As Boolean
        Private _precision As Byte
        Private _scale As Byte
        Private _sourceColumn As String = String.Empty
        Private _sourceVersion As DataRowVersion = DataRowVersion.Current
        Private _sourceColumnNullMapping As Boolean
        Private _value As Object

        Public Sub New()
        End Sub

        ''' <summary>The full form that typed DataSet table adapters write.</summary>
        Public Sub New(ByVal parameterName As String, ByVal dbType As SqlDbType, ByVal size As Integer,
                       ByVal direction As ParameterDirection, ByVal isNullable As Boolean,
                       ByVal precision As Byte, ByVal scale As Byte, ByVal sourceColumn As String,
                       ByVal sourceVersion As DataRowVersion, ByVal value As Object)
            _name = If(parameterName, String.Empty)
            SqlDbType = dbType
            _size = size
            _sourceColumn = If(sourceColumn, String.Empty)
            _direction = direction
            _isNullable = isNullable
            _precision = precision
            _scale = scale
            _sourceVersion = sourceVersion
            _value = value
        End Sub

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = If(value, String.Empty)
            End Set
        End Property

        Public Property SqlDbType As SqlDbType
            Get
                Return _sqlDbType
            End Get
            Set(ByVal value As SqlDbType)
                _sqlDbType = value
                _dbType = ToDbType(value)
                _typeSet = True
            End Set
        End Property

        Public Overrides Property DbType As Global.System.Data.DbType
            Get
                Return _dbType
            End Get
            Set(ByVal value As Global.System.Data.DbType)
                _dbType = value
                _sqlDbType = ToSqlDbType(value)
                _typeSet = True
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _typeSet = False
            _sqlDbType = SqlDbType.NVarChar
            _dbType = Global.System.Data.DbType.String
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direction
            End Get
            Set(ByVal value As ParameterDirection)
                _direction = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return _isNullable
            End Get
            Set(ByVal value As Boolean)
                _isNullable = value
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return _size
            End Get
            Set(ByVal value As Integer)
                _size = value
            End Set
        End Property

        Public Overrides Property Precision As Byte
            Get
                Return _precision
            End Get
            Set(ByVal value As Byte)
                _precision = value
            End Set
        End Property

        Public Overrides Property Scale As Byte
            Get
                Return _scale
            End Get
            Set(ByVal value As Byte)
                _scale = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(ByVal value As String)
                _sourceColumn = If(value, String.Empty)
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return _sourceColumnNullMapping
            End Get
            Set(ByVal value As Boolean)
                _sourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(ByVal value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(ByVal value As Object)
                _value = value
                If Not _typeSet AndAlso value IsNot Nothing AndAlso Not Convert.IsDBNull(value) Then
                    _dbType = InferDbType(value)
                    _sqlDbType = ToSqlDbType(_dbType)
                End If
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return _name
        End Function

        ''' <summary>
        ''' The value handed to SQLite: Nothing becomes NULL, and a value is converted to the declared
        ''' type where that is plain (a Guid given as text, a number given as text for a number type),
        ''' otherwise it goes as it is and SQLite's column affinity takes over.
        ''' </summary>
        Friend Function ValueForSqlite() As Object
            Dim v As Object = _value
            If v Is Nothing OrElse Convert.IsDBNull(v) Then Return DBNull.Value
            If Not _typeSet Then Return v
            Try
                Select Case _sqlDbType
                    Case SqlDbType.UniqueIdentifier
                        If TypeOf v Is String Then Return New Guid(CStr(v))
                        If TypeOf v Is Byte() AndAlso CType(v, Byte()).Length = 16 Then Return New Guid(CType(v, Byte()))
                    Case SqlDbType.Bit
                        If TypeOf v Is String Then Return Boolean.Parse(CStr(v))
                End Select
            Catch ex As FormatException
                ' Left as given: SQLite stores it as it is.
            End Try
            Return v
        End Function

        Private Shared Function InferDbType(ByVal value As Object) As Global.System.Data.DbType
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean : Return Global.System.Data.DbType.Boolean
                Case TypeCode.Byte : Return Global.System.Data.DbType.Byte
                Case TypeCode.SByte, TypeCode.Int16 : Return Global.System.Data.DbType.Int16
                Case TypeCode.UInt16, TypeCode.Int32 : Return Global.System.Data.DbType.Int32
                Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64 : Return Global.System.Data.DbType.Int64
                Case TypeCode.Single : Return Global.System.Data.DbType.Single
                Case TypeCode.Double : Return Global.System.Data.DbType.Double
                Case TypeCode.Decimal : Return Global.System.Data.DbType.Decimal
                Case TypeCode.DateTime : Return Global.System.Data.DbType.DateTime
                Case TypeCode.String, TypeCode.Char : Return Global.System.Data.DbType.String
            End Select
            If TypeOf value Is Guid Then Return Global.System.Data.DbType.Guid
            If TypeOf value Is Byte() Then Return Global.System.Data.DbType.Binary
            Return Global.System.Data.DbType.Object
        End Function

        Private Shared Function ToDbType(ByVal t As SqlDbType) As Global.System.Data.DbType
            Select Case t
                Case SqlDbType.BigInt : Return Global.System.Data.DbType.Int64
                Case SqlDbType.Binary, SqlDbType.VarBinary, SqlDbType.Image, SqlDbType.Timestamp : Return Global.System.Data.DbType.Binary
                Case SqlDbType.Bit : Return Global.System.Data.DbType.Boolean
                Case SqlDbType.Char, SqlDbType.VarChar, SqlDbType.Text : Return Global.System.Data.DbType.AnsiString
                Case SqlDbType.NChar, SqlDbType.NVarChar, SqlDbType.NText, SqlDbType.Xml : Return Global.System.Data.DbType.String
                Case SqlDbType.DateTime, SqlDbType.SmallDateTime, SqlDbType.Date, SqlDbType.DateTime2 : Return Global.System.Data.DbType.DateTime
                Case SqlDbType.Decimal : Return Global.System.Data.DbType.Decimal
                Case SqlDbType.Money, SqlDbType.SmallMoney : Return Global.System.Data.DbType.Currency
                Case SqlDbType.Float : Return Global.System.Data.DbType.Double
                Case SqlDbType.Real : Return Global.System.Data.DbType.Single
                Case SqlDbType.Int : Return Global.System.Data.DbType.Int32
                Case SqlDbType.SmallInt : Return Global.System.Data.DbType.Int16
                Case SqlDbType.TinyInt : Return Global.System.Data.DbType.Byte
                Case SqlDbType.UniqueIdentifier : Return Global.System.Data.DbType.Guid
                Case Else : Return Global.System.Data.DbType.Object
            End Select
        End Function

        Private Shared Function ToSqlDbType(ByVal t As Global.System.Data.DbType) As SqlDbType
            Select Case t
                Case Global.System.Data.DbType.Int64, Global.System.Data.DbType.UInt32, Global.System.Data.DbType.UInt64 : Return SqlDbType.BigInt
                Case Global.System.Data.DbType.Binary : Return SqlDbType.VarBinary
                Case Global.System.Data.DbType.Boolean : Return SqlDbType.Bit
                Case Global.System.Data.DbType.AnsiString, Global.System.Data.DbType.AnsiStringFixedLength : Return SqlDbType.NVarChar
                Case Global.System.Data.DbType.String, Global.System.Data.DbType.StringFixedLength, Global.System.Data.DbType.Xml : Return SqlDbType.NVarChar
                Case Global.System.Data.DbType.Date, Global.System.Data.DbType.DateTime, Global.System.Data.DbType.DateTime2, Global.System.Data.DbType.Time : Return SqlDbType.DateTime
                Case Global.System.Data.DbType.Decimal, Global.System.Data.DbType.VarNumeric : Return SqlDbType.Decimal
                Case Global.System.Data.DbType.Currency : Return SqlDbType.Money
                Case Global.System.Data.DbType.Double : Return SqlDbType.Float
                Case Global.System.Data.DbType.Single : Return SqlDbType.Real
                Case Global.System.Data.DbType.Int32, Global.System.Data.DbType.UInt16 : Return SqlDbType.Int
                Case Global.System.Data.DbType.Int16, Global.System.Data.DbType.SByte : Return SqlDbType.SmallInt
                Case Global.System.Data.DbType.Byte : Return SqlDbType.TinyInt
                Case Global.System.Data.DbType.Guid : Return SqlDbType.UniqueIdentifier
                Case Else : Return SqlDbType.Variant
            End Select
        End Function

    End Class

End Namespace
