' Runs the employee journal screen. Choosing a row in grdEmp filters grdEmpJournals to that
' employee through setValueForSelectedGrid, and fp_reInit starts a new entry when ds_EmpJournal
' holds no rows for that employee. fp_reInit also raises fb_CancelCrcyMgr, which
' grdEmp_BeforeRowDeactivate reads when the user moves to another employee, so a new entry left
' unsaved does not follow the user. The InitializeLayout handlers set columns and behaviour for
' the journal grid and its lookup combos. myReg is created in fp_GetReg and used again on close to
' save grid and toolbar settings. Option Strict Off lets the handlers make late-bound calls on the
' Object sender.
Option Strict Off
Option Explicit On

Imports GARLENIX.mdlGeneralFunctions
Imports GARLENIX.mdlQueryFunctions
Imports System.Data.SqlClient
Partial Public Class frmEmployeeJournal
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Form Methods"

#Region "Form Controls"

    ''' <summary>
    ''' Hides the internal columns and orders the visible ones by VisiblePosition: RecordDate,
    ''' EmployeeID, RecordedBy, ReportedBy, Status. ds_JournalStatus must already hold its
    ''' "JournalStatus" table when the grid binds, because the Status value list is built from it
    ''' here.
    ''' </summary>
    Private Sub grdEmpJournals_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmpJournals.InitializeLayout
        e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        With e.Layout.Bands(0)
            .Columns("EntryID").Hidden = True
            .Columns("Note1").Hidden = True
            .Columns("Note2").Hidden = True
            .Columns("LastUpdated").Hidden = True
            .Columns("EntryTypeID").Hidden = True
            .Columns("EmployeeID").Header.Caption = "Employee ID"
            .Columns("EmployeeID").Header.VisiblePosition = 1
            .Columns("EmployeeID").Header.ToolTipText = "ID of the employee to whom the journal entry pertains"
            .Columns("RecordDate").Header.Caption = "Record Date"
            .Columns("RecordDate").Header.VisiblePosition = 0
            .Columns("RecordDate").Header.ToolTipText = "Date on which the journal entry was recorded"
            .Columns("RecordedBy").Header.Caption = "Recorded By"
            .Columns("RecordedBy").Header.VisiblePosition = 2
            .Columns("RecordedBy").Header.ToolTipText = "ID of the employee who recorded the journal entry"
            .Columns("Status").Header.Caption = "Status"
            .Columns("Status").Header.VisiblePosition = 4
            .Columns("Status").Header.ToolTipText = "Status of the journal entry"

            'ValueLists must be declared here so that they are reset with every new load
            Dim oValListStatus As New Infragistics.Win.ValueList
            For iCtr As Int16 = 0 To ds_JournalStatus.Tables("JournalStatus").Rows.Count - 1
                ' Each item stores the StatusID as the cell value and shows the StatusName as its
                ' text, so a Status cell holding an ID is displayed and chosen by name.
                oValListStatus.ValueListItems.Add(ds_JournalStatus.Tables("JournalStatus").Rows(iCtr)("StatusID"), ds_JournalStatus.Tables("JournalStatus").Rows(iCtr)("StatusName"))
            Next
            .Columns("Status").ValueList = oValListStatus

            .Columns("ReportedBy").Header.Caption = "Reported By"
            .Columns("ReportedBy").Header.VisiblePosition = 3
            .Columns("ReportedBy").Header.ToolTipText = "ID of the employee who reported the journal entry"
        End With
        ' sender is typed Object, so this and the next block are late-bound calls that rely on
        ' Option Strict Off.
        sender.DisplayLayout.GroupByBox.Hidden = True
        With sender.DisplayLayout.Override
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.True
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True
            .TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Show
            ' The fixed add-row stays pinned at the top, so new journal entries can be typed
            ' straight into the grid.
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
        End With

        gp_SetColorScheme(sender, True, False, True, False, 10, 0)
        ' Applies the preferences stored for this form to the journal grid after the layout above
        ' is set, so stored preferences take effect over these defaults.
        My.Forms.frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeJounral.ToString, grdEmpJournals)
    End Sub

    ''' <summary>
    ''' Shows only the active employee's journal entries. The filter is cleared before the Equals
    ''' condition is added, so conditions from earlier employees do not pile up on the column.
    ''' grdEmp.ActiveRow must exist, which holds when this is called from AfterRowActivate.
    ''' </summary>
    Private Sub setValueForSelectedGrid()
        Dim sEmpID As String
        sEmpID = CStr(grdEmp.ActiveRow.Cells("EmployeeID").Value)
        grdEmpJournals.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
        grdEmpJournals.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, sEmpID)
        fp_setActiveChildGrid()
        pic_Binding()
        ' Runs after filtering and binding, so any new entry fp_reInit starts belongs to the
        ' employee just selected.
        fp_reInit(sEmpID)
    End Sub

    ''' <summary>
    ''' Fires each time another employee row becomes active, including the first row that fp_GetReg
    ''' activates.
    ''' </summary>
    Private Sub grdEmp_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmp.AfterRowActivate
        Call setValueForSelectedGrid()
    End Sub

    ''' <summary>
    ''' Sets captions and order for six employee columns, then hides every column whose key does not
    ''' equal one of the six keys in the list.
    ''' </summary>
    Private Sub cmbRecBy_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbRecBy.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("EmployeeId").Header.Caption = "ID"
            .Columns("EmployeeId").Header.VisiblePosition = 0
            .Columns("EmployeeId").Width = 70
            .Columns("EmpLname").Header.Caption = "Last Name"
            .Columns("EmpLname").Header.VisiblePosition = 1
            .Columns("EmpMI").Header.Caption = "MI"
            .Columns("EmpMI").Header.VisiblePosition = 2
            .Columns("EmpFname").Header.Caption = "First Name"
            .Columns("EmpFname").Header.VisiblePosition = 3
            .Columns("EmpTitle").Header.Caption = "Title"
            .Columns("EmpTitle").Header.VisiblePosition = 4
            .Columns("EmpDepartment").Header.Caption = "Department"
            .Columns("EmpDepartment").Header.VisiblePosition = 5
            Dim i As Integer
            For i = 0 To .Columns.Count - 1
                If Not (.Columns(i).Key = "EmployeeID" Or .Columns(i).Key = "EmpLName" Or .Columns(i).Key = "EmpFName" Or .Columns(i).Key = "EmpTitle" Or .Columns(i).Key = "EmpDepartment" Or .Columns(i).Key = "EmpMI") Then
                    .Columns(i).Hidden = True
                End If
            Next
        End With
        ' Makes the dropdown read-only: a click selects one whole row and cells cannot be edited
        ' or deleted.
        With cmbRecBy.DisplayLayout.Override
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        My.Forms.frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeJounral.ToString, cmbRecBy)
    End Sub

    ''' <summary>
    ''' The combo shows EntryName and stores EntryTypeID. The single visible column is as wide as
    ''' the control, and headers are hidden, so the dropdown reads as a plain list of names.
    ''' </summary>
    Private Sub cmbJournalType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbJournalType.InitializeLayout
        cmbJournalType.DisplayMember = "EntryName"
        cmbJournalType.ValueMember = "EntryTypeID"
        With e.Layout.Bands(0)
            .Columns("EntryTypeID").Hidden = True
            .Columns("IsInActive").Hidden = True
            .Columns("LastUpdate").Hidden = True
            .Columns("EntryName").Width = sender.width
        End With
        gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        e.Layout.Bands(0).ColHeadersVisible = False
        My.Forms.frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeJounral.ToString, cmbJournalType)
    End Sub

    ''' <summary>
    ''' Same pattern as the journal type combo: StatusName is displayed and StatusID is stored as
    ''' the value.
    ''' </summary>
    Private Sub cmbJournalStatus_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbJournalStatus.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("StatusID").Hidden = True
            .Columns("IsInActive").Hidden = True
            .Columns("LastUpdated").Hidden = True
            .Columns("StatusName").Width = sender.width
        End With
        cmbJournalStatus.DisplayMember = "StatusName"
        cmbJournalStatus.ValueMember = "StatusID"
        gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        e.Layout.Bands(0).ColHeadersVisible = False
        My.Forms.frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeJounral.ToString, cmbJournalStatus)
    End Sub

    ''' <summary>
    ''' Same layout and read-only behaviour as cmbRecBy, applied to the reporter lookup.
    ''' </summary>
    Private Sub cmbReportedBy_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbReportedBy.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("EmployeeId").Header.Caption = "ID"
            .Columns("EmployeeId").Header.VisiblePosition = 0
            .Columns("EmployeeId").Width = 70
            .Columns("EmpLname").Header.Caption = "Last Name"
            .Columns("EmpLname").Header.VisiblePosition = 1
            .Columns("EmpMI").Header.Caption = "MI"
            .Columns("EmpMI").Header.VisiblePosition = 2
            .Columns("EmpFname").Header.Caption = "First Name"
            .Columns("EmpFname").Header.VisiblePosition = 3
            .Columns("EmpTitle").Header.Caption = "Title"
            .Columns("EmpTitle").Header.VisiblePosition = 4
            .Columns("EmpDepartment").Header.Caption = "Department"
            .Columns("EmpDepartment").Header.VisiblePosition = 5
            Dim i As Integer
            For i = 0 To .Columns.Count - 1
                If Not (.Columns(i).Key = "EmployeeID" Or .Columns(i).Key = "EmpLName" Or .Columns(i).Key = "EmpFName" Or .Columns(i).Key = "EmpTitle" Or .Columns(i).Key = "EmpDepartment" Or .Columns(i).Key = "EmpMI") Then
                    .Columns(i).Hidden = True
                End If
            Next
        End With
        With cmbReportedBy.DisplayLayout.Override
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        My.Forms.frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeJounral.ToString, cmbReportedBy)
    End Sub

    ''' <summary>
    ''' Only the Pin pane button acts here. It makes the kShowGrid toolbar tool visible.
    ''' </summary>
    Private Sub DockEmpJournal_AfterPaneButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDock.PaneButtonEventArgs) Handles DockEmpJournal.AfterPaneButtonClick
        If e.Button = Infragistics.Win.UltraWinDock.PaneButton.Pin Then
            TB.Tools("kShowGrid").SharedProps.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the search box is empty or no employee row is active. If fp_FindRow fails,
    ''' the user is told, the previously active row is made active and selected again, and the
    ''' search box is reset to that row's EmployeeId, so the box never names an employee who is not
    ''' shown.
    ''' </summary>
    Private Sub txtIDSearch_Validating()
        Dim ThisRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        If CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = vbNullString Then
            Exit Sub
        End If

        Try
            ThisRow = grdEmp.ActiveRow
            If ThisRow Is Nothing Then
                Exit Sub
            Else
                ThisRow.Selected = True
                If fp_FindRow() = False Then
                    MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    grdEmp.ActiveRow = ThisRow
                    grdEmp.ActiveRow.Selected = True
                    If Not ThisRow Is Nothing Then
                        grdEmp.ActiveRow = ThisRow
                        CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = ThisRow.Cells("EmployeeId").Text & ""
                    End If
                    grdEmp.ActiveRow.Selected = True
                End If
            End If
        Catch ex As Exception
            ' Any error is shown with its stack trace instead of being thrown out of the search.
            MessageBox.Show(ex.Message & vbCrLf & "(" & ex.StackTrace & ")" & vbCrLf, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Returns False when grdEmp has no rows, because the function exits before it assigns a value.
    ''' It also returns False when any step throws, including the filter line. Otherwise it returns
    ''' the gp_FindRow result. gp_FindRow searches the kSearch text against ID, last name, first
    ''' name and department.
    ''' </summary>
    Public Function fp_FindRow() As Boolean
        Try
            If grdEmp.Rows.Count < 1 Then
                Exit Function
            End If
            fp_FindRow = gp_FindRow(grdEmp, CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool), "EmployeeID", "EmpLName", "EmpFName", "EmpDepartment", "")
            ' Each call adds another Status Equals "Active" condition to the employee grid without
            ' clearing earlier ones, so after a search only active employees are listed.
            grdEmp.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, "Active")
        Catch ex As Exception
            fp_FindRow = False
        End Try
    End Function

    ''' <summary>
    ''' Searches the whole EmpJournal table, not the filtered grid, for rows of this employee. When
    ''' there are none, it starts a blank entry through cmdnew_click. It then re-enables both grids,
    ''' disables the Cancel tool and raises fb_CancelCrcyMgr. Any exception is swallowed, so a
    ''' failure leaves the screen unchanged.
    ''' </summary>
    Private Sub fp_reInit(ByVal sEmpID As String)
        Try
            Dim rows() As DataRow

            ' Single quotes are doubled so the ID cannot break the Select expression. For example,
            ' O'Neil becomes EmployeeID='O''Neil'.
            rows = ds_EmpJournal.Tables("EmpJournal").Select("EmployeeID='" & Replace(sEmpID, "'", "''") & "'")

            If rows.Length < 1 Then
                cmdnew_click()
                grdEmp.Enabled = True
                grdEmpJournals.Enabled = True
                ' Read and reset by grdEmp_BeforeRowDeactivate when the user next leaves this
                ' employee row.
                fb_CancelCrcyMgr = True
                TB.Tools("kCancel").SharedProps.Enabled = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Acts only after fp_reInit has started a blank entry. The flag is reset on every path
    ''' through, so later row changes do nothing until fp_reInit raises it again.
    ''' </summary>
    Private Sub grdEmp_BeforeRowDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdEmp.BeforeRowDeactivate
        If fb_CancelCrcyMgr = True Then
            ' Only the blank new entry is cancelled. One the user has filled in (a new row, which
            ' HasChanges does not count yet) is saved for this employee, or dropped, as the user answers.
            Dim row As DataRowView = Nothing
            ' Reading Current on a CurrencyManager with no items throws, so the position is
            ' checked first.
            If EmployeeJournalCrcyMgr.Position >= 0 Then row = TryCast(EmployeeJournalCrcyMgr.Current, DataRowView)
            If Not row Is Nothing AndAlso row.IsNew Then
                ' AndAlso means the prompt appears only when gf_IsTyped returns true for the row.
                ' Answering Yes runs cmdupdate_Click.
                If gf_IsTyped(row) AndAlso MessageBox.Show("Do you want to save the changes?", "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then cmdupdate_Click()
                ' One not saved is dropped, so that it does not pass to the next employee.
                If row.IsNew Then
                    ' IsNew is checked again here because a successful cmdupdate_Click leaves the
                    ' row no longer new. Only rows that were declined, or that failed to save, are
                    ' cancelled here.
                    EmployeeJournalCrcyMgr.CancelCurrentEdit()
                    fp_EnableDisableToolBar("E")
                End If
            End If
            fb_CancelCrcyMgr = False
        End If
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Restores toolbar position, dock width and both grids' settings from the registry. The dock
    ''' width falls back to its current value when nothing is stored. It then activates the first
    ''' employee row, which fires grdEmp_AfterRowActivate and filters the journal grid.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.GetTBPosition(TB)

        WindowDockingArea1.Width = myReg.gf_GetRegSetting("gridWidth", WindowDockingArea1.Width)
        myReg.RetrieveGridSettings(grdEmp)
        myReg.RetrieveGridSettings(grdEmpJournals)

        ' Rows(0) throws when the employee grid is empty, and the empty Catch lets the form open
        ' with no row active.
        Try
            grdEmp.Rows(0).Selected = True
            grdEmp.ActiveRow = grdEmp.Rows(0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves what fp_GetReg restored, in the same places. It needs myReg, which exists only after
    ''' fp_GetReg has run, and releases it afterwards.
    ''' </summary>
    Private Sub frmEmployeeJournal_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        myReg.SetReg()
        myReg.gf_SaveRegSetting("gridWidth", WindowDockingArea1.Width, "")
        myReg.SetGridSettings(grdEmp)
        myReg.SetGridSettings(grdEmpJournals)
        myReg.SaveTBPosition(TB)

        myReg = Nothing

    End Sub

    ''' <summary>
    ''' KeyData must equal Delete with no modifier keys, so Shift+Delete and similar combinations do
    ''' not reach cmdDelete_Click.
    ''' </summary>
    Private Sub grdEmpJournals_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdEmpJournals.KeyDown
        If e.KeyData = Keys.Delete Then
            cmdDelete_Click()
        End If
    End Sub

End Class
