' Stand-in for System.Data.OleDb.OleDbDataReader: values come back in the .NET types Jet gives for each declared column type.
Namespace System.Data.OleDb
    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _cmd As SqliteCommand, _r As SqliteDataReader, _conn As OleDbConnection, _closeConn As Boolean
        Private _onRow As Boolean
        Private _types As Type(), _oleTypes As OleDbType()

        Friend Sub New(cmd As SqliteCommand, behavior As CommandBehavior, conn As OleDbConnection)
            _cmd = cmd : _conn = conn
            _closeConn = (behavior And CommandBehavior.CloseConnection) <> 0
            _r = cmd.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
        End Sub

        ' Declared column type -> .NET type and OleDbType (INTEGER is Jet's 32-bit Long, CURRENCY a Decimal, GUID a Guid...).
        Private Sub Describe()
            If _types IsNot Nothing Then Return
            ReDim _types(_r.FieldCount - 1), _oleTypes(_r.FieldCount - 1)
            For i = 0 To _r.FieldCount - 1
                Dim t As Type = Nothing, o As OleDbType
                Select Case _r.GetDataTypeName(i).Split("("c)(0).Trim().ToUpperInvariant()
                    Case "VARCHAR", "CHAR", "NVARCHAR", "NCHAR" : t = GetType(String) : o = OleDbType.VarWChar
                    Case "TEXT", "MEMO", "NTEXT", "LONGTEXT" : t = GetType(String) : o = OleDbType.LongVarWChar
                    Case "DATETIME", "DATE", "TIME", "SMALLDATETIME" : t = GetType(DateTime) : o = OleDbType.Date
                    Case "CURRENCY", "MONEY" : t = GetType(Decimal) : o = OleDbType.Currency
                    Case "DECIMAL", "NUMERIC" : t = GetType(Decimal) : o = OleDbType.Decimal
                    Case "DOUBLE", "FLOAT", "REAL" : t = GetType(Double) : o = OleDbType.Double
                    Case "SMALLINT", "SHORT" : t = GetType(Short) : o = OleDbType.SmallInt
                    ' These map to a 32-bit Integer, but SQLite stores 64 bits, so a stored
                    ' 3000000000 makes GetValue throw OverflowException from Convert.ChangeType,
                    ' which the real reader never does.
                    Case "INTEGER", "INT", "LONG", "COUNTER" : t = GetType(Integer) : o = OleDbType.Integer
                    Case "GUID", "UNIQUEIDENTIFIER" : t = GetType(Guid) : o = OleDbType.Guid
                    Case "IMAGE", "LONGBINARY", "OLEOBJECT", "BLOB" : t = GetType(Byte()) : o = OleDbType.LongVarBinary
                    Case "BINARY", "VARBINARY" : t = GetType(Byte()) : o = OleDbType.VarBinary
                    Case "BIT", "YESNO", "LOGICAL", "BOOLEAN" : t = GetType(Boolean) : o = OleDbType.Boolean
                End Select
                If t Is Nothing Then t = _r.GetFieldType(i) : o = OleDbParameter.Infer(t)
                _types(i) = t : _oleTypes(i) = o
            Next
        End Sub

        Public Overrides Function Read() As Boolean
            _onRow = OleDbCommand.Guard(Function() _r.Read())
            Return _onRow
        End Function

        Public Overrides Function NextResult() As Boolean
            _types = Nothing
            _onRow = False
            Return OleDbCommand.Guard(Function() _r.NextResult())
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            If Not _onRow Then Throw New InvalidOperationException("No data exists for the row/column.")
            Dim v = _r.GetValue(ordinal), t = GetFieldType(ordinal)
            If TypeOf v Is DBNull OrElse v.GetType() Is t Then Return v
            If t Is GetType(Guid) Then Return If(TypeOf v Is Byte(), New Guid(CType(v, Byte())), New Guid(v.ToString()))
            Return Convert.ChangeType(v, t, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetValues(values As Object()) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Describe()
            Return _types(ordinal)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            ' Apart from DataType, ProviderType and IsLong, which are set to the Jet mapping
            ' below, the rows and columns are those the SQLite reader reports.
            Dim t = _r.GetSchemaTable()
            For Each c As DataColumn In t.Columns
                c.ReadOnly = False
            Next
            Describe()
            For Each row As DataRow In t.Rows
                Dim i = CInt(row("ColumnOrdinal"))
                row("DataType") = _types(i)
                row("ProviderType") = CInt(_oleTypes(i))
                row("IsLong") = _oleTypes(i) = OleDbType.LongVarWChar OrElse _oleTypes(i) = OleDbType.LongVarBinary
            Next
            Return t
        End Function

        Public Overrides Sub Close()
            _r.Close()
            _cmd.Dispose()
            If _closeConn Then _conn.Close()
        End Sub

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _r.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _r.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _r.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _r.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _r.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _r.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _r.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>
        ''' The typed getters convert with Visual Basic operators, so GetInt64 on an INTEGER column
        ''' or GetString on a number succeeds here, whereas OleDb performs no conversion and throws
        ''' InvalidCastException.
        ''' </summary>
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        ''' <summary>
        ''' Always throws, whereas OleDb copies part of a binary value into the buffer; the whole
        ''' Byte() can still be read through GetValue.
        ''' </summary>
        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        ''' <summary>
        ''' Always throws, whereas OleDb copies part of a text value into the buffer.
        ''' </summary>
        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
            Throw New NotSupportedException()
        End Function
    End Class
End Namespace
