' Handles the employee form's grid setup, close-time bookkeeping, picture removal, employee
' deletion, key handling and the jump to the journal form. Grid and combo InitializeLayout
' handlers set captions, positions and tooltips, then make the grids read-only before the shared
' colour scheme and saved preferences are applied. Closing asks fp_SaveChanges whether the form
' may close. Closed then writes layout state through myReg, releases it, and opens any form queued
' in _frmShowThisForm. Deletion discards pending Employee edits, deletes the active grid row,
' pushes only that deletion through daEmp, and reselects a neighbouring row.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class frmEmp
    Inherits System.Windows.Forms.Form

#Region "Form Procedures"

    ''' <summary>
    ''' Double-clicking the e-mail box hands a mailto: URI to the shell so the default mail client
    ''' opens. Errors from a missing client are swallowed by On Error Resume Next.
    ''' </summary>
    Private Sub txtEmail_DoubleClick(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles txtEmail.DoubleClick
        Dim MailtoLink As ProcessStartInfo
        ' Start the default mail program for the address.
        On Error Resume Next
        ' The address must be non-blank and contain "@" after the first character: "a@b" gives
        ' index 1 and passes, while "@b" gives 0 and is ignored. And evaluates both sides, and
        ' sender.Text is late-bound because Option Strict is Off.
        If sender.Text.Trim() <> "" And sender.Text.IndexOf("@") > 0 Then
            MailtoLink = New ProcessStartInfo("mailto:" & sender.Text.Trim())
            Process.Start(MailtoLink)
        End If
    End Sub

    Private Sub grdEmpContact_InitializeLayout(ByVal eventSender As Object, ByVal eventArgs As InitializeLayoutEventArgs) Handles grdEmpContact.InitializeLayout
        Dim lCounter As Integer
        Dim band As UltraGridBand

        ' Only the root band is configured, so the named columns must exist in the bound contact
        ' table or the indexer throws.
        band = eventArgs.Layout.Bands(0)
        band.Columns("EmployeeId").Hidden = True
        band.Columns("ContactName").Header.Caption = "Name"
        band.Columns("ContactName").Header.VisiblePosition = 1
        band.Columns("ContactName").Header.ToolTipText = "Name of the contact"

        band.Columns("ContactRelation").Header.Caption = "Relation"
        band.Columns("ContactRelation").Header.VisiblePosition = 2
        band.Columns("ContactRelation").Header.ToolTipText = "Contact's relation with the employee"
        band.Columns("ContactPhone").Header.Caption = "Phone"
        band.Columns("ContactPhone").Header.VisiblePosition = 3
        band.Columns("ContactPhone").Header.ToolTipText = "Home phone number of the contact"

        ' Both phone columns are masked as (###) ###-####, and IncludeLiterals shows the brackets,
        ' space and dash with the digits.
        band.Columns("ContactPhone").MaskInput = "(###) ###-####"
        band.Columns("ContactPhone").MaskDisplayMode = MaskMode.IncludeLiterals

        band.Columns("ContactCellPhone").Header.Caption = "Cell Phone"
        band.Columns("ContactCellPhone").Header.VisiblePosition = 4
        band.Columns("ContactCellPhone").Header.ToolTipText = "Cell phone number of the contact"
        band.Columns("ContactCellPhone").MaskInput = "(###) ###-####"
        band.Columns("ContactCellPhone").MaskDisplayMode = MaskMode.IncludeLiterals

        ' Every column whose key is not one of the four listed is hidden, so columns later added
        ' to the source stay out of view without changes here.
        For lCounter = 0 To band.Columns.Count - 1
            If Not (band.Columns(lCounter).Key = "ContactName" Or band.Columns(lCounter).Key = "ContactRelation" Or band.Columns(lCounter).Key = "ContactPhone" Or band.Columns(lCounter).Key = "ContactCellPhone") Then
                band.Columns(lCounter).Hidden = True
            End If
        Next
        ' Single-row selection with no updates or deletes makes this grid display-only; clicking
        ' any cell selects the whole row.
        With grdEmpContact.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = DefaultableBoolean.False
            .TipStyleScroll = TipStyle.Show
        End With
        ' The shared colour scheme and the saved per-form grid preferences run after the local
        ' settings, in the same order as the other grids.
        mdlGeneralFunctions.gp_SetColorScheme(eventSender, True, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EEmployee.ToString(), grdEmpContact)
    End Sub

    Private Sub grdEmpBenifits_InitializeLayout(ByVal eventSender As Object, ByVal eventArgs As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmpBenifits.InitializeLayout
        Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand
        ' Unlike the contact and journal grids, no hiding loop follows, so any column not
        ' explicitly hidden here remains visible.
        band = eventArgs.Layout.Bands(0)
        band.Columns("EmployeeID").Hidden = True
        band.Columns("BenefitTypeID").Hidden = True
        band.Columns("BenefitName").Header.Caption = "Name"
        band.Columns("BenefitName").Header.VisiblePosition = 0
        band.Columns("BenefitName").Header.ToolTipText = "Benefit name as in benefit list"
        band.Columns("StartDate").Header.Caption = "Start Date"
        band.Columns("StartDate").Header.VisiblePosition = 2
        band.Columns("StartDate").Header.ToolTipText = "Date since employee is entitled for the benefit"
        band.Columns("EndDate").Header.Caption = "End Date"
        band.Columns("EndDate").Header.VisiblePosition = 3
        band.Columns("EndDate").Header.ToolTipText = "Date till employee is entitled for the benefit"
        band.Columns("BenefitAccrued").Header.Caption = "Accrued"
        band.Columns("BenefitAccrued").Header.VisiblePosition = 4
        band.Columns("BenefitAccrued").Header.ToolTipText = "Benefits accrued till date in days"

        band.Columns("BenefitHrsAccrued").Header.Caption = "Accrued Hrs"
        band.Columns("BenefitHrsAccrued").Header.VisiblePosition = 5
        band.Columns("BenefitHrsAccrued").Header.ToolTipText = "Benefits accrued till date in hours"

        With grdEmpBenifits.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = DefaultableBoolean.False
            .TipStyleScroll = TipStyle.Show
        End With
        mdlGeneralFunctions.gp_SetColorScheme(eventSender, True, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EEmployee.ToString(), grdEmpBenifits)
    End Sub

    Private Sub grdEmpJournal_InitializeLayout(ByVal eventSender As Object, ByVal eventArgs As InitializeLayoutEventArgs) Handles grdEmpJournal.InitializeLayout
        Dim lCounter As Integer
        Dim band As UltraGridBand

        band = eventArgs.Layout.Bands(0)
        ' Key columns and the second note are hidden explicitly. The loop below also hides
        ' anything outside its seven keys.
        band.Columns("EntryID").Hidden = True
        band.Columns("EmployeeId").Hidden = True
        band.Columns("Note2").Hidden = True
        band.Columns("EntryTypeID").Hidden = True


        band.Columns("StatusName").Header.Caption = "Journal Status"
        band.Columns("StatusName").Header.VisiblePosition = 0
        band.Columns("StatusName").Header.ToolTipText = "Status assigned to the journal entry"
        band.Columns("EntryName").Header.Caption = "Journal"
        band.Columns("EntryName").Header.VisiblePosition = 1
        band.Columns("EntryName").Header.ToolTipText = "Journal Entry Type of the journal entry"
        band.Columns("RecordedBy").Header.Caption = "Recorded By"
        band.Columns("RecordedBy").Header.VisiblePosition = 2
        band.Columns("RecordedBy").Header.ToolTipText = "ID of the employee who recorded the journal entry"
        band.Columns("RecordDate").Header.Caption = "Recorded On"
        band.Columns("RecordDate").Header.VisiblePosition = 3
        band.Columns("RecordDate").Header.ToolTipText = "Date when journal entry was recorded"
        band.Columns("ReportedBy").Header.Caption = "Reported By"
        band.Columns("ReportedBy").Header.VisiblePosition = 4
        band.Columns("ReportedBy").Header.ToolTipText = "ID of the employee who reported the journal entry"
        band.Columns("Note1").Header.Caption = "Note"
        band.Columns("Note1").Header.VisiblePosition = 5
        band.Columns("Note1").Header.ToolTipText = "Details about journal entry"

        For lCounter = 0 To band.Columns.Count - 1
            ' Key comparisons use VB's default binary comparison, so "status" only matches a
            ' column keyed in exactly that case.
            If Not (band.Columns(lCounter).Key = "RecordedBy" Or band.Columns(lCounter).Key = "RecordDate" Or band.Columns(lCounter).Key = "ReportedBy" Or band.Columns(lCounter).Key = "Note1" Or band.Columns(lCounter).Key = "status" Or band.Columns(lCounter).Key = "EntryName" Or band.Columns(lCounter).Key = "StatusName") Then
                band.Columns(lCounter).Hidden = True
            End If
        Next

        With grdEmpJournal.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = DefaultableBoolean.False
            .TipStyleScroll = TipStyle.Show
        End With
        mdlGeneralFunctions.gp_SetColorScheme(eventSender, True, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EEmployee.ToString(), grdEmpJournal)
    End Sub

    Private Sub frmEmp_Closed(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' SetReg runs before any value is saved, and myReg is released only after the window
        ' width, the active-only filter, five grid layouts and the toolbar position are written.
        myReg.SetReg()
        myReg.gf_SaveRegSetting("gridWidth", WindowDockingArea1.Width, "")
        myReg.gf_SaveRegSetting("Active", chkActiveOnly.Checked, "")
        myReg.SetGridSettings(grdEmployee)
        myReg.SetGridSettings(grdEmpBenifits)
        myReg.SetGridSettings(grdEmpContact)
        myReg.SetGridSettings(grdEmpJournal)
        myReg.SetGridSettings(grdEmpDocuments)
        myReg.SaveTBPosition(Me.TB)
        ' After this line myReg is Nothing, so nothing later in the form's life can save through
        ' it.
        myReg = Nothing
        ' A form name queued in _frmShowThisForm is opened through the main form once this one has
        ' closed. Clearing the name stops it being opened again.
        If _frmShowThisForm <> "" Then
            frmMain.DefInstance.fp_openForms(_frmShowThisForm)
            _frmShowThisForm = ""
        End If
    End Sub

    Private Sub lblNewPicture_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblNewPicture.LinkClicked
        fp_AddChangePic()
    End Sub
    Private Sub lblRemovePic_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRemovePic.LinkClicked
        cmdRemove_Click()
    End Sub
    Private Sub cmdRemove_Click()
        'Clears the PictureBox of any image it may have
        Dim rowEmployee As DataRow
        ' The row edited is the one at the currency manager's current position, not necessarily
        ' the grid's active row.
        rowEmployee = dsEmp.Tables("Employee").Rows(empCrcyMannager.Position)
        Try
            ' The picture column is set to DBNull inside BeginEdit/EndEdit so the change is
            ' committed as one row edit before the dataset is merged.
            rowEmployee.BeginEdit()
            rowEmployee("EmpPicture") = System.DBNull.Value
            rowEmployee.EndEdit()
            picEmployee.Image = Nothing
            ' With the image gone, the placeholder label is shown in front. DoEvents lets it
            ' repaint before the merge runs.
            lblLogofiller.Visible = True
            lblLogofiller.BringToFront()
            Application.DoEvents()
            MergeGlobalDataset()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub dockableWindow_AfterPaneButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDock.PaneButtonEventArgs) Handles dockableWindow.AfterPaneButtonClick
        ' Closing the docked employee pane re-enables the kEmployeeGrid toolbar tool, which is the
        ' way back to the grid.
        If e.Button = Infragistics.Win.UltraWinDock.PaneButton.Close Then
            TB.Tools("kEmployeeGrid").SharedProps.Visible = True
        End If
    End Sub

    Private Sub cmbEmpMgr_InitializeLayout(ByVal eventSender As Object, ByVal eventArgs As InitializeLayoutEventArgs) Handles cmbEmpMgr.InitializeLayout
        Dim band As UltraGridBand
        ' The shared layout helper runs first; the captions and widths below then refine its
        ' result.
        mdlGeneralFunctions.gp_SetGridlayout(eventArgs)
        Dim lcounter As Integer

        band = cmbEmpMgr.DisplayLayout.Bands(0)

        band.Columns("EmployeeID").Header.Caption = "ID"
        band.Columns("EmployeeID").Width = 80


        band.Columns("EmpLName").Header.Caption = "Last Name"
        band.Columns("EmpLName").Width = 80

        band.Columns("EmpFName").Header.Caption = "First Name"
        band.Columns("EmpFName").Width = 80


        band.Columns("EmpTitle").Header.Caption = "Title"
        band.Columns("EmpTitle").Width = 100

        For lcounter = 0 To band.Columns.Count - 1
            ' Six columns stay visible. EmpDepartment and EmpMI keep their source captions because
            ' none are set for them above.
            If Not (band.Columns(lcounter).Key = "EmployeeID" Or band.Columns(lcounter).Key = "EmpLName" Or band.Columns(lcounter).Key = "EmpFName" Or band.Columns(lcounter).Key = "EmpTitle" Or band.Columns(lcounter).Key = "EmpDepartment" Or band.Columns(lcounter).Key = "EmpMI") Then
                band.Columns(lcounter).Hidden = True
            End If
        Next

        Call gp_SetColorScheme(eventSender, False, False, True, True, 10, 0)
        ' eventSender is late-bound here; the active row in the drop-down is shown in bold.
        eventSender.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EEmployee.ToString(), cmbEmpMgr)
    End Sub

    Private Sub cmdDelete_Click()
        ' Both an empty grid and a grid with no active row are rejected before the confirmation is
        ' shown.
        If grdEmployee.Rows.Count = 0 Then
            MessageBox.Show("Please select the record to delete", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If grdEmployee.ActiveRow Is Nothing Then
            MessageBox.Show("Please select the record to delete", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Dim strMessage As String
        strMessage = "Deleting Employee will also delete all related data such" & vbCrLf
        strMessage = strMessage & "as Contacts, Reviews, Salary History etc. If the employee is" & vbCrLf
        strMessage = strMessage & "no longer with the company, use the employee Terminate screen to" & vbCrLf
        strMessage = strMessage & "mark the employee as terminated." & vbCrLf & vbCrLf
        strMessage = strMessage & "Are you sure you want to delete this Employee?" & vbCrLf
        Dim strEmpId As String, iVisibleIndex As Short
        Dim bInUpdate As Boolean = False
        Try
            ' The default button is Button2, so pressing Enter on the confirmation answers No.
            If MessageBox.Show(strMessage, "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                iVisibleIndex = -1
                ' Pending edits on the Employee table are discarded first, so the Update below
                ' sends only the deletion.
                dsEmp.Tables("Employee").RejectChanges()
                strEmpId = txtEmpID.Text
                strEmpId = gf_CleanString(strEmpId)
                grdEmployee.BeginUpdate()
                ' bInUpdate records that BeginUpdate is open, so the Catch block knows to call
                ' EndUpdate and the grid does not stay frozen.
                bInUpdate = True

                iVisibleIndex = CShort(grdEmployee.ActiveRow.VisibleIndex)

                ' When the employee is flagged as a user, the assigned-user count is reduced by
                ' one before the row is deleted.
                If chkUser.Checked Then
                    mdlBQHRConstants.BQHRTimeLock.gi_AssignedNoOfUsers = mdlBQHRConstants.BQHRTimeLock.gi_AssignedNoOfUsers - 1
                End If

                ' Delete the row, then update the data source
                grdEmployee.DeleteSelectedRows(False)
                ' The data adapter is called only if the delete actually produced a Deleted row
                ' state.
                If dsEmp.HasChanges(DataRowState.Deleted) Then
                    daEmp.Update(dsEmp.Tables("Employee"))
                    grdEmployee.Refresh()
                End If

                grdEmployee.EndUpdate()
                bInUpdate = False
                ' The index before deletion is reused so the row that moves into its place gets
                ' selected. With 5 rows and index 4 deleted, 4 rows remain, 4 >= 4 drops it to 3
                ' and the last row is selected. Deleting index 2 leaves 2, which is now the next
                ' employee.
                If dsEmp.Tables("Employee").Rows.Count > 0 Then
                    If iVisibleIndex >= dsEmp.Tables("Employee").Rows.Count Then
                        iVisibleIndex = iVisibleIndex - 1
                    End If
                    grdEmployee.Rows(iVisibleIndex).Selected = True
                    grdEmployee.Rows(iVisibleIndex).Activated = True
                End If
            End If
        Catch ex As Exception
            If bInUpdate Then
                grdEmployee.EndUpdate()
                bInUpdate = False
            End If
            ' On failure the deletion is undone in the table before the error is shown.
            dsEmp.Tables("Employee").RejectChanges()
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Finally runs even after Exit Sub in the Catch. An empty table starts a new record
            ' and disables Cancel, since there is no record to return to.
            If dsEmp.Tables("Employee").Rows.Count < 1 Then
                cmdNew_Click()
                TB.Tools.Item("kCancel").SharedProps.Enabled = False
            End If
        End Try
    End Sub

    Private Sub txtDept_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDept.KeyUp
        ' Any key released while Shift is held, including capital letters, skips auto-completion.
        If eventArgs.Shift Then Exit Sub
        gp_AutoCompleteCombo(eventSender, eventArgs)
    End Sub

    Private Sub txtSlt_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSlt.KeyUp
        If eventArgs.Shift Then Exit Sub
        gp_AutoCompleteCombo(eventSender, eventArgs)
    End Sub

    Private Sub txtState_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtState.KeyUp
        If eventArgs.Shift Then Exit Sub
        gp_AutoCompleteCombo(eventSender, eventArgs)

    End Sub

    Private Sub cmbEmpMgr_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbEmpMgr.KeyDown
        ' The manager drop-down passes its key presses to gp_ddkeyup on KeyDown rather than KeyUp.
        gp_ddkeyup(eventArgs, cmbEmpMgr, True)
    End Sub

    Private Sub txtTitle_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTitle.KeyUp
        If eventArgs.Shift Then Exit Sub
        gp_AutoCompleteCombo(eventSender, eventArgs)
    End Sub

    Private Sub cmbStatus_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbStatus.KeyUp
        If eventArgs.Shift Then Exit Sub
        gp_AutoCompleteCombo(eventSender, eventArgs)
    End Sub

    Public Function fp_FindRow() As Boolean
        'Finds the row that matches the search
        Try
            ' An empty grid leaves the function at its default return value of False.
            If grdEmployee.Rows.Count < 1 Then
                Exit Function
            End If
            ' The search text comes from the kSearch toolbar textbox and is matched against the
            ' ID, last name and first name columns. Any exception also yields False.
            fp_FindRow = gp_FindRow(grdEmployee, CType(TB.Tools("kSearch"), TextBoxTool), "EmployeeID", "EmpLName", "EmpFName", "", "")
        Catch ex As Exception
            fp_FindRow = False
        End Try

    End Function

    Private Sub fp_bindToolTip()
        'Sets the tool tips for the email and website text boxes
        ttEmp.SetToolTip(txtEmail, "Double click to send email to this employee.")
        ttEmp.SetToolTip(txtURL, "Double click to visit the website.")
    End Sub

    Private Sub frmEmp_Closing(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A return of 0 from fp_SaveChanges cancels the close, and then the Closed handler and its
        ' setting saves never run.
        If fp_SaveChanges(True) = 0 Then
            eventArgs.Cancel = True
        End If
    End Sub

    Private Sub grdEmpJournal_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles grdEmpJournal.DoubleClick
        'USE this event to open an instance of the journal with the lookup for employee set to the current employee
        If grdEmployee.ActiveRow Is Nothing OrElse grdEmployee.ActiveRow.Cells("EmployeeID").Value Is System.DBNull.Value Then Exit Sub

        'Assign the form level object in journal form to the one in BQH
        frmEmployeeJournal.DefInstance.setConnection = mdlBQHRConstants.BQHRConnectionObject.BQHRConnection
        ' The connection and the global employee table are assigned to the journal's default
        ' instance before Show, so they are in place when it loads.
        frmEmployeeJournal.DefInstance.setEmpTable = mdlBQHRConstants.ds_G_Emp.Tables("Employee")
        frmEmployeeJournal.DefInstance.MdiParent = Me.MdiParent
        frmEmployeeJournal.DefInstance.Show()

        ' The current employee ID is written into the journal's search box after Show, then its
        ' own fp_FindRow moves to that employee.
        CType(frmEmployeeJournal.DefInstance.TB.Tools("kSearch"), TextBoxTool).Text = CStr(grdEmployee.ActiveRow.Cells("EmployeeID").Value)
        frmEmployeeJournal.DefInstance.fp_FindRow()
    End Sub

#End Region

End Class
