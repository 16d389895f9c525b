' Stand-in for System.Data.OleDb.OleDbCommand: runs the program's Jet SQL on the SQLite datafile, binding ? parameters by position.
Namespace System.Data.OleDb
    Public Class OleDbCommand
        Inherits DbCommand

        Private _conn As OleDbConnection
        Private ReadOnly _params As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _conn = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        ''' <summary>
        ''' CommandType is ignored: Build always runs CommandText as SQL, so a table name set with
        ''' TableDirect is not turned into a query as OleDb does.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        ''' <summary>
        ''' A transaction set here is stored but never applied when the command runs, whereas OleDb
        ''' runs the command inside it.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _conn
            End Get
            Set(value As OleDbConnection)
                _conn = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _conn
            End Get
            Set(value As DbConnection)
                _conn = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _params
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _params
            End Get
        End Property

        ''' <summary>
        ''' Does nothing, whereas OleDb attempts to cancel a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Guard(Function()
                             Using c = Build()
                                 Return c.ExecuteNonQuery()
                             End Using
                         End Function)
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Guard(Function()
                             Using r = ExecuteReader()
                                 Return If(r.Read(), r.GetValue(0), Nothing)
                             End Using
                         End Function)
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Return Guard(Function() New OleDbDataReader(Build(), behavior, _conn))
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Private Function Build() As SqliteCommand
            If _conn Is Nothing OrElse _conn.State <> ConnectionState.Open Then Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            Dim c As New SqliteCommand(JetSql.Translate(CommandText, _conn.Sqlite), _conn.Sqlite)
            c.CommandTimeout = CommandTimeout
            For Each p As OleDbParameter In _params
                c.Parameters.Add(New SqliteParameter With {.Value = p.BindValue()})
            Next
            Return c
        End Function

        Friend Shared Function Guard(Of T)(f As Func(Of T)) As T
            Try
                Return f()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, JetFile.E_FAIL)
            End Try
        End Function
    End Class
End Namespace
