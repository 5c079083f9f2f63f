' Stand-in for System.Data.SqlServerCe (SQL Server Compact, not served here), handing on to SQLite
' through Mono.Data.Sqlite. SqlCeParameterCollection: the ordered parameters of a SqlCeCommand,
' found by position or by name (with or without the @).

Namespace System.Data.SqlServerCe

    Public NotInheritable Class SqlCeParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of SqlCeParameter)()
        Private ReadOnly _syncRoot As New Object()

        Friend Sub New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As SqlCeParameter
            Get
                Return _items(index)
            End Get
            Set(ByVal value As SqlCeParameter)
                _items(index) = CheckParameter(value)
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As SqlCeParameter
            Get
                Return _items(IndexOrThrow(parameterName))
            End Get
            Set(ByVal value As SqlCeParameter)
                _items(IndexOrThrow(parameterName)) = CheckParameter(value)
            End Set
        End Property

        Public Overloads Function Add(ByVal value As SqlCeParameter) As SqlCeParameter
            _items.Add(CheckParameter(value))
            Return value
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            _items.Add(CheckParameter(value))
            Return _items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return TypeOf value Is SqlCeParameter AndAlso _items.Contains(CType(value, SqlCeParameter))
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(_items, Collections.ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As Collections.IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return _items(IndexOrThrow(parameterName))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            If TypeOf value Is SqlCeParameter Then Return _items.IndexOf(CType(value, SqlCeParameter))
            Return -1
        End Function

        ''' <summary>Finds a parameter by name; "@Name" and "Name" are the same, letter case aside.</summary>
        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Dim bare As String = BareName(parameterName)
            For i As Integer = 0 To _items.Count - 1
                If String.Equals(BareName(_items(i).ParameterName), bare, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _items.Insert(index, CheckParameter(value))
        End Sub

        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Sub Remove(ByVal value As Object)
            If TypeOf value Is SqlCeParameter Then _items.Remove(CType(value, SqlCeParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            _items.RemoveAt(IndexOrThrow(parameterName))
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _items(index) = CheckParameter(value)
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            _items(IndexOrThrow(parameterName)) = CheckParameter(value)
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _syncRoot
            End Get
        End Property

        Private Function IndexOrThrow(ByVal parameterName As String) As Integer
            Dim i As Integer = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("No parameter named " & parameterName & " in this collection.")
            Return i
        End Function

        Private Shared Function CheckParameter(ByVal value As Object) As SqlCeParameter
            If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
            Dim p As SqlCeParameter = TryCast(value, SqlCeParameter)
            If p Is Nothing Then Throw New InvalidCastException("Only SqlCeParameter objects can be added to a SqlCeParameterCollection.")
            Return p
        End Function

    End Class

End Namespace
