' Stand-in for ADOX.Catalog: Create makes the empty datafile (a SQLite database) at its Data Source and keeps its Jet database password in it.
Namespace ADOX
    Public Class Catalog
        Public Sub Create(ConnectString As String)
            System.Data.OleDb.JetFile.Create(System.Data.OleDb.JetFile.PathOf(ConnectString), System.Data.OleDb.JetFile.Key(ConnectString, "Jet OLEDB:Database Password"))
        End Sub
    End Class
End Namespace
