' Stand-in for System.Data.OleDb.OleDbParameter, OleDbParameterCollection and OleDbType: values are coerced to their OleDbType before binding.
Namespace System.Data.OleDb
    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Double] = 5
        Currency = 6
        [Date] = 7
        [Boolean] = 11
        [Decimal] = 14
        BigInt = 20
        Guid = 72
        DBDate = 133
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
        LongVarBinary = 205
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private _type As OleDbType, _typeSet As Boolean
        Private Shared ReadOnly DbTypes As DbType() = {DbType.Int16, DbType.Int32, DbType.Double, DbType.Currency, DbType.DateTime, DbType.Boolean, DbType.Decimal, DbType.Int64, DbType.Guid, DbType.Date, DbType.String, DbType.Binary}
        Private Shared ReadOnly OleTypes As OleDbType() = {OleDbType.SmallInt, OleDbType.Integer, OleDbType.Double, OleDbType.Currency, OleDbType.Date, OleDbType.Boolean, OleDbType.Decimal, OleDbType.BigInt, OleDbType.Guid, OleDbType.DBDate, OleDbType.VarWChar, OleDbType.VarBinary}

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, sourceColumn As String)
            Me.New(name, dataType)
            Me.Size = size
            Me.SourceColumn = sourceColumn
        End Sub

        Public Sub New(parameterName As String, dbType As OleDbType, size As Integer, direction As ParameterDirection, isNullable As Boolean, precision As Byte, scale As Byte, srcColumn As String, srcVersion As DataRowVersion, value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.Precision = precision
            Me.Scale = scale
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        Public Sub New(parameterName As String, dbType As OleDbType, size As Integer, direction As ParameterDirection, precision As Byte, scale As Byte, sourceColumn As String, sourceVersion As DataRowVersion, sourceColumnNullMapping As Boolean, value As Object)
            Me.New(parameterName, dbType, size, direction, False, precision, scale, sourceColumn, sourceVersion, value)
            Me.SourceColumnNullMapping = sourceColumnNullMapping
        End Sub

        Public Property OleDbType As OleDbType
            Get
                Return If(_typeSet, _type, Infer(Value?.GetType()))
            End Get
            Set(value As OleDbType)
                _type = value
                _typeSet = True
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                ' Any OleDbType not in OleTypes reads back as DbType.Object here. LongVarWChar and
                ' LongVarBinary are examples. The real parameter reports String and Binary for
                ' those two.
                Dim k = Array.IndexOf(OleTypes, OleDbType)
                Return If(k < 0, DbType.Object, DbTypes(k))
            End Get
            Set(value As DbType)
                ' Any DbType not in DbTypes becomes VarWChar here, for example AnsiString or
                ' Object. The real parameter maps each of these to its own OleDbType: VarChar for
                ' AnsiString, Variant for Object.
                Dim k = Array.IndexOf(DbTypes, value)
                OleDbType = If(k < 0, OleDbType.VarWChar, OleTypes(k))
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _typeSet = False
        End Sub

        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object
        Public Overrides Property Precision As Byte
        Public Overrides Property Scale As Byte

        ''' <summary>
        ''' When no type is set, inference here differs from the real parameter in three cases. A
        ''' Byte value gives SmallInt, not UnsignedTinyInt. A Single gives Double, not Single. A
        ''' DateTime gives Date, not DBTimeStamp.
        ''' </summary>
        Friend Shared Function Infer(t As Type) As OleDbType
            If t Is GetType(Guid) Then Return OleDbType.Guid
            If t Is GetType(Byte()) Then Return OleDbType.VarBinary
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Boolean : Return OleDbType.Boolean
                Case TypeCode.Int16, TypeCode.Byte : Return OleDbType.SmallInt
                Case TypeCode.Int32 : Return OleDbType.Integer
                Case TypeCode.Int64 : Return OleDbType.BigInt
                Case TypeCode.Decimal : Return OleDbType.Decimal
                Case TypeCode.Double, TypeCode.Single : Return OleDbType.Double
                Case TypeCode.DateTime : Return OleDbType.Date
            End Select
            Return OleDbType.VarWChar
        End Function

        ' The value as the provider stores it: Guid from text, DBDate without time, Yes/No as -1/0, numbers in their type.
        Friend Function BindValue() As Object
            Dim v = Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Select Case OleDbType
                Case OleDbType.Guid
                    If TypeOf v Is String Then Return New Guid(CStr(v))
                    If TypeOf v Is Byte() Then Return New Guid(CType(v, Byte()))
                Case OleDbType.DBDate : Return Convert.ToDateTime(v).Date
                Case OleDbType.Date : Return Convert.ToDateTime(v)
                Case OleDbType.SmallInt : Return Convert.ToInt16(v)
                Case OleDbType.Integer : Return Convert.ToInt32(v)
                Case OleDbType.BigInt : Return Convert.ToInt64(v)
                Case OleDbType.Currency, OleDbType.Decimal : Return Convert.ToDecimal(v)
                Case OleDbType.Double : Return Convert.ToDouble(v)
                Case OleDbType.Boolean : Return If(Convert.ToBoolean(v), -1, 0)
            End Select
            Return v
        End Function
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        ''' <summary>
        ''' The real collection rejects Nothing and rejects a parameter already held by another
        ''' collection. This stub makes neither check and appends whatever it is given.
        ''' </summary>
        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            _items.Add(value)
            Return value
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overrides Function Add(value As Object) As Integer
            Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _items(index)
        End Function

        ''' <summary>
        ''' An unknown name makes IndexOf return -1, so the List indexer throws
        ''' ArgumentOutOfRangeException. The real collection throws IndexOutOfRangeException.
        ''' </summary>
        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class
End Namespace
