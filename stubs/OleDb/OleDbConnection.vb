' Stand-in for System.Data.OleDb.OleDbConnection: the datafile named by the connection string is a SQLite database.
Imports System.IO

Namespace System.Data.OleDb
    Public Class OleDbConnection
        Inherits DbConnection

        Private _cs As String = ""
        Friend Sqlite As SqliteConnection
        Friend FilePath As String

        Public Sub New()
        End Sub

        ' The stand-in keeps no pool of connections, so there is nothing to release.
        Public Shared Sub ReleaseObjectPool()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _cs
            End Get
            Set(value As String)
                ' Stored as given with no check, whereas OleDb rejects a string that has no
                ' Provider when it is set.
                _cs = If(value, "")
            End Set
        End Property

        Public ReadOnly Property Provider As String
            Get
                Return JetFile.Key(_cs, "Provider")
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return JetFile.Key(_cs, "Data Source")
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return JetFile.Key(_cs, "Initial Catalog")
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                If Sqlite Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
                ' Reports SQLite's version rather than the provider's.
                Return Sqlite.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim file = JetFile.PathOf(_cs)
            If Not IO.File.Exists(file) Then Throw New OleDbException("Could not find file '" & file & "'.", JetFile.E_FAIL)
            Dim c As New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
            Try
                c.Open()
                JetFile.Exec(c, "PRAGMA foreign_keys=ON")
                JetFile.Exec(c, "PRAGMA busy_timeout=5000")
                Dim pw = JetFile.StoredPassword(c)
                If pw <> "" AndAlso pw <> JetFile.Key(_cs, "Jet OLEDB:Database Password") Then Throw New OleDbException("Not a valid password.", &H80040E4D)
            Catch ex As Exception
                c.Dispose()
                If TypeOf ex Is SqliteException Then Throw New OleDbException(ex.Message, JetFile.E_FAIL)
                Throw
            End Try
            Sqlite = c
            FilePath = file
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If Sqlite Is Nothing Then Return
            Sqlite.Dispose()
            Sqlite = Nothing
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            ' Always throws NotSupportedException.
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            ' No transaction can ever be started here, whereas OleDb starts one on the provider.
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand(Nothing, Me)
        End Function

        ' Catalogs: the datafiles beside this one (for SQLOLEDB, the server's catalogs). Tables: restrictions catalog, schema, name, type.
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            If Sqlite Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
            Dim R = Function(i As Integer) If(restrictions IsNot Nothing AndAlso restrictions.Length > i AndAlso restrictions(i) IsNot Nothing, CStr(restrictions(i)), Nothing)
            Dim t As New DataTable("SchemaTable")
            Dim folder = Path.GetDirectoryName(Path.GetFullPath(FilePath))
            If schema = OleDbSchemaGuid.Catalogs Then
                t.Columns.Add("CATALOG_NAME")
                t.Columns.Add("DESCRIPTION")
                For Each f In Directory.GetFiles(folder, "*" & Path.GetExtension(FilePath))
                    t.Rows.Add(Path.GetFileNameWithoutExtension(f), Nothing)
                Next
                Return t
            End If
            ' Only Catalogs and Tables are served; any other schema GUID throws, whereas OleDb
            ' hands it to the provider.
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException()
            For Each n In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                t.Columns.Add(n)
            Next
            Dim c = Sqlite
            If R(0) IsNot Nothing Then c = New SqliteConnection("Data Source=" & JetFile.CatalogFile(folder, R(0), Path.GetExtension(FilePath)) & ";FailIfMissing=True")
            Try
                If c IsNot Sqlite Then c.Open()
                ' MSys tables and SQLite's own are left out, and TABLE_TYPE is only TABLE or VIEW,
                ' whereas Jet also lists its MSys tables with a system table type.
                For Each n In JetFile.Column(c, "SELECT type || '|' || name FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%' AND name NOT LIKE 'MSys%' ORDER BY name")
                    Dim p = n.Split("|"c), type = p(0).ToUpperInvariant()
                    If (R(2) Is Nothing OrElse String.Equals(R(2), p(1), StringComparison.OrdinalIgnoreCase)) AndAlso (R(3) Is Nothing OrElse String.Equals(R(3), type, StringComparison.OrdinalIgnoreCase)) Then t.Rows.Add(R(0), Nothing, p(1), type)
                Next
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, JetFile.E_FAIL)
            Finally
                If c IsNot Sqlite Then c.Dispose()
            End Try
            Return t
        End Function
    End Class
End Namespace
