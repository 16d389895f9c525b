' Creates a new SQL Server database for the application, builds its empty table layout, and then
' saves the connection details to the registry. The constructor stores the server, credentials and
' database name, and builds an OLE DB connection string. CreateSQLDB connects through SQLDMO,
' calls gf_CreateNewFile, closes any open MDI child windows and writes the registry values.
' gf_CreateNewFile checks the server version and the name, adds SQL logins when Windows
' authentication is off, and creates the data and log files through SQLDMO. It then opens an OleDb
' connection to the new database and runs one CREATE TABLE step per table on a single shared
' command, updating a shared progress form between steps.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports System.data.SqlClient
Imports SQLDMO
Imports System.Data.OleDb
Imports System.io

Public Class clsBQHRCreateNewSQLDB

    ''' <summary>
    ''' Server name, passed both to SQLDMO Connect and as the Data Source of the OLE DB connection
    ''' string.
    ''' </summary>
    Private _ServerName As String
    ''' <summary>
    ''' SQL login name used when Windows authentication is off; it goes into the connection string
    ''' and, after a successful run, into the registry.
    ''' </summary>
    Private _UserName As String
    ''' <summary>
    ''' Password for the SQL login; it is written to the registry only in the form returned by
    ''' gf_crypt.
    ''' </summary>
    Private _Pwd As String
    ''' <summary>
    ''' Selects integrated (SSPI) or SQL login in the constructor, in CreateSQLDB and in
    ''' gf_CreateNewFile; when True, the two server logins and database users are not created.
    ''' </summary>
    Private _bWindAuthentication As Boolean
    ''' <summary>
    ''' Built once in the constructor. Its Initial Catalog is the database being created, so it can
    ''' only be opened after SQLDMO has added that database to the server.
    ''' </summary>
    Private _ConnectString As String
    ''' <summary>
    ''' Name of the database to create. It is used as the Initial Catalog, as the SQLDMO database
    ''' name, as the registry InitialCatalog value and as the prefix of the physical file names.
    ''' </summary>
    Private _sDataFile As String


    ''' <summary>
    ''' Only stores the values and builds the connection string. Nothing connects here, so a wrong
    ''' server name or wrong credentials surface later, in CreateSQLDB.
    ''' </summary>
    Public Sub New(ByVal sServerName As String, ByVal sUserName As String, ByVal sPwd As String, ByVal sDataFile As String, ByVal bUseWindowsAuthentication As Boolean)

        _ServerName = sServerName
        _UserName = sUserName
        _Pwd = sPwd
        _sDataFile = sDataFile
        _bWindAuthentication = bUseWindowsAuthentication

        If bUseWindowsAuthentication Then
            ' Example: server "SRV1" and database "HR" give Provider=SQLOLEDB;Data
            ' Source=SRV1;Initial Catalog=HR;Integrated Security = SSPI; with no user or password
            ' included.
            _ConnectString = "Provider=SQLOLEDB;Data Source=" & _ServerName & ";Initial Catalog=" & _sDataFile & ";Integrated Security = SSPI;"
        Else
            ' Uses the constructor arguments directly. They hold the same values just copied into
            ' the fields, so the resulting string matches what the fields would give.
            _ConnectString = "Provider=SQLOLEDB;Data Source=" & _ServerName & ";Initial Catalog=" & sDataFile & _
                        ";User ID=" & sUserName & ";Password=" & sPwd & ";"
        End If

    End Sub

    'CREATE DATABASE TABLE LAYOUTS
    Public Function CreateSQLDB() As Integer
        ' Runs the whole job: connect, create the database and tables, close the MDI children,
        ' save the settings. Returns -1 when the connection fails, when gf_CreateNewFile reports
        ' -1, or on an OleDbException with the one code checked below. Every other path returns
        ' the Integer default 0. That includes other OleDbExceptions, which the outer handler
        ' catches and drops. Exceptions of other types are not caught by the outer Try and reach
        ' the caller.
        Dim SObj As SQLDMO.SQLServer
        Try
            SObj = New SQLDMO.SQLServer
            ' The progress form is a shared default instance that gf_CreateNewFile keeps updating.
            ' It is made top level and brought to the front so it stays visible over the main
            ' window while work runs.
            frmPrgBar.DefInstance.lblCaption.Text = "Connecting to Server...."
            frmPrgBar.DefInstance.prgBar.Value = 10
            frmPrgBar.DefInstance.Show()
            frmPrgBar.DefInstance.TopLevel = True
            frmPrgBar.DefInstance.BringToFront()
            Try
                ' With LoginSecure set, the connection uses the current Windows account, and the
                ' stored user name and password are not sent to the server.
                If _bWindAuthentication Then
                    SObj.LoginSecure = True
                    SObj.Connect(_ServerName)
                Else
                    SObj.Connect(_ServerName, _UserName, _Pwd)
                End If
            Catch ex As Exception
                ' Any failure to connect, whatever its type, returns -1 here without showing a
                ' message.
                CreateSQLDB = -1
                Exit Function
            End Try

            ' gf_CreateNewFile returns -1 when the server is older than version 7 (it has then
            ' closed SObj) or the name is already taken, and 0 once every table step has run. In VB
            ' -1 converts to True, so this branch handles only these two cases.
            If gf_CreateNewFile(_sDataFile, "Data1", "Log1", SObj, "PRIMARY") Then
                ' SObj may already be Nothing here. gf_CreateNewFile takes it ByRef and clears it
                ' in the version check, which is why it is tested before Close.
                If Not SObj Is Nothing Then SObj.Close()
                SObj = Nothing
                frmPrgBar.DefInstance.Close()
                CreateSQLDB = -1
                Exit Function
            End If

            ' Closes every open MDI child of the main window before the new settings are written.
            ' Each pass closes whichever child is active, and the loop stops once ActiveMdiChild
            ' is Nothing. The wait cursor is shown only while this loop runs.
            If Not (frmMain.DefInstance Is Nothing) Then
                Dim fMDIChildForm As Form
                Cursor.Current = Cursors.WaitCursor
                While Not (frmMain.DefInstance.ActiveMdiChild Is Nothing)
                    fMDIChildForm = frmMain.DefInstance.ActiveMdiChild
                    fMDIChildForm.Close()
                End While
                Cursor.Current = Cursors.Default
            End If

            ' Final progress steps only. No work happens between them; DoEvents lets the form
            ' repaint before it closes.
            With frmPrgBar.DefInstance
                .lblCaption.Text = "Adding Necassary Information...... "
                .prgBar.Value = 95
                System.Windows.Forms.Application.DoEvents()
                .lblCaption.Text = "Adding Necassary Information........... "
                .prgBar.Value = 100
                System.Windows.Forms.Application.DoEvents()
                .Close()
            End With

            ' The SQLDMO session stays open through table creation, which runs over the separate
            ' OleDb connection, and is released only here.
            SObj.Close()
            SObj = Nothing

            ' The settings are written only on this path, after gf_CreateNewFile returned 0. A run
            ' that fails earlier leaves the previous registry values in place.
            Dim oClsRegKey As New clsBQHRRegistry

            oClsRegKey.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "DataSource", _ServerName)
            oClsRegKey.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "DataProvider", "SQL")
            oClsRegKey.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "InitialCatalog", _sDataFile)
            oClsRegKey.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "SQLsaID", _UserName)
            ' The password is passed through gf_crypt with mode "E" and a fixed key before
            ' storage. With Windows authentication, the user and password values are still written
            ' as given.
            oClsRegKey.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "SQLsaPwd", gf_crypt("E", "BRINOMEX", _Pwd))
            ' In VB, CInt of a Boolean gives -1 for True and 0 for False, so UseWinAuth is stored
            ' as -1 or 0.
            oClsRegKey.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "UseWinAuth", CInt(_bWindAuthentication))

        Catch e As OleDbException
            ' Only this ErrorCode is turned into -1. Any other OleDbException, for example one
            ' raised while opening the new database in gf_CreateNewFile, ends the function with
            ' the default 0.
            If e.ErrorCode = -2147221504 Then
                CreateSQLDB = -1
                Exit Function
            End If
        End Try

    End Function

    ''' <summary>
    ''' Creates the database through SQLDMO, then its tables through OLE DB. After telling the user,
    ''' it returns -1 when the server's major version is below 7 or a database of that name already
    ''' exists; otherwise it runs every step and returns 0. SObj is ByRef so the version branch can
    ''' close it and clear the caller's reference. ls_Action only selects the starting size of the
    ''' data file.
    ''' </summary>
    Private Function gf_CreateNewFile(ByVal ls_DataFile As String, ByVal ls_DataFileName As String, ByVal ls_logFileName As String, ByRef SObj As SQLDMO.SQLServer, ByVal ls_Action As String) As Integer
        'Creates database
        Dim cmdExec As System.Data.OleDb.OleDbCommand
        ' All four variables are Integer. The two flags start at 0 and become -1 when the matching
        ' login is found, which the later "= 0" tests rely on.
        Dim x, lb_UserAdded, lb_GuestAdded, ll_cnt As Integer
        ' VersionMajor is the server's major version number, so a 6.x server is refused and
        ' version 7 and above go on.
        If SObj.VersionMajor < 7 Then
            SObj.Close()
            SObj = Nothing
            MsgBox("You need SQL version 7.0 or better")
            gf_CreateNewFile = -1
            Exit Function
        End If
        ' SQLDMO collections are 1-based, so the loop runs from 1 to Count. Names are compared in
        ' upper case, so "hr" matches an existing "HR". On a match nothing has been created yet,
        ' so returning leaves the server unchanged.
        For x = 1 To SObj.Databases.Count
            If UCase(ls_DataFile) = UCase(SObj.Databases.Item(x).Name) Then
                MessageBox.Show("VelroVio HR " & ls_DataFile & " already exists. Please provide another Database Name", _
                "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)

                gf_CreateNewFile = -1
                Exit Function
            End If
        Next
        Dim sDBPath As String
        Dim DB As SQLDMO.Database
        Dim DBFile As SQLDMO.DBFile
        Dim LogFile As SQLDMO.LogFile
        Dim userLogin As SQLDMO.Login
        Dim guestLogin As SQLDMO.Login
        'create database and add file(s). This step just establishes the database - has no tables defined yet.
        frmPrgBar.DefInstance.lblCaption.Text = "Creating Database...."
        frmPrgBar.DefInstance.prgBar.Value = 20
        System.Windows.Forms.Application.DoEvents()
        'Put db in same folder as Master
        sDBPath = SObj.Databases.Item(1).PrimaryFilePath
        DB = New SQLDMO.Database
        DBFile = New SQLDMO.DBFile
        LogFile = New SQLDMO.LogFile
        userLogin = New SQLDMO.Login
        guestLogin = New SQLDMO.Login
        ' Scans all server logins once, comparing in upper case. Logins left by an earlier run are
        ' therefore reused rather than added a second time, which would fail.
        For ll_cnt = 1 To SObj.Logins.Count
            If UCase(SObj.Logins.Item(ll_cnt).Name) = "BQHRSQL" Then
                lb_UserAdded = -1
            End If
            If UCase(SObj.Logins.Item(ll_cnt).Name) = "BQHRGUEST" Then
                lb_GuestAdded = -1
            End If
        Next

        frmPrgBar.DefInstance.lblCaption.Text = "Creating Primary Database...."
        frmPrgBar.DefInstance.prgBar.Value = 2
        System.Windows.Forms.Application.DoEvents()
        Try
            ' Logins are created only for SQL authentication. Any error while adding them is shown
            ' in a message box, and the run still goes on to create the database.
            If Not _bWindAuthentication Then
                'Add logins for any server collation
                If lb_UserAdded = 0 Then
                    userLogin.Name = "BQHRSQL"
                    userLogin.Type = SQLDMO_LOGIN_TYPE.SQLDMOLogin_Standard
                    SObj.Logins.Add(userLogin)
                    ' SetPassword is called on the login object after it has been added to the
                    ' server's Logins collection.
                    userLogin.SetPassword("", "YOUR_SQL_USER_PASSWORD")
                End If
                If lb_GuestAdded = 0 Then
                    guestLogin.Name = "BQHRGuest"
                    guestLogin.Type = SQLDMO_LOGIN_TYPE.SQLDMOLogin_Standard
                    SObj.Logins.Add(guestLogin)
                    ' The guest login is set up the same way as the first one. It gets a database
                    ' user below but no role.
                    guestLogin.SetPassword("", "YOUR_SQL_GUEST_PASSWORD")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Example: ls_DataFile "HR" with "Data1" gives the logical file HRData1, stored at sDBPath
        ' & "HRData1.mdf". No separator is inserted, so the folder depends on how sDBPath itself
        ' ends.
        DB.Name = ls_DataFile
        DBFile.Name = ls_DataFile & ls_DataFileName
        DBFile.PhysicalName = sDBPath & ls_DataFile & ls_DataFileName & ".mdf"
        DBFile.PrimaryFile = True
        ' The only call passes "PRIMARY", so the data file starts at 90 and the 30 branch is not
        ' reached from this class. Sizes are in megabytes, and the file grows 5 MB at a time.
        If UCase(ls_Action) = "PRIMARY" Then
            DBFile.Size = 90
        Else
            DBFile.Size = 30
        End If
        DBFile.FileGrowthType = SQLDMO_GROWTH_TYPE.SQLDMOGrowth_MB
        DBFile.FileGrowth = 5
        ' The data file goes into the PRIMARY filegroup of the new, still local Database object.
        ' Nothing reaches the server until Databases.Add below.
        DB.FileGroups.Item("PRIMARY").DBFiles.Add(DBFile)
        ' The log file follows the same naming, for example HRLog1 at sDBPath & "HRLog1.ldf". It
        ' starts at 10 MB and grows by 2 MB.
        LogFile.Name = ls_DataFile & ls_logFileName
        LogFile.PhysicalName = sDBPath & ls_DataFile & ls_logFileName & ".ldf"
        LogFile.Size = 10
        frmPrgBar.DefInstance.lblCaption.Text = "Creating Primary Database........"
        frmPrgBar.DefInstance.prgBar.Value = 25
        System.Windows.Forms.Application.DoEvents()
        LogFile.FileGrowthType = SQLDMO_GROWTH_TYPE.SQLDMOGrowth_MB
        LogFile.FileGrowth = 2
        DB.TransactionLog.LogFiles.Add(LogFile)
        frmPrgBar.DefInstance.lblCaption.Text = "Creating Primary Database..."
        frmPrgBar.DefInstance.prgBar.Value = 28
        System.Windows.Forms.Application.DoEvents()
        ' Adding the object to the server's collection is what creates the database with the files
        ' configured above. A failure here is not caught in this function.
        SObj.Databases.Add(DB)
        frmPrgBar.DefInstance.lblCaption.Text = "Creating New Database...."
        frmPrgBar.DefInstance.prgBar.Value = 10
        System.Windows.Forms.Application.DoEvents()

        ' Database users are mapped to the two logins added above, so this block also runs only
        ' under SQL authentication. The first user gets the db_owner role; the second is added
        ' without a role.
        If Not (_bWindAuthentication) Then
            Dim userUser As SQLDMO.User
            Dim guestUser As SQLDMO.User
            userUser = New SQLDMO.User
            guestUser = New SQLDMO.User
            userUser.Name = "BQHRSQL"
            userUser.Login = "BQHRSQL"
            frmPrgBar.DefInstance.lblCaption.Text = "Creating Primary Database......."
            frmPrgBar.DefInstance.prgBar.Value = 15
            System.Windows.Forms.Application.DoEvents()
            userUser.Role = "db_owner"
            DB.Users.Add(userUser)
            guestUser.Name = "BQHRGuest"
            guestUser.Login = "BQHRGuest"
            frmPrgBar.DefInstance.lblCaption.Text = "Creating Primary Database.."
            frmPrgBar.DefInstance.prgBar.Value = 20
            System.Windows.Forms.Application.DoEvents()
            DB.Users.Add(guestUser)
        End If

        ' A second connection, through OLE DB, is opened to the new database using _ConnectString.
        ' It can only succeed after Databases.Add, because its Initial Catalog is that database.
        ' Every table step shares cmdExec and this connection.
        Dim cmm As System.Data.OleDb.OleDbConnection
        cmm = New System.Data.OleDb.OleDbConnection
        cmm.ConnectionString = _ConnectString
        frmPrgBar.DefInstance.lblCaption.Text = "Connecting to Database.........."
        frmPrgBar.DefInstance.prgBar.Value = 25
        System.Windows.Forms.Application.DoEvents()
        cmm.Open()
        cmdExec = New OleDbCommand
        cmdExec.Connection = cmm

        'Create Tables
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Company"
        frmPrgBar.DefInstance.prgBar.Value = 30
        System.Windows.Forms.Application.DoEvents()
        ' Tables are created in this fixed order, one step each. Each step but UserTable shows its
        ' own errors in a message box, and the function still returns 0.
        Company(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Benefit List"
        frmPrgBar.DefInstance.prgBar.Value = 32
        System.Windows.Forms.Application.DoEvents()
        BenefitList(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Information "
        frmPrgBar.DefInstance.prgBar.Value = 35
        System.Windows.Forms.Application.DoEvents()
        Emp(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Benefits "
        frmPrgBar.DefInstance.prgBar.Value = 37
        System.Windows.Forms.Application.DoEvents()
        EmpBenefits(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Benefit Usage "
        frmPrgBar.DefInstance.prgBar.Value = 45
        System.Windows.Forms.Application.DoEvents()
        EmpBenefitUsage(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Contacts "
        frmPrgBar.DefInstance.prgBar.Value = 50
        System.Windows.Forms.Application.DoEvents()
        EmpContacts(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table:Employee Group Table "
        frmPrgBar.DefInstance.prgBar.Value = 57
        System.Windows.Forms.Application.DoEvents()
        EmpGroup(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Group Detail Table "
        frmPrgBar.DefInstance.prgBar.Value = 60
        System.Windows.Forms.Application.DoEvents()
        EmpGroupDetail(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Incidents Table "
        frmPrgBar.DefInstance.prgBar.Value = 62
        System.Windows.Forms.Application.DoEvents()
        EmpIncidents(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table:  Employee Payroll Table "
        frmPrgBar.DefInstance.prgBar.Value = 63
        System.Windows.Forms.Application.DoEvents()
        EmpPayroll(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Review Table "
        frmPrgBar.DefInstance.prgBar.Value = 65
        System.Windows.Forms.Application.DoEvents()
        EmpReview(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Review Details Table.... "
        frmPrgBar.DefInstance.prgBar.Value = 70
        System.Windows.Forms.Application.DoEvents()
        EmpReviewDetails(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Salary History Table.... "
        frmPrgBar.DefInstance.prgBar.Value = 72
        System.Windows.Forms.Application.DoEvents()
        EmpSalaryHistory(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Journal Table.... "
        frmPrgBar.DefInstance.prgBar.Value = 75
        System.Windows.Forms.Application.DoEvents()
        Journal(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Creating Main Table....... "
        frmPrgBar.DefInstance.prgBar.Value = 78
        System.Windows.Forms.Application.DoEvents()
        JournalEntryTypes(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 81
        System.Windows.Forms.Application.DoEvents()
        JournalStatusList(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information....."
        frmPrgBar.DefInstance.prgBar.Value = 82
        System.Windows.Forms.Application.DoEvents()
        ReviewSectionList(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information.. "
        frmPrgBar.DefInstance.prgBar.Value = 85
        System.Windows.Forms.Application.DoEvents()
        BQHRSettings(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information...... "
        frmPrgBar.DefInstance.prgBar.Value = 87
        System.Windows.Forms.Application.DoEvents()

        BQLicense(cmdExec)
        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information.. "
        frmPrgBar.DefInstance.prgBar.Value = 89
        System.Windows.Forms.Application.DoEvents()
        Miscellaneous(cmdExec)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information...... "
        frmPrgBar.DefInstance.prgBar.Value = 92
        System.Windows.Forms.Application.DoEvents()
        BQHRSecurityTable(cmdExec)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 94
        System.Windows.Forms.Application.DoEvents()
        UserTable(cmdExec)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 100
        System.Windows.Forms.Application.DoEvents()
        ' These last four steps run without their own progress updates, after the bar already
        ' shows 100.
        EmpTermination(cmdExec)
        EmpDocuments(cmdExec)
        Forms(cmdExec)
        Prefrences(cmdExec)
        gf_CreateNewFile = 0


    End Function

    'Create data tables for new BQ database
    Private Sub Company(ByVal cmd As System.Data.OleDb.OleDbCommand)
        ' Creates the company table keyed by CoName, plus three unique indexes. All four
        ' statements run in order inside one Try. If the CREATE TABLE fails, the index statements
        ' are skipped and only one message is shown.
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE BQHRCompany"
            sSQL = sSQL & " (CoAddress VARCHAR(55) NULL,"
            sSQL = sSQL & " CoCity VARCHAR(45) NULL,"
            sSQL = sSQL & " CoState VARCHAR(3) NULL,"
            sSQL = sSQL & " CoZip VARCHAR(10) NULL,"
            sSQL = sSQL & " CoAddress2 VARCHAR(35) NULL,"
            sSQL = sSQL & " CoTaxID VARCHAR(9) NULL,"
            sSQL = sSQL & " CoEmployerID VARCHAR(9) NULL,"
            sSQL = sSQL & " CoFYBeginDate DATETIME,"
            sSQL = sSQL & " CoFYEndDate DATETIME,"
            sSQL = sSQL & " LicKey VARCHAR(50) NULL,"
            sSQL = sSQL & " CoName VARCHAR(95) ,"
            sSQL = sSQL & " CoPhone VARCHAR(25) NULL,"
            sSQL = sSQL & " CoFax VARCHAR(25) NULL,"
            sSQL = sSQL & " CoEmail VARCHAR(75) NULL,"
            sSQL = sSQL & " CoURL VARCHAR(75) NULL,"
            sSQL = sSQL & " LastUpdated DATETIME,"
            sSQL = sSQL & " QBLinkID VARCHAR(25) ,"
            sSQL = sSQL & " CoCountry VARCHAR(35) NULL,"
            sSQL = sSQL & " Other1 VARCHAR(50) NULL,"
            sSQL = sSQL & " Other2 VARCHAR(50) NULL,"
            sSQL = sSQL & " Other3 VARCHAR(50) NULL,"
            sSQL = sSQL & " Other4 VARCHAR(50) NULL,"
            sSQL = sSQL & " Other5 VARCHAR(50) NULL,"
            sSQL = sSQL & " CompanyLogo IMAGE NULL,"
            sSQL = sSQL & " SBALinkID uniqueIdentifier,"
            sSQL = sSQL & " PRIMARY KEY(CoName)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

            sSQL = "CREATE UNIQUE INDEX pkidxCoName ON BQHRCompany(CoName) WITH PRIMARY;"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

            ' In SQL Server a unique index counts NULL as a value. At most one company row can
            ' therefore leave QBLinkID empty, and the same holds for SBALinkID below.
            sSQL = "CREATE UNIQUE INDEX idxQBLinkID ON BQHRCompany(QBLinkID);"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

            sSQL = "CREATE UNIQUE INDEX idxSBALinkID ON BQHRCompany(SBALinkID);"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Holds the benefit definitions. BenefitTypeID is an IDENTITY key, so the server numbers rows
    ''' (from 1 by default) and inserts must leave it out. Six Period and EarnRate pairs are stored
    ''' as separate columns rather than as rows.
    ''' </summary>
    Private Sub BenefitList(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE BenefitList"
            sSQL = sSQL & " (BenefitTypeID INT IDENTITY,"
            sSQL = sSQL & " BenefitName VARCHAR(50) NULL,"
            sSQL = sSQL & " PeriodUnits SMALLINT,"
            sSQL = sSQL & " EarnUnits SMALLINT NULL,"
            sSQL = sSQL & " Period1 FLOAT NULL,"
            sSQL = sSQL & " EarnRate1 FLOAT NULL,"
            sSQL = sSQL & " Period2 FLOAT NULL,"
            sSQL = sSQL & " EarnRate2 FLOAT NULL,"
            sSQL = sSQL & " Period3 FLOAT NULL,"
            sSQL = sSQL & " EarnRate3 FLOAT NULL,"
            sSQL = sSQL & " Period4 FLOAT NULL ,"
            sSQL = sSQL & " EarnRate4 FLOAT NULL,"
            sSQL = sSQL & " Period5 FLOAT NULL,"
            sSQL = sSQL & " EarnRate5 FLOAT NULL,"
            sSQL = sSQL & " Period6 FLOAT NULL,"
            sSQL = sSQL & " EarnRate6 FLOAT NULL,"
            sSQL = sSQL & " IsInActive SMALLINT NULL DEFAULT 0,"
            sSQL = sSQL & " LastUpdated DATETIME NULL,"
            sSQL = sSQL & " BenefitType VARCHAR(15) NULL,"
            sSQL = sSQL & " PRIMARY KEY(BenefitTypeID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' One row per employee, keyed by EmployeeID of up to 65 characters. The same VARCHAR(65) width
    ''' is used for employee and person references in the other tables, such as EmpManager,
    ''' ApprovedBy and ReviewerID.
    ''' </summary>
    Private Sub Emp(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String
            sSQL = "CREATE TABLE Emp"
            sSQL = sSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            sSQL = sSQL & " EmpFName VARCHAR(45) NULL,"
            sSQL = sSQL & " EmpMI VARCHAR(1) NULL,"
            sSQL = sSQL & " EmpLName VARCHAR(45) NULL,"
            sSQL = sSQL & " EmpSalt VARCHAR(4) NULL,"
            sSQL = sSQL & " EmpCompany VARCHAR(95) NULL,"
            sSQL = sSQL & " EmpStreet VARCHAR(55) NULL,"
            sSQL = sSQL & " EmpStreet2 VARCHAR(55) NULL,"
            sSQL = sSQL & " EmpCity VARCHAR(45) NULL,"
            sSQL = sSQL & " EmpState VARCHAR(3) NULL,"
            sSQL = sSQL & " EmpZip VARCHAR(10) NULL,"
            sSQL = sSQL & " EmpCountry VARCHAR(35) NULL,"
            sSQL = sSQL & " EmpSSN VARCHAR(9) NULL,"
            sSQL = sSQL & " EmpTitle VARCHAR(30) NULL,"
            sSQL = sSQL & " EmpPhone VARCHAR(25) NULL,"
            sSQL = sSQL & " EmpHPhone VARCHAR(25) NULL,"
            sSQL = sSQL & " EmpCellPhone VARCHAR(25) NULL,"
            sSQL = sSQL & " EmpPager VARCHAR(25) NULL,"
            sSQL = sSQL & " EmpFax VARCHAR(25) NULL,"
            sSQL = sSQL & " EmpEmail VARCHAR(75) NULL,"
            sSQL = sSQL & " EmpURL VARCHAR(75) NULL,"
            sSQL = sSQL & " EmpBillRate Money,"
            sSQL = sSQL & " EmpCostRate Money,"
            sSQL = sSQL & " EmpOTBillRate Money,"
            sSQL = sSQL & " EmpOTCostRate MONEY,"
            sSQL = sSQL & " EmpDepartment VARCHAR(50) NULL,"
            sSQL = sSQL & " EmpBirthDate DATETIME NULL,"
            sSQL = sSQL & " EmpDateHired DATETIME NULL,"
            sSQL = sSQL & " EmpDateReleased DATETIME NULL,"
            sSQL = sSQL & " EmpManager VARCHAR(65) NULL,"
            sSQL = sSQL & " BQUser INT,"
            sSQL = sSQL & " Status VARCHAR(15) NULL,"
            sSQL = sSQL & " EmpReview1Freq SMALLINT NULL,"
            sSQL = sSQL & " EmpReview2Freq SMALLINT NULL,"
            sSQL = sSQL & " EmpMemo Text NULL,"
            sSQL = sSQL & " LastUpdated DATETIME NULL,"
            sSQL = sSQL & " EmpPicture IMAGE NULL,"
            sSQL = sSQL & " PRIMARY KEY(EmployeeID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The composite key (EmployeeID, BenefitTypeID) allows one row per employee per benefit. A
    ''' second insert of the same pair fails.
    ''' </summary>
    Private Sub EmpBenefits(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpBenefits"
            sSQL = sSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            sSQL = sSQL & " BenefitTypeID INT NOT NULL,"
            sSQL = sSQL & " StartDate DATETIME,"
            sSQL = sSQL & " EndDate DATETIME,"
            sSQL = sSQL & " LastUpdate DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(EmployeeID,BenefitTypeID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Keyed by a uniqueidentifier with no default, so every insert must supply the GUID itself.
    ''' The same holds for every uniqueidentifier key created in this file.
    ''' </summary>
    Private Sub EmpBenefitUsage(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpBenefitUsage"
            sSQL = sSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            sSQL = sSQL & " BenefitUsageID [uniqueidentifier] NOT NULL,"
            sSQL = sSQL & " StartDate DATETIME,"
            sSQL = sSQL & " EndDate DATETIME,"
            sSQL = sSQL & " Description VARCHAR(250),"
            sSQL = sSQL & " TotalDaysOff FLOAT,"
            sSQL = sSQL & " BenefitTypeID INT,"
            sSQL = sSQL & " ApprovedBy VARCHAR(65),"
            sSQL = sSQL & " Notes TEXT,"
            sSQL = sSQL & " LastUpdated DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(BenefitUsageID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Allows many contacts per employee. EmployeeID is an ordinary column here, not part of the
    ''' key, and isEmergencyContact defaults to 0.
    ''' </summary>
    Private Sub EmpContacts(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpContacts"
            sSQL = sSQL & " (ContactID [uniqueidentifier] NOT NULL,"
            sSQL = sSQL & " EmployeeID VARCHAR(65) ,"
            sSQL = sSQL & " ContactName VARCHAR(65),"
            sSQL = sSQL & " ContactRelation VARCHAR(50),"
            sSQL = sSQL & " ContactPhone VARCHAR(25),"
            sSQL = sSQL & " ContactHPhone VARCHAR(25),"
            sSQL = sSQL & " ContactCellPhone VARCHAR(25),"
            sSQL = sSQL & " ContactStreet VARCHAR(55),"
            sSQL = sSQL & " ContactStreet2 VARCHAR(55),"
            sSQL = sSQL & " ContactCity VARCHAR(45),"
            sSQL = sSQL & " ContactState VARCHAR(3),"
            sSQL = sSQL & " ContactZip VARCHAR(10),"
            sSQL = sSQL & " ContactCountry VARCHAR(35),"
            sSQL = sSQL & " isEmergencyContact SMALLINT DEFAULT 0,"
            sSQL = sSQL & " ContactFax VARCHAR(25),"
            sSQL = sSQL & " LastUpdated DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(ContactID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub EmpGroup(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            ''for arabic and french not possible to have PK in varchar 15 so shortened it to 10 
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpGroup"
            sSQL = sSQL & " (EGID VARCHAR(10) NOT NULL,"
            sSQL = sSQL & " EGName VARCHAR(65) ,"
            sSQL = sSQL & " LastUpdated DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(EGID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Links employees to groups. Each link has its own GUID key, so nothing stops the same
    ''' employee and group pair from being stored twice.
    ''' </summary>
    Private Sub EmpGroupDetail(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpGroupDetail"
            sSQL = sSQL & " (EGDetailID [uniqueidentifier] NOT NULL,"
            sSQL = sSQL & " EmployeeID VARCHAR(65) NOT NULL ,"
            sSQL = sSQL & " EGID VARCHAR(15) NOT NULL ,"
            sSQL = sSQL & " LastUpdated DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(EGDetailID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Date and time are kept in separate DATETIME columns for both the incident and its report.
    ''' The flag columns isExternal and IsInActive, and IncidentType, default to 0.
    ''' </summary>
    Private Sub EmpIncidents(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpIncidents"
            sSQL = sSQL & " (IncidentID [uniqueidentifier] NOT NULL,"
            sSQL = sSQL & " EmployeeID VARCHAR(65) NOT NULL,"
            sSQL = sSQL & " IncidentType SMALLINT DEFAULT 0,"
            sSQL = sSQL & " IncidentDate DATETIME,"
            sSQL = sSQL & " IncidentTime DATETIME,"
            sSQL = sSQL & " ReportDate DATETIME,"
            sSQL = sSQL & " ReportTime DATETIME,"
            sSQL = sSQL & " ReportedBy VARCHAR(65) ,"
            sSQL = sSQL & " Location VARCHAR(95) ,"
            sSQL = sSQL & " Misc1 VARCHAR(95) ,"
            sSQL = sSQL & " Misc2 VARCHAR(95) ,"
            sSQL = sSQL & " isExternal SMALLINT DEFAULT 0,"
            sSQL = sSQL & " Description TEXT,"
            sSQL = sSQL & " IsInActive SMALLINT DEFAULT 0,"
            sSQL = sSQL & " LastUpdate DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(IncidentID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' One payroll row per employee, since EmployeeID alone is the key. Most amount and percentage
    ''' columns default to 0, so a row inserted with only EmployeeID has zero deductions rather than
    ''' NULLs.
    ''' </summary>
    Private Sub EmpPayroll(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpPayroll"
            sSQL = sSQL & " (EmployeeID VARCHAR(65) NOT NULL ,"
            sSQL = sSQL & " EPSalary MONEY,"
            sSQL = sSQL & " EPPayPeriod VARCHAR(11),"
            sSQL = sSQL & " EPFedStatus VARCHAR(11),"
            sSQL = sSQL & " EPFedAllow SMALLINT,"
            sSQL = sSQL & " EPFedExtra MONEY,"
            sSQL = sSQL & " EPStateStatus VARCHAR(11),"
            sSQL = sSQL & " EPStatesWH VARCHAR(2) ,"
            sSQL = sSQL & " EPStatesUI VARCHAR(2) ,"
            sSQL = sSQL & " EPStateW2ID VARCHAR(2) ,"
            sSQL = sSQL & " EPPayItemsWH VARCHAR(20) ,"
            sSQL = sSQL & " EPPayItemsSUI VARCHAR(20) ,"
            sSQL = sSQL & " EPStateAllow SMALLINT,"
            sSQL = sSQL & " EPStateExtra MONEY,"
            sSQL = sSQL & " EPStateMisc VARCHAR(50),"
            sSQL = sSQL & " EPLocalStatus  VARCHAR(11),"
            sSQL = sSQL & " EPLocalAllow SMALLINT ,"
            sSQL = sSQL & " EPLocalW2ID VARCHAR(8),"
            sSQL = sSQL & " EPFedTax SMALLINT,"
            sSQL = sSQL & " EPSSec SMALLINT,"
            sSQL = sSQL & " EPMCare  SMALLINT,"
            sSQL = sSQL & " EPFuta SMALLINT,"
            sSQL = sSQL & " EPPension SMALLINT,"
            sSQL = sSQL & " EPDeferred  SMALLINT,"
            sSQL = sSQL & " EPDateLastRaise DATETIME,"
            sSQL = sSQL & " EPStateDI VARCHAR(2),"
            sSQL = sSQL & " EPPayItemsStateDI  VARCHAR(20),"
            sSQL = sSQL & " EmpBankRtng  VARCHAR(15),"
            sSQL = sSQL & " EmpBankAcct  VARCHAR(15),"
            sSQL = sSQL & " EmpAutoDeposit  SMALLINT DEFAULT 0,"
            sSQL = sSQL & " EmpPensionAmt MONEY,"
            sSQL = sSQL & " EmpPensionPerc FLOAT DEFAULT 0,"
            sSQL = sSQL & " EmpCafeteriaAmt  MONEY DEFAULT 0,"
            sSQL = sSQL & " EmpCafeteriaPerc  FLOAT DEFAULT 0,"
            sSQL = sSQL & " EmpMedAmt  MONEY DEFAULT 0,"
            sSQL = sSQL & " EmpMedPerc  FLOAT DEFAULT 0,"
            sSQL = sSQL & " EmpDentAmt MONEY DEFAULT 0,"
            sSQL = sSQL & " EmpDentPerc FLOAT DEFAULT 0,"
            sSQL = sSQL & " EmpVisAmt  MONEY DEFAULT 0,"
            sSQL = sSQL & " EmpVisPerc  FLOAT DEFAULT 0,"
            sSQL = sSQL & " EmpOtherDeduct1Amt  MONEY DEFAULT 0,"
            sSQL = sSQL & " EmpOtherDeduct1Perc  FLOAT DEFAULT 0,"
            sSQL = sSQL & " EmpOtherDeduct2Amt MONEY DEFAULT 0,"
            sSQL = sSQL & " EmpOtherDeduct2Perc FLOAT DEFAULT 0,"
            sSQL = sSQL & " EmpDefPymt  MONEY DEFAULT 0,"
            sSQL = sSQL & " EmpDefPymtPerc  FLOAT DEFAULT 0,"
            sSQL = sSQL & " StandardDayHours  FLOAT DEFAULT 0,"
            sSQL = sSQL & " StandardWeekHours  FLOAT DEFAULT 0,"
            sSQL = sSQL & " AutoOTCheck SMALLINT DEFAULT 0,"
            sSQL = sSQL & " LastUpdated  DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(EmployeeID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Review header. Rows in EmpReviewDetails refer to it through ReviewID, but no constraint ties
    ''' the two tables together.
    ''' </summary>
    Private Sub EmpReview(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpReview"
            sSQL = sSQL & " (ReviewID [uniqueidentifier] NOT NULL ,"
            sSQL = sSQL & " EmployeeID VARCHAR(65),"
            sSQL = sSQL & " ReviewerID VARCHAR(65),"
            sSQL = sSQL & " NextReview DATETIME,"
            sSQL = sSQL & " ReviewDate DATETIME,"
            sSQL = sSQL & " ReviewType FLOAT,"
            sSQL = sSQL & " Location VARCHAR(50),"
            sSQL = sSQL & " LastUpdated  DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(ReviewID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' ReviewDetailID is not declared NOT NULL, but as a PRIMARY KEY column SQL Server makes it NOT
    ''' NULL anyway. The same applies to EmpDataID in EmpSalaryHistory.
    ''' </summary>
    Private Sub EmpReviewDetails(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpReviewDetails"
            sSQL = sSQL & " (ReviewDetailID [uniqueidentifier] ,"
            sSQL = sSQL & " ReviewID [uniqueidentifier] NOT NULL,"
            sSQL = sSQL & " SectionID INT,"
            sSQL = sSQL & " SectionScore FLOAT,"
            sSQL = sSQL & " SectionGrade VARCHAR(4),"
            sSQL = sSQL & " GradedBy VARCHAR(65),"
            sSQL = sSQL & " Notes TEXT,"
            sSQL = sSQL & " LastUpdate  DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(ReviewDetailID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Salary history, with many rows per employee, each under its own GUID. The money columns and
    ''' HoursPerWeek default to 0.
    ''' </summary>
    Private Sub EmpSalaryHistory(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpSalaryHistory"
            sSQL = sSQL & " (EmpDataID [uniqueidentifier],"
            sSQL = sSQL & " EmployeeID VARCHAR(65),"
            sSQL = sSQL & " Title VARCHAR(50),"
            sSQL = sSQL & " EffectiveDate DATETIME,"
            sSQL = sSQL & " HoursPerWeek FLOAT DEFAULT 0,"
            sSQL = sSQL & " GrossAnnualSalary MONEY DEFAULT 0,"
            sSQL = sSQL & " PayCheck MONEY DEFAULT 0,"
            sSQL = sSQL & " Misc MONEY DEFAULT 0,"
            sSQL = sSQL & " Commissions MONEY DEFAULT 0,"
            sSQL = sSQL & " Bonus MONEY DEFAULT 0,"
            sSQL = sSQL & " CostofBenefits MONEY DEFAULT 0,"
            sSQL = sSQL & " LastUpdated  DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(EmpDataID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' EntryTypeID is required on insert and holds a JournalEntryTypes value by number only. Status
    ''' defaults to 0, whereas IDENTITY keys such as StatusID in JournalStatusList start at 1 unless
    ''' seeded otherwise.
    ''' </summary>
    Private Sub Journal(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE Journal"
            sSQL = sSQL & " (EntryID [uniqueidentifier] NOT NULL ,"
            sSQL = sSQL & " EmployeeID VARCHAR(65),"
            sSQL = sSQL & " RecordDate DATETIME,"
            sSQL = sSQL & " RecordedBy VARCHAR(65),"
            sSQL = sSQL & " ReportedBy VARCHAR(65),"
            sSQL = sSQL & " EntryTypeID INT NOT NULL,"
            sSQL = sSQL & " Note1 TEXT,"
            sSQL = sSQL & " Note2 TEXT,"
            sSQL = sSQL & " Status INT DEFAULT 0,"
            sSQL = sSQL & " LastUpdated  DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(EntryID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lookup table whose EntryTypeID is numbered by the server. IsInActive defaults to 0.
    ''' </summary>
    Private Sub JournalEntryTypes(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE JournalEntryTypes"
            sSQL = sSQL & " (EntryTypeID INT IDENTITY ,"
            sSQL = sSQL & " EntryName VARCHAR(95),"
            sSQL = sSQL & " IsInActive SMALLINT DEFAULT 0,"
            sSQL = sSQL & " LastUpdate DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(EntryTypeID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Status lookup for Journal rows. It is numbered by the server, and IsInActive defaults to 0.
    ''' </summary>
    Private Sub JournalStatusList(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE JournalStatusList"
            sSQL = sSQL & " (StatusID INT IDENTITY ,"
            sSQL = sSQL & " StatusName VARCHAR(95),"
            sSQL = sSQL & " IsInActive SMALLINT DEFAULT 0,"
            sSQL = sSQL & " LastUpdated DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(StatusID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Review sections are numbered by the server. EmpReviewDetails.SectionID holds these numbers
    ''' without a constraint.
    ''' </summary>
    Private Sub ReviewSectionList(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE ReviewSectionList"
            sSQL = sSQL & " (SectionID INT IDENTITY ,"
            sSQL = sSQL & " SectionName VARCHAR(50),"
            sSQL = sSQL & " SectionDetailedDesc TEXT,"
            sSQL = sSQL & " LastUpdated DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(SectionID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' UserTable has no primary key, so duplicate rows are allowed. Both statements share one Try,
    ''' so the second runs only if the first succeeded.
    ''' </summary>
    Private Sub UserTable(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE UserTable"
            sSQL = sSQL & " (UserID uniqueIdentifier,"
            sSQL = sSQL & " EmployeeID VARCHAR(65) NOT NULL,"
            sSQL = sSQL & " Misc1 VARCHAR(50) NULL,"
            sSQL = sSQL & " Misc2 VARCHAR(50) NULL,"
            sSQL = sSQL & " LoginTime DATETIME"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

            sSQL = "CREATE UNIQUE INDEX pkidxSkillID ON SkillTable(SkillID) WITH PRIMARY;"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' As in the other table steps, a failure here is shown in a message box. The run still
    ''' continues afterwards.
    ''' </summary>
    Private Sub BQHRSecurityTable(ByVal cmd As System.Data.OleDb.OleDbCommand)
        ' No key or index is created, so several rows for the same EmployeeID and ModuleID are
        ' possible. ModuleID defaults to 0.
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE BQHRSecurity"
            sSQL = sSQL & " (ModuleID INT DEFAULT 0,"
            sSQL = sSQL & " EmployeeID VARCHAR(65) NOT NULL,"
            sSQL = sSQL & " Settings VARCHAR(255) NULL"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The unique index on VersionNum allows one row per version string. It is created only if the
    ''' CREATE TABLE succeeded.
    ''' </summary>
    Private Sub Miscellaneous(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE Miscellaneous "
            sSQL = sSQL & " (VersionNum VARCHAR(5) NOT NULL,"
            sSQL = sSQL & " LastUpdateOn DATETIME NULL,"
            sSQL = sSQL & " LastUpdateBy VARCHAR(5) NULL,"
            sSQL = sSQL & " LastBackedUpOn DATETIME NULL,"
            sSQL = sSQL & " LastCompactOn DATETIME NULL,"
            sSQL = sSQL & " LastUpdated DATETIME NULL"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

            sSQL = "CREATE UNIQUE INDEX idxVersionNum ON Miscellaneous(VersionNum) WITH PRIMARY;"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' The unique index on ProductCode gives one licence row per product code. NumofUsers is stored
    ''' as text of up to 6 characters, not as a number.
    ''' </summary>
    Private Sub BQLicense(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE  BQLicense "
            sSQL = sSQL & " (ProductCode VARCHAR(15) NOT NULL,"
            sSQL = sSQL & " LicKey VARCHAR(65)  NULL,"
            sSQL = sSQL & " NumofUsers VARCHAR(6) NULL,"
            sSQL = sSQL & " LastUpdated DATETIME NULL"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

            sSQL = "CREATE UNIQUE INDEX idxProductCode ON BQLicense(ProductCode) WITH PRIMARY;"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' A name and value settings table with no key, so the same ParamName can be stored more than
    ''' once. Prefrences, further on, keys ParamName instead.
    ''' </summary>
    Private Sub BQHRSettings(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE BQHRSettings"
            sSQL = sSQL & " (ParamName VARCHAR(40) ,"
            sSQL = sSQL & " ParamValue  Text"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' One termination record per employee, keyed on EmployeeID. The flag columns default to 0.
    ''' </summary>
    Private Sub EmpTermination(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpTermination"
            sSQL = sSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            sSQL = sSQL & " TerminationType  VARCHAR(50),"
            sSQL = sSQL & " TerminationReason  VARCHAR(50),"
            sSQL = sSQL & " LastDayWorked  DateTime,"
            sSQL = sSQL & " ReleaseDate  DateTime,"
            sSQL = sSQL & " TerminationNotes  Text,"
            sSQL = sSQL & " RecommendedRehiring  SMALLINT DEFAULT 0,"
            sSQL = sSQL & " ProtestUnemployment  SMALLINT DEFAULT 0,"
            sSQL = sSQL & " SeverancePaid  SMALLINT DEFAULT 0,"
            sSQL = sSQL & " SeveranceDescription   VARCHAR(50),"
            sSQL = sSQL & " Deceased  SMALLINT DEFAULT 0,"
            sSQL = sSQL & " PRIMARY KEY(EmployeeID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Many documents per employee, each keyed by a GUID the caller supplies. FilePath is TEXT, so
    ''' the column does not cap its length.
    ''' </summary>
    Private Sub EmpDocuments(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE EmpDocuments"
            sSQL = sSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            sSQL = sSQL & " DocumentType  VARCHAR(50),"
            sSQL = sSQL & " FileID  [uniqueidentifier] NOT NULL,"
            sSQL = sSQL & " FilePath TEXT,"
            sSQL = sSQL & " LastModified DATETIME,"
            sSQL = sSQL & " PRIMARY KEY(FileID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' FormID is a plain INT key, not IDENTITY, so each insert must provide its own unique value.
    ''' </summary>
    Private Sub Forms(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE Forms"
            sSQL = sSQL & " (FormID INT NOT NULL,"
            sSQL = sSQL & " CategoryID  INT,"
            sSQL = sSQL & " FormName  VARCHAR(65),"
            sSQL = sSQL & " FilePath VARCHAR(250),"
            sSQL = sSQL & " PRIMARY KEY(FormID)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' ParamName is the key, so each preference name appears only once and cannot be NULL.
    ''' </summary>
    Private Sub Prefrences(ByVal cmd As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            sSQL = "CREATE TABLE Prefrences"
            sSQL = sSQL & " (ParamName VARCHAR(50),"
            sSQL = sSQL & " ParamValue  TEXT,"
            sSQL = sSQL & " PRIMARY KEY(ParamName)"
            sSQL = sSQL & " );"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds cascading foreign keys from Emp.EmployeeID to EmpPayroll and to EmpJournal. Both
    ''' statements share one Try with an empty Catch, so any failure is dropped without a message,
    ''' and a failure in the first statement skips the second.
    ''' </summary>
    Private Sub gp_CreateRelationships(ByVal cmm As System.Data.OleDb.OleDbCommand)
        Try
            Dim sSQL As String

            ' Emp is the referencing table. With ON DELETE CASCADE and ON UPDATE CASCADE, deleting
            ' or changing the key of an EmpPayroll row also deletes or updates the Emp row with
            ' that EmployeeID.
            sSQL = "ALTER TABLE Emp ADD CONSTRAINT EmpPayrollData FOREIGN KEY (EmployeeID) REFERENCES EmpPayroll"
            sSQL = sSQL & " ON DELETE CASCADE "
            sSQL = sSQL & " ON UPDATE CASCADE "
            cmm.CommandText = sSQL
            cmm.ExecuteNonQuery()


            sSQL = "ALTER TABLE Emp ADD CONSTRAINT EmpJournalData FOREIGN KEY (EmployeeID) REFERENCES EmpJournal"
            sSQL = sSQL & " ON DELETE CASCADE "
            sSQL = sSQL & " ON UPDATE CASCADE "
            cmm.CommandText = sSQL
            cmm.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub
End Class
