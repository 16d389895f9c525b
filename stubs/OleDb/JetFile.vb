' Stand-in support for the Jet/SQLOLEDB providers: connection-string keys, where a datafile lives, and the database password kept inside it.
Imports System.IO
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("ADOX")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("SQLDMO")>

Namespace System.Data.OleDb
    Friend Module JetFile
        Friend Const E_FAIL As Integer = &H80004005

        Function Key(cs As String, name As String) As String
            For Each part In If(cs, "").Split(";"c)
                Dim i = part.IndexOf("="c)
                ' The first matching key wins and any quotes stay in the value, whereas OleDb
                ' connection strings use the last of duplicate keys and strip quotes from a value
                ' that may hold semicolons.
                If i > 0 AndAlso String.Equals(part.Substring(0, i).Trim(), name, StringComparison.OrdinalIgnoreCase) Then Return part.Substring(i + 1).Trim()
            Next
            Return ""
        End Function

        ' A SQL Server is a folder under the user's application data; each catalog is a SQLite file <catalog>.mdf in it.
        Function ServerFolder(server As String) As String
            ' Any Data Source works here: the folder and an empty master catalog are made on first
            ' use, whereas SQLOLEDB fails to connect to a server that does not exist.
            Dim f = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SQLOLEDB", If(server, "").Replace("\"c, "_"c).Replace("/"c, "_"c))
            Directory.CreateDirectory(f)
            Dim master = Path.Combine(f, "master.mdf")
            If Not File.Exists(master) Then Create(master, "")
            Return f
        End Function

        Function PathOf(cs As String) As String
            If Not Key(cs, "Provider").StartsWith("SQLOLEDB", StringComparison.OrdinalIgnoreCase) Then Return Key(cs, "Data Source").Replace("\"c, "/"c)
            Dim catalog = Key(cs, "Initial Catalog")
            Return CatalogFile(ServerFolder(Key(cs, "Data Source")), If(catalog = "", "master", catalog), ".mdf")
        End Function

        ' Catalog names are matched without case, as SQL Server does.
        Function CatalogFile(folder As String, catalog As String, ext As String) As String
            For Each f In Directory.GetFiles(folder, "*" & ext)
                If String.Equals(Path.GetFileNameWithoutExtension(f), catalog, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Path.Combine(folder, catalog & ext)
        End Function

        Sub Create(file As String, password As String)
            If IO.File.Exists(file) Then Throw New Runtime.InteropServices.COMException("Database already exists.", E_FAIL)
            Using c As New SqliteConnection("Data Source=" & file)
                c.Open()
                If password = "" Then Return
                Exec(c, "CREATE TABLE MSysPassword (Pwd TEXT)")
                Exec(c, "INSERT INTO MSysPassword VALUES (?)", password)
            End Using
        End Sub

        Function StoredPassword(c As SqliteConnection) As String
            If CLng(Scalar(c, "SELECT count(*) FROM sqlite_master WHERE name='MSysPassword'")) = 0 Then Return ""
            Return If(TryCast(Scalar(c, "SELECT Pwd FROM MSysPassword"), String), "")
        End Function

        Function Command(c As SqliteConnection, sql As String, args As Object()) As SqliteCommand
            Dim k As New SqliteCommand(sql, c)
            For Each a In args
                k.Parameters.Add(New SqliteParameter With {.Value = a})
            Next
            Return k
        End Function

        Sub Exec(c As SqliteConnection, sql As String, ParamArray args As Object())
            Using k = Command(c, sql, args)
                k.ExecuteNonQuery()
            End Using
        End Sub

        Function Scalar(c As SqliteConnection, sql As String, ParamArray args As Object()) As Object
            Using k = Command(c, sql, args)
                Return k.ExecuteScalar()
            End Using
        End Function

        Function Column(c As SqliteConnection, sql As String, ParamArray args As Object()) As List(Of String)
            Dim l As New List(Of String)
            Using k = Command(c, sql, args), r = k.ExecuteReader()
                While r.Read()
                    l.Add(r.GetString(0))
                End While
            End Using
            Return l
        End Function
    End Module
End Namespace
