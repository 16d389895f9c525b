Imports Microsoft.Win32
Imports GARLENIX

''' <summary>From mdlMain.main to the main window: the datafile choice, create, open, sample, licence, login, and the window's jobs.</summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' The sample choice is expected to save exactly this path as the Database setting.
    ''' </summary>
    Private ReadOnly sample As String = Application.StartupPath & "\VelroVioHR_SampleDatafile_2008.mdb"

    Public Sub Dispose() Implements IDisposable.Dispose
        ' CalledFromFile is shared state; it is cleared after each test so that no test starts
        ' with it set.
        CalledFromFile = False
    End Sub

    ''' <summary>A fresh install: no datafile chosen yet, the splash up as main shows it; gives a path for a new datafile.</summary>
    Private Function FreshInstall() As String
        ' Passing False means no error when the key is already missing; removing it leaves no
        ' datafile chosen.
        Registry.CurrentUser.DeleteSubKeyTree("Software\BRINOMEX", False)
        ' The shared splash is shown as main shows it, since the first-start test expects it to be
        ' disposed afterwards.
        fSplash = New frmSplash
        fSplash.Show()
        ' Only a unique name is made here; the file itself is not created.
        Return IO.Path.Combine(IO.Path.GetTempPath(), "hr" & Guid.NewGuid().ToString("N") & ".mdb")
    End Function

    ''' <summary>What main does after the datafile is chosen: the licence check, then the main window.</summary>
    Private Function ShowMain() As frmMain
        ' The licence checker is built on the shared connection before the window, in the order
        ' main uses.
        BQHRTimeLock = New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        ' DefInstance returns the same window until it is disposed, so a ShowMain after ExitMain
        ' gets a new one.
        Dim w As frmMain = frmMain.DefInstance
        w.Show()
        Return w
    End Function

    Private Sub ExitMain(ByVal w As frmMain)
        Using answers As New DialogAnswers("Yes")
            ClickTool(w, "kFileExit")
        End Using
        Assert.True(w.IsDisposed)
    End Sub

    Private Function Reg(ByVal name As String) As String
        Return New clsBQHRRegistry().gf_GetfromReg(name)
    End Function

    <Fact>
    Public Sub FirstStartOffersTheDatafilesAndCancelEnds()
        FreshInstall()
        ' With the registry section gone, there is no saved datafile to reconnect to.
        Assert.False(BQHRConnectionObject.clsP_chkRegistry())
        ' The first tick clicks cmdHelp and the second cmdCancel, one Shown entry each; cancelling
        ' leaves the splash disposed and no DataProvider saved.
        Using answers As New DialogAnswers("cmdHelp", "cmdCancel")
            BQHRConnectionObject.gf_getConnectionString()
            Assert.Equal(2, answers.Shown.Count)
        End Using
        Assert.True(fSplash.IsDisposed)
        Assert.Equal("", Reg("DataProvider"))
    End Sub

    <Fact>
    Public Sub NewDatafileAtStartOpensTheMainWindowAfterTheSupervisorLogin()
        Dim path As String = FreshInstall()
        Using answers As New DialogAnswers("optNew", "cmdOK", "type:" & path, "wizard")
            BQHRConnectionObject.gf_getConnectionString()
        End Using
        Assert.Equal("JET", Reg("DataProvider"))
        Assert.Equal(path, Reg("Database"))
        ' gf_ExecuteQueryScalar gives the count as text, and a new datafile holds no employees.
        Assert.Equal("0", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Emp"))
        ' No company name yet, so the evaluation check is not run.
        BQHRTimeLock = New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        Assert.Equal(clsTimeLockCheck.appRegStatus.POST_EVALUATION_MODE, BQHRTimeLock.gf_LicKeyCheckRA())
        ' "type:" writes SUPERVISOR into every text box of the login, user ID and password alike,
        ' then takes the default button.
        Using answers As New DialogAnswers("type:SUPERVISOR")
            Dim login As New frmPassword
            login.setConnection = BQHRConnectionObject.BQHRConnection
            login.ShowDialog()
            Assert.True(login.IsValidLogon)
        End Using
        Dim w As frmMain = ShowMain()
        ' For a JET datafile, the second status panel shows a space and then the file path.
        Assert.Equal(" " & path, w.sbfrmMain.Panels(1).Text)
        Assert.True(w.SideExpBQHR.Visible)
        Assert.True(frmNavigator.DefInstance.Visible)
        ExitMain(w)
    End Sub

    <Fact>
    Public Sub NewSqlCatalogHasEveryTableAndTheProgramStartsOnIt()
        NewDatafile()
        ' Lists every table the OLE DB schema reports on the shared connection, comma-joined, so
        ' the Access datafile and the SQL catalog can be compared.
        Dim tableNames = Function() String.Join(",", From t As DataRow In BQHRConnectionObject.BQHRConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing).Rows Select t("TABLE_NAME"))
        Dim datafileTables As String = tableNames()
        FreshInstall()
        ' The dialog shows the server and catalog it was last given, and the user sa.
        Dim catalog As String = "HR" & Guid.NewGuid().ToString("N")
        Dim dialog As New clsBQHRRegistry("frmSSDB")
        dialog.gf_SaveRegSetting("ServerName", "HRSRV", "")
        dialog.gf_SaveRegSetting("DatabaseName", catalog, "")
        ' OK is taken; the messages until the dialog has closed (and made the catalog) are kept.
        Dim shown As New List(Of String)
        ' Arms a handler for the next frmSSDB shown: it clicks OK under an answerer that takes
        ' every message with OK. The entries are kept only when the dialog closes, leaving out
        ' forms with no message text, whose entry ends in a colon and a space.
        Dim takeOK = Sub() WizardTests.WhenShown(Sub(f As frmSSDB)
                                                     Dim answers As New DialogAnswers()
                                                     AddHandler f.Closed, Sub()
                                                                              shown.AddRange(From s In answers.Shown Where Not s.EndsWith(": "))
                                                                              answers.Dispose()
                                                                          End Sub
                                                     ClickTool(f, "kOK")
                                                 End Sub)
        takeOK()
        ' Then the startup wizard, as on a new datafile: an empty company name is refused.
        WizardTests.WhenShown(Sub(wizard As VelroVioHRStartupWizard.frmVelroVioHRStartupWizard)
                                  ClickTool(wizard, "kNext")
                                  Using answers As New DialogAnswers()
                                      ClickTool(wizard, "kNext")
                                      shown.AddRange(answers.Shown)
                                  End Using
                                  wizard.txtCompanyName.Text = "Acme Widgets Ltd"
                                  ClickTool(wizard, "kNext")
                                  ClickTool(wizard, "kNext")
                                  ClickTool(wizard, "kNext")
                                  ClickTool(wizard, "kFinish")
                              End Sub)
        ' Creating the SQL catalog shows the dialog and then the wizard, each taken by the
        ' handlers armed above, which must be set before this call.
        Call New clsBQHRCreateNewDB("SQL").CreateBQHRDB()
        Assert.Equal({"Warning: Company name is a required field"}, shown)
        Assert.Equal("SQL", Reg("DataProvider"))
        ' main on the next start: the catalog the registry names, the licence check, the login.
        BQHRConnectionObject.gf_getConnectionString()
        ' The catalog must hold the same tables, in the same order, as a datafile made by the
        ' Access creation code.
        Assert.Equal(datafileTables, tableNames())
        Assert.Equal("Acme Widgets Ltd", Scalar("SELECT CoName FROM BQHRCompany"))
        ' The startup wizard is expected to have left benefit types VAC and SICK under IDs 1 and
        ' 2.
        Assert.Equal("VAC", Scalar("SELECT BenefitType FROM BenefitList WHERE BenefitTypeID = 1"))
        Assert.Equal("SICK", Scalar("SELECT BenefitType FROM BenefitList WHERE BenefitTypeID = 2"))
        Using answers As New DialogAnswers("type:SUPERVISOR")
            Dim login As New frmPassword
            login.setConnection = BQHRConnectionObject.BQHRConnection
            login.ShowDialog()
            Assert.True(login.IsValidLogon)
        End Using
        Dim w As frmMain = ShowMain()
        ' For an SQL catalog, the panel shows the company name, the catalog and the server.
        Assert.Equal("Acme Widgets Ltd " & catalog & " at HRSRV", w.sbfrmMain.Panels(1).Text)
        ExitMain(w)
        ' At the next start the same catalog is refused, and no benefits or wizard follow (nothing is open to take them).
        FreshInstall()
        CalledFromFile = False
        ' FreshInstall removed the saved settings, so the same server and catalog are saved again
        ' for the dialog to show.
        dialog.gf_SaveRegSetting("ServerName", "HRSRV", "")
        dialog.gf_SaveRegSetting("DatabaseName", catalog, "")
        shown.Clear()
        takeOK()
        Call New clsBQHRCreateNewDB("SQL").CreateBQHRDB()
        Assert.Equal({"VelroVio HR: VelroVio HR " & catalog & " already exists. Please provide another Database Name"}, shown)
        ' Closed without OK, the dialog makes no catalog.
        Dim other As String = "HR" & Guid.NewGuid().ToString("N")
        dialog.gf_SaveRegSetting("DatabaseName", other, "")
        ' Closing the dialog without OK must leave no database file for the new name at the path
        ' checked.
        WizardTests.WhenShown(Sub(f As frmSSDB) f.Close())
        Call New clsBQHRCreateNewDB("SQL").CreateBQHRDB()
        Assert.False(IO.File.Exists(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SQLOLEDB", "HRSRV", other & ".mdf")))
        ' Nor, opened to pick a catalog, does it name one for the next start.
        WizardTests.WhenShown(Sub(f As frmSSDB) f.Close())
        ' Opening an existing catalog with the dialog closed must save no InitialCatalog value.
        Call New clsBQHRCreateNewDB("SQL").OpenBQHRDB()
        Assert.Null(Reg("InitialCatalog"))
    End Sub

    <Fact>
    Public Sub OpeningADatafileAtStartAsksAgainForAWrongPassword()
        Dim path As String = NewDatafile()
        ' With a password set on the datafile, opening it must ask for that password.
        gf_ExecuteQuery("UPDATE MSysPassword SET Pwd = 's3cret'", BQHRConnectionObject.BQHRConnection)
        FreshInstall()
        ' "text:" fills the password input box and takes OK; the wrong password is refused and
        ' asked again, and the accepted one is saved encrypted under PWD.
        Using answers As New DialogAnswers("optExisting", "cmdOK", "type:" & path, "text:wrong", "text:s3cret")
            BQHRConnectionObject.gf_getConnectionString()
            ' The options (twice), the file, then the password asked twice.
            Assert.Equal(5, answers.Shown.Count)
        End Using
        Assert.Equal(path, Reg("Database"))
        Assert.Equal("s3cret", DoDecrypt(Reg("PWD")))
        Assert.Equal(ConnectionState.Open, BQHRConnectionObject.BQHRConnection.State)
    End Sub

    <Fact>
    Public Sub NoDatafileOrNoPasswordAtStartGoesBackToTheDatafileOptions()
        Dim path As String = NewDatafile()
        gf_ExecuteQuery("UPDATE MSysPassword SET Pwd = 's3cret'", BQHRConnectionObject.BQHRConnection)
        Dim junk As String = FreshInstall()
        IO.File.WriteAllText(junk, "not a datafile")
        ' Answer by answer: the options and the junk file, OK on its error, the options and the
        ' real file, a wrong password, then an empty one that goes back to the options, and
        ' finally the sample.
        Using answers As New DialogAnswers("optExisting", "cmdOK", "type:" & junk, "OK", "optExisting", "cmdOK", "type:" & path, "text:wrong", "text:", "optSample", "cmdOK")
            BQHRConnectionObject.gf_getConnectionString()
            ' Index 3 is the error for the junk file, the fourth dialog answered.
            Assert.Contains("not a database", answers.Shown(3))
            Assert.Equal(11, answers.Shown.Count)
        End Using
        Assert.Equal(sample, Reg("Database"))
    End Sub

    <Fact>
    Public Sub FileMenuNewAndOpenShowTheDatafileInTheMainWindow()
        Dim other As String = NewDatafile()
        gf_ExecuteQuery("INSERT INTO Emp (EmployeeID, EmpLName) VALUES ('E1', 'One')", BQHRConnectionObject.BQHRConnection)
        ' Making another datafile leaves the registry and the shared connection on it, so the
        ' window starts there.
        NewDatafile()
        Dim w As frmMain = ShowMain()
        Dim created As String = IO.Path.Combine(IO.Path.GetTempPath(), "hr" & Guid.NewGuid().ToString("N") & ".mdb")
        Using answers As New DialogAnswers("type:" & created, "wizard")
            ' File New: the typed path names the new datafile, and then its wizard is answered.
            ClickTool(w, "kFileNADB")
        End Using
        Assert.Equal(" " & created, w.sbfrmMain.Panels(1).Text)
        Using answers As New DialogAnswers("type:" & other)
            ClickTool(w, "kFileOADB")
        End Using
        Assert.Equal(" " & other, w.sbfrmMain.Panels(1).Text)
        ' After File Open, the shared employee data set holds the opened datafile's one employee.
        Assert.Equal("E1", ds_G_Emp.Tables("Employee").Rows(0)("EmployeeID"))
        ExitMain(w)
    End Sub

    <Fact>
    Public Sub SampleDatafileAtStartSkipsTheLogin()
        FreshInstall()
        Using answers As New DialogAnswers("optSample", "cmdOK")
            BQHRConnectionObject.gf_getConnectionString()
        End Using
        Assert.Equal(sample, Reg("Database"))
        ' The saved password must decrypt to the value expected for the sample datafile.
        Assert.Equal("admin", DoDecrypt(Reg("PWD")))
        ' main skips the login when the datafile it reconnects to is this very path.
        Assert.True(BQHRConnectionObject.clsP_chkRegistry())
        Assert.Equal(sample, BQHRConnectionObject.BQHRDBName.Trim)
    End Sub

    <Fact>
    Public Sub ShippedSampleDatafileHoldsASmallCompany()
        NewDatafile()
        Dim regObj As New clsBQHRRegistry
        regObj.gf_SaveRegSetting("Database", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VelroVioHR_SampleDatafile_2008.mdb"), "")
        ' Closed so that its next use, inside the clsTimeLockCheck constructor, reopens on the
        ' setting just saved.
        BQHRConnectionObject.BQHRConnection.Close()
        Assert.Equal("VelroVio Sample Company", New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection).gs_CoName)
        For Each table As String In {"Emp", "BenefitList", "ReviewSectionList", "JournalEntryTypes", "JournalStatusList"}
            Assert.True(CInt(gf_ExecuteQueryScalar("SELECT COUNT(*) FROM " & table)) >= 3, table)
        Next
        ' One Forms row for each form frmPrintForms lists, in its five categories.
        Dim forms() As Integer = {16, 4, 28, 17, 3}
        For i As Integer = 0 To 4
            ' Categories are numbered from 1, so index i checks CategoryID i + 1; for example,
            ' forms(2) = 28 is checked against CategoryID 3.
            Assert.Equal(CStr(forms(i)), gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Forms WHERE CategoryID = " & i + 1))
        Next
    End Sub

    <Fact>
    Public Sub LoginAgainFromTheFileMenuRefusesAWrongPassword()
        NewDatafile()
        Dim w As frmMain = ShowMain()
        gsCurrentLoggedUser = ""
        ' The unknown user is refused, its message is answered OK, and the login then succeeds as
        ' SUPERVISOR.
        Using answers As New DialogAnswers("type:nobody", "OK", "type:SUPERVISOR")
            ClickTool(w, "kFileLogin")
            Assert.Contains(answers.Shown, Function(s) s.Contains("Invalid UserID or Password"))
        End Using
        Assert.Equal("SUPERVISOR", gsCurrentLoggedUser)
        ExitMain(w)
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPassword()
        NewDatafile()
        ' BQUser -1 is the Access value for True, marking the employee as a program user.
        gf_ExecuteQuery("INSERT INTO Emp (EmployeeID, EmpLName, BQUser) VALUES ('jsmith', 'Smith', -1)", BQHRConnectionObject.BQHRConnection)
        gf_ExecuteQuery("INSERT INTO BQHRSecurity (EmployeeID, ModuleID, Settings) VALUES ('jsmith', 0, '" & gf_doEncrypt("pw1") & "|')", BQHRConnectionObject.BQHRConnection)
        Dim login As New frmPassword
        ' The user ID is found whatever its case; the password must match in case.
        Assert.True(login.gf_validateLogin("JSmith", "pw1"))
        ' The right ID in another case, with the password in upper case, is refused.
        Assert.False(login.gf_validateLogin("JSMITH", "PW1"))
        Assert.False(login.gf_validateLogin("SUPERVISOR", "pw1"))
        Assert.False(login.gf_validateLogin("NOBODY", "SUPERVISOR"))
    End Sub

    <Fact>
    Public Sub RegistryRoundTripReconnectsToTheOpenedDatafile()
        Dim path As String = NewDatafile()
        FreshInstall()
        Using answers As New DialogAnswers("type:" & path)
            Call New clsBQHRCreateNewDB("JET").OpenBQHRDB()
        End Using
        ' After the open, the registry check succeeds, and the name, the connection's data source
        ' and the saved path must all be the chosen file.
        Assert.True(BQHRConnectionObject.clsP_chkRegistry())
        Assert.Equal(path, BQHRConnectionObject.BQHRDBName)
        Assert.Equal(path, BQHRConnectionObject.BQHRConnection.DataSource)
        Assert.Equal(path, BQHRConnectionObject.sBQHRDBPath)
    End Sub

    <Fact>
    Public Sub MoreUsersThanAnEvaluationCopyAllowsAreReset()
        NewDatafile()
        ' A company name makes the evaluation check run, unlike a new datafile that has none.
        gf_ExecuteQuery("INSERT INTO BQHRCompany (CoName) VALUES ('Acme Widgets')", BQHRConnectionObject.BQHRConnection)
        For i As Integer = 1 To 6
            gf_ExecuteQuery("INSERT INTO Emp (EmployeeID, BQUser) VALUES ('U" & i & "', -1)", BQHRConnectionObject.BQHRConnection)
        Next
        Dim lock As New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        Using answers As New DialogAnswers("lblActivateLater")
            Assert.Equal(clsTimeLockCheck.appRegStatus.PRE_EVALUATION_MODE, lock.gf_LicKeyCheckRA())
        End Using
        ' 5 users go with an evaluation copy; main resets all users when more are flagged.
        Assert.True(lock.gi_TotNumOfUsers < lock.gi_AssignedNoOfUsers)
        ' With U6 unflagged and the count read again, 5 < 6 becomes 5 < 5, so the assignment is no
        ' longer over the limit.
        gf_ExecuteQuery("UPDATE Emp SET BQUser = 0 WHERE EmployeeID = 'U6'", BQHRConnectionObject.BQHRConnection)
        lock.getAssignedNoOfUsers()
        Assert.False(lock.gi_TotNumOfUsers < lock.gi_AssignedNoOfUsers)
    End Sub

    <Fact>
    Public Sub SideMenuNavigatorAndAboutWorkInTheMainWindow()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO Emp (EmployeeID, EmpFName, EmpLName, Status, EmpBillRate, EmpCostRate, EmpOTBillRate, EmpOTCostRate) VALUES ('E1', 'Ann', 'One', 'Active', 20, 10, 30, 15)", BQHRConnectionObject.BQHRConnection)
        Dim w As frmMain = ShowMain()
        ' The explorer-bar tool toggles the side bar: the first click hides it, and the second
        ' shows it again.
        ClickTool(w, "kExplorerBar")
        Assert.False(w.SideExpBQHR.Visible)
        ClickTool(w, "kExplorerBar")
        Assert.True(w.DockfrmMain.Visible)
        Using answers As New DialogAnswers()
            ClickControl(frmNavigator.DefInstance.lblEmployee)
        End Using
        ' The employee form opens as a child of the main window.
        Assert.Same(w, frmEmp.DefInstance.MdiParent)
        Assert.True(frmEmp.DefInstance.Visible)
        Using answers As New DialogAnswers("cmdOK")
            ClickTool(w, "kAboutVelroVioHR")
            Assert.StartsWith("About VelroVio HR", answers.Shown(0))
        End Using
        ExitMain(w)
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndTheWindowComesBackWhereItWas()
        NewDatafile()
        Dim w As frmMain = ShowMain()
        ' The bounds are set so the window shown after the exit can be checked against them; the
        ' No below declines the exit and leaves it open.
        w.SetBounds(100, 80, 900, 700)
        Using answers As New DialogAnswers("No")
            ClickTool(w, "kFileExit")
        End Using
        Assert.True(w.Visible)
        ExitMain(w)
        w = ShowMain()
        Assert.Equal({100, 80, 900, 700}, {w.Left, w.Top, w.Width, w.Height})
        ' The menu bar stays the top row.
        For Each bar As Control In w.MainMenuStrip.Parent.Controls
            Assert.True(bar.Top >= w.MainMenuStrip.Top)
        Next
        ExitMain(w)
    End Sub
End Class
