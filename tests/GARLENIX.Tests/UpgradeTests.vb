Imports System.Data.OleDb
Imports Microsoft.Win32
Imports GARLENIX

''' <summary>Job 3: the previous version's datafile, registered under BQHR2007, upgraded at start.</summary>
Public Class UpgradeTests

    ''' <summary>
    ''' Deletes the whole key tree (False makes a missing tree no error), then registers only the
    ''' old product with this datafile path and the JET provider, so no registry state from earlier
    ''' tests is seen by the upgrade.
    ''' </summary>
    Private Shared Sub RegisterOld(ByVal path As String)
        Registry.CurrentUser.DeleteSubKeyTree("Software\BRINOMEX", False)
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\BRINOMEX\BQHR2007")
        key.SetValue("Database", path)
        key.SetValue("DataProvider", "JET")
        key.Close()
    End Sub

    <Fact>
    Public Sub UpgradeCopiesTheRowsIntoANewDatafileAndStampsTheVersion()
        ' A fresh folder per test keeps the backup-file pattern checks from seeing files from
        ' other runs.
        Dim dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Dim path As String = IO.Path.Combine(dir, "hr2007.mdb")
        Dim creator As New clsBQHRCreateNewAccessDB(path)
        creator.CreateAccessDB()
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path & ";Jet OLEDB:Database Password=admin")
            cn.Open()
            ' EmpBenefits refers to BenefitTypeID 2, which the later join expects to be "Sick", so
            ' the upgrade must keep the BenefitList IDs rather than renumber them; VersionNum
            ' starts at "1.00" so the stamp to "2.00" is visible.
            For Each sql As String In {"INSERT INTO BQHRCompany (CoName) VALUES ('Old Co')",
                                       "INSERT INTO Miscellaneous (VersionNum) VALUES ('1.00')",
                                       "INSERT INTO Emp (EmployeeID, EmpLName, BQUser) VALUES ('O1', 'Oldie', 0)",
                                       "INSERT INTO BenefitList (BenefitName) VALUES ('Vacation')",
                                       "INSERT INTO BenefitList (BenefitName) VALUES ('Sick')",
                                       "INSERT INTO EmpBenefits (EmployeeID, BenefitTypeID) VALUES ('O1', 2)",
                                       "INSERT INTO EmpReview (ReviewID, EmployeeID, ReviewType) VALUES ('" & Guid.NewGuid().ToString() & "', 'O1', 1)"}
                Call New OleDbCommand(sql, cn).ExecuteNonQuery()
            Next
        End Using
        RegisterOld(path)

        Dim result As clsUpgradeDataFile.ImportErrors
        ' The queued "Yes" answers the prompt the upgrade shows before it starts.
        Using answers As New DialogAnswers("Yes")
            ' The year 2008 and version "2.00" are what the asserts look for in the backup file
            ' name and in Miscellaneous.VersionNum.
            result = New clsUpgradeDataFile(2008, "2.00").UpgradeToNewDataFile()
        End Using

        Assert.Equal(clsUpgradeDataFile.ImportErrors.Sucess, result)
        ' The new registry setting holds the same path as the old file: the upgraded datafile
        ' takes the old path and the original survives only as the backup beside it.
        Assert.Equal(path, New clsBQHRRegistry().gf_GetRegSetting("Database", ""))
        Assert.Equal("Old Co", Scalar("SELECT CoName FROM BQHRCompany"))
        Assert.Equal("Oldie", Scalar("SELECT EmpLName FROM Emp WHERE EmployeeID = 'O1'"))
        Assert.Equal("Sick", Scalar("SELECT BenefitName FROM BenefitList INNER JOIN EmpBenefits ON BenefitList.BenefitTypeID = EmpBenefits.BenefitTypeID"))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM EmpReview")))
        Assert.Equal("2.00", Scalar("SELECT VersionNum FROM Miscellaneous"))
        ' The backup name is the old file name, a varying middle part, and a suffix naming the new
        ' year; exactly one must exist.
        Assert.Single(IO.Directory.GetFiles(dir, "hr2007.mdb_*_BackUp_By_BQHR2008.mdb"))
    End Sub

    <Fact>
    Public Sub AMissingOldDatafileIsReportedAndNothingIsCreated()
        ' This path is never created, so the registered datafile does not exist.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")
        RegisterOld(path)
        Dim result As clsUpgradeDataFile.ImportErrors
        Using answers As New DialogAnswers("Yes")
            result = New clsUpgradeDataFile(2008, "2.00").UpgradeToNewDataFile()
        End Using
        Assert.Equal(clsUpgradeDataFile.ImportErrors.FileDoesNotExist, result)
        ' Nothing is created on failure: no file appears at the path and no key is written for the
        ' new product.
        Assert.False(IO.File.Exists(path))
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\BRINOMEX\GARLENIX"))
    End Sub

    <Fact>
    Public Sub AFailedUpgradeLeavesTheOldDatafileAtItsPath()
        Dim dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Dim path As String = IO.Path.Combine(dir, "hr2007.mdb")
        Dim creator As New clsBQHRCreateNewAccessDB(path)
        creator.CreateAccessDB()
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path & ";Jet OLEDB:Database Password=admin")
            cn.Open()
            Call New OleDbCommand("INSERT INTO Emp (EmployeeID, EmpLName, BQUser) VALUES ('O1', 'Oldie', 0)", cn).ExecuteNonQuery()
            ' The user had given the datafile a password of their own.
            Call New OleDbCommand("UPDATE MSysPassword SET Pwd = 's3cret'", cn).ExecuteNonQuery()
        End Using
        RegisterOld(path)
        Dim result As clsUpgradeDataFile.ImportErrors
        Using answers As New DialogAnswers("Yes")
            result = New clsUpgradeDataFile(2008, "2.00").UpgradeToNewDataFile()
        End Using
        ' A datafile whose password differs from the expected one is reported as
        ' InvalidDataFilePassword before any backup is made.
        Assert.Equal(clsUpgradeDataFile.ImportErrors.InvalidDataFilePassword, result)
        Assert.Empty(IO.Directory.GetFiles(dir, "hr2007.mdb_*_BackUp_By_BQHR2008.mdb"))
        ' The old file stays at its path, still opens with the user's own password and still holds
        ' its row.
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path & ";Jet OLEDB:Database Password=s3cret")
            cn.Open()
            Assert.Equal("Oldie", New OleDbCommand("SELECT EmpLName FROM Emp WHERE EmployeeID = 'O1'", cn).ExecuteScalar())
        End Using
    End Sub

End Class
