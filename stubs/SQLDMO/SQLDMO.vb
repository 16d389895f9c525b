' Stand-in for SQL-DMO: SQLServer, Database, DBFile, LogFile, Login, User and their collections, over the SQLOLEDB stand-in's folder
' of SQLite catalogs (one <catalog>.mdf per database; logins and users kept in master.mdf). No server is contacted.
Imports System.IO
Imports System.Data.OleDb
Imports Mono.Data.Sqlite

Namespace SQLDMO
    Public Enum SQLDMO_GROWTH_TYPE
        SQLDMOGrowth_MB = 0
    End Enum

    Public Enum SQLDMO_LOGIN_TYPE
        SQLDMOLogin_Standard = 2
    End Enum

    Public Class SQLServer
        Friend Folder As String
        Public Property LoginSecure As Boolean
        Public ReadOnly Property Databases As New Databases(Me)
        Public ReadOnly Property Logins As New Logins(Me)

        ' SQL Server 2000, the release SQL-DMO belongs to.
        Public ReadOnly Property VersionMajor As Integer
            Get
                Return 8
            End Get
        End Property

        ''' <summary>
        ''' Login and Password are ignored, and LoginSecure is never read. Connecting only picks the
        ''' folder. The real Connect authenticates against the named server.
        ''' </summary>
        Public Sub Connect(Optional ServerName As Object = Nothing, Optional Login As Object = Nothing, Optional Password As Object = Nothing)
            Folder = JetFile.ServerFolder(CStr(ServerName))
        End Sub

        Public Sub Close()
            Folder = Nothing
        End Sub

        Friend Function Master() As SqliteConnection
            If Folder Is Nothing Then Throw New InvalidOperationException("[SQL-DMO]The SQLServer object must be connected.")
            Dim c As New SqliteConnection("Data Source=" & Path.Combine(Folder, "master.mdf"))
            c.Open()
            JetFile.Exec(c, "CREATE TABLE IF NOT EXISTS syslogins (name TEXT COLLATE NOCASE PRIMARY KEY, type INTEGER, password TEXT)")
            JetFile.Exec(c, "CREATE TABLE IF NOT EXISTS sysusers (db TEXT COLLATE NOCASE, name TEXT COLLATE NOCASE, login TEXT, role TEXT)")
            Return c
        End Function
    End Class

    Public Class Databases
        Private ReadOnly _s As SQLServer

        Friend Sub New(s As SQLServer)
            _s = s
        End Sub

        Private Function Names() As List(Of String)
            If _s.Folder Is Nothing Then Throw New InvalidOperationException("[SQL-DMO]The SQLServer object must be connected.")
            Dim l As New List(Of String)
            For Each f In Directory.GetFiles(_s.Folder, "*.mdf")
                l.Add(Path.GetFileNameWithoutExtension(f))
            Next
            l.Sort(Function(a, b) If(a = "master", -1, If(b = "master", 1, String.Compare(a, b, StringComparison.OrdinalIgnoreCase))))
            Return l
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Names().Count
            End Get
        End Property

        Public Function Item(index As Object) As Database
            Dim l = Names()
            ' A name with no matching catalog makes Find return Nothing. The stub then returns a
            ' Database whose Name is Nothing, where real SQL-DMO raises an error for an unknown
            ' item.
            Return New Database With {.Name = If(TypeOf index Is String, l.Find(Function(n) n.Equals(CStr(index), StringComparison.OrdinalIgnoreCase)), l(CInt(index) - 1)), .Server = _s}
        End Function

        ''' <summary>
        ''' The FileGroups, DBFiles and TransactionLog settings of db are never read. Only an empty
        ''' catalog file named after db.Name is created. The real Add creates the database with the
        ''' files described there.
        ''' </summary>
        Public Sub Add(db As Database)
            Dim f = JetFile.CatalogFile(_s.Folder, db.Name, ".mdf")
            If File.Exists(f) Then Throw New Runtime.InteropServices.COMException("[SQL-DMO]Database '" & db.Name & "' already exists.")
            JetFile.Create(f, "")
            db.Server = _s
        End Sub
    End Class

    Public Class Database
        Friend Server As SQLServer
        Public Property Name As String
        Public ReadOnly Property FileGroups As New Dictionary(Of String, FileGroup)(StringComparer.OrdinalIgnoreCase) From {{"PRIMARY", New FileGroup}}
        Public ReadOnly Property TransactionLog As New TransactionLog
        Public ReadOnly Property Users As New Users(Me)

        Public ReadOnly Property PrimaryFilePath As String
            Get
                Return Server.Folder & Path.DirectorySeparatorChar
            End Get
        End Property
    End Class

    Public Class FileGroup
        Public ReadOnly Property DBFiles As New List(Of DBFile)
    End Class

    Public Class TransactionLog
        Public ReadOnly Property LogFiles As New List(Of LogFile)
    End Class

    Public Class DBFile
        Public Property Name As String
        Public Property PhysicalName As String
        Public Property PrimaryFile As Boolean
        Public Property Size As Integer
        Public Property FileGrowthType As SQLDMO_GROWTH_TYPE
        Public Property FileGrowth As Integer
    End Class

    Public Class LogFile
        Public Property Name As String
        Public Property PhysicalName As String
        Public Property Size As Integer
        Public Property FileGrowthType As SQLDMO_GROWTH_TYPE
        Public Property FileGrowth As Integer
    End Class

    Public Class Login
        Friend Server As SQLServer
        Public Property Name As String
        Public Property Type As SQLDMO_LOGIN_TYPE

        Public Sub SetPassword(OldValue As String, NewValue As String)
            Using c = Server.Master()
                JetFile.Exec(c, "UPDATE syslogins SET password=? WHERE name=?", NewValue, Name)
            End Using
        End Sub
    End Class

    Public Class Logins
        Private ReadOnly _s As SQLServer

        Friend Sub New(s As SQLServer)
            _s = s
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Using c = _s.Master()
                    Return CInt(JetFile.Scalar(c, "SELECT count(*) FROM syslogins"))
                End Using
            End Get
        End Property

        Public Function Item(index As Object) As Login
            Using c = _s.Master()
                Return New Login With {.Server = _s, .Name = JetFile.Column(c, "SELECT name FROM syslogins ORDER BY rowid")(CInt(index) - 1)}
            End Using
        End Function

        Public Sub Add(login As Login)
            Using c = _s.Master()
                JetFile.Exec(c, "INSERT INTO syslogins (name, type) VALUES (?, ?)", login.Name, CInt(login.Type))
            End Using
            login.Server = _s
        End Sub
    End Class

    Public Class User
        Public Property Name As String
        Public Property Login As String
        Public Property Role As String
    End Class

    Public Class Users
        Private ReadOnly _db As Database

        Friend Sub New(db As Database)
            _db = db
        End Sub

        Public Sub Add(user As User)
            Using c = _db.Server.Master()
                JetFile.Exec(c, "INSERT INTO sysusers VALUES (?, ?, ?, ?)", _db.Name, user.Name, user.Login, user.Role)
            End Using
        End Sub
    End Class
End Namespace
