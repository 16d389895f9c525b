' Locates, validates and hands out the application's OLE DB database connection, either to a SQL
' Server database or to a Jet .mdb file, with its settings kept in the registry through
' clsBQHRRegistry. At startup gf_getConnectionString first loads the provider, server, catalog,
' user and decrypted password into the fields with clsP_chkRegistry. It then test-opens a
' connection with one of the two ff_ValidateConnectivity overloads. When the registry holds no
' usable provider or the test fails, fp_DisplayDBOption shows the database dialog. Later callers
' read BQHRConnection, which rebuilds the connection string from the registry and reopens the
' shared connection whenever it is closed, while a StateChange handler clears the cached database
' name and path each time it closes.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Public Class clsConnectionClass
    ''' <summary>
    ''' Cached connection string, filled by the ff_ValidateConnectivity overloads and
    ''' fp_BuildConnectString; sBQHRConnectString rebuilds it only while it is empty.
    ''' </summary>
    Dim _sConnectString As String
    Dim _sPwdCrypted As String
    ''' <summary>
    ''' Plaintext password decrypted from the registry, used both for a SQL login and as the Jet
    ''' database password.
    ''' </summary>
    Dim _sPwdPlain As String
    Dim _sDataSource As String
    Dim _sInitialCataloge As String
    Dim _bWinAuthentication As Boolean
    Dim _sUserID As String
    Dim _sProvider As String
    Dim _sDBName As String
    ''' <summary>
    ''' Shared connection handed out by BQHRConnection. Declared WithEvents so that whichever
    ''' connection object is assigned here gets the StateChange handler near the end of the class.
    ''' </summary>
    Dim WithEvents _BQHRconnection As OleDbConnection
    Dim myRegSettings As clsBQHRRegistry
    ''' <summary>
    ''' Display text for where the data lives, built by fp_BuildDBPath.
    ''' </summary>
    Dim _DBPath As String
    Public Property sBQHRConnectString() As String
        Get
            ' An empty cache triggers a rebuild from the registry; if no DataProvider is saved,
            ' fp_BuildConnectString returns early and the empty string comes back.
            If _sConnectString = "" Then
                fp_BuildConnectString()
                fp_BuildDBPath()
            End If
            Return _sConnectString
        End Get
        Set(ByVal Value As String)
            _sConnectString = Value
        End Set
    End Property
    Public Property sBQHRDBPath() As String
        Get
            ' Example: SQL with catalog "HRData" on server "SRV01" gives "HRData at SRV01"; for
            ' Jet it gives the database file name.
            If _DBPath = "" Then
                fp_BuildDBPath()
            End If
            Return _DBPath
        End Get
        Set(ByVal Value As String)
            _DBPath = Value
        End Set
    End Property
    Public Property BQHRConnection() As OleDbConnection
        Get

            ' Only a closed connection is rebuilt; an open one is returned as it is. The string is
            ' rebuilt from the registry each time, so registry changes made by the dialog or the
            ' password prompt apply on the next reopen.
            If _BQHRconnection.State = ConnectionState.Closed Then
                fp_BuildConnectString()
                _BQHRconnection.ConnectionString = sBQHRConnectString
                ' An empty string means no provider is saved, so the connection is returned closed
                ' instead of opened.
                If (sBQHRConnectString Is Nothing _
                    Or sBQHRConnectString = String.Empty) Then
                Else
                    _BQHRconnection.Open()
                End If

            End If
            Return _BQHRconnection
        End Get
        Set(ByVal Value As OleDbConnection)
            ' Only a Nothing value is stored; any other connection passed in is ignored.
            If Value Is Nothing Then
                _BQHRconnection = Value
            End If
        End Set
    End Property
    Public Property sBQHRProvider() As String
        Get
            Return _sProvider
        End Get
        Set(ByVal Value As String)
            _sProvider = Value
        End Set
    End Property
    Public Property sBQHRInitCatalog() As String
        Get
            Return _sInitialCataloge
        End Get
        Set(ByVal Value As String)
            _sInitialCataloge = Value
        End Set
    End Property
    Public Property sBQHRServerName() As String
        Get
            Return _sDataSource
        End Get
        Set(ByVal Value As String)
            _sDataSource = Value
        End Set
    End Property
    Public Property bBQHRWinAuthentication() As Boolean
        Get
            Return _bWinAuthentication
        End Get
        Set(ByVal Value As Boolean)
            _bWinAuthentication = Value
        End Set
    End Property
    Public Property BQHRDBName() As String
        Get
            Return _sDBName
        End Get
        Set(ByVal Value As String)
            _sDBName = Value
        End Set
    End Property

    Sub New()
        MyBase.New()
        ' The connection is created with the object, so the State check in BQHRConnection has an
        ' object to read.
        _BQHRconnection = New OleDbConnection
        myRegSettings = New clsBQHRRegistry
    End Sub
    ''' <summary>
    ''' Startup entry point. It reports progress on the splash form and returns True on every path,
    ''' so callers learn of a failure only through the dialog having been shown.
    ''' </summary>
    Public Function gf_getConnectionString() As Boolean
        fSplash.lblProgress.Text = "Connecting to VelroVio HR Database.."
        Application.DoEvents()
        ' The registry read must come first, because it fills the fields that the validation step
        ' passes on.
        If clsP_chkRegistry() = False Then
            fp_DisplayDBOption()
        Else
            If clsp_CreateValidateConnection() = False Then
                fp_DisplayDBOption()
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns True only when DataProvider is exactly "SQL" or "JET"; any other value, including an
    ''' empty one, returns False and leaves the other fields unchanged.
    ''' </summary>
    Friend Function clsP_chkRegistry() As Boolean
        _sProvider = myRegSettings.gf_GetfromReg("DataProvider")
        If _sProvider = "SQL" Then
            _sPwdPlain = DoDecrypt(myRegSettings.gf_GetfromReg("SQLsaPwd"))
            _sDataSource = myRegSettings.gf_GetfromReg("DataSource")
            _sInitialCataloge = myRegSettings.gf_GetfromReg("InitialCatalog")
            ' The registry value is converted to Boolean implicitly, which Option Strict Off
            ' permits.
            _bWinAuthentication = myRegSettings.gf_GetfromReg("UseWinAuth")
            _sUserID = myRegSettings.gf_GetfromReg("SQLsaID")
            fSplash.lblProgress.Text = "Connecting to VelroVio HR Database......"
            Return True
        ElseIf _sProvider = "JET" Then
            _sPwdPlain = DoDecrypt(myRegSettings.gf_GetfromReg("PWD"))
            _sDBName = myRegSettings.gf_GetfromReg("Database")
            fSplash.lblProgress.Text = "Connecting to VelroVio HR Database......"
            Return True
        End If
        Return False
    End Function
    Private Function clsp_CreateValidateConnection() As Boolean
        ' Reached only after clsP_chkRegistry succeeded, so the provider is one of the two values
        ' handled here.
        If _sProvider = "SQL" Then
            If ff_ValidateConnectivity("SQL", _sDataSource, _sUserID, _sPwdPlain, _bWinAuthentication, _sInitialCataloge) = False Then
                Return False
            End If
        ElseIf _sProvider = "JET" Then
            If ff_ValidateConnectivity("JET", _sDBName, _sPwdPlain) = False Then
                Return False
            End If
        End If
        Return True

    End Function
    ''' <summary>
    ''' Server overload. The type string picks the connection-string format, and "SQL" is not a
    ''' listed case, so it takes Case Else. That builds a SQLOLEDB string using SSPI when Windows
    ''' authentication is chosen, and the user ID and password otherwise.
    ''' </summary>
    Private Function ff_ValidateConnectivity(ByVal _Type As String, ByVal SerVerName As String, ByVal userID As String, ByVal sPwd As String, ByVal chkWinAuthentication As Boolean, ByVal initCatalog As String) As Boolean
        Dim CN As New OleDbConnection
        Try
            With CN
                Select Case _Type.ToUpper
                    Case "MYSQL"
                        .ConnectionString = "Provider=MySQLProv;Location=" & SerVerName & ";Data Source=" & initCatalog & ";User ID=" & userID & ";Password=" & sPwd & ";option=3;port=3306;"
                    Case "ORACLE"

                    Case Else
                        If chkWinAuthentication Then
                            .ConnectionString = "Provider=SQLOLEDB;Data Source=" & SerVerName & ";Initial Catalog=" & initCatalog & ";Integrated Security = SSPI;"
                        Else
                            .ConnectionString = "Provider=SQLOLEDB;Data Source=" & SerVerName & ";Initial Catalog=" & initCatalog & ";User ID=" & userID & ";Password=" & sPwd & ";"
                        End If

                End Select
                ' Open throws when it fails, so errors from here are handled by the Catch below.
                .Open()
            End With
            If Err.Number Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                If Err.Description = "[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied." Then
                    MessageBox.Show("Cannot open connection to the specified server. Please make sure the server name is correct.", "VelroVio HR ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("Error Occurred: " & Err.Description, "VelroVio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                CN.Close()
                CN = Nothing
                Return False
            End If
            ' ServerVersion and "07" are compared as strings, character by character; for example
            ' "08.00.2039" sorts after "07" and passes.
            If _Type.ToUpper() = "SQL" And CN.ServerVersion() < "07" Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                MessageBox.Show("VelroVio HR v1.0 requires SQL Server version 7.0 or better", "VelroVio HR ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CN.Close()
                CN = Nothing
                Return False
            End If

            ' A result of "SQL" rejects the server; "MSDE" or an empty result lets it through.
            If gf_GetSQLFlavor(CN) = "SQL" Then
                MessageBox.Show("The sever name you provided is not a MSDE server.", "VelroVio HR ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CN.Close()
                CN = Nothing
                Return False
            End If

            fSplash.lblProgress.Text = "Connected to VelroVio HR Database...."

            ' The validated string and connection object are kept for BQHRConnection. Because the
            ' field is WithEvents, closing CN right after assigning it raises StateChange and runs
            ' fp_reInitilizevar, leaving the connection closed until BQHRConnection is next read.
            _sConnectString = CN.ConnectionString
            _BQHRconnection = CN
            CN.Close()
            CN = Nothing
            Return True
        Catch Ex As Exception
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show("Error Occurred: " & Ex.Message, "VelroVio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Maps server text to "MSDE" when it contains "Desktop" and to "SQL" otherwise, and returns ""
    ''' when the text is empty.
    ''' </summary>
    Private Function gf_GetSQLFlavor(ByRef pCN As OleDb.OleDbConnection) As String
        Dim RS As OleDbDataReader
        Dim cServer As String = ""
        Dim [cStr] As String = "SELECT @@version"

        If cServer <> "" Then
            If cServer.IndexOf("Desktop") >= 0 Then
                Return "MSDE"
            Else
                Return "SQL"
            End If
        Else
            'we've got nothing
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Jet overload: opens the .mdb file named by DBName with Pwd as the database password. On
    ''' success it stores the string and connection just as the server overload does.
    ''' </summary>
    Private Function ff_ValidateConnectivity(ByVal _Type As String, ByVal DBName As String, ByVal Pwd As String) As Boolean

        Dim CN As New OleDb.OleDbConnection
        Dim cErr As String
        Dim cErrMsg As String
        Dim cEndUserMsg As String
        Dim cNewPwd As String
        Dim MyRegistry As clsBQHRRegistry
        Dim RegSetting As clsBQHRRegistry
        Try
            With CN
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBName & ";Jet OLEDB:Database Password=" & Pwd
                .Open()
            End With
            If Err.Number Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                If Err.Description = "" Then
                    MessageBox.Show("Cannot open connection to the specified server. Please make sure the server name is correct.", "VelroVio HR ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("Error Occurred: " & Err.Description, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                CN.Close()
                CN = Nothing
                Return False
            End If

            _sConnectString = CN.ConnectionString
            _BQHRconnection = CN
            CN.Close()
            CN = Nothing
            Return True
        Catch Ex As OleDb.OleDbException
            ' On this error the saved Database, DataProvider and PWD are blanked, so the next
            ' start finds no provider and goes straight to the database dialog. The two handled codes
            ' fall through to Return True, so the caller does not open the dialog a second time.
            If Ex.ErrorCode = &H80004005 Then
                cErrMsg = Ex.Message
                MessageBox.Show(cErrMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MyRegistry = New clsBQHRRegistry
                MyRegistry.gf_SaveRegSetting("Database", "", "")
                MyRegistry.gf_SaveRegSetting("DataProvider", "", "")
                MyRegistry.gf_SaveRegSetting("PWD", "", "")
                fp_DisplayDBOption()
            ElseIf Ex.ErrorCode = &H80040E4D Then
                cErrMsg = Ex.Message
                ' Adds a CR LF line break and a password prompt after the provider's message.
                cErrMsg = cErrMsg & (Chr(13) & Chr(10)) & " Please enter the correct password"
                If Not fSplash Is Nothing Then
                    fSplash.Visible = False
                End If
                ' The splash form is hidden so the input box is not covered. Whatever is typed,
                ' including an empty string on Cancel, is encrypted and saved as the new PWD. The
                ' connection is not retried here; the saved value is used the next time the
                ' registry is read.
                cEndUserMsg = InputBox(cErrMsg, "VelroVio HR")
                RegSetting = New clsBQHRRegistry
                RegSetting.gf_SaveRegSetting("PWD", gf_doEncrypt(cEndUserMsg), "")
                If Not fSplash Is Nothing Then
                    fSplash.Visible = True
                End If
            Else
                 ' Any other OLE DB error reports failure, so the caller shows the dialog;
                 ' exceptions that are not OleDbException are not caught here and propagate.
                 MessageBox.Show(Ex.Message)
                 Return False
            End If
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Shows the database option dialog modally and acts on OptionChosen. Creating (1, 4, 5) or
    ''' opening (2, 8, 9) a database is handed to clsBQHRCreateNewDB with the matching provider, and
    ''' 3 selects the bundled sample file. Settings go through the global BQHRConnectionObject, not
    ''' through this instance's fields.
    ''' </summary>
    Public Sub fp_DisplayDBOption()
        Dim DBoption As frmDBOptionDialog
        Try
            ' The splash and password forms are hidden so they do not cover the modal dialog.
            If Not fSplash Is Nothing Then
                fSplash.Visible = False
            End If
            If Not fPass Is Nothing Then
                fPass.Visible = False
            End If
            DBoption = New frmDBOptionDialog
            DBoption.ShowDialog()
            Select Case DBoption.OptionChosen
                Case 1
                    BQHRConnectionObject.sBQHRProvider = "JET"
                    Dim myCreateCLass As New clsBQHRCreateNewDB("JET")
                    myCreateCLass.CreateBQHRDB()
                Case 4
                    BQHRConnectionObject.sBQHRProvider = "SQL"
                    Dim myCreateCLass As New clsBQHRCreateNewDB("SQL")
                    myCreateCLass.CreateBQHRDB()
                Case 5
                    BQHRConnectionObject.sBQHRProvider = "SQL"
                    Dim myCreateCLass As New clsBQHRCreateNewDB("SQL")
                    myCreateCLass.CreateBQHRDB()
                Case 2
                    BQHRConnectionObject.sBQHRProvider = "JET"
                    Dim myCreateCLass As New clsBQHRCreateNewDB("JET")
                    myCreateCLass.OpenBQHRDB()
                Case 8
                    BQHRConnectionObject.sBQHRProvider = "SQL"
                    Dim myCreateCLass As New clsBQHRCreateNewDB("SQL")
                    myCreateCLass.OpenBQHRDB()
                Case 9
                    BQHRConnectionObject.sBQHRProvider = "SQL"
                    Dim myCreateCLass As New clsBQHRCreateNewDB("SQL")
                    myCreateCLass.OpenBQHRDB()
                Case 3  'sample datafile
                    BQHRConnectionObject.sBQHRProvider = "JET"
                    Dim MyRegistry As New clsBQHRRegistry

                    ' The sample file is expected in the application's startup folder.
                    Dim sDBPath As String = Application.StartupPath & "\VelroVioHR_SampleDatafile_2008.mdb"
                    BQHRConnectionObject.sBQHRDBPath = sDBPath
                    ' Writes the same three keys that clsP_chkRegistry and fp_BuildConnectString
                    ' read for Jet, so the next connection uses the sample file.
                    MyRegistry.gf_SaveRegSetting("Database", sDBPath, "")
                    MyRegistry.gf_SaveRegSetting("DataProvider", "JET", "")
                    MyRegistry.gf_SaveRegSetting("PWD", gf_doEncrypt("admin"), "")
                    BQHRHelp("Sample")
                    Try
                        ' Reading BQHRConnection opens the connection if a string can be built;
                        ' closing an open connection raises StateChange, whose handler clears the
                        ' cached name and path. Any exception here is ignored.
                        BQHRConnectionObject.BQHRConnection.Close()
                    Catch ex As Exception

                    End Try
            End Select

            ' Reached for any chosen value, including ones that no case matches; an exception
            ' anywhere in the block is swallowed and skips this line.
            fPass.IsValidLogon = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reloads the provider's settings from the registry into the fields and builds _sConnectString
    ''' in the same formats the validation overloads use. With no saved DataProvider it returns at
    ''' once and leaves every field unchanged.
    ''' </summary>
    Private Function fp_BuildConnectString() As String
        Dim sRegProvider As String

        sRegProvider = myRegSettings.gf_GetfromReg("DataProvider")
        If sRegProvider = "" Then
            Return True
        End If
        _sProvider = sRegProvider
        If _sProvider = "SQL" Then
            _bWinAuthentication = myRegSettings.gf_GetfromReg("UseWinAuth")
            _sDataSource = myRegSettings.gf_GetfromReg("DataSource")
            _sInitialCataloge = myRegSettings.gf_GetfromReg("InitialCatalog")
            _sUserID = myRegSettings.gf_GetfromReg("SQLsaID")
            _sPwdPlain = gf_crypt("D", "BRINOMEX", myRegSettings.gf_GetfromReg("SQLsaPwd"))


            If _bWinAuthentication Then
                _sConnectString = "Provider=SQLOLEDB;Data Source=" & _sDataSource & ";Initial Catalog=" & _sInitialCataloge & ";Integrated Security = SSPI;"
            Else
                _sConnectString = "Provider=SQLOLEDB;Data Source=" & _sDataSource & ";Initial Catalog=" & _sInitialCataloge & ";User ID=" & _sUserID & ";Password=" & _sPwdPlain & ";"
            End If

        ElseIf _sProvider = "JET" Then
            _sDBName = myRegSettings.gf_GetfromReg("Database")
            _sPwdPlain = gf_crypt("D", "BRINOMEX", myRegSettings.gf_GetfromReg("PWD"))
            _sConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _sDBName & ";Jet OLEDB:Database Password=" & _sPwdPlain
        End If
        Return True
    End Function
    ''' <summary>
    ''' Uses the current fields, so it should run after fp_BuildConnectString for the provider,
    ''' catalog and server to match the registry. Any provider other than "SQL" falls to the Jet
    ''' branch.
    ''' </summary>
    Private Sub fp_BuildDBPath()
        If _sProvider = "SQL" Then
            _DBPath = _sInitialCataloge & " at " & _sDataSource
        Else
            _DBPath = _sDBName
        End If
    End Sub
    ''' <summary>
    ''' Fires for whichever connection is currently held in the WithEvents field.
    ''' </summary>
    Private Sub _BQHRconnection_StateChange(ByVal sender As Object, ByVal e As System.Data.StateChangeEventArgs) Handles _BQHRconnection.StateChange
        If e.CurrentState = ConnectionState.Closed Then
            fp_reInitilizevar()
        End If
    End Sub

    ''' <summary>
    ''' Clears values on the global BQHRConnectionObject, not on this instance's fields; an empty
    ''' path makes sBQHRDBPath rebuild it on its next read.
    ''' </summary>
    Private Sub fp_reInitilizevar()
        BQHRConnectionObject.BQHRDBName = ""
        BQHRConnectionObject.sBQHRDBPath = ""
    End Sub

End Class
