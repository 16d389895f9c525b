Option Strict Off
Option Explicit On
''' <summary>
''' Builds a new password-protected Jet (Access) database file and lays down its whole HR schema.
''' The constructor creates the empty file through an ADOX catalog and keeps the connection string.
''' CreateAccessDB must be called next. It drives gf_CreateNewFile, which opens one OleDb connection
''' and passes one shared OleDbCommand through a fixed sequence of table builders; each builder sets
''' CommandText and calls ExecuteNonQuery. CreateRelationships runs last, once every table exists,
''' to add the foreign keys. Progress goes to the shared frmPrgBar default instance, and afterwards
''' the provider, file path and encrypted password are written to the registry.
''' </summary>
Public Class clsBQHRCreateNewAccessDB
    ''' <summary>
    ''' Path of the database file given to the constructor. It becomes the Data Source of the
    ''' connection string and is later stored in the registry as the Database value.
    ''' </summary>
    Private _sDataFile As String
    ''' <summary>
    ''' ADOX catalog used only in the constructor to create the physical file. Its connection is
    ''' closed straight after, so it plays no part in building the tables.
    ''' </summary>
    Dim catBQPM As ADOX.Catalog
    ''' <summary>
    ''' Jet OLE DB connection string built once in the constructor and reused by gf_CreateNewFile,
    ''' so file creation and the DDL use the same file and database password.
    ''' </summary>
    Dim sConnectString As String

    ''' <summary>
    ''' The file is created as soon as the object is constructed, before CreateAccessDB is called.
    ''' Nothing here catches errors, so a failure from Catalog.Create goes straight back to the
    ''' caller and no object is produced.
    ''' </summary>
    Public Sub New(ByVal sDataFile As String)
        _sDataFile = sDataFile

        ' The database password is set at creation time through the Jet OLEDB:Database Password
        ' property, so every later connection to this file must carry the same property.
        ' CreateAccessDB stores an encrypted form of it.
        sConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _sDataFile & ";Jet OLEDB:Database Password=admin"
        catBQPM = New ADOX.Catalog
        ' Create makes a new empty Jet database at Data Source and leaves the catalog connected to
        ' it.
        catBQPM.Create(sConnectString)
        ' Closing the catalog's connection releases the new file so gf_CreateNewFile can open it
        ' with an OleDbConnection.
        catBQPM.ActiveConnection.Close()
    End Sub

    ''' <summary>
    ''' Entry point after construction: shows progress, builds the schema, then writes the
    ''' connection settings. The table builders catch their own errors, so the registry writes still
    ''' run if some tables failed. Only an exception from opening the connection in gf_CreateNewFile
    ''' stops them, since nothing here catches it.
    ''' </summary>
    Public Function CreateAccessDB() As Integer
        ' frmPrgBar.DefInstance is one shared form, so the caption and bar set here are the same
        ' ones gf_CreateNewFile keeps updating.
        frmPrgBar.DefInstance.lblCaption.Text = "Connecting to Server...."
        frmPrgBar.DefInstance.prgBar.Value = 10
        ' Show, TopLevel and BringToFront put the progress form in front before the long
        ' synchronous work starts on this thread.
        frmPrgBar.DefInstance.Show()
        frmPrgBar.DefInstance.TopLevel = True
        frmPrgBar.DefInstance.BringToFront()
        'Open the connection and create the tables
        gf_CreateNewFile()


        ' The three registry values are written under the application's key only after the schema
        ' build returns. They hold the provider name, the file path and the password after
        ' gf_doEncrypt, not the plain text.
        Dim VoReg As New clsBQHRRegistry

        VoReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "DataProvider", "JET")
        VoReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "Database", _sDataFile)
        VoReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "PWD", mdlBQHRGlobalProcedures.gf_doEncrypt("admin"))
        ' The same encrypted value is also handed to gp_writePwdToFile, together with the
        ' data-file path.
        VoReg.gp_writePwdToFile(_sDataFile, mdlBQHRGlobalProcedures.gf_doEncrypt("admin"))
        ' Closing the shared progress form ends the display started above; gf_CreateNewFile never
        ' closes it itself.
        frmPrgBar.DefInstance.Close()
    End Function
    ''' <summary>
    ''' Opens a single connection on sConnectString and reuses one OleDbCommand for every DDL
    ''' statement. Order matters for CreateRelationships, which must follow all the tables it links.
    ''' The table builders can run in any order among themselves, because none of them refers to
    ''' another table.
    ''' </summary>
    Private Function gf_CreateNewFile() As Integer

        Dim cntBQHR As System.Data.OleDb.OleDbConnection
        Dim cmdTemp As System.Data.OleDb.OleDbCommand

        cntBQHR = New System.Data.OleDb.OleDbConnection
        ' sConnectString comes from the constructor, so this method depends on the file having
        ' been created there first.
        cntBQHR.ConnectionString = sConnectString


        frmPrgBar.DefInstance.lblCaption.Text = "Connecting to Database.........."
        frmPrgBar.DefInstance.prgBar.Value = 5
        ' DoEvents lets the form repaint between steps. All the DDL runs on the UI thread, and
        ' without this the window would freeze until the end.
        System.Windows.Forms.Application.DoEvents()

        ' Open has no Try around it. If it fails, the exception leaves CreateAccessDB before any
        ' table or registry value is written.
        cntBQHR.Open()

        cmdTemp = New System.Data.OleDb.OleDbCommand
        ' One command object carries every statement. Each builder overwrites CommandText before
        ' executing, so nothing from the previous builder carries over.
        cmdTemp.Connection = cntBQHR


        frmPrgBar.DefInstance.lblCaption.Text = "Creating Primary Database...."
        ' Bar values are assigned outright, not added, so the bar can move backwards: it goes 10
        ' in CreateAccessDB, then 5, then 2 here, then 10 again.
        frmPrgBar.DefInstance.prgBar.Value = 2
        System.Windows.Forms.Application.DoEvents()

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Company"
        frmPrgBar.DefInstance.prgBar.Value = 10
        System.Windows.Forms.Application.DoEvents()
        ' Each builder catches and reports its own error (UserTable silently), so a failed table
        ' shows a message and the sequence carries on with the next one.
        Company(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Benefit List"
        frmPrgBar.DefInstance.prgBar.Value = 15
        System.Windows.Forms.Application.DoEvents()
        BenefitList(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Information "
        frmPrgBar.DefInstance.prgBar.Value = 20
        System.Windows.Forms.Application.DoEvents()
        Emp(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Benefits "
        frmPrgBar.DefInstance.prgBar.Value = 25
        System.Windows.Forms.Application.DoEvents()
        EmpBenefits(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Benefit Usage "
        frmPrgBar.DefInstance.prgBar.Value = 30
        System.Windows.Forms.Application.DoEvents()
        EmpBenefitUsage(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Contacts "
        frmPrgBar.DefInstance.prgBar.Value = 35
        System.Windows.Forms.Application.DoEvents()
        EmpContacts(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table:Employee Group Table "
        frmPrgBar.DefInstance.prgBar.Value = 40
        System.Windows.Forms.Application.DoEvents()
        EmpGroup(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Group Detail Table "
        frmPrgBar.DefInstance.prgBar.Value = 45
        System.Windows.Forms.Application.DoEvents()
        EmpGroupDetail(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Incidents Table "
        frmPrgBar.DefInstance.prgBar.Value = 50
        System.Windows.Forms.Application.DoEvents()
        EmpIncidents(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table:  Employee Payroll Table "
        frmPrgBar.DefInstance.prgBar.Value = 55
        System.Windows.Forms.Application.DoEvents()
        EmpPayroll(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Review Table "
        frmPrgBar.DefInstance.prgBar.Value = 60
        System.Windows.Forms.Application.DoEvents()
        EmpReview(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Review Details Table.... "
        frmPrgBar.DefInstance.prgBar.Value = 65
        System.Windows.Forms.Application.DoEvents()
        EmpReviewDetails(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Employee Salary History Table.... "
        frmPrgBar.DefInstance.prgBar.Value = 70
        System.Windows.Forms.Application.DoEvents()
        EmpSalaryHistory(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Table: Journal Table.... "
        frmPrgBar.DefInstance.prgBar.Value = 75
        System.Windows.Forms.Application.DoEvents()
        Journal(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Creating Main Table....... "
        frmPrgBar.DefInstance.prgBar.Value = 78
        System.Windows.Forms.Application.DoEvents()
        JournalEntryTypes(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 81
        System.Windows.Forms.Application.DoEvents()
        JournalStatusList(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information....."
        frmPrgBar.DefInstance.prgBar.Value = 82
        System.Windows.Forms.Application.DoEvents()
        ReviewSectionList(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information.. "
        frmPrgBar.DefInstance.prgBar.Value = 83
        System.Windows.Forms.Application.DoEvents()
        BQHRSettings(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information...... "
        frmPrgBar.DefInstance.prgBar.Value = 85
        System.Windows.Forms.Application.DoEvents()
        BQLicense(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information.. "
        frmPrgBar.DefInstance.prgBar.Value = 87
        System.Windows.Forms.Application.DoEvents()
        Miscellaneous(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information...... "
        frmPrgBar.DefInstance.prgBar.Value = 90
        System.Windows.Forms.Application.DoEvents()
        BQHRSecurityTable(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 92
        System.Windows.Forms.Application.DoEvents()
        UserTable(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 94
        System.Windows.Forms.Application.DoEvents()
        EmpTermination(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 95
        System.Windows.Forms.Application.DoEvents()
        EmpDocuments(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 98
        System.Windows.Forms.Application.DoEvents()
        Forms(cmdTemp)

        frmPrgBar.DefInstance.lblCaption.Text = "Adding Necassary Information "
        frmPrgBar.DefInstance.prgBar.Value = 100
        System.Windows.Forms.Application.DoEvents()
        Prefrences(cmdTemp)

        ' Runs after every table exists, because each ALTER TABLE names both the child and the
        ' parent table. If a parent table failed earlier, its constraint fails here.
        CreateRelationships(cmdTemp)

        ' The connection object is handed to the shared BQHRConnectionObject holder and then
        ' closed. The holder therefore receives a closed connection, which must be opened before
        ' use.
        BQHRConnectionObject.BQHRConnection = cntBQHR
        cntBQHR.Close()
    End Function


    ''' <summary>
    ''' Creates the company profile table keyed by company name, then adds three unique indexes. All
    ''' four statements share one Try, so the first one to fail skips every statement after it.
    ''' </summary>
    Private Sub Company(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE BQHRCompany"
            strSQL = strSQL & " (CoAddress VARCHAR(55) NULL,"
            strSQL = strSQL & " CoCity VARCHAR(45) NULL,"
            strSQL = strSQL & " CoState VARCHAR(3) NULL,"
            strSQL = strSQL & " CoZip VARCHAR(10) NULL,"
            strSQL = strSQL & " CoAddress2 VARCHAR(35) NULL,"
            strSQL = strSQL & " CoTaxID VARCHAR(9) NULL,"
            strSQL = strSQL & " CoEmployerID VARCHAR(9) NULL,"
            strSQL = strSQL & " CoFYBeginDate DATETIME,"
            strSQL = strSQL & " CoFYEndDate DATETIME,"
            strSQL = strSQL & " LicKey VARCHAR(50) NULL,"
            ' CoName has no NULL marker and is the primary key, so a company name must always be
            ' supplied.
            strSQL = strSQL & " CoName VARCHAR(95) ,"
            strSQL = strSQL & " CoPhone VARCHAR(25) NULL,"
            strSQL = strSQL & " CoFax VARCHAR(25) NULL,"
            strSQL = strSQL & " CoEmail VARCHAR(75) NULL,"
            strSQL = strSQL & " CoURL VARCHAR(75) NULL,"
            strSQL = strSQL & " LastUpdated DATETIME,"
            strSQL = strSQL & " QBLinkID VARCHAR(25) ,"
            strSQL = strSQL & " CoCountry VARCHAR(35) NULL,"
            strSQL = strSQL & " Other1 VARCHAR(50) NULL,"
            strSQL = strSQL & " Other2 VARCHAR(50) NULL,"
            strSQL = strSQL & " Other3 VARCHAR(50) NULL,"
            strSQL = strSQL & " Other4 VARCHAR(50) NULL,"
            strSQL = strSQL & " Other5 VARCHAR(50) NULL,"
            strSQL = strSQL & " CompanyLogo IMAGE NULL,"
            ' GUID is Jet's replication ID type; it is the column indexed as unique below.
            strSQL = strSQL & " SBALinkID GUID,"
            strSQL = strSQL & " PRIMARY KEY(CoName)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            ' If this statement raises an error, the catch shows it and the two link-ID indexes
            ' below are never created.
            strSQL = "CREATE UNIQUE INDEX pkidxCoName ON BQHRCompany(CoName) WITH PRIMARY;"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()


            ' With this unique index, no two company rows may share the same QBLinkID value.
            strSQL = "CREATE UNIQUE INDEX idxQBLinkID ON BQHRCompany(QBLinkID);"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            ' Likewise, each SBALinkID value may appear in only one company row.
            strSQL = "CREATE UNIQUE INDEX idxSBALinkID ON BQHRCompany(SBALinkID);"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is only shown; the caller is not told, and gf_CreateNewFile moves on to
            ' the next table.
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Benefit definitions. BenefitTypeID is the key that EmpBenefits and EmpBenefitUsage point to
    ''' through CreateRelationships.
    ''' </summary>
    Private Sub BenefitList(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE BenefitList"
            ' IDENTITY in Jet DDL makes an AutoNumber column, so the database assigns
            ' BenefitTypeID on insert.
            strSQL = strSQL & " (BenefitTypeID Integer IDENTITY,"
            strSQL = strSQL & " BenefitName VARCHAR(50) NULL,"
            strSQL = strSQL & " PeriodUnits SMALLINT,"
            strSQL = strSQL & " EarnUnits SMALLINT NULL,"
            ' Six Period/EarnRate pairs of DOUBLE, all nullable, so a benefit may fill anywhere
            ' from none to all six tiers.
            strSQL = strSQL & " Period1 DOUBLE NULL,"
            strSQL = strSQL & " EarnRate1 DOUBLE NULL,"
            strSQL = strSQL & " Period2 DOUBLE NULL,"
            strSQL = strSQL & " EarnRate2 DOUBLE NULL,"
            strSQL = strSQL & " Period3 DOUBLE NULL,"
            strSQL = strSQL & " EarnRate3 DOUBLE NULL,"
            strSQL = strSQL & " Period4 DOUBLE NULL ,"
            strSQL = strSQL & " EarnRate4 DOUBLE NULL,"
            strSQL = strSQL & " Period5 DOUBLE NULL,"
            strSQL = strSQL & " EarnRate5 DOUBLE NULL,"
            strSQL = strSQL & " Period6 DOUBLE NULL,"
            strSQL = strSQL & " EarnRate6 DOUBLE NULL,"
            strSQL = strSQL & " IsInActive SMALLINT NULL ,"
            strSQL = strSQL & " LastUpdated DATETIME NULL,"
            strSQL = strSQL & " BenefitType VARCHAR(15) NULL,"
            strSQL = strSQL & " PRIMARY KEY(BenefitTypeID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Central employee table. EmployeeID is the parent key for most other tables, and each of them
    ''' declares it as VARCHAR(65) to match.
    ''' </summary>
    Private Sub Emp(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE Emp"
            ' EmployeeID is free text of up to 65 characters rather than a generated number.
            ' Callers choose it and must keep it unique, as the primary key requires.
            strSQL = strSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            strSQL = strSQL & " EmpFName VARCHAR(45) NULL,"
            strSQL = strSQL & " EmpMI VARCHAR(1) NULL,"
            strSQL = strSQL & " EmpLName VARCHAR(45) NULL,"
            strSQL = strSQL & " EmpSalt VARCHAR(4) NULL,"
            strSQL = strSQL & " EmpCompany VARCHAR(95) NULL,"
            strSQL = strSQL & " EmpStreet VARCHAR(55) NULL,"
            strSQL = strSQL & " EmpStreet2 VARCHAR(55) NULL,"
            strSQL = strSQL & " EmpCity VARCHAR(45) NULL,"
            strSQL = strSQL & " EmpState VARCHAR(3) NULL,"
            strSQL = strSQL & " EmpZip VARCHAR(10) NULL,"
            strSQL = strSQL & " EmpCountry VARCHAR(35) NULL,"
            strSQL = strSQL & " EmpSSN VARCHAR(9) NULL,"
            strSQL = strSQL & " EmpTitle VARCHAR(30) NULL,"
            strSQL = strSQL & " EmpPhone VARCHAR(25) NULL,"
            strSQL = strSQL & " EmpHPhone VARCHAR(25) NULL,"
            strSQL = strSQL & " EmpCellPhone VARCHAR(25) NULL,"
            strSQL = strSQL & " EmpPager VARCHAR(25) NULL,"
            strSQL = strSQL & " EmpFax VARCHAR(25) NULL,"
            strSQL = strSQL & " EmpEmail VARCHAR(75) NULL,"
            strSQL = strSQL & " EmpURL VARCHAR(75) NULL,"
            ' Currency is Jet's fixed-point money type, so rates are not subject to binary
            ' floating-point rounding.
            strSQL = strSQL & " EmpBillRate Currency,"
            strSQL = strSQL & " EmpCostRate Currency,"
            strSQL = strSQL & " EmpOTBillRate Currency,"
            strSQL = strSQL & " EmpOTCostRate Currency,"
            strSQL = strSQL & " EmpDepartment VARCHAR(50) NULL,"
            strSQL = strSQL & " EmpBirthDate DATETIME NULL,"
            strSQL = strSQL & " EmpDateHired DATETIME NULL,"
            strSQL = strSQL & " EmpDateReleased DATETIME NULL,"
            strSQL = strSQL & " EmpManager VARCHAR(65) NULL,"
            strSQL = strSQL & " BQUser SMALLINT,"
            strSQL = strSQL & " Status VARCHAR(15) NULL,"
            strSQL = strSQL & " EmpReview1Freq SMALLINT NULL,"
            strSQL = strSQL & " EmpReview2Freq SMALLINT NULL,"
            strSQL = strSQL & " EmpMemo MEMO NULL,"
            strSQL = strSQL & " LastUpdated DATETIME NULL,"
            ' IMAGE gives a Jet OLE Object column, the same type as CompanyLogo in BQHRCompany.
            strSQL = strSQL & " EmpPicture IMAGE NULL,"
            strSQL = strSQL & " PRIMARY KEY(EmployeeID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Links employees to benefits. The two-column key allows each employee at most one row per
    ''' benefit type: for example (E1, 3) can exist once, while E1 may also hold type 4.
    ''' </summary>
    Private Sub EmpBenefits(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpBenefits"
            strSQL = strSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            ' Integer here is a Jet Long, the same type as the AutoNumber
            ' BenefitList.BenefitTypeID it references.
            strSQL = strSQL & " BenefitTypeID Integer NOT NULL,"
            strSQL = strSQL & " StartDate DATETIME,"
            strSQL = strSQL & " EndDate DATETIME,"
            strSQL = strSQL & " LastUpdate DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(EmployeeID,BenefitTypeID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Records time taken against a benefit. Unlike EmpBenefits, one employee may have many rows
    ''' for the same type, each with its own BenefitUsageID.
    ''' </summary>
    Private Sub EmpBenefitUsage(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpBenefitUsage"
            strSQL = strSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            ' NOT NULL GUID with no default, so every insert must supply a new GUID itself.
            strSQL = strSQL & " BenefitUsageID GUID NOT NULL,"
            strSQL = strSQL & " StartDate DATETIME,"
            strSQL = strSQL & " EndDate DATETIME,"
            strSQL = strSQL & " Description VARCHAR(250),"
            strSQL = strSQL & " TotalDaysOff DOUBLE,"
            strSQL = strSQL & " BenefitTypeID Integer,"
            strSQL = strSQL & " ApprovedBy VARCHAR(65),"
            strSQL = strSQL & " Notes MEMO,"
            strSQL = strSQL & " LastUpdated DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(BenefitUsageID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Contacts per employee, keyed by their own GUID, so an employee may have several.
    ''' </summary>
    Private Sub EmpContacts(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpContacts"
            strSQL = strSQL & " (ContactID GUID NOT NULL,"
            ' EmployeeID is nullable here, so a contact row may exist with no employee. The
            ' foreign key added later checks only non-null values.
            strSQL = strSQL & " EmployeeID VARCHAR(65) ,"
            strSQL = strSQL & " ContactName VARCHAR(65),"
            strSQL = strSQL & " ContactRelation VARCHAR(50),"
            strSQL = strSQL & " ContactPhone VARCHAR(25),"
            strSQL = strSQL & " ContactHPhone VARCHAR(25),"
            strSQL = strSQL & " ContactCellPhone VARCHAR(25),"
            strSQL = strSQL & " ContactStreet VARCHAR(55),"
            strSQL = strSQL & " ContactStreet2 VARCHAR(55),"
            strSQL = strSQL & " ContactCity VARCHAR(45),"
            strSQL = strSQL & " ContactState VARCHAR(3),"
            strSQL = strSQL & " ContactZip VARCHAR(10),"
            strSQL = strSQL & " ContactCountry VARCHAR(35),"
            strSQL = strSQL & " isEmergencyContact SMALLINT,"
            strSQL = strSQL & " ContactFax VARCHAR(25),"
            strSQL = strSQL & " LastUpdated DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(ContactID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Named employee groups, keyed by a short text EGID of up to 15 characters.
    ''' </summary>
    Private Sub EmpGroup(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpGroup"
            strSQL = strSQL & " (EGID VARCHAR(15) NOT NULL,"
            strSQL = strSQL & " EGName VARCHAR(35) ,"
            strSQL = strSQL & " LastUpdated DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(EGID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Membership rows pairing an employee with a group. EGID and EmployeeID use the same types as
    ''' EmpGroup and Emp, but CreateRelationships adds no foreign key for this table. Nothing in the
    ''' database ties these rows to an existing employee or group, and deleting an employee leaves
    ''' them in place.
    ''' </summary>
    Private Sub EmpGroupDetail(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpGroupDetail"
            ' The key is a separate GUID, so at the database level the same employee can be placed
            ' in the same group more than once.
            strSQL = strSQL & " (EGDetailID GUID NOT NULL,"
            strSQL = strSQL & " EmployeeID VARCHAR(65) NOT NULL ,"
            strSQL = strSQL & " EGID VARCHAR(15) NOT NULL ,"
            strSQL = strSQL & " LastUpdated DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(EGDetailID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Incident records per employee. They are removed along with the employee through the cascade
    ''' set in CreateRelationships.
    ''' </summary>
    Private Sub EmpIncidents(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpIncidents"
            strSQL = strSQL & " (IncidentID GUID NOT NULL,"
            strSQL = strSQL & " EmployeeID VARCHAR(65) NOT NULL ,"
            ' DEFAULT 0 fills IncidentType, and IsInActive below, when an insert leaves them out.
            strSQL = strSQL & " IncidentType SMALLINT DEFAULT 0 ,"
            strSQL = strSQL & " IncidentDate DATETIME,"
            ' Dates and times are kept in separate DATETIME columns.
            strSQL = strSQL & " IncidentTime DATETIME,"
            strSQL = strSQL & " ReportDate DATETIME,"
            strSQL = strSQL & " ReportTime DATETIME,"
            strSQL = strSQL & " ReportedBy VARCHAR(65) ,"
            strSQL = strSQL & " Location VARCHAR(95) ,"
            strSQL = strSQL & " Misc1 VARCHAR(95) ,"
            strSQL = strSQL & " Misc2 VARCHAR(95) ,"
            strSQL = strSQL & " isExternal SMALLINT,"
            strSQL = strSQL & " Description MEMO,"
            strSQL = strSQL & " IsInActive SMALLINT DEFAULT 0,"
            strSQL = strSQL & " LastUpdate DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(IncidentID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Payroll settings keyed by EmployeeID alone, so each employee has at most one payroll row.
    ''' With the foreign key to Emp, this makes the table a one-to-one extension of Emp.
    ''' </summary>
    Private Sub EmpPayroll(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpPayroll"
            strSQL = strSQL & " (EmployeeID VARCHAR(65) NOT NULL ,"
            strSQL = strSQL & " EPSalary Currency,"
            strSQL = strSQL & " EPPayPeriod VARCHAR(11),"
            strSQL = strSQL & " EPFedStatus VARCHAR(11),"
            strSQL = strSQL & " EPFedAllow SMALLINT,"
            strSQL = strSQL & " EPFedExtra Currency,"
            strSQL = strSQL & " EPStateStatus VARCHAR(11),"
            strSQL = strSQL & " EPStatesWH VARCHAR(2) ,"
            strSQL = strSQL & " EPStatesUI VARCHAR(2) ,"
            strSQL = strSQL & " EPStateW2ID VARCHAR(2) ,"
            strSQL = strSQL & " EPPayItemsWH VARCHAR(20) ,"
            strSQL = strSQL & " EPPayItemsSUI VARCHAR(20) ,"
            strSQL = strSQL & " EPStateAllow SMALLINT,"
            strSQL = strSQL & " EPStateExtra Currency,"
            strSQL = strSQL & " EPStateMisc VARCHAR(50),"
            strSQL = strSQL & " EPLocalStatus  VARCHAR(11),"
            strSQL = strSQL & " EPLocalAllow SMALLINT,"
            strSQL = strSQL & " EPLocalW2ID VARCHAR(8),"
            strSQL = strSQL & " EPFedTax SMALLINT,"
            strSQL = strSQL & " EPSSec SMALLINT,"
            strSQL = strSQL & " EPMCare  SMALLINT,"
            strSQL = strSQL & " EPFuta SMALLINT,"
            strSQL = strSQL & " EPPension SMALLINT,"
            strSQL = strSQL & " EPDeferred  SMALLINT,"
            strSQL = strSQL & " EPDateLastRaise DATETIME,"
            strSQL = strSQL & " EPStateDI VARCHAR(2),"
            strSQL = strSQL & " EPPayItemsStateDI  VARCHAR(20),"
            strSQL = strSQL & " EmpBankRtng  VARCHAR(15),"
            strSQL = strSQL & " EmpBankAcct  VARCHAR(15),"
            ' Most deduction amounts and percentages default to 0, so an inserted row that omits
            ' them reads as zero rather than Null. EmpPensionAmt, StandardDayHours and
            ' StandardWeekHours have no default and stay Null when omitted.
            strSQL = strSQL & " EmpAutoDeposit  SMALLINT DEFAULT 0,"
            strSQL = strSQL & " EmpPensionAmt Currency,"
            strSQL = strSQL & " EmpPensionPerc DOUBLE DEFAULT 0,"
            strSQL = strSQL & " EmpCafeteriaAmt  Currency DEFAULT 0,"
            strSQL = strSQL & " EmpCafeteriaPerc  DOUBLE DEFAULT 0,"
            strSQL = strSQL & " EmpMedAmt  Currency DEFAULT 0,"
            strSQL = strSQL & " EmpMedPerc  DOUBLE DEFAULT 0,"
            strSQL = strSQL & " EmpDentAmt Currency DEFAULT 0,"
            strSQL = strSQL & " EmpDentPerc DOUBLE DEFAULT 0,"
            strSQL = strSQL & " EmpVisAmt  Currency DEFAULT 0,"
            strSQL = strSQL & " EmpVisPerc  DOUBLE DEFAULT 0,"
            strSQL = strSQL & " EmpOtherDeduct1Amt  Currency DEFAULT 0,"
            strSQL = strSQL & " EmpOtherDeduct1Perc  DOUBLE DEFAULT 0,"
            strSQL = strSQL & " EmpOtherDeduct2Amt Currency DEFAULT 0,"
            strSQL = strSQL & " EmpDefPymt  Currency DEFAULT 0,"
            strSQL = strSQL & " EmpDefPymtPerc  DOUBLE DEFAULT 0,"
            strSQL = strSQL & " StandardDayHours  DOUBLE ,"
            strSQL = strSQL & " StandardWeekHours  DOUBLE ,"
            strSQL = strSQL & " AutoOTCheck SMALLINT DEFAULT 0,"
            strSQL = strSQL & " EmpOtherDeduct2Perc DOUBLE DEFAULT 0,"
            strSQL = strSQL & " LastUpdated  DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(EmployeeID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Review headers per employee. ReviewID is the parent key for EmpReviewDetails.
    ''' </summary>
    Private Sub EmpReview(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpReview"
            strSQL = strSQL & " (ReviewID GUID NOT NULL ,"
            strSQL = strSQL & " EmployeeID VARCHAR(65),"
            ' ReviewerID has the same width as EmployeeID but no foreign key, so it is not checked
            ' against Emp.
            strSQL = strSQL & " ReviewerID VARCHAR(65),"
            strSQL = strSQL & " NextReview DATETIME,"
            strSQL = strSQL & " ReviewDate DATETIME,"
            strSQL = strSQL & " ReviewType SMALLINT,"
            strSQL = strSQL & " Location VARCHAR(50),"
            strSQL = strSQL & " LastUpdated  DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(ReviewID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' One row per scored section of a review. Deleting a review removes its details, and so does
    ''' deleting its employee, through the EmpReview cascade.
    ''' </summary>
    Private Sub EmpReviewDetails(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpReviewDetails"
            ' ReviewDetailID carries no NOT NULL, but as the primary key it must still be present
            ' and unique.
            strSQL = strSQL & " (ReviewDetailID GUID ,"
            strSQL = strSQL & " ReviewID GUID NOT NULL,"
            ' SectionID matches the Long AutoNumber ReviewSectionList.SectionID, which it
            ' references with update cascade only.
            strSQL = strSQL & " SectionID Integer,"
            strSQL = strSQL & " SectionScore DOUBLE,"
            strSQL = strSQL & " SectionGrade VARCHAR(4),"
            strSQL = strSQL & " GradedBy VARCHAR(65),"
            strSQL = strSQL & " Notes MEMO,"
            strSQL = strSQL & " LastUpdate  DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(ReviewDetailID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Salary history: each row is one dated snapshot for an employee, keyed by its own GUID.
    ''' </summary>
    Private Sub EmpSalaryHistory(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpSalaryHistory"
            strSQL = strSQL & " (EmpDataID GUID NOT NULL ,"
            strSQL = strSQL & " EmployeeID VARCHAR(65),"
            strSQL = strSQL & " EffectiveDate DATETIME,"
            ' Money and hours columns default to 0, so omitted amounts read as 0 rather than Null.
            strSQL = strSQL & " HoursPerWeek DOUBLE DEFAULT 0,"
            strSQL = strSQL & " GrossAnnualSalary Currency DEFAULT 0,"
            strSQL = strSQL & " PayCheck Currency DEFAULT 0,"
            strSQL = strSQL & " Misc Currency DEFAULT 0,"
            strSQL = strSQL & " Commissions Currency DEFAULT 0,"
            strSQL = strSQL & " Bonus Currency DEFAULT 0,"
            strSQL = strSQL & " CostofBenefits Currency DEFAULT 0,"
            strSQL = strSQL & " Title VARCHAR(50),"
            strSQL = strSQL & " LastUpdated  DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(EmpDataID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Journal entries per employee. Each entry must name an entry type, and Status links to
    ''' JournalStatusList.
    ''' </summary>
    Private Sub Journal(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE Journal"
            strSQL = strSQL & " (EntryID GUID NOT NULL ,"
            strSQL = strSQL & " EmployeeID VARCHAR(65),"
            strSQL = strSQL & " RecordDate DATETIME,"
            strSQL = strSQL & " RecordedBy VARCHAR(65),"
            strSQL = strSQL & " ReportedBy VARCHAR(65),"
            ' EntryTypeID is NOT NULL and references JournalEntryTypes, so an entry needs an
            ' existing type ID.
            strSQL = strSQL & " EntryTypeID Integer NOT NULL,"
            strSQL = strSQL & " Note1 MEMO,"
            strSQL = strSQL & " Note2 MEMO,"
            ' Status is INT, a Jet Long, the same type as the AutoNumber StatusID it references
            ' through CreateRelationships.
            strSQL = strSQL & " Status INT DEFAULT 0,"
            strSQL = strSQL & " LastUpdated  DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(EntryID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lookup of journal entry types with AutoNumber keys. Journal's constraint on this table has
    ''' no ON DELETE CASCADE, so Jet refuses to delete a type that journal rows still use.
    ''' </summary>
    Private Sub JournalEntryTypes(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE JournalEntryTypes"
            strSQL = strSQL & " (EntryTypeID Integer IDENTITY ,"
            strSQL = strSQL & " EntryName VARCHAR(95),"
            strSQL = strSQL & " IsInActive SMALLINT DEFAULT 0,"
            strSQL = strSQL & " LastUpdate DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(EntryTypeID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lookup of journal statuses. The same delete restriction applies through Journal.Status.
    ''' </summary>
    Private Sub JournalStatusList(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE JournalStatusList"
            strSQL = strSQL & " (StatusID Integer IDENTITY ,"
            strSQL = strSQL & " StatusName VARCHAR(95),"
            strSQL = strSQL & " IsInActive SMALLINT DEFAULT 0,"
            strSQL = strSQL & " LastUpdated DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(StatusID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lookup of review sections used by EmpReviewDetails.SectionID, with the same delete
    ''' restriction.
    ''' </summary>
    Private Sub ReviewSectionList(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE ReviewSectionList"
            strSQL = strSQL & " (SectionID INT IDENTITY ,"
            strSQL = strSQL & " SectionName VARCHAR(50),"
            strSQL = strSQL & " SectionDetailedDesc MEMO,"
            strSQL = strSQL & " LastUpdated DATETIME,"
            strSQL = strSQL & " PRIMARY KEY(SectionID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Tracks logged-in users by employee and login time. The table has no primary key, so
    ''' duplicate rows are allowed. Unlike the other builders, its Catch is empty, so an error from
    ''' either statement below is dropped without any message.
    ''' </summary>
    Private Sub UserTable(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE UserTable"
            ' Jet accepts uniqueIdentifier as a name for its GUID type.
            strSQL = strSQL & " (UserID uniqueIdentifier,"
            strSQL = strSQL & " EmployeeID VARCHAR(65) NOT NULL,"
            strSQL = strSQL & " Misc1 VARCHAR(50) NULL,"
            strSQL = strSQL & " Misc2 VARCHAR(50) NULL,"
            strSQL = strSQL & " LoginTime DATETIME"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            strSQL = "CREATE UNIQUE INDEX pkidxSkillID ON SkillTable(SkillID) WITH PRIMARY;"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Per-employee module settings with no key. ModuleID defaults to 0, and an employee may have
    ''' several rows.
    ''' </summary>
    Private Sub BQHRSecurityTable(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE BQHRSecurity"
            strSQL = strSQL & " (ModuleID Integer DEFAULT 0,"
            strSQL = strSQL & " EmployeeID VARCHAR(65) NOT NULL,"
            strSQL = strSQL & " Settings VARCHAR(255) NULL"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Metadata table. Its key is added afterwards as a primary index on VersionNum, which allows
    ''' one row per version string of up to 5 characters.
    ''' </summary>
    Private Sub Miscellaneous(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE Miscellaneous "
            strSQL = strSQL & " (VersionNum VARCHAR(5) NOT NULL,"
            strSQL = strSQL & " LastUpdateOn DATETIME NULL,"
            strSQL = strSQL & " LastUpdateBy VARCHAR(5) NULL,"
            strSQL = strSQL & " LastBackedUpOn DATETIME NULL,"
            strSQL = strSQL & " LastCompactOn DATETIME NULL,"
            strSQL = strSQL & " LastUpdated DATETIME NULL"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            ' WITH PRIMARY makes this index the table's primary key, the same effect as a PRIMARY
            ' KEY clause in CREATE TABLE.
            strSQL = "CREATE UNIQUE INDEX idxVersionNum ON Miscellaneous(VersionNum) WITH PRIMARY;"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' License entries. ProductCode becomes the primary key through the index that follows, so each
    ''' product code appears once.
    ''' </summary>
    Private Sub BQLicense(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE  BQLicense "
            strSQL = strSQL & " (ProductCode VARCHAR(15) NOT NULL,"
            strSQL = strSQL & " LicKey VARCHAR(65)  NULL,"
            ' NumofUsers is stored as text of up to 6 characters, not as a number.
            strSQL = strSQL & " NumofUsers VARCHAR(6) NULL,"
            strSQL = strSQL & " LastUpdated DATETIME NULL"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            strSQL = "CREATE UNIQUE INDEX idxProductCode ON BQLicense(ProductCode) WITH PRIMARY;"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Name/value settings with no key, so the same ParamName can be stored more than once, unlike
    ''' Prefrences.
    ''' </summary>
    Private Sub BQHRSettings(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE BQHRSettings"
            strSQL = strSQL & " (ParamName VARCHAR(40) ,"
            strSQL = strSQL & " ParamValue  MEMO"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Termination details keyed by EmployeeID, so there is at most one row per employee.
    ''' </summary>
    Private Sub EmpTermination(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpTermination"
            strSQL = strSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            strSQL = strSQL & " TerminationType  VARCHAR(50),"
            strSQL = strSQL & " TerminationReason  VARCHAR(50),"
            strSQL = strSQL & " LastDayWorked  DateTime,"
            strSQL = strSQL & " ReleaseDate  DateTime,"
            strSQL = strSQL & " TerminationNotes  Memo,"
            strSQL = strSQL & " RecommendedRehiring  SMALLINT,"
            strSQL = strSQL & " ProtestUnemployment  SMALLINT,"
            strSQL = strSQL & " SeverancePaid  SMALLINT,"
            strSQL = strSQL & " SeveranceDescription   VARCHAR(50),"
            strSQL = strSQL & " Deceased  SMALLINT,"
            strSQL = strSQL & " PRIMARY KEY(EmployeeID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Document references per employee. The file itself is not stored, only its path in a MEMO
    ''' column, and each row has its own FileID GUID key.
    ''' </summary>
    Private Sub EmpDocuments(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE EmpDocuments"
            strSQL = strSQL & " (EmployeeID VARCHAR(65) NOT NULL,"
            strSQL = strSQL & " DocumentType  VARCHAR(50),"
            strSQL = strSQL & " FileID  GUID NOT NULL,"
            strSQL = strSQL & " FilePath MEMO,"
            strSQL = strSQL & " LastModified DateTime,"
            strSQL = strSQL & " PRIMARY KEY(FileID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Forms list keyed by FormID, which is a plain Integer rather than IDENTITY, so callers assign
    ''' the IDs.
    ''' </summary>
    Private Sub Forms(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE Forms"
            strSQL = strSQL & " (FormID Integer NOT NULL,"
            strSQL = strSQL & " CategoryID  Integer,"
            strSQL = strSQL & " FormName  VARCHAR(65),"
            strSQL = strSQL & " FilePath VARCHAR(250),"
            strSQL = strSQL & " PRIMARY KEY(FormID)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Preference name/value pairs. ParamName is the primary key, so each name is stored once and a
    ''' second insert with the same name fails.
    ''' </summary>
    Private Sub Prefrences(ByVal cmd As OleDb.OleDbCommand)
        Try
            Dim strSQL As String
            strSQL = "CREATE TABLE Prefrences"
            strSQL = strSQL & " (ParamName VARCHAR(50),"
            strSQL = strSQL & " ParamValue  MEMO,"
            strSQL = strSQL & " PRIMARY KEY(ParamName)"
            strSQL = strSQL & " );"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds every foreign key once all the tables exist. REFERENCES with only a table name points
    ''' at that table's primary key. All statements share one Try, so the first one that fails stops
    ''' the rest; for example, a failure on the first Benefits link leaves no constraints at all.
    ''' </summary>
    Public Sub CreateRelationships(ByVal cmd As OleDb.OleDbCommand)

        Try
            Dim strSQL As String

            'Benefits
            strSQL = "ALTER TABLE EmpBenefits ADD CONSTRAINT BenifitType FOREIGN KEY (BenefitTypeID) REFERENCES BenefitList"
            ' Update cascade only: changing a BenefitTypeID in BenefitList rewrites it in
            ' EmpBenefits, while deleting a benefit still in use is refused.
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            strSQL = "ALTER TABLE EmpBenefitUsage ADD CONSTRAINT EmpBenefitTypeUsageID FOREIGN KEY (BenefitTypeID) REFERENCES BenefitList"
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            strSQL = "ALTER TABLE EmpBenefits ADD CONSTRAINT EmployeeBenefitID FOREIGN KEY (EmployeeID) REFERENCES Emp"
            ' Both delete and update cascade from Emp. For example, deleting employee E1 removes
            ' E1's rows here, and renaming E1 to E2 rewrites them. Every Emp link below uses the
            ' same pair.
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            strSQL = "ALTER TABLE EmpBenefitUsage ADD CONSTRAINT EmployeeBenefitUsageID FOREIGN KEY (EmployeeID) REFERENCES Emp"
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'End Benefits
            'Review
            strSQL = "ALTER TABLE EmpReview ADD CONSTRAINT EmpIDReview FOREIGN KEY (EmployeeID) REFERENCES Emp"
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            ' Chains from EmpReview: deleting an employee removes that employee's reviews and,
            ' through this constraint, their detail rows.
            strSQL = "ALTER TABLE EmpReviewDetails ADD CONSTRAINT EmpReviewDetailsID FOREIGN KEY (ReviewID) REFERENCES EmpReview "
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            strSQL = "ALTER TABLE EmpReviewDetails ADD CONSTRAINT EmpReview_ReviewSectionListID FOREIGN KEY (SectionID) REFERENCES ReviewSectionList "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            ' EmpPayroll's key is EmployeeID, so this link is one-to-one with Emp.
            strSQL = "ALTER TABLE EmpPayroll ADD CONSTRAINT EmpPayroll_EmpID FOREIGN KEY (EmployeeID) REFERENCES Emp "
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'Incidents
            strSQL = "ALTER TABLE EmpIncidents ADD CONSTRAINT EmpIncidents_EmpID FOREIGN KEY (EmployeeID) REFERENCES Emp "
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'Journal Entry
            strSQL = "ALTER TABLE Journal ADD CONSTRAINT Journal_EmpID FOREIGN KEY (EmployeeID) REFERENCES Emp "
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'EmpSalaryHistory
            strSQL = "ALTER TABLE EmpSalaryHistory ADD CONSTRAINT EmpSalaryHistory_EmpID FOREIGN KEY (EmployeeID) REFERENCES Emp "
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'EmpContacts
            strSQL = "ALTER TABLE EmpContacts ADD CONSTRAINT EmpContacts_EmpID FOREIGN KEY (EmployeeID) REFERENCES Emp "
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'Termination
            strSQL = "ALTER TABLE EmpTermination ADD CONSTRAINT EmpTermination_EmpID FOREIGN KEY (EmployeeID) REFERENCES Emp "
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'Journal
            strSQL = "ALTER TABLE Journal ADD CONSTRAINT Journal_JournalEntryID FOREIGN KEY (EntryTypeID) REFERENCES JournalEntryTypes "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'Journal
            strSQL = "ALTER TABLE Journal ADD CONSTRAINT Journal_JournalStatusID FOREIGN KEY (Status) REFERENCES JournalStatusList "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            'EmpDocuments
            strSQL = "ALTER TABLE EmpDocuments ADD CONSTRAINT Emp_EmpDocuments FOREIGN KEY (EmployeeID) REFERENCES Emp "
            strSQL = strSQL & " ON DELETE CASCADE "
            strSQL = strSQL & " ON UPDATE CASCADE "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Uses MessageBox.Show where the table builders use MsgBox. Either way the error is
            ' only displayed, and gf_CreateNewFile continues.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
