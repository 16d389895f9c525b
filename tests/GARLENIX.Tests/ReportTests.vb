Imports System.Linq
Imports System.Reflection
Imports GARLENIX
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The Reports menu's chain: fp_openReport sets up the filter, the filter's toolbar runs
''' gp_PrintReport, and the print engine stand-in appends what it was given to CRPE32_LOG.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' Trailing slashes are cut so that replacing this path in Record leaves the separator after
    ''' it, giving the "{bin}/Reports/..." form the expectations use.
    ''' </summary>
    Private Shared ReadOnly bin As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' Each test instance gets its own empty temp file as the log; runLog keeps the value the
    ''' process had, so Dispose can put it back.
    ''' </summary>
    Private ReadOnly log As String = IO.Path.GetTempFileName(), runLog As String = Environment.GetEnvironmentVariable("CRPE32_LOG")
    Private ReadOnly cn As OleDb.OleDbConnection

    Public Sub New()
        NewDatafile()
        cn = BQHRConnectionObject.BQHRConnection
        ' Set in this process's environment before any report runs, so the print engine's lines
        ' land in this test's own log file.
        Environment.SetEnvironmentVariable("CRPE32_LOG", log)
        gb_IsCrystalLibraryLoaded = False   ' the engine as the program finds it at start
        ' SetDefaultValues is a non-public instance method, so it is reached through reflection on
        ' the main window's default instance.
        GetType(frmMain).GetMethod("SetDefaultValues", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmMain.DefInstance, Nothing)
        ' Assigned after SetDefaultValues, so this value stands over whatever that method left in
        ' it.
        gd_DateAsOFF = Date.MinValue
        ' Three employees (E003 inactive), two benefits, and the usage, payroll and journal-type
        ' rows the expected selections and formula strings below are worked from; each usage row
        ' gets a new GUID as its key.
        For Each q As String In {
                "INSERT INTO Emp (EmployeeID, EmpLName, Status) VALUES ('E001', 'Baker', 'Active')",
                "INSERT INTO Emp (EmployeeID, EmpLName, Status) VALUES ('E002', 'Clark', 'Active')",
                "INSERT INTO Emp (EmployeeID, EmpLName, Status) VALUES ('E003', 'Dunn', 'Inactive')",
                "INSERT INTO BenefitList (BenefitName, PeriodUnits, EarnUnits, Period1, EarnRate1, Period2, EarnRate2) VALUES ('Vacation', 3, 1, 12, 1, 0, 0)",
                "INSERT INTO BenefitList (BenefitName, PeriodUnits, EarnUnits, Period1, EarnRate1, Period2, EarnRate2) VALUES ('Sick', 3, 1, 12, 0.5, 0, 0)",
                "INSERT INTO EmpBenefits (EmployeeID, BenefitTypeID, StartDate) VALUES ('E001', 1, #1/1/2024#)",
                "INSERT INTO EmpBenefits (EmployeeID, BenefitTypeID, StartDate) VALUES ('E001', 2, #1/1/2024#)",
                "INSERT INTO EmpBenefits (EmployeeID, BenefitTypeID, StartDate) VALUES ('E002', 1, #1/1/2024#)",
                "INSERT INTO EmpBenefitUsage (EmployeeID, BenefitUsageID, StartDate, TotalDaysOff, BenefitTypeID) VALUES ('E001', '" & Guid.NewGuid().ToString() & "', #3/4/2024#, 2, 1)",
                "INSERT INTO EmpBenefitUsage (EmployeeID, BenefitUsageID, StartDate, TotalDaysOff, BenefitTypeID) VALUES ('E002', '" & Guid.NewGuid().ToString() & "', #5/6/2024#, 1, 1)",
                "INSERT INTO EmpPayroll (EmployeeID, StandardDayHours) VALUES ('E001', 7.5)",
                "INSERT INTO JournalEntryTypes (EntryName) VALUES ('Note')",
                "INSERT INTO JournalEntryTypes (EntryName) VALUES ('Warning')"}
            gf_ExecuteQuery(q, cn)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("CRPE32_LOG", runLog)
        IO.File.Delete(log)
    End Sub

    ''' <summary>The report's filter as the Reports menu opens it, reading its .rpt from the test's folder.</summary>
    Private Shared Function Filter(key As String, file As String) As frmRptFilter
        ' Disposing the default instance makes the next DefInstance read build a new form, so no
        ' option or value from an earlier test carries over.
        frmRptFilter.DefInstance.Dispose()
        Dim f = frmRptFilter.DefInstance
        ' Its Load, which the hidden main window (the filter's MDI parent here) does not raise.
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
        fp_openReport(key)
        ' The program looks for its reports in a Reports folder beside the running exe; the path
        ' is then pointed at the copy in the test output folder.
        Assert.Equal(Application.StartupPath & "\Reports\" & file, f.fs_ReportName)
        f.fs_ReportName = IO.Path.Combine(bin, "Reports", file)
        Return f
    End Function

    Private Shared Sub Click(f As frmRptFilter, key As String)
        ' Invokes the toolbars manager's non-public Click with the tool, as a user's click does;
        ' DoEvents then runs any work the click queued before the test asserts.
        GetType(UltraToolbarsManager).GetMethod("Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TB, {f.TB.Tools(key)})
        Application.DoEvents()
    End Sub

    Private Shared Sub PressEnter(f As frmRptFilter)
        ' Chr(13) is the Enter key, sent to the form's key press handler; the first test shows it
        ' runs the report.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyPressEventArgs(Chr(13))})
    End Sub

    ''' <summary>The engine's record of the report printed last, without its output lines.</summary>
    Private Function Record() As String
        ' Keeps only the report, table, formula and selection lines, in log order, with
        ' placeholders for the connection string and test folder: "table: Emp||" followed by the
        ' connection string becomes "table: Emp||{cn}".
        Return String.Join(vbLf, IO.File.ReadAllLines(log).Where(Function(l) l.StartsWith("report:") OrElse l.StartsWith("table:") OrElse l.StartsWith("formula:") OrElse l.StartsWith("selection:")).Select(Function(l) l.Replace(cn.ConnectionString, "{cn}").Replace(bin, "{bin}")))
    End Function

    <Fact>
    Public Sub EmployeeListSelectsTheChosenDatesEmployeesAndStatus()
        Dim f = Filter("KEmpListByHireDateRpt", "Employee List By Hire Date.rpt")
        f.Opt1FromDate.Checked = True
        f.cmbDate1a.Value = #1/1/2020#
        f.cmbDate1b.Value = #12/31/2021#
        f.Opt1From.Checked = True
        ' Only the From ID is given; the expected selection still runs to 'E003', the highest
        ' seeded ID.
        f.cmb1a.Value = "E001"
        f.ChkActiveClients.Checked = True
        PressEnter(f)
        Assert.Equal("report: {bin}/Reports/Employee List By Hire Date.rpt" & vbLf & "table: Emp||{cn}" & vbLf &
                     "selection:  ({Emp.EmpDateHired} IN  Date(2020,01,01)  TO Date(2021,12,31) ) AND ({Emp.EmployeeID} IN 'E001' TO 'E003') AND (ucase({Emp.Status})='ACTIVE')", Record())
        ' Running the report from Enter leaves the filter open; only Cancel disposes it.
        Assert.False(f.IsDisposed)
        Click(f, "kCancel")
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub AllRecordsSendNoSelection()
        ' With no range option checked, the selection line is left out entirely.
        Click(Filter("KEmpMasterFileRpt", "Employee Master File.rpt"), "kPreview")
        Assert.Equal("report: {bin}/Reports/Employee Master File.rpt" & vbLf & "table: Emp||{cn}", Record())
        ' Preview sends the output to a window, which the log records as an output line that
        ' Record drops.
        Assert.Contains("output: window", IO.File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub EmptyDateRangeIsRefused()
        Dim f = Filter("KEmpReviewListRpt", "Employee Review List.rpt")
        f.Opt1FromDate.Checked = True
        Using answers As New DialogAnswers("OK")
            PressEnter(f)
            ' Each Shown entry is the dialog's title, a colon and its message text; after this
            ' refusal the log must stay empty.
            Assert.Equal({"VelroVio: Please Enter Value In From/To Date Filters"}, answers.Shown)
        End Using
        Assert.Equal("", IO.File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub CompanyInformationIsPreviewedWithoutTheFilter()
        ' The program finds its reports beside the running exe, here the test runner.
        Dim dir = IO.Path.Combine(Application.StartupPath, "Reports"), made = Not IO.Directory.Exists(dir)
        IO.Directory.CreateDirectory(dir)
        IO.File.Copy(IO.Path.Combine(bin, "Reports", "Company Information.rpt"), IO.Path.Combine(dir, "Company Information.rpt"), True)
        Try
            fp_openReport("kCompanyInformationRpt")
        Finally
            ' The folder is removed only if this test made it, so a folder that was already there
            ' keeps its files.
            If made Then IO.Directory.Delete(dir, True)
        End Try
        ' Company Information reads only the BQHRCompany table, and no selection is sent.
        Assert.Equal("report: " & Application.StartupPath & "\Reports\Company Information.rpt" & vbLf & "table: BQHRCompany||{cn}", Record())
    End Sub

    <Fact>
    Public Sub BenefitUsageAsOfSendsTheStringsComputedForThatDateAndALaterReportForToday()
        Dim f = Filter("KEmployeeBenefitUsageAsOf ", "Employee Benefit Usage (As_Of).rpt")
        f.cmbDate1a.Value = #4/1/2024#
        f.Opt2From.Checked = True
        ' E001's vacation usage is expected as 2 days × 7.5 standard hours = 15. Accrued vacation
        ' 22.5 and sick 11.25 are 3 × 7.5 and 3 × 7.5 × 0.5, in step with the two benefits' earn
        ' rates. E002, with no payroll row, is expected at 24.
        Click(f, "kPreview")
        ' E002's usage of 5/6/2024 falls after the date and is not counted.
        Assert.Equal("report: {bin}/Reports/Employee Benefit Usage (As_Of).rpt" & vbLf &
                     "table: Emp||{cn}" & vbLf & "table: EmpBenefits||{cn}" & vbLf & "table: BenefitList||{cn}" & vbLf & "table: EmpBenefitUsage||{cn}" & vbLf &
                     "formula: HR_BENEFITUSAGESTRING=""Vacation;E001=15$$Sick;E001=0$$Vacation;E002=0$$""" & vbLf &
                     "formula: HR_BENEFITACCUREDSTRING=""Vacation;E001=22.5$$Sick;E001=11.25$$Vacation;E002=24$$""" & vbLf &
                     "formula: AsofDate=Date(2024,04,01) " & vbLf &
                     "selection: ({EmpBenefits.EmployeeID} IN 'E002' TO 'E003')", Record())
        ' The log is emptied so the second Record holds only the next report's lines.
        IO.File.WriteAllText(log, "")
        Click(Filter("kEmployeeBenefitUsageRpt", "Employee Benefit Usage.rpt"), "kPreview")
        ' Without an as-of date, E002's later day of usage is counted (8), and the accrued string
        ' is whatever gf_GetEmpBenefitsAccrued gives for today, so the expectation follows the run
        ' date.
        Assert.Contains("formula: HR_BENEFITUSAGESTRING=""Vacation;E001=15$$Sick;E001=0$$Vacation;E002=8$$""" & vbLf &
                        "formula: HR_BENEFITACCUREDSTRING=""" & gf_GetEmpBenefitsAccrued(Today) & """", Record())
    End Sub

    <Fact>
    Public Sub ContactListIsPrintedThroughThePrinterDialog()
        Dim f = Filter("KEmpContactListRpt", "Employee Contact List.rpt")
        Using answers As New DialogAnswers("OK")
            ' Print opens exactly one dialog, the printer dialog, answered OK.
            Click(f, "kPrint")
            Assert.Single(answers.Shown)
        End Using
        Assert.Equal("report: {bin}/Reports/Employee Contact List.rpt" & vbLf & "table: Emp||{cn}" & vbLf & "table: EmpContacts||{cn}", Record())
        Assert.Contains("output: printer, copies 1", IO.File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub PrinterSetupKeepsTheEnginesPrinter()
        Dim main = frmMain.DefInstance
        Using answers As New DialogAnswers("OK")
            ' fp_FilePrintSetup is non-public, so it is invoked through reflection; its setup
            ' dialog is answered OK.
            GetType(frmMain).GetMethod("fp_FilePrintSetup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing)
            Assert.Single(answers.Shown)
        End Using
        ' After setup, the dialog's document is the very same shared printer object.
        Assert.Same(VelroVioPrinter, main.PrtDialog.Document)
    End Sub

    <Theory>
    <InlineData("KEmpReviewHistoryRpt", "Employee Review History.rpt", "Emp EmpReview", 2, "({EmpReview.ReviewType} IN 1 TO 2)")>
    <InlineData("KEmpIncidentsByTypeRpt", "Employee Incident List By Type.rpt", "Emp EmpIncidents", 1, "({EmpIncidents.EmployeeID} IN 'E002' TO 'E003')")>
    <InlineData("KJournalEntryTypesListRpt", "Journal Entry Types List.rpt", "JournalEntryTypes", 1, "({JournalEntryTypes.EntryName} IN 'Warning' TO 'Warning')")>
    <InlineData("KEmpSalaryHistory(Yearly)Rpt", "Employee Salary History (Yearly).rpt", "Emp EmpSalaryHistory", 1, "({Emp.EmployeeID} IN 'E002' TO 'E003')")>
    <InlineData("kEmpPayrollRpt", "Employee Payroll.rpt", "Emp EmpPayroll", 1, "({Emp.EmployeeID} IN 'E002' TO 'E003')")>
    <InlineData("KGraph-EmpReviewComparisonByTitleRpt", "Graph Employee Review Comparison By Title.rpt", "Emp EmpReview", 1, "({Emp.EmployeeID} IN 'E002' TO 'E003')")>
    Public Sub ReportFamiliesSendTheRangeChosen(key As String, file As String, tables As String, range As Integer, selection As String)
        Dim f = Filter(key, file)
        ' Range 1 uses the first From option, and any other value the second.
        Dim opt = If(range = 1, f.Opt1From, f.Opt2From)
        opt.Checked = True
        Click(f, "kPreview")
        ' The table names are split on spaces, each giving one table line in the order given, so
        ' "Emp EmpReview" yields a line for Emp and then one for EmpReview.
        Assert.Equal("report: {bin}/Reports/" & file & vbLf & String.Join(vbLf, tables.Split(" "c).Select(Function(t) "table: " & t & "||{cn}")) & vbLf & "selection: " & selection, Record())
    End Sub

End Class
