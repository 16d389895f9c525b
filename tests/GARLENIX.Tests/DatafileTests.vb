Imports System.Data.OleDb
Imports Microsoft.Win32
Imports GARLENIX

''' <summary>The datafile on the OleDb stand-in, through the program's creation, connection and query code.</summary>
Public Class DatafileTests

    <Fact>
    Public Sub NewDatafileHasEveryTable()
        NewDatafile()
        For Each table As String In {"BQHRCompany", "BenefitList", "Emp", "EmpBenefits", "EmpBenefitUsage", "EmpContacts", "EmpGroup",
                                     "EmpGroupDetail", "EmpIncidents", "EmpPayroll", "EmpReview", "EmpReviewDetails", "EmpSalaryHistory",
                                     "Journal", "JournalEntryTypes", "JournalStatusList", "ReviewSectionList", "BQHRSettings", "BQLicense",
                                     "Miscellaneous", "BQHRSecurity", "UserTable", "EmpTermination", "EmpDocuments", "Forms", "Prefrences"}
            Assert.Equal("0", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM " & table & " WHERE 1=0"))
        Next
    End Sub

    <Fact>
    Public Sub MissingFileAndWrongPasswordGiveJetErrorCodes()
        Dim path As String = NewDatafile()
        Dim reg As New clsBQHRRegistry
        reg.gf_SaveRegSetting("PWD", gf_doEncrypt("wrong"), "")
        Dim ex = Assert.Throws(Of OleDbException)(Function() BQHRConnectionObject.BQHRConnection)
        Assert.Equal(&H80040E4D, ex.ErrorCode)
        Assert.Equal("Not a valid password.", ex.Message)

        Dim missing As String = path & ".gone.mdb"
        reg.gf_SaveRegSetting("Database", missing, "")
        ex = Assert.Throws(Of OleDbException)(Function() BQHRConnectionObject.BQHRConnection)
        Assert.Equal(&H80004005, ex.ErrorCode)
        Assert.False(IO.File.Exists(missing))
    End Sub

    <Fact>
    Public Sub LoginFindsTheUserWhateverTheCaseOfTheID()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO Emp (EmployeeID, EmpLName) VALUES ('jsmith', 'Smith')", BQHRConnectionObject.BQHRConnection)
        gf_ExecuteQuery("INSERT INTO BQHRSecurity (EmployeeID, ModuleID, Settings) VALUES ('jsmith', 0, '" & gf_doEncrypt("pw1") & "|')", BQHRConnectionObject.BQHRConnection)
        Dim login As New frmPassword
        Assert.True(login.gf_validateLogin("JSmith", "pw1"))
        Assert.False(login.gf_validateLogin("JSMITH", "PW1"))
    End Sub

    <Fact>
    Public Sub DeletingAnEmployeeDeletesItsRows()
        NewDatafile()
        Dim cn As OleDbConnection = BQHRConnectionObject.BQHRConnection
        gf_ExecuteQuery("INSERT INTO Emp (EmployeeID, EmpLName) VALUES ('E1', 'One')", cn)
        gf_ExecuteQuery("INSERT INTO EmpContacts (ContactID, EmployeeID, ContactName) VALUES ('" & Guid.NewGuid().ToString() & "', 'E1', 'Mother')", cn)
        gf_ExecuteQuery("INSERT INTO EmpPayroll (EmployeeID) VALUES ('E1')", cn)
        Assert.Equal(1, gf_ExecuteQuery("DELETE FROM Emp WHERE EmployeeID = 'e1'", cn))
        Assert.Equal("0", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM EmpContacts"))
        Assert.Equal("0", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM EmpPayroll"))
    End Sub

    <Fact>
    Public Sub DesignerAdapterSavesOnlyTheRowItRead()
        NewDatafile()
        Dim cn As OleDbConnection = BQHRConnectionObject.BQHRConnection
        gf_ExecuteQuery("INSERT INTO Emp (EmployeeID) VALUES ('E1')", cn)
        Dim form As New frmEmp
        Dim da As OleDbDataAdapter = form.daEmpContact
        For Each cmd As OleDbCommand In {da.SelectCommand, da.InsertCommand, da.UpdateCommand, da.DeleteCommand}
            cmd.Connection = cn
        Next
        Dim ds As New DataSet
        da.Fill(ds, "EmployeeContact")
        Dim t As DataTable = ds.Tables("EmployeeContact")
        t.Rows.Add(Nothing, "Springfield", Nothing, Nothing, Nothing, Guid.NewGuid(), "Mother", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "E1", 0, New Date(2008, 5, 1))
        Assert.Equal(1, da.Update(t))
        t.Rows(0)("ContactName") = "Father"
        Assert.Equal(1, da.Update(t))
        Assert.Equal("Father", gf_ExecuteQueryScalar("SELECT ContactName FROM EmpContacts"))

        gf_ExecuteQuery("UPDATE EmpContacts SET ContactCity = 'Shelbyville'", cn)
        t.Rows(0)("ContactName") = "Uncle"
        Assert.Throws(Of DBConcurrencyException)(Function() da.Update(t))
        Assert.Equal("Father", gf_ExecuteQueryScalar("SELECT ContactName FROM EmpContacts"))
        form.Dispose()
    End Sub

    <Fact>
    Public Sub DateLiteralsSelectTheDay()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO Emp (EmployeeID, EmpDateHired) VALUES ('E1', #3/7/2008#)", BQHRConnectionObject.BQHRConnection)
        gf_ExecuteQuery("INSERT INTO Emp (EmployeeID, EmpDateHired) VALUES ('E2', #12/31/2009#)", BQHRConnectionObject.BQHRConnection)
        Assert.Equal("E1", gf_ExecuteQueryScalar("SELECT EmployeeID FROM Emp WHERE EmpDateHired BETWEEN #1/1/2008# AND #3/7/2008#"))
        Assert.Equal("2", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Emp WHERE UCASE(EmployeeID) LIKE 'E%'"))
    End Sub

End Class
