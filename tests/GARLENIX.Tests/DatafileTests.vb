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

End Class
