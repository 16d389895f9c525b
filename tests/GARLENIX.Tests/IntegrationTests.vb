Imports System.Data.OleDb
Imports BQToBQHRIntegration
Imports GARLENIX

''' <summary>Part 002: employees and sick/vacation hours taken from the sister payroll datafile.</summary>
Public Class IntegrationTests

    ''' <summary>
    ''' A sister datafile made from stubs/BQ90/BQ90.sql and named by BQ90_DATAFILE: E100, E200 and the
    ''' terminated E300, posted sick and vacation time in March 2008, one unposted entry, one in June.
    ''' </summary>
    Public Shared Function NewSisterDatafile() As OleDbConnection
        ' Climbs from the output directory toward the root until a directory holding the stub
        ' script is found. Each pass strips a trailing "/" and takes the parent.
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(dir, "stubs/BQ90/BQ90.sql"))
            dir = IO.Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        ' A fresh .mdb path per call. The "N" format gives 32 hex digits with no hyphens.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "bq" & Guid.NewGuid().ToString("N") & ".mdb")
        Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path)
        Dim catalog As New ADOX.Catalog
        ' ADOX creates the empty Jet database file before the connection can open it.
        catalog.Create(cn.ConnectionString)
        cn.Open()
        ' Only lines beginning with CREATE are run, so each table definition must sit on one line
        ' of the script.
        For Each line As String In IO.File.ReadAllLines(IO.Path.Combine(dir, "stubs/BQ90/BQ90.sql"))
            If line.StartsWith("CREATE") Then Exec(cn, line)
        Next
        ' The values bind to the ? marks by position. StandardHours is fixed at 40 and EmpMemo is
        ' empty.
        Dim emp As String = "INSERT INTO Employee (EmployeeID, EmpFName, EmpLName, EmpCity, Status, EPSalary, StandardHours, EmpContact, EmpMemo) VALUES (?, ?, ?, ?, ?, ?, 40, ?, '')"
        Exec(cn, emp, "E100", "Ann", "Payroll", "Boston", "Active", 52000D, "Bob Payroll")
        Exec(cn, emp, "E200", "Ben", "Newman", "Denver", "Active", 48000D, "Cora Newman")
        Exec(cn, emp, "E300", "Cy", "Gone", "Austin", "Terminated", 30000D, "")
        ' TEPosted -1 is Jet's True and 0 is False. The rows are: E100 sick 4h on 3/3, vacation
        ' 12h on 3/10, unposted 8h on 3/12, vacation 8h on 6/2; E200 sick 16h on 3/20 and vacation
        ' 8h on 4/1.
        Dim te As String = "INSERT INTO TimeEntry (TEID, EmployeeID, ActivityID, TEDate, aHours, TEDescription, TEPosted) VALUES (?, ?, ?, ?, ?, ?, ?)"
        Exec(cn, te, Guid.NewGuid(), "E100", "GEN:SICK", #3/3/2008#, 4.0, "flu", -1)
        Exec(cn, te, Guid.NewGuid(), "E100", "GEN:VAC", #3/10/2008#, 12.0, "beach", -1)
        Exec(cn, te, Guid.NewGuid(), "E100", "GEN:VAC", #3/12/2008#, 8.0, "not posted", 0)
        Exec(cn, te, Guid.NewGuid(), "E100", "GEN:VAC", #6/2/2008#, 8.0, "june", -1)
        Exec(cn, te, Guid.NewGuid(), "E200", "GEN:SICK", #3/20/2008#, 16.0, "cold", -1)
        Exec(cn, te, Guid.NewGuid(), "E200", "GEN:VAC", #4/1/2008#, 8.0, "trip", -1)
        ' Set only after every row is in place. The open connection is returned for the caller to
        ' dispose.
        Environment.SetEnvironmentVariable("BQ90_DATAFILE", path)
        Return cn
    End Function

    ''' <summary>A new HR datafile holding E100 as "Annie" and the Vacation (1) and Sick (2) benefits.</summary>
    Private Shared Function HrAndSister() As OleDbConnection
        NewDatafile()
        Dim hr As OleDbConnection = BQHRConnectionObject.BQHRConnection
        ' E100 is held here as Annie from Salem, unlike the sister's Ann from Boston, so whether
        ' it was overwritten shows in its name and city.
        Exec(hr, "INSERT INTO Emp (EmployeeID, EmpFName, EmpCity, Status, BQUser) VALUES ('E100', 'Annie', 'Salem', 'Active', 0)")
        Exec(hr, "INSERT INTO BenefitList (BenefitName, BenefitType, IsInActive) VALUES ('Vacation', '1', 0)")
        Exec(hr, "INSERT INTO BenefitList (BenefitName, BenefitType, IsInActive) VALUES ('Sick', '2', 0)")
        ' The HR datafile is created first. The sister is made afterwards, and its connection is
        ' what the caller's Using disposes.
        Return NewSisterDatafile()
    End Function

    Private Shared Sub Exec(ByVal cn As OleDbConnection, ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cmd As New OleDbCommand(sql, cn)
        For Each v As Object In values
            ' OleDb ignores parameter names and binds values in the order of the ? marks, so
            ' values must follow the column order.
            cmd.Parameters.AddWithValue("?", v)
        Next
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>What the user picks in frmGetFromBQ before its OK is clicked.</summary>
    Private Shared Sub Pick(ByVal fromDate As Date, ByVal toDate As Date, ByVal kind As Windows.Forms.RadioButton)
        ' Values are set on the default instance, where the import reads them when it is
        ' constructed.
        Dim f As frmGetFromBQ = frmGetFromBQ.DefInstance
        f.dtStart.Value = fromDate
        f.dtEnd.Value = toDate
        kind.Checked = True
    End Sub

    <Fact>
    Public Sub EmployeesComeFromTheSisterDatafileTheConnectionDllFinds()
        Using bq As OleDbConnection = HrAndSister()
            ' Builds gs_BQConnectString, which is then opened as the sister connection.
            gp_getBQDBParams()
            Using connBQ As New OleDbConnection(gs_BQConnectString), answers As New DialogAnswers("Yes")
                connBQ.Open()
                ' The import runs inside the constructor. The "Yes" answer replaces the existing
                ' E100.
                Dim import As New clsGetBQToBQHREmployees(BQHRConnectionObject.BQHRConnection, connBQ)
                Assert.Contains(answers.Shown, Function(s) s.Contains("""E100"" is already present"))
            End Using
            ' E100 now reads Ann instead of Annie. The next checks follow E200's city, salary and
            ' contact, and the terminated E300 into their HR tables.
            Assert.Equal("Ann", Scalar("SELECT EmpFName FROM Emp WHERE EmployeeID = 'E100'"))
            Assert.Equal("Denver", Scalar("SELECT EmpCity FROM Emp WHERE EmployeeID = 'E200'"))
            Assert.Equal(48000D, CDec(Scalar("SELECT EPSalary FROM EmpPayroll WHERE EmployeeID = 'E200'")))
            Assert.Equal("Cora Newman", Scalar("SELECT ContactName FROM EmpContacts WHERE EmployeeID = 'E200'"))
            Assert.Equal("E300", Scalar("SELECT EmployeeID FROM EmpTermination"))
        End Using
    End Sub

    <Fact>
    Public Sub AnExistingEmployeeIsKeptWhenTheUserSaysNo()
        Using bq As OleDbConnection = HrAndSister()
            Using answers As New DialogAnswers("No")
                Dim import As New clsGetBQToBQHREmployees(BQHRConnectionObject.BQHRConnection, bq)
            End Using
            Assert.Equal("Annie", Scalar("SELECT EmpFName FROM Emp WHERE EmployeeID = 'E100'"))
            Assert.Equal("Ben", Scalar("SELECT EmpFName FROM Emp WHERE EmployeeID = 'E200'"))
            ' Even after No, E100's salary of 52000 is brought in, since E100 had no HR payroll
            ' row.
            Assert.Equal(52000D, CDec(Scalar("SELECT EPSalary FROM EmpPayroll WHERE EmployeeID = 'E100'")))
        End Using
    End Sub

    <Fact>
    Public Sub AnEmployeeWithoutStatusIsTransferredAndNoKeepsTheExistingPayroll()
        Using bq As OleDbConnection = HrAndSister()
            Exec(bq, "INSERT INTO Employee (EmployeeID, EmpFName, Status, EPSalary, StandardHours, EmpMemo) VALUES ('E400', 'Dee', NULL, 1, 40, '')")
            ' With a payroll row already present, the No keeps its 1000.
            Exec(BQHRConnectionObject.BQHRConnection, "INSERT INTO EmpPayroll (EmployeeID, EPSalary) VALUES ('E100', 1000)")
            Using answers As New DialogAnswers("No")
                Dim import As New clsGetBQToBQHREmployees(BQHRConnectionObject.BQHRConnection, bq)
            End Using
            Assert.Equal("Dee", Scalar("SELECT EmpFName FROM Emp WHERE EmployeeID = 'E400'"))
            Assert.Equal(1000D, CDec(Scalar("SELECT EPSalary FROM EmpPayroll WHERE EmployeeID = 'E100'")))
        End Using
    End Sub

    <Fact>
    Public Sub AnIdWithAnApostropheGetsItsHours()
        Using bq As OleDbConnection = HrAndSister()
            ' The quote is doubled inside the SQL literal. The parameterized insert below passes
            ' the raw O'NEIL.
            Exec(BQHRConnectionObject.BQHRConnection, "INSERT INTO Emp (EmployeeID, Status, BQUser) VALUES ('O''NEIL', 'Active', 0)")
            Exec(bq, "INSERT INTO Employee (EmployeeID, EmpFName, Status, EPSalary, StandardHours, EmpMemo) VALUES ('O''NEIL', 'Oz', 'Active', 1, 40, '')")
            Exec(bq, "INSERT INTO TimeEntry (TEID, EmployeeID, ActivityID, TEDate, aHours, TEDescription, TEPosted) VALUES (?, ?, ?, ?, ?, ?, ?)", Guid.NewGuid(), "O'NEIL", "GEN:VAC", #3/5/2008#, 8.0, "ski", -1)
            Pick(#3/1/2008#, #3/31/2008#, frmGetFromBQ.DefInstance.optBoth)
            Using answers As New DialogAnswers("OK")
                ' The third argument limits the import to that one employee.
                Dim import As New clsGetSickVacfromBQ(BQHRConnectionObject.BQHRConnection, bq, "O'NEIL")
            End Using
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM EmpBenefitUsage WHERE EmployeeID = 'O''NEIL'")))
        End Using
    End Sub

    <Fact>
    Public Sub PostedHoursOfTheChosenEmployeeBecomeDaysOfUsage()
        Using bq As OleDbConnection = HrAndSister()
            ' The range holds both its end days.
            Pick(#3/3/2008#, #3/10/2008#, frmGetFromBQ.DefInstance.optBoth)
            Dim import As clsGetSickVacfromBQ
            Using answers As New DialogAnswers("OK")
                import = New clsGetSickVacfromBQ(BQHRConnectionObject.BQHRConnection, bq, "E100")
            End Using
            Assert.Equal(clsGetSickVacfromBQ.EmployeeIDExist.YES, import.DoesEmpExist)
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM EmpBenefitUsage")))
            Assert.Equal(0.5, CDbl(Scalar("SELECT TotalDaysOff FROM EmpBenefitUsage WHERE BenefitTypeID = 2 AND Description = 'flu'")))
            Assert.Equal(1.5, CDbl(Scalar("SELECT TotalDaysOff FROM EmpBenefitUsage WHERE BenefitTypeID = 1 AND StartDate = #3/10/2008#")))
        End Using
    End Sub

    <Fact>
    Public Sub VacationOnlyLeavesTheSickHours()
        Using bq As OleDbConnection = HrAndSister()
            ' E200 is added to HR. With no employee argument, every employee is imported.
            Exec(BQHRConnectionObject.BQHRConnection, "INSERT INTO Emp (EmployeeID, Status, BQUser) VALUES ('E200', 'Active', 0)")
            ' Over 3/1 to 4/30, vacation only: E100's posted 3/10 entry and E200's 4/1 entry make
            ' 2 rows. The sick entries are left behind.
            Pick(#3/1/2008#, #4/30/2008#, frmGetFromBQ.DefInstance.optVac)
            Using answers As New DialogAnswers("OK")
                Dim import As New clsGetSickVacfromBQ(BQHRConnectionObject.BQHRConnection, bq)
            End Using
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM EmpBenefitUsage WHERE BenefitTypeID = 1")))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM EmpBenefitUsage WHERE BenefitTypeID <> 1")))
        End Using
    End Sub

End Class
