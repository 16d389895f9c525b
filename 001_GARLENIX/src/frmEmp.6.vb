' Links the employee grid to companion forms, the benefits as-of date, the documents grid and the
' user access table. Double-clicking the contact or benefits grid passes the shared connection and
' the Employee table of ds_G_Emp to a single-instance form. It then puts the active EmployeeID
' into that form's kSearch box and calls its fp_FindRow. A status change in cmbStatus is compared
' with the stored row at empCrcyMannager.Position, and the result either removes termination
' records or opens the termination form. The BQUser flag adds or drops a ModuleID 0 row in
' BQHRSecurity, and chkUser keeps a running count of assigned users against the licensed total.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.Common
Imports GARLENIX.clsBQHRDataset
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class frmEmp
	Inherits System.Windows.Forms.Form


#Region " Form Level Variables "

#End Region

    ''' <summary>
    ''' Exits when no employee is active or its ID is DBNull, so the other form is never searched
    ''' with an empty key. The connection and table are set before Show, and fp_FindRow is called
    ''' only after kSearch holds the ID.
    ''' </summary>
    Private Sub grdEmpContact_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmpContact.DoubleClick

        If grdEmployee.ActiveRow Is Nothing OrElse grdEmployee.ActiveRow.Cells("EmployeeID").Value Is DBNull.Value Then Exit Sub
        frmEmpContacts.DefInstance.setConnection = BQHRConnectionObject.BQHRConnection
        frmEmpContacts.DefInstance.setEmpTable = ds_G_Emp.Tables("Employee")
        frmEmpContacts.DefInstance.MdiParent() = Me.MdiParent
        frmEmpContacts.DefInstance.Show()
        Dim x As TextBoxTool = frmEmpContacts.DefInstance.TB.Tools.Item("kSearch")
        x.Text = grdEmployee.ActiveRow.Cells("EmployeeID").Value
        frmEmpContacts.DefInstance.fp_FindRow()

    End Sub

    ''' <summary>
    ''' Follows the same steps as the contacts double-click but targets the benefit usage form. The
    ''' ID comes from the employee grid's active row, not from the grid that was clicked.
    ''' </summary>
    Private Sub grdEmpBenifits_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmpBenifits.DoubleClick

        If grdEmployee.ActiveRow Is Nothing OrElse grdEmployee.ActiveRow.Cells("EmployeeID").Value Is DBNull.Value Then Exit Sub
        frmEmpBenefitUsage.DefInstance.setConnection = BQHRConnectionObject.BQHRConnection
        frmEmpBenefitUsage.DefInstance.setEmpTable = ds_G_Emp.Tables("Employee")
        frmEmpBenefitUsage.DefInstance.MdiParent() = Me.MdiParent
        frmEmpBenefitUsage.DefInstance.Show()
        Dim x As TextBoxTool = frmEmpBenefitUsage.DefInstance.TB.Tools.Item("kSearch")
        x.Text = grdEmployee.ActiveRow.Cells("EmployeeID").Value
        frmEmpBenefitUsage.DefInstance.fp_FindRow()

    End Sub

    ''' <summary>
    ''' Reloads the data set for the new date through fp_FillDataSet(True), then refreshes the
    ''' benefit detail. The ID is read after the reload, so it belongs to whichever row is active
    ''' once the fill ends. With no active row the detail is left as it was.
    ''' </summary>
    Private Sub cmbDateAsOf_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDateAsOf.ValueChanged
        fp_FillDataSet(True)
        If Not grdEmployee.ActiveRow Is Nothing Then
            Dim sEmpID As String
            sEmpID = grdEmployee.ActiveRow.Cells("EmployeeID").Value
            fp_getEmpBenifitDetail(sEmpID)
        End If
    End Sub

    Private Sub TBEmpDetails_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles TBEmpDetails.SelectedTabChanged
        ' The as-of date picker and its label are visible only while the Benefits tab is selected,
        ' because the date drives only the benefit detail.
        If TBEmpDetails.ActiveTab.Index = TBEmpDetails.Tabs.IndexOf("kBenefits") Then
            lblBenefitsAsOf.Visible = True
            cmbDateAsOf.Visible = True
        Else
            lblBenefitsAsOf.Visible = False
            cmbDateAsOf.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs once for each row the adapter is about to send. A row with a blank or DBNull EmployeeID
    ''' is skipped rather than written, and the pending edit in the currency manager is cancelled
    ''' after the message.
    ''' </summary>
    Private Sub daEmp_RowUpdating(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbRowUpdatingEventArgs) Handles daEmp.RowUpdating
        If dsEmp.HasChanges(DataRowState.Deleted) = False Then ' when deleting the row the e.row.item("EmployeeId" is not accessable. so need to check if row is deleted. record one is deleted this event gets a null value for e.row.item
            ' DBNull gives an empty string through ToString, so the first test already catches it.
            ' Or evaluates both sides regardless.
            If e.Row.Item("EmployeeID").ToString.Trim = "" Or e.Row.Item("EmployeeID") Is DBNull.Value Then
                MessageBox.Show("Employee ID cannot be Null", "VelroVio HR", MessageBoxButtons.OK)
                e.Status = UpdateStatus.SkipCurrentRow
                empCrcyMannager.CancelCurrentEdit()
            End If
        End If
    End Sub

    Private Sub txtMI_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMI.Enter
        ' Option Strict Off lets the string "1" convert to the integer length, so the middle
        ' initial is limited to one character each time the box gains focus.
        txtMI.MaxLength = "1"
    End Sub

    Private Sub txtMI_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMI.Leave
    End Sub

    Private Sub txtMI_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMI.Validating
        ' The call on sender is late bound. The typed initial is upper-cased before the value is
        ' accepted.
        sender.text = sender.text.toupper
    End Sub


    Private Sub txtSlt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSlt.Enter
        ' The same string-to-integer conversion limits this box to four characters.
        txtSlt.MaxLength = "4"
    End Sub

    ''' <summary>
    ''' Keeps the ModuleID 0 row in BQHRSecurity in step with the BQUser flag. An existing row is
    ''' deleted when the flag is False, and a missing row is inserted when it is True. Both other
    ''' combinations change nothing. Single quotes in the ID are doubled before the ID is placed in
    ''' the SQL text.
    ''' </summary>
    Private Sub fp_setAuthenticateduser(ByVal sEmpID As String, ByVal BQUser As Boolean)
        Dim dtSecurity As DataTable = New DataTable
        Dim dsSecurity As clsBQHRDataset = New clsBQHRDataset
        Dim sSql As String
        Dim i As Integer
        sSql = "Select * from BQHRSecurity where EmployeeID='" & Replace(sEmpID, "'", "''") & "' AND ModuleID=0;"
        dtSecurity = dsSecurity.gf_genericQueryExecute(sSql)
        ' A row count is never negative, so the ElseIf branch covers every case the first branch
        ' does not.
        i = dtSecurity.Rows.Count
        If i > 0 Then
            If BQUser = False Then
                sSql = "Delete from BQHRSecurity where EmployeeID='" & Replace(sEmpID, "'", "''") & "' AND ModuleID=0;"
                dsSecurity.gf_GenericNonQueryExecute(sSql)
            End If
        ElseIf i = 0 Then
            If BQUser = True Then
                Dim sPwd As String = "|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|"
                ' The stored Settings value starts with DoEncrypt of the employee ID, followed by
                ' the fixed suffix. Quotes in the combined value are doubled like the ID.
                sPwd = DoEncrypt(sEmpID) & sPwd
                sSql = "Insert INTO BQHRSecurity (ModuleID,EmployeeID,Settings) Values (0,'" & Replace(sEmpID, "'", "''") & "','" + Replace(sPwd, "'", "''") + "');"
                dsSecurity.gf_GenericNonQueryExecute(sSql)
            Else
                If chkUser.Checked Then
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' An exception on one row is shown to the user and the loop goes on with the next row.
    ''' A DBNull BQUser value cannot convert to Boolean and throws here.
    ''' </summary>
    Private Sub BQHRUserSetPwd(ByVal BQHRUserRow As DataTable)
        ' GetChanges gives Nothing when no Employee row has changes of that kind.
        If BQHRUserRow Is Nothing Then Exit Sub
        ' Each row's EmployeeID and BQUser items are Objects. Under Option Strict Off they convert
        ' implicitly to the String and Boolean parameters.
        For i As Integer = 0 To BQHRUserRow.Rows.Count - 1
            Try
                fp_setAuthenticateduser(BQHRUserRow.Rows(i).Item("EmployeeID"), BQHRUserRow.Rows(i).Item("BQUser"))
            Catch ex As Exception
                MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
        Next i
    End Sub

    ''' <summary>
    ''' Opens a second connection from gs_BQConnectString and builds the integration object with
    ''' both connections. It then reloads Employee and EmployeeContact, rebuilds the manager combo
    ''' and copies dsEmp into ds_G_Emp. The Boolean result of gp_getBQDBParams is ignored, and only
    ''' the connection string is checked afterwards.
    ''' </summary>
    Private Sub lblGetEmployees_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGetEmployees.Click
        Dim connBQ As New OleDbConnection
        If gp_getBQDBParams() Then
        End If
        If gs_BQConnectString Is Nothing OrElse gs_BQConnectString.Trim = "" Then
            MessageBox.Show(Me, "No VelroVio Datafile found, please run the VelroVio application!", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            Exit Sub
        End If

        With connBQ
            .ConnectionString = gs_BQConnectString
            ' Open is outside any Try, so a failure here ends the handler before any table is
            ' reloaded.
            .Open()
        End With


        ' The object is built with myConn and the newly opened connection before the fills below
        ' run, so the reload reads the database after its constructor has finished.
        Dim clsGetBQToBQRHREmployees As New BQToBQHRIntegration.clsGetBQToBQHREmployees(myConn, connBQ)
        ' Each table is cleared before Fill so the loaded rows replace the old ones instead of
        ' merging into them.
        If Not dsEmp.Tables("Employee") Is Nothing Then dsEmp.Tables("Employee").Clear()
        daEmp.Fill(dsEmp, "Employee")
        If Not dsEmp.Tables("EmployeeContact") Is Nothing Then dsEmp.Tables("EmployeeContact").Clear()
        daEmpContact.Fill(dsEmp, "EmployeeContact")
        fp_FillEmpManagerCombo()
        ds_G_Emp.Clear()
        ' The companion forms are given ds_G_Emp, so it is emptied and refilled from dsEmp to
        ' match the reload.
        ds_G_Emp.Merge(dsEmp, False)
        ' With an empty grid, GetRowAtVisibleIndex(0) gives Nothing and setting Selected throws.
        ' The Catch absorbs that, after the message and the toolbar update have already run.
        Try

            MsgBox("Data Updated Successfully")
            fp_EnableDisableToolBar("E")
            grdEmployee.ActiveRow = grdEmployee.Rows.GetRowAtVisibleIndex(0)
            grdEmployee.ActiveRow.Selected = True
        Catch ex As Exception

        End Try
        ' Any pending edit is dropped and dsEmp changes are rejected, so the form starts from the
        ' rows as loaded.
        empCrcyMannager.CancelCurrentEdit()
        dsEmp.RejectChanges()

    End Sub

    Private Sub grdEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdEmployee.KeyDown
        ' The Delete key on the employee grid goes through the same routine as the delete command.
        If e.KeyData = Keys.Delete Then
            Call cmdDelete_Click()
        End If
    End Sub

    ''' <summary>
    ''' Tracks how many employees are marked as users. Checking the box raises
    ''' BQHRTimeLock.gi_AssignedNoOfUsers by one unless the licensed total is already reached, and
    ''' unchecking lowers it by one. Clearing Checked in code raises CheckedChanged, not Click, so a
    ''' refused check does not lower the count.
    ''' </summary>
    Private Sub chkUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUser.Click
        If chkUser.Checked = True Then
            ' For example, with a total of 5 and 5 assigned, checking the box shows the limits and
            ' unchecks it. With 4 assigned, the count becomes 5.
            If BQHRTimeLock.gi_TotNumOfUsers <= BQHRTimeLock.gi_AssignedNoOfUsers Then
                Dim msg As String
                msg = "Number of authorized users: " & CStr(BQHRTimeLock.gi_TotNumOfUsers) & vbLf
                msg = msg & "Number of Employee(s) Marked as VelroVio HR Users: " & CStr(BQHRTimeLock.gi_AssignedNoOfUsers) & vbLf
                msg = msg & vbLf
                msg = msg & "If you like to obtain additional user licenses, please " & vbLf
                msg = msg & "contact Northwind Systems at 555-0100 or via " & vbLf
                msg = msg & "email at sales@northwind.example" & vbLf
                MessageBox.Show(msg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                chkUser.Checked = False

            Else
                BQHRTimeLock.gi_AssignedNoOfUsers += 1
            End If
        ElseIf chkUser.Checked = False Then
            BQHRTimeLock.gi_AssignedNoOfUsers += -1
        End If
    End Sub

    Private Sub txtURL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.DoubleClick
        ' On Error Resume Next makes a blank or unopenable address fail without any message.
        On Error Resume Next
        ' Text is read late bound from sender. The shell opens it with whatever program is
        ' registered for it.
        Dim psi As New ProcessStartInfo(sender.Text.Trim)
        Process.Start(psi)

    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        setStatusChanged()
    End Sub

    Private Sub setStatusChanged()
        ' Show the screen to get the EmpTermination information when status of an employee is changed from Active, Inactive to Terminated
        ' and del;ete the records for terminated employee if the status is chanfed from terminated to Active or Inactive
        ' problem with the combobox event is to stop the program to ask the user to move the row to changed status even before the status is changed.
        ' so we can not use the afterrow updated or afterCellUpdate event. Need to detect the row as soon as the status is changed ny the user
        ' so, made the this call on selectedIndexChanged event of the combo box.


        Try
            ' Compares the stored status at the currency manager's position, which the combo has
            ' not yet changed, with the new combo text. Moving from Terminated to Active or
            ' Inactive offers to delete the employee's termination records. Any error, for example
            ' no active grid row, is absorbed by the empty Catch.
            If dsEmp.Tables("Employee").Rows(empCrcyMannager.Position).Item("status").ToString = "Terminated" And (cmbStatus.Text = "Active" Or cmbStatus.Text = "Inactive") Then

                Dim m_Status As String = "Do you want to set the status of employee """ & grdEmployee.ActiveRow.Cells("EmployeeId").Value & """" & cmbStatus.Text & "?"
                Dim z As System.Windows.Forms.DialogResult
                z = MessageBox.Show(m_Status, "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If z = Windows.Forms.DialogResult.Yes Then 'when the answer is yes then remove the all the existing inforation for the  termination information
                    deleteTerminatedEmp(grdEmployee.ActiveRow.Cells("EmployeeId").Value)
                End If
            End If

            ' Moving from Active or Inactive to Terminated asks for confirmation. Yes saves and
            ' opens the termination form, and No cancels the current edit, which puts the combo
            ' back to the stored status.
            If (dsEmp.Tables("Employee").Rows(empCrcyMannager.Position).Item("status").ToString = "Active" Or dsEmp.Tables("Employee").Rows(empCrcyMannager.Position).Item("status").ToString = "Inactive") And cmbStatus.Text = "Terminated" Then

                Dim m_Status As String = "Do you want to set the status of employee """ & grdEmployee.ActiveRow.Cells("EmployeeId").Value & """ Terminated?"
                Dim z As System.Windows.Forms.DialogResult
                z = MessageBox.Show(m_Status, "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If z = Windows.Forms.DialogResult.Yes Then 'when the answer is yes then show the empTermination form
                    showEmpTerminationForm()
                ElseIf z = Windows.Forms.DialogResult.No Then  'when the answer is No then , take out new termination reason and date from the combo

                    empCrcyMannager.CancelCurrentEdit()

                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Removes every EmpTermination row for the ID, with quotes doubled. It runs straight against
    ''' the database, separate from any data set save.
    ''' </summary>
    Private Sub deleteTerminatedEmp(ByVal sEmpID As String)

        Dim sSQL As String = "Delete from EmpTermination where EmployeeID='" & Replace(sEmpID, "'", "''") & "'"
        Dim clsDataset As New clsBQHRDataset
        clsDataset.gf_GenericNonQueryExecute(sSQL)

    End Sub
    Private Sub showEmpTerminationForm()
        ' Pending changes, including the new status, are saved before the termination form is
        ' opened on the shared Employee table.
        fp_SaveChanges(False)
        Cursor.Current = Cursors.WaitCursor
        frmEmpTermination.DefInstance.setConnection = BQHRConnectionObject.BQHRConnection
        frmEmpTermination.DefInstance.setEmpTable = ds_G_Emp.Tables("Employee")
        frmEmpTermination.DefInstance.MdiParent() = Me.MdiParent
        ' ForceTerminateEmp and the kSearch text are both set before Show. The contact and benefit
        ' handlers set kSearch after Show.
        frmEmpTermination.DefInstance.ForceTerminateEmp = True
        Dim x As TextBoxTool = frmEmpTermination.DefInstance.TB.Tools.Item("kSearch")
        x.Text = grdEmployee.ActiveRow.Cells("EmployeeID").Value
        frmEmpTermination.DefInstance.Show()
        frmEmpTermination.DefInstance.fp_FindRow()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub grdEmpDocuments_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdEmpDocuments.AfterRowInsert
        ' A new document row gets a fresh GUID string as FileID and the active employee's ID. The
        ' layout hides both columns, so the user never types them.
        grdEmpDocuments.ActiveRow.Cells("FileID").Value = Guid.NewGuid.ToString
        grdEmpDocuments.ActiveRow.Cells("EmployeeID").Value = grdEmployee.ActiveRow.Cells("EmployeeID").Value
    End Sub

    ''' <summary>
    ''' Deletions are written to the database at once. On a failure the deleted rows are restored
    ''' and the error is shown.
    ''' </summary>
    Private Sub grdEmpDocuments_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmpDocuments.AfterRowsDeleted
        Try
            ' Update sends every pending change in EmpDocuments, including inserts and edits, not
            ' only the deletions that raised this event.
            daEmpDocuments.Update(dsEmp.Tables("EmpDocuments"))
            gp_ShowConfirmMessage("Delete Successful", True)
        Catch ex As Exception
            ' Selecting with DataViewRowState.Deleted finds the rows still marked deleted, and
            ' RejectChanges brings them back.
            For Each r As DataRow In dsEmp.Tables("EmpDocuments").Select("", "", DataViewRowState.Deleted)
                r.RejectChanges()
            Next
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

    End Sub

    Private Sub grdEmpDocuments_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdEmpDocuments.ClickCellButton
        ' The cell's edit button opens the file dialog. A cancelled dialog keeps the old path, and
        ' an exception inside the dialog sets an empty string. LastModified is stamped in every
        ' case, including a cancel.
        grdEmpDocuments.ActiveCell.Value = gf_OpenFiledlg(grdEmpDocuments.ActiveCell.Value.ToString)
        grdEmpDocuments.ActiveRow.Cells("LastModified").Value = Now
    End Sub

    Private Sub grdEmpDocuments_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdEmpDocuments.DoubleClickRow
        Try
            ' Does nothing when no employee ID or no path is present. Otherwise the shell opens
            ' the stored path.
            If grdEmployee.ActiveRow.Cells("EmployeeID").Value Is DBNull.Value Then Exit Sub
            If grdEmpDocuments.ActiveRow.Cells("FilePath").Value Is DBNull.Value Then Exit Sub
            Dim psi As New ProcessStartInfo(grdEmpDocuments.ActiveRow.Cells("FilePath").Value)
            Process.Start(psi)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

    End Sub

    Private Sub grdDocuments_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmpDocuments.InitializeLayout
        'formating the resultset grid
        With e.Layout.Bands(0)
            ' FileID and EmployeeID are hidden because AfterRowInsert fills them in code.
            .Columns("FileID").Hidden = True
            .Columns("EmployeeID").Hidden = True
            .Columns("FilePath").Header.Caption = "Document Path"
            .Columns("FilePath").Header.VisiblePosition = 0
            ' EditButton style gives the path cell a button that raises ClickCellButton.
            .Columns("FilePath").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
            .Columns("FilePath").Width = 500
            .Columns("DocumentType").Header.Caption = "Document Type"
            .Columns("DocumentType").Header.VisiblePosition = 1
            .Columns("LastModified").Header.Caption = "Date Modified"
            .Columns("LastModified").Header.VisiblePosition = 2
            ' A click on the date cell selects the row instead of editing it.
            .Columns("LastModified").CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        End With

        With grdEmpDocuments.DisplayLayout.Override
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.True
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True
            ' Keeps an add row pinned at the top, and entering data there raises AfterRowInsert.
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
            .TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Show
            Dim fixapp As New Infragistics.Win.Appearance
            fixapp.BackColor = Color.White
            .EditCellAppearance = fixapp
            .AddRowCellAppearance = fixapp

        End With

        ' The shared colour scheme and saved grid preferences are applied after the settings
        ' above.
        gp_SetColorScheme(sender, True, False, True, True, 10, 0)
        frmPrefrences.gp_globprefGridCombo((frmPrefrences.FormNames.EEmployee).ToString, grdEmpDocuments)
    End Sub

    ''' <summary>
    ''' Returns the chosen path. When the dialog closes without a file, FileName is empty and the
    ''' passed val comes back unchanged. Any exception returns an empty string. The ShowDialog
    ''' result is not checked, so only FileName decides which value is returned.
    ''' </summary>
    Private Function gf_OpenFiledlg(ByVal val As String) As String
        Dim sFilePath As String
        Dim filDlg As New OpenFileDialog
        Try
            With filDlg
                .CheckPathExists = True
                .CheckFileExists = True
                .Title = "Select the File"
                .ValidateNames = True
                .ShowDialog()
            End With
            sFilePath = filDlg.FileName
            If sFilePath = "" Then
                Return val
            Else
                Return sFilePath
            End If
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    Private Sub grdEmployee_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdEmployee.Error
    End Sub

    ''' <summary>
    ''' Each change clears the Status filter first, so repeated toggles never stack conditions.
    ''' Checked adds a single Equals "Active" condition, and unchecked leaves the column unfiltered.
    ''' </summary>
    Private Sub chkActiveOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActiveOnly.CheckedChanged
        If chkActiveOnly.Checked = True Then
            grdEmployee.DisplayLayout.Bands(0).ColumnFilters("Status").ClearFilterConditions()
            grdEmployee.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, "Active")
        Else
            grdEmployee.DisplayLayout.Bands(0).ColumnFilters("Status").ClearFilterConditions()
        End If
    End Sub
End Class
