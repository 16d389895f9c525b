Imports System.Linq
Imports GARLENIX
Imports Infragistics.Win.UltraWinToolbars

''' <summary>The employee screens (jobs 47-56, 59) through their own handlers, on a temporary datafile.</summary>
Public Class EmployeeTests
    Implements IDisposable

    ''' <summary>Clicks the toolbar tool with this key, as the user does.</summary>
    Private Shared Sub Tool(ByVal parent As Control, ByVal key As String)
        ' Searches depth-first through every child control. The toolbar appears as ToolStrip items
        ' whose Tag holds the Infragistics ToolBase, so the key is matched on that tag, not on the
        ' item's own name.
        For Each c As Control In parent.Controls
            Dim strip = TryCast(c, ToolStrip)
            If strip IsNot Nothing Then
                For Each item As ToolStripItem In strip.Items
                    ' PerformClick raises the item's Click the way a mouse click would, so the
                    ' form's own toolbar handler runs.
                    If TypeOf item.Tag Is ToolBase AndAlso CType(item.Tag, ToolBase).Key = key Then item.PerformClick() : Return
                Next
            End If
            ' Recursing reaches strips nested inside panels and other containers, not only those
            ' placed directly on the form.
            Tool(c, key)
        Next
    End Sub

    ''' <summary>
    ''' Runs on the shared HR connection, the same one the tests hand to the forms, so rows written
    ''' here are what the screens read.
    ''' </summary>
    Private Shared Sub Sql(ByVal text As String)
        gf_ExecuteQuery(text, BQHRConnectionObject.BQHRConnection)
    End Sub

    ''' <summary>A datafile holding employee E1, and the employee table frmMain hands to the screens.</summary>
    Private Shared Function NewDatafileWithE1() As DataTable
        NewDatafile()
        Sql("INSERT INTO Emp (EmployeeID, EmpFName, EmpLName, Status, BQUser) VALUES ('E1', 'Ann', 'Lee', 'Active', 0)")
        ' Rebuilt on the new connection, replacing whatever lock object an earlier test left in
        ' the global.
        BQHRTimeLock = New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        ' The screens read employees through the global ds_G_Emp, so it is refilled here from the
        ' new datafile under the table name "Employee".
        ds_G_Emp = New DataSet
        Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM Emp", BQHRConnectionObject.BQHRConnection)
        da.Fill(ds_G_Emp, "Employee")
        ' The returned table is the one held by ds_G_Emp, so a form given it through setEmpTable
        ' works on the same rows as the global.
        Return ds_G_Emp.Tables("Employee")
    End Function

    Private Shared Function OpenEmp() As frmEmp
        Dim f As frmEmp = frmEmp.DefInstance
        ' The connection is assigned before Show, so it is already in place when the form loads.
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        Return f
    End Function

    ''' <summary>Types into the fields: they reach the row when validated, as when the user leaves them.</summary>
    Private Shared Sub Type(ByVal f As Form, ByVal ParamArray fieldsAndTexts() As Object)
        ' Arguments come in pairs: an even index holds the control and the next index holds its
        ' text. For (txtEmpID, "E7", txtFName, "Ann"), i takes the values 0 and 2.
        For i As Integer = 0 To fieldsAndTexts.Length - 1 Step 2
            CType(fieldsAndTexts(i), Control).Text = CStr(fieldsAndTexts(i + 1))
        Next
        ' ValidateChildren raises the validation events that carry each box's text into the bound
        ' row. Without it, the text stays in the boxes only.
        f.ValidateChildren()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using New DialogAnswers("No", "No", "No", "No")
            ' ToArray takes a snapshot first, because closing a form removes it from OpenForms
            ' while the loop is still walking it. The four "No" answers cover any questions the
            ' closing forms ask.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                f.Close()
                f.Dispose()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub MasterInfoSavesTheNewEmployeeOfAnEmptyDatafile()
        NewDatafileWithE1()
        ' The datafile is emptied only after ds_G_Emp was filled, so the screen opens with no
        ' employee in the datafile while the global table is already set.
        Sql("DELETE FROM Emp")
        Dim f = OpenEmp()
        Type(f, f.txtEmpID, "E7", f.txtFName, "Ann", f.txtLName, "Lee", f.txtEmail, "ann@example.com")
        Tool(f, "kSave")
        ' Joining the columns with || lets one scalar check both the last name and the email.
        Assert.Equal("Lee|ann@example.com", gf_ExecuteQueryScalar("SELECT EmpLName || '|' || EmpEmail FROM Emp WHERE EmployeeID = 'E7'"))
        ' The count is taken on the global employee table that other screens are handed, not on
        ' the datafile.
        Assert.Equal(1, ds_G_Emp.Tables("Employee").Rows.Count)
    End Sub

    <Fact>
    Public Sub DuplicateOrEmptyEmployeeIDIsRefused()
        NewDatafileWithE1()
        Dim f = OpenEmp()
        ' Two OK answers, one for each refusal message the two saves raise.
        Using answers As New DialogAnswers("OK", "OK")
            Tool(f, "kNew")
            Type(f, f.txtEmpID, "E1", f.txtFName, "Bo", f.txtLName, "Ray")
            Tool(f, "kSave")
            ' Cancel drops the refused new row before the second attempt starts.
            Tool(f, "kCancel")
            Tool(f, "kNew")
            Type(f, f.txtEmpID, "", f.txtFName, "Bo", f.txtLName, "Ray")
            Tool(f, "kSave")
            Assert.Contains(answers.Shown, Function(s) s.Contains("Cannot Enter a Duplicate Employee ID"))
            ' An ID left empty was never entered: the new row keeps no ID, which the table refuses.
            Assert.Contains(answers.Shown, Function(s) s.Contains("Employee ID, First Name & Last Name  are required fields"))
        End Using
        ' Only E1 remains, so neither refused row reached the datafile.
        Assert.Equal("1", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Emp"))
    End Sub

    <Fact>
    Public Sub DeletingOnMasterInfoDeletesTheEmployeesContactsAndPayroll()
        NewDatafileWithE1()
        ' E2 keeps the table from being empty after the delete. Only E1 gets a contact and a
        ' payroll row, so those child tables should end up empty.
        Sql("INSERT INTO Emp (EmployeeID, EmpFName, EmpLName, Status, BQUser) VALUES ('E2', 'Bo', 'Ray', 'Active', 0)")
        Sql("INSERT INTO EmpContacts (ContactID, EmployeeID, ContactName) VALUES ('" & Guid.NewGuid().ToString() & "', 'E1', 'Mother')")
        Sql("INSERT INTO EmpPayroll (EmployeeID) VALUES ('E1')")
        Dim f = OpenEmp()
        ' The search text goes into the Infragistics TextBoxTool. fp_FindRow must then succeed, so
        ' the delete acts on E1 and not on some other record.
        CType(f.TB.Tools("kSearch"), TextBoxTool).Text = "E1"
        Assert.True(f.fp_FindRow())
        Using New DialogAnswers("Yes")
            Tool(f, "kDelete")
        End Using
        Assert.Equal("E2", gf_ExecuteQueryScalar("SELECT EmployeeID FROM Emp"))
        ' Adding the two counts checks both child tables at once: a sum of 0 means E1's contact
        ' and payroll rows are both gone.
        Assert.Equal("0", gf_ExecuteQueryScalar("SELECT (SELECT COUNT(*) FROM EmpContacts) + (SELECT COUNT(*) FROM EmpPayroll)"))
    End Sub

    <Fact>
    Public Sub HRUserBeyondTheLicensedCountIsRefusedAndAUserLogsInWithTheIDAsPassword()
        NewDatafileWithE1()
        ' A licence row allowing one user. getTotNumOfUsers re-reads it into the lock object
        ' created for this datafile.
        Sql("INSERT INTO BQLicense (ProductCode, NumofUsers) VALUES ('BQHR08E', '1')")
        BQHRTimeLock.getTotNumOfUsers()
        Dim f = OpenEmp()
        ' OnClick is protected, so it is called through reflection. It raises Click and toggles
        ' the check box the way a user's click does, which CheckBox offers no PerformClick for.
        Dim click = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        click.Invoke(f.chkUser, {EventArgs.Empty})
        Assert.True(f.chkUser.Checked)
        ' Validation carries the checked state into the row before the save.
        f.ValidateChildren()
        Tool(f, "kSave")
        ' One assigned user, so the licensed count of 1 is now reached.
        Assert.Equal(1, BQHRTimeLock.gi_AssignedNoOfUsers)
        ' Makes no password entry: the new user logs in with the employee ID itself.
        Assert.True(New frmPassword().gf_validateLogin("E1", "E1"))

        Tool(f, "kNew")
        Type(f, f.txtEmpID, "E2", f.txtFName, "Bo", f.txtLName, "Ray")
        Using answers As New DialogAnswers("OK")
            ' A second user would exceed the licence. The check box is left unchecked, and the
            ' assigned count stays at 1.
            click.Invoke(f.chkUser, {EventArgs.Empty})
            Assert.Contains(answers.Shown, Function(s) s.Contains("Number of authorized users: 1"))
        End Using
        Assert.False(f.chkUser.Checked)
        Assert.Equal(1, BQHRTimeLock.gi_AssignedNoOfUsers)
    End Sub

    <Fact>
    Public Sub SetPasswordStoresThePasswordTheLoginAccepts()
        NewDatafileWithE1()
        Sql("UPDATE Emp SET BQUser = 1")
        ' E1 is made a user with a security row whose Settings start with the encrypted current
        ' password, "E1".
        Sql("INSERT INTO BQHRSecurity (ModuleID, EmployeeID, Settings) VALUES (0, 'E1', '" & gf_doEncrypt("E1") & "|1|1|')")
        ' The change is made by the supervisor account on E1's behalf.
        gsCurrentLoggedUser = "SUPERVISOR"
        Dim f As frmChangePwd = frmChangePwd.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.sUserID = "SUPERVISOR"
        f.Show()
        f.cmbEmpId.Value = "E1"
        ' The old password matches the stored one, and the new password and its confirmation
        ' agree.
        f.txtOldPwd.Text = "E1" : f.txtPwd.Text = "pw1" : f.txtPwd2.Text = "pw1"
        Using New DialogAnswers("OK")
            Tool(f, "kSave")
        End Using
        Dim login As New frmPassword
        Assert.True(login.gf_validateLogin("E1", "pw1"))
        ' After the change only the new password is accepted. The old one, the ID, is refused.
        Assert.False(login.gf_validateLogin("E1", "E1"))
    End Sub

    <Fact>
    Public Sub ContactsSavesAContactOfTheActiveEmployee()
        Dim emps = NewDatafileWithE1()
        Dim f As frmEmpContacts = frmEmpContacts.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        ' E1 is the only employee in the table, so it is the active employee the contact is saved
        ' under.
        f.setEmpTable = emps
        f.Show()
        Type(f, f.txtContactName, "Mother", f.cmbRelation, "Parent")
        Tool(f, "kSave")
        Assert.Equal("Mother|Parent", gf_ExecuteQueryScalar("SELECT ContactName || '|' || ContactRelation FROM EmpContacts WHERE EmployeeID = 'E1'"))
    End Sub

    <Fact>
    Public Sub PayrollSavesTheActiveEmployeesDeductions()
        Dim emps = NewDatafileWithE1()
        Dim f As frmEmpPayroll = frmEmpPayroll.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.setEmpTable = emps
        f.Show()
        f.txtMedPerc.Text = "5"
        Tool(f, "kSave")
        ' The CAST makes a stored 5 or 5.0 both read back as "5".
        Assert.Equal("5", gf_ExecuteQueryScalar("SELECT CAST(EmpMedPerc AS INTEGER) FROM EmpPayroll WHERE EmployeeID = 'E1'"))
    End Sub

    <Fact>
    Public Sub PictureRemovedBeforeANewEmployeeIsSavedWithIt()
        NewDatafileWithE1()
        ' Gives every employee, here only E1, a non-null picture.
        Sql("UPDATE Emp SET EmpPicture = X'0102'")
        Dim f = OpenEmp()
        ClickControl(f.lblRemovePic)
        Tool(f, "kNew")
        Type(f, f.txtEmpID, "E2", f.txtFName, "Bo", f.txtLName, "Ray")
        Tool(f, "kSave")
        Assert.Equal("2", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Emp"))
        ' No non-null picture is left in either row: E1's removal was saved, and E2 was saved
        ' without one.
        Assert.Equal("0", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Emp WHERE EmpPicture IS NOT NULL"))
    End Sub

    <Fact>
    Public Sub PayrollPensionPercentKeepsTheDecimalPointTyped()
        Dim emps = NewDatafileWithE1()
        Dim f As frmEmpPayroll = frmEmpPayroll.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.setEmpTable = emps
        f.Show()
        f.txtPenPerc.Text = ""
        ' Appending one character at a time passes the box through "5" and "5." as typing does, so
        ' any per-change handling sees the trailing point before the final digit.
        For Each ch As Char In "5.5"
            f.txtPenPerc.AppendText(ch)
        Next
        Tool(f, "kSave")
        Assert.Equal(5.5, CDbl(gf_ExecuteQueryScalar("SELECT EmpPensionPerc FROM EmpPayroll WHERE EmployeeID = 'E1'")))
    End Sub

    <Fact>
    Public Sub ContactsSaveOnTheBlankContactKeepsTheOtherEmployeesContact()
        NewDatafileWithE1()
        Sql("INSERT INTO Emp (EmployeeID, EmpFName, EmpLName, Status, BQUser) VALUES ('E2', 'Bo', 'Ray', 'Active', 0)")
        Dim cmd As New OleDb.OleDbCommand("INSERT INTO EmpContacts (ContactID, EmployeeID, ContactName, isEmergencyContact) VALUES (?, 'E2', 'Dad', 0)", BQHRConnectionObject.BQHRConnection)
        ' The ContactID is bound as a Guid parameter. E2 gets the only existing contact.
        cmd.Parameters.AddWithValue("?", Guid.NewGuid()) : cmd.ExecuteNonQuery()
        Dim emps As New DataTable
        ' Ordering by EmployeeID puts E1 first, which makes E1 the employee the screen opens on.
        Call New OleDb.OleDbDataAdapter("SELECT * FROM Emp ORDER BY EmployeeID", BQHRConnectionObject.BQHRConnection).Fill(emps)
        Dim f As frmEmpContacts = frmEmpContacts.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.setEmpTable = emps
        f.Show()
        ' No answers are queued.
        Using New DialogAnswers()
            ' E1 has no contact, so the screen has started a blank one; Save on it saves nothing.
            Tool(f, "kSave")
            Type(f, f.txtContactName, "Mum")
            Tool(f, "kSave")
        End Using
        ' The ordered subquery fixes the GROUP_CONCAT order. "E1:Mum,E2:Dad" shows that the blank
        ' save added nothing and that E2's contact survived.
        Assert.Equal("E1:Mum,E2:Dad", gf_ExecuteQueryScalar("SELECT GROUP_CONCAT(EmployeeID || ':' || ContactName) FROM (SELECT * FROM EmpContacts ORDER BY EmployeeID)"))
    End Sub

    <Fact>
    Public Sub TerminatedStatusOpensTerminationWhichSavesTheRecord()
        NewDatafileWithE1()
        Dim f = OpenEmp()
        ' Focus goes to the combo first, so the change arrives the way a user's pick does. The
        ' "Yes" answers the prompt the change raises.
        f.cmbStatus.Select()
        Using New DialogAnswers("Yes")
            ' Index 2 is the status that the next assertion reads back as Terminated.
            f.cmbStatus.SelectedIndex = 2
        End Using
        Assert.Equal("Terminated", gf_ExecuteQueryScalar("SELECT Status FROM Emp"))
        ' The status change is what opened the termination screen. The test reaches it through its
        ' default instance.
        Dim t As frmEmpTermination = frmEmpTermination.DefInstance
        Type(t, t.txtReason, "Layoff")
        Tool(t, "kSave")
        Assert.Equal("E1|Layoff", gf_ExecuteQueryScalar("SELECT EmployeeID || '|' || TerminationReason FROM EmpTermination"))
    End Sub

    <Fact>
    Public Sub TerminationScreenTerminatesTheEmployeeOfANewRecord()
        Dim emps = NewDatafileWithE1()
        Dim t As frmEmpTermination = frmEmpTermination.DefInstance
        t.setConnection = BQHRConnectionObject.BQHRConnection
        t.setEmpTable = emps
        t.Show()
        ' The record panel stays disabled until New is clicked.
        Assert.False(t.pnlRecord.Enabled)
        Tool(t, "kNew")
        Type(t, t.txtType, "Voluntary")
        Tool(t, "kSave")
        Assert.Equal("Terminated|Voluntary", gf_ExecuteQueryScalar("SELECT Status || '|' || TerminationType FROM Emp JOIN EmpTermination USING (EmployeeID)"))
        ' The shared in-memory row, E1 at index 0, is updated as well as the datafile.
        Assert.Equal("Terminated", emps.Rows(0)("Status"))
    End Sub

    <Fact>
    Public Sub DocumentTypedInTheAddRowIsSavedByTheSaveClickedWhileTheCursorIsInIt()
        NewDatafileWithE1()
        Dim f = OpenEmp()
        f.TBEmpDetails.SelectedTab = f.TBEmpDetails.Tabs("kDocuments")
        Dim v As DataGridView = f.grdEmpDocuments
        v.Focus()
        For Each type As String In {"Contract", "Review"}
            ' The last row is the grid's add row. BeginEdit(True) opens its cell with the text
            ' selected.
            v.CurrentCell = v.Rows(v.Rows.Count - 1).Cells("DocumentType") : v.BeginEdit(True)
            ' NotifyCurrentCellDirty marks the cell changed while it is still being edited, so
            ' Save is clicked with the cursor still in the cell.
            v.EditingControl.Text = type : v.NotifyCurrentCellDirty(True)
            Tool(f, "kSave")
            ' DoEvents lets pending messages run, such as the commit of the row and the new add
            ' row, before the next document is typed.
            Application.DoEvents()
        Next
        Assert.Equal("2", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM EmpDocuments WHERE EmployeeID = 'E1' AND DocumentType IN ('Contract', 'Review')"))
    End Sub

    <Fact>
    Public Sub SalaryHistoryAddsARowForTheActiveEmployee()
        Dim emps = NewDatafileWithE1()
        Dim f As frmEmpSalaryHistory = frmEmpSalaryHistory.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.setEmpTable = emps
        f.Show()
        Tool(f, "kNew")
        ' Nothing is typed, so the non-null EffectiveDate must come from the new row itself.
        Tool(f, "kSave")
        Assert.Equal("E1", gf_ExecuteQueryScalar("SELECT EmployeeID FROM EmpSalaryHistory WHERE EffectiveDate IS NOT NULL"))
    End Sub

End Class
