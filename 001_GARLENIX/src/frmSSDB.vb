' Collects a server, credentials and database name, either to open an existing database or, when
' fromOpen is False, to create a new one. Load fills the controls from per-form registry settings.
' The database drop-down queries the server for catalogs on demand. OK checks the entries and a
' live connection before closing with success set. The Closed handler does the real work: it saves
' form settings on every close, writes the connection to the application key when opening, and
' runs database creation when creating, so callers must set fromOpen and Type before showing the
' form and read success afterwards.
#Region "Imports"
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Windows.Forms
#End Region

Public Class frmSSDB
    Inherits System.Windows.Forms.Form

#Region "Private Variables"
    ''' <summary>
    ''' Shared instance returned by DefInstance, replaced with a new form whenever it is Nothing or
    ''' disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmSSDB
    ''' <summary>
    ''' True only while DefInstance is constructing a new form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Private _upsize As Boolean
    Private _success As Boolean
    Private _serverName As String
    Private _dataFileName As String
    Private _userName As String
    Private _passwd As String
    Private _fromOpen As Boolean
    ''' <summary>
    ''' Cleared whenever the server text changes, so the next drop-down of the database list queries
    ''' the server again.
    ''' </summary>
    Private populate As Boolean
    Private _useWinAuthentication As Boolean
    ''' <summary>
    ''' Picks the provider in ff_ValidateConnectivity: "MYSQL", "ORACLE", or anything else for
    ''' SQLOLEDB; only "SQL" gets the version check.
    ''' </summary>
    Private _Type As String

    ''' <summary>
    ''' Registry wrapper bound to this form, holding the per-form settings that Load reads and
    ''' Closed writes.
    ''' </summary>
    Private frmSSDBReg As clsBQHRRegistry
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        subInitializeForm()
    End Sub

    ''' <summary>
    ''' Reading this after the form has been closed and disposed yields a fresh form with default
    ''' properties.
    ''' </summary>
    Public Shared Property DefInstance() As frmSSDB
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSSDB()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmSSDB)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#Region "Public Properties"
    Public Property [Type]() As String
        Get
            Return _Type
        End Get
        Set(ByVal Value As String)
            _Type = Value
        End Set
    End Property

    Public Property upsize() As Boolean
        Get
            Return _upsize
        End Get
        Set(ByVal Value As Boolean)
            _upsize = Value
        End Set
    End Property


    ''' <summary>
    ''' Must be set before the form loads, since Load reads it to choose open or create mode and
    ''' Closed reads it again.
    ''' </summary>
    Public Property fromOpen() As Boolean
        Get
            Return _fromOpen
        End Get
        Set(ByVal Value As Boolean)
            _fromOpen = Value
        End Set
    End Property

    ''' <summary>
    ''' True only after OK passed validation and, in create mode, CreateSQLDB did not return -1.
    ''' </summary>
    ReadOnly Property success() As Boolean
        Get
            Return _success
        End Get
    End Property

    ReadOnly Property ServerName() As String
        Get
            Return _serverName
        End Get
    End Property

    ReadOnly Property DataFileNameName() As String
        Get
            Return _dataFileName
        End Get
    End Property

    ReadOnly Property UserName() As String
        Get
            Return _userName
        End Get
    End Property

    ReadOnly Property Passwd() As String
        Get
            Return _passwd
        End Get
    End Property

    ReadOnly Property WinAuthentication() As Boolean
        Get
            Return _useWinAuthentication
        End Get
    End Property
#End Region

#Region "Command Button Events"
    ''' <summary>
    ''' Checks run in order: server name, then user ID unless Windows authentication is on (password
    ''' may be blank), then a live connection; any failure leaves the dialog open.
    ''' </summary>
    Private Sub cmdOK_Click()

        If cmbServerName.Text.Trim = "" Then
            MessageBox.Show("Please provide a valid Server Name", _
            "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not chkUseWinAuth.Checked Then
            If txtUserID.Text.Trim = "" Then
                MessageBox.Show("Please provide a valid User ID", _
                "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        Cursor.Current = Cursors.WaitCursor

        If Not ff_ValidateConnectivity() Then
            _success = False
            Exit Sub
        End If

        ' Closed, which makes the catalog and clears success when that fails, may run within Close.
        _success = True
        Me.Close()

        'Create SQLDB and exit the dialog
        Me.Visible = False
        bCreateSQL = True
    End Sub


    ''' <summary>
    ''' Fills the database drop-down from the named server, silently doing nothing when the server
    ''' name is blank, or the user ID is blank without Windows authentication.
    ''' </summary>
    Private Sub fp_populateDBNames()

        Dim FileTable As DataTable
        Dim OLEDBDatabases As OleDb.OleDbConnection
        Dim FileName As String

        Cursor.Current = Cursors.WaitCursor

        If Trim(cmbServerName.Text) = "" Then Exit Sub

        If Not chkUseWinAuth.Checked Then
            If Trim(txtUserID.Text) = "" Then Exit Sub
        End If

        OLEDBDatabases = New OleDb.OleDbConnection
        ' From here runtime errors are captured in Err instead of thrown, so the Open result is
        ' tested through Err.Number below.
        On Error Resume Next

        ' open a connection to the db, just to get the list of databases

        With OLEDBDatabases
            If chkUseWinAuth.Checked Then
                ' With Windows authentication the typed user ID and password are left out of the
                ' connection string.
                .ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & ";Initial Catalog=;Integrated Security = SSPI;"
            Else
                .ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & ";Initial Catalog=;User ID=" & txtUserID.Text.Trim() & ";Password=" & txtPassword.Text.Trim() & ";"
            End If
            .Open()
        End With
        If Err.Number Then
            Cursor.Current = Cursors.Default
            MessageBox.Show("Error Occurred:" & CStr(Err.Number) & vbNewLine & Err.Description, "VelroVio HR", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            OLEDBDatabases.Close()
            OLEDBDatabases = Nothing
            Exit Sub
        End If

        'Check Version of SQL Server
        If OLEDBDatabases.ServerVersion < "07" Then
            ' ServerVersion is a string such as "08.00.2039", compared as text: "06.50.0201" sorts
            ' below "07" and is rejected, while "10.50.1600" sorts above it because "1" follows
            ' "0".
            Cursor.Current = Cursors.Default
            MessageBox.Show("VelroVio HR requires server version 7.0 or better", "VelroVio HR", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            OLEDBDatabases.Close()
            OLEDBDatabases = Nothing
            Exit Sub
        End If

        ' A single Nothing restriction returns every catalog the login can see, one row per
        ' database.
        FileTable = OLEDBDatabases.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Catalogs, New Object() {Nothing})

        cmbDatabaseName.Items.Clear()

        For index1 As Int16 = 0 To FileTable.Rows.Count - 1
            FileName = FileTable.Rows(index1)("CATALOG_NAME").ToString

            'Remove Time and Expense Databases from cmbDatabaseName ComboBox
            FileName = FileName.ToUpper
            ' Excludes names ending in ARK and the listed system and sample databases, comparing
            ' the upper-cased name.
            If FileName.Substring(FileName.Length - 3) <> "ARK" And _
                FileName <> "MASTER" And FileName <> "MSDB" And _
                FileName <> "MODEL" And FileName <> "PUBS" And _
                FileName <> "NORTHWIND" Then

                'Add only BQHR databases
                Dim myCatalogTab As DataTable
                ' Restrictions are catalog, schema, table name, table type, so this asks whether
                ' the catalog holds a table named UserTable; only such catalogs are listed.
                myCatalogTab = OLEDBDatabases.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {FileName, Nothing, "UserTable", Nothing})
                If myCatalogTab.Rows.Count > 0 Then
                    ' Adds the name as the server returned it, not the upper-cased copy used for
                    ' filtering.
                    cmbDatabaseName.Items.Add(FileTable.Rows(index1)("CATALOG_NAME").ToString)
                End If
                myCatalogTab = Nothing

            End If

        Next

        FileTable = Nothing

        OLEDBDatabases.Close()
        OLEDBDatabases = Nothing

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Closing first lets Closed save the form settings with success False, so nothing is created
    ''' or written as a connection; Application.Exit then ends the whole application, not just the
    ''' dialog.
    ''' </summary>
    Private Sub cmdCancel_Click()
        _success = False
        Me.Close()
        Application.Exit()
    End Sub

#End Region

    ''' <summary>
    ''' Create-mode flag: set by Load when fromOpen is False, checked with success in Closed, which
    ''' clears it after one creation attempt.
    ''' </summary>
    Private bCreateSQL As Boolean = False

#Region "Form Events"
    ''' <summary>
    ''' When fromOpen is False, Load sets bCreateSQL, so closing the form after OK creates the
    ''' database.
    ''' </summary>
    Private Sub frmSSDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If fromOpen Then
            lblCaption.Text = "Open VelroVio HR SQL database"
        Else
            'Create New SQL
            bCreateSQL = True
        End If

        ' Concatenating an empty string turns a missing value into "" rather than Nothing.
        cmbServerName.Text = frmSSDBReg.gf_GetRegSetting("ServerName", "") & ""     'Get the Server Name

        Try
            Dim sServerList As String = frmSSDBReg.gf_GetRegSetting("ServerList", "") & ""
            If sServerList <> "" Then

                ' ServerList holds comma-separated names; for "A,B" with saved server "C" the
                ' items become A, B, C, while a saved server already listed is not added twice.
                Dim sArr As String() = sServerList.Split(CChar(","))

                If sArr.Length > 0 Then
                    Dim sServerExists As Boolean
                    For i As Integer = 0 To sArr.Length - 1
                        cmbServerName.Items.Add(sArr(i))
                        If sArr(i) = cmbServerName.Text Then
                            sServerExists = True
                        End If
                    Next
                    If Not sServerExists Then
                        cmbServerName.Items.Add(cmbServerName.Text)
                    End If

                End If
            End If

        Catch ex As Exception
            'ignore
        End Try
        ' User ID defaults to "sa" when none is saved; the password box always starts empty
        ' because no password is kept in these settings.
        txtUserID.Text = frmSSDBReg.gf_GetRegSetting("UserID", "sa") & ""
        txtPassword.Text = ""
        cmbDatabaseName.Text = frmSSDBReg.gf_GetRegSetting("DatabaseName", "") & ""

    End Sub

    Private Sub cmbDatabaseName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDatabaseName.DropDown

        If populate = False Then
            fp_populateDBNames()
        End If

    End Sub

    Private Sub cmbServerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbServerName.TextChanged
        populate = False
    End Sub

#End Region

#Region "Subs"
    Private Sub subInitializeForm()

        ' Created in the constructor, before Load runs, since Load reads every saved value through
        ' it.
        frmSSDBReg = New clsBQHRRegistry(Me)

        ' Set the toolbar to the same position as saved
        If frmSSDBReg.gf_GetRegSetting("DockedPosition", "0") = "1" Then TB.Toolbars(0).DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom


    End Sub
#End Region

    ''' <summary>
    ''' Runs on every close, from OK or Cancel, so per-form settings are always saved; the
    ''' connection and creation steps depend on fromOpen and success.
    ''' </summary>
    Private Sub frmSSDB_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Dim MyReg As clsBQHRRegistry
        Dim sServerList As String
        Dim index As Integer

        ' add the selected database output to the registry, once OK has closed the dialog
        If fromOpen And _success Then
            ' Connection details go under the fixed application key, apart from the per-form
            ' settings; the password is written only after passing through gf_crypt with mode "E".
            MyReg = New clsBQHRRegistry
            MyReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "DataSource", cmbServerName.Text)
            MyReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "DataProvider", "SQL")
            MyReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "InitialCatalog", cmbDatabaseName.Text)
            MyReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "SQLsaID", txtUserID.Text)
            MyReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "SQLsaPwd", gf_crypt("E", "BRINOMEX", txtPassword.Text))
            ' CInt of a Boolean gives -1 for True and 0 for False, so UseWinAuth is stored as "-1"
            ' or "0".
            MyReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "UseWinAuth", CStr(CInt(chkUseWinAuth.Checked)))
        End If

        frmSSDBReg.gf_SaveRegSetting("ServerName", cmbServerName.Text, "")            'Save the Server Name
        frmSSDBReg.gf_SaveRegSetting("UserID", txtUserID.Text, "")                    'Save the User name
        frmSSDBReg.gf_SaveRegSetting("Password", "", "")                              'The password is not kept with the form settings
        frmSSDBReg.gf_SaveRegSetting("DatabaseName", cmbDatabaseName.Text, "")        'Save the Database name
        ' subInitializeForm compares this saved value with "1" to dock the toolbar at the bottom
        ' on the next start.
        frmSSDBReg.gf_SaveRegSetting("DockedPosition", TB.Toolbars(0).DockedPosition, "")        'Save the DockedPosition

        Try
            ' Starts with the current server, then appends every other item comma-separated:
            ' current "C" with items A and C gives "C,A".
            sServerList = cmbServerName.Text
            If cmbServerName.Items.Count > 0 Then
                For index = 0 To cmbServerName.Items.Count - 1
                    If cmbServerName.Items(index).text <> cmbServerName.Text Then
                        sServerList += "," & cmbServerName.Items(index).text
                    End If
                Next
            End If
        Catch ex As Exception
            'Ignore
        End Try

        If Not fromOpen Then

            If bCreateSQL And _success Then
                ' A database is created only when the dialog was not opened to pick an existing
                ' one, and OK closed it. A return value of -1 from CreateSQLDB marks the result
                ' unsuccessful.
                Dim makeDb As New clsBQHRCreateNewSQLDB(cmbServerName.Text, txtUserID.Text, txtPassword.Text, cmbDatabaseName.Text, chkUseWinAuth.Checked)
                If makeDb.CreateSQLDB() = -1 Then
                    _success = False
                End If
                ' Cleared so creation runs at most once per create-mode load.
                bCreateSQL = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Toolbar keys route to the same handlers as the buttons; kHelp opens help for this form.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kHelp"
                BQHRHelp(Me)
            Case "kCancel"
                Call cmdCancel_Click()
            Case "kOK"
                Call cmdOK_Click()
        End Select
    End Sub

    ''' <summary>
    ''' Windows authentication makes the typed credentials irrelevant, so both boxes are disabled;
    ''' validation and listing also skip the user ID check then.
    ''' </summary>
    Private Sub chkUseWinAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseWinAuth.CheckedChanged
        If chkUseWinAuth.Checked Then
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        Else
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Opens and closes a connection built from the form's entries, returning True only when it
    ''' opened and, for type "SQL", the server passed the version check; on failure it shows a
    ''' message first.
    ''' </summary>
    Private Function ff_ValidateConnectivity() As Boolean
        Dim OLEDBDatabases As OleDb.OleDbConnection

        OLEDBDatabases = New OleDb.OleDbConnection

        On Error Resume Next

        With OLEDBDatabases
            Select Case _Type.ToUpper
                Case "MYSQL"
                    ' MySQL uses MySQLProv on port 3306 and always sends the typed user ID and
                    ' password, whatever the Windows authentication box says.
                    .ConnectionString = "Provider=MySQLProv;Location=" & Me.cmbServerName.Text.Trim & ";Data Source=;User ID=" & txtUserID.Text.Trim() & ";Password=" & txtPassword.Text.Trim() & ";option=3" & ";port=3306;"
                Case "ORACLE"
                ' Any type other than MYSQL and ORACLE, including "SQL", uses SQLOLEDB.
                Case Else
                    If chkUseWinAuth.Checked Then
                        .ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & ";Initial Catalog=;Integrated Security = SSPI;"
                    Else
                        .ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & ";Initial Catalog=;User ID=" & txtUserID.Text.Trim() & ";Password=" & txtPassword.Text.Trim() & ";"
                    End If
            End Select
            .Open()
        End With

        If Err.Number Then
            Cursor.Current = Cursors.Default
            ' This exact provider text marks an unreachable or unknown server and gets a clearer
            ' message; other errors show their own description.
            If Err.Description = "[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied." Then
                MessageBox.Show("Cannot open connection to the specified server. Please make sure the server name is correct.", "VelroVio", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show("Error Occurred: " & Err.Description, "VelroVio", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            OLEDBDatabases.Close()
            OLEDBDatabases = Nothing
            Return (False)
        End If

        'Check Version of SQL Server
        If _Type.ToUpper = "SQL" And OLEDBDatabases.ServerVersion < "07" Then
            ' Only type "SQL" is version-checked, with the same text comparison as in
            ' fp_populateDBNames.
            Cursor.Current = Cursors.Default
            MessageBox.Show("VelroVio HR requires SQL Server version 7.0 or better", "VelroVio HR", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
            OLEDBDatabases.Close()
            OLEDBDatabases = Nothing
            Return (False)
        End If
        ' The connection served only as a test, so it is closed before returning True.
        OLEDBDatabases.Close()
        OLEDBDatabases = Nothing
        Return (True)
    End Function

End Class
