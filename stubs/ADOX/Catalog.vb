' Stand-in for ADOX.Catalog: Create makes the empty datafile (a SQLite database) at its Data Source, keeps its Jet database password in it, and leaves a connection to it open in ActiveConnection.
Namespace ADOX
    Public Class Catalog
        Public Sub Create(ConnectString As String)
            System.Data.OleDb.JetFile.Create(System.Data.OleDb.JetFile.PathOf(ConnectString), System.Data.OleDb.JetFile.Key(ConnectString, "Jet OLEDB:Database Password"))
            ActiveConnection = New System.Data.OleDb.OleDbConnection(ConnectString)
            ActiveConnection.Open()
        End Sub
        Public Property ActiveConnection As System.Data.OleDb.OleDbConnection
    End Class
End Namespace
