' Lets a user record, edit and delete benefit usage rows for the employee picked in grdEmp. On
' load it reads Emp into dtEmp, points the commands at myConn, fills the BenefitUsage and
' BenefitList tables, binds the editors to BenefitUsageCrcyMgr, restores saved layouts and shows
' only Active employees. New adds a row through the currency manager and locks both grids until it
' is saved or cancelled. Save stamps a new row with a Guid, the employee's ID and a UTC time, then
' sends added and modified rows through da_BenefitUsage. Delete sends its deletions at once, and
' closing commits any pending edit before offering to save.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports GARLENIX.mdlGeneralFunctions
Imports GARLENIX.mdlBQHRConstants
Imports GARLENIX.mdlMain
Imports GARLENIX.mdlISHR2008ToGARLENIX

Partial Public Class frmEmpBenefitUsage
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Keeps one shared form. A new one is built when none exists or the last was disposed, with
    ''' m_InitializingDefInstance raised only while the constructor runs; an existing live form is
    ''' brought to the front and returned.
    ''' </summary>
    Public Shared Property DefInstance() As frmEmpBenefitUsage
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmEmpBenefitUsage
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmEmpBenefitUsage)
            m_vb6FormDefInstance = value
        End Set
    End Property
    ''' <summary>
    ''' Opens a closed connection before storing it, because Load fills dtEmp through myConn and
    ''' fp_initVar hands myConn to every command. It must be set before the form loads; a Nothing
    ''' value throws at the State call.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            If Value.State() = ConnectionState.Closed Then Value.Open()
            Me.myConn = Value
        End Set
    End Property
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal Value As DataTable)
        End Set
    End Property
    ' * This Function Enables or Disbles the
    ' * Toolbar Buttons according to the Action Specified.
    ' * if Action = D Then Disable the corresponding Toolbar Buttons
    ' * elseif Action = E Then Enable the corresponding Toolbar Buttons
    ' * Actions: DELETE - D
    ' * EDIT - E

    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer

        ' "D" is edit mode: kNew and kDelete are off, kCancel is on and both grids are locked so
        ' the current row cannot change under a pending edit. "E" reverses this and also enables
        ' kSearch, which "D" leaves as it was. Any other string changes nothing.
        Try
            ' Control The Toolbar Buttons According To the Function
            If sAction = "D" Then
                TB.Tools("kDelete").SharedProps.Enabled = False
                TB.Tools("kCancel").SharedProps.Enabled = True
                TB.Tools("kNew").SharedProps.Enabled = False
                grdBenefitUsage.Enabled = False
                grdEmp.Enabled = False
            ElseIf sAction = "E" Then
                TB.Tools("kSearch").SharedProps.Enabled = True
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                TB.Tools("kNew").SharedProps.Enabled = True
                grdBenefitUsage.Enabled = True
                grdEmp.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Load calls this before fp_FillDataSet, so every command uses the connection given through
    ''' setConnection.
    ''' </summary>
    Private Sub fp_initVar()
        selcmd.Connection = myConn
        delcmd.Connection = myConn
        Inscmd.Connection = myConn
        updcmd.Connection = myConn

        Sel_Cmd_BenefitList.Connection = myConn
    End Sub
    Private Sub fp_FillDataSet()

        Try
            ' Only the date literal differs by provider: Jet wraps it in # and SQL in quotes. For
            ' any other provider no WHERE is added, and every row of EmpBenefitUsage is loaded.
            ' During Load this runs before cmbDateAsOf is set to today, so the first fill uses the
            ' value the control holds at that moment.
            Dim sSQL As String = "SELECT ApprovedBy, BenefitTypeID, BenefitUsageID, Description, EmployeeID, EndDate,"
            sSQL &= "LastUpdated, Notes, StartDate, TotalDaysOff FROM EmpBenefitUsage "
            If BQHRConnectionObject.sBQHRProvider.ToUpper = "JET" Then
                sSQL &= "WHERE StartDate <= #" & MakeUSDATE(cmbDateAsOf.DateTime) & "#;"
            ElseIf BQHRConnectionObject.sBQHRProvider.ToUpper = "SQL" Then
                sSQL &= "WHERE StartDate <= '" & MakeUSDATE(cmbDateAsOf.DateTime) & "';"
            End If

            'set select command for dataset
            da_BenefitUsage.SelectCommand.CommandText = sSQL
            ' Clearing first makes a repeated call replace the rows rather than leave the earlier
            ' ones next to the new ones.
            If ds_BenefitUsage.Tables("BenefitUsage") Is Nothing = False Then
                ds_BenefitUsage.Tables("BenefitUsage").Clear()
            End If
            da_BenefitUsage.Fill(ds_BenefitUsage, "BenefitUsage")

            If ds_BenefitUsage.Tables("BenefitList") Is Nothing = False Then
                ds_BenefitUsage.Tables("BenefitList").Clear()
            End If
            da_BenefitList.Fill(ds_BenefitUsage, "BenefitList")
            ' Set after the fill so the loaded schema cannot override it. Committing a row with an
            ' empty TotalDaysOff or BenefitTypeID then raises NoNullAllowedException, which
            ' cmdupdate_Click turns into a specific message.
            ds_BenefitUsage.Tables("BenefitUsage").Columns("TotalDaysOff").AllowDBNull = False

            ' Setting the Allow DBNULL property to False
            ds_BenefitUsage.Tables("BenefitUsage").Columns("BenefitTypeID").AllowDBNull = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Restores the toolbar position, the docking area width and both grids' layouts through
    ''' clsBQHRRegistry. It then picks the first employee row, though Load later replaces this with
    ''' the first visible Active employee.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)

        'use it to read register data
        myReg.GetReg()
        'set properties for toolbar position
        myReg.GetTBPosition((TB))

        'The following would not save the window width properly. The width was out of sync with the saved width
        'And, a call to Autofit the columns would resize the column width to something less.
        WindowDockingArea1.Width = CInt(myReg.gf_GetRegSetting("gridWidth", WindowDockingArea1.Width))

        myReg.RetrieveGridSettings(grdEmp)
        myReg.RetrieveGridSettings(grdBenefitUsage)

        'select the first row in grid by default
        Try
            ' With no employee rows, Rows(0) throws and the empty Catch leaves nothing selected.
            grdEmp.Rows(0).Selected = True
            grdEmp.ActiveRow = grdEmp.Rows(0)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Must run after fp_FillDataSet, since it needs both tables. The editors bound here share
    ''' BenefitUsageCrcyMgr with the BenefitUsage table, so AddNew, EndCurrentEdit and
    ''' CancelCurrentEdit on it act on the row these editors show.
    ''' </summary>
    Private Sub fp_bindings()

        Dim stmp As String
        Dim iResult As Integer
        Dim ctl As Control
        Try
            BenefitUsageCrcyMgr = CType(Me.BindingContext.Item(ds_BenefitUsage.Tables("BenefitUsage")), CurrencyManager)
            cmbBenefitName.DataBindings.Add("Value", ds_BenefitUsage.Tables("BenefitUsage"), "BenefitTypeID")
            cmbApprovedBy.DataBindings.Add("Value", ds_BenefitUsage.Tables("BenefitUsage"), "ApprovedBy")
            cmbStartDate.DataBindings.Add("Value", ds_BenefitUsage.Tables("BenefitUsage"), "StartDate")
            cmbEndDate.DataBindings.Add("Value", ds_BenefitUsage.Tables("BenefitUsage"), "EndDate")
            txtDescription.DataBindings.Add("Text", ds_BenefitUsage.Tables("BenefitUsage"), "Description")
            txtNotes.DataBindings.Add("Text", ds_BenefitUsage.Tables("BenefitUsage"), "Notes")
            txtTotalTimeOff.DataBindings.Add("Text", ds_BenefitUsage.Tables("BenefitUsage"), "TotalDaysOff")

            grdEmp.DataSource = dtEmp

            ' The old source is cleared before dtEmp is assigned, so the combo binds afresh even
            ' if it held a source before.
            cmbApprovedBy.DataSource = Nothing
            cmbApprovedBy.DataSource = dtEmp

            grdBenefitUsage.DataSource = ds_BenefitUsage.Tables("BenefitUsage")

            cmbBenefitName.DataSource = Nothing

            cmbBenefitName.DataSource = ds_BenefitUsage.Tables("BenefitList")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    Private Sub frmEmpBenefitUsage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim dr As DialogResult
        'end the currency manager
        Try
            ' If the pending edit cannot be committed, the close is cancelled so the edit can be
            ' corrected or cancelled. A new record with nothing typed in it, as fp_reInit starts
            ' one, is left to close.
            BenefitUsageCrcyMgr.EndCurrentEdit()
        Catch ex As Exception
            Dim row As DataRowView = TryCast(BenefitUsageCrcyMgr.Current, DataRowView)
            If row IsNot Nothing AndAlso row.IsNew AndAlso Not gf_IsTyped(row) Then Exit Sub
            MessageBox.Show(ex.Message)
            e.Cancel = True
            Exit Sub
        End Try

        ' If the prompt returns Cancel, the form stays open. If it returns Yes, a save is
        ' attempted. If it returns No, the form closes and the unsaved changes are dropped.
        If ds_BenefitUsage.HasChanges Then
            dr = MessageBox.Show("Do you want to save the changes?", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)

            If dr = DialogResult.Cancel Then
                e.Cancel = True
            ElseIf dr = DialogResult.Yes Then
                cmdupdate_Click()
                ' cmdupdate_Click shows its own errors and returns normally, so changes that are
                ' still pending are the only sign here that saving failed. The close is then
                ' stopped so nothing is lost.
                If ds_BenefitUsage.HasChanges Then e.Cancel = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Order matters: dtEmp is filled first because the bindings and grdEmp use it. The commands
    ''' get their connection before the fill. Bindings need the filled tables. Saved grid settings
    ''' are applied to grids that are already bound.
    ''' </summary>
    Private Sub frmEmpBenefitUsage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sSql As String
        Dim oladp As OleDbDataAdapter

        Try
            sSql = "Select * from Emp"
            oladp = New OleDbDataAdapter(sSql, myConn)

            oladp.Fill(dtEmp)

            fp_initVar()
            fp_FillDataSet()
            gp_MakeEnterActLikeTab(grdBenefitUsage)
            fp_bindings()
            gp_SetTabs(TBBenefitUsage, False)
            fp_GetReg()
            dsEmpBenfitAccrued = New clsCalcBenifitsAccrued(myConn, #1/1/2099#)


            If dtEmp.Columns.Count <= 37 Then
                fp_AddCoulumns()
            End If

            fp_CalcSickAndVacHrs()
            fp_bindLables()
            cmbDateAsOf.DateTime = Date.Today
            fp_CalcTotalEarned()
            Me.setFilters()
            ' Filters the grid's Status column to "Active", so the row chosen next and every
            ' selection afterwards come from active employees.
            grdEmp.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(FilterComparisionOperator.Equals, "Active")
            ' With only Active employees shown, this takes the first visible active employee. If
            ' none are visible, ActiveRow is Nothing.
            grdEmp.ActiveRow = grdEmp.Rows.GetRowAtVisibleIndex(0)
            If Not grdEmp.ActiveRow Is Nothing Then grdEmp.ActiveRow.Selected = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' An employee must be selected because saving copies EmployeeID from grdEmp's active row into
    ''' the new record. AddNew starts a row in BenefitUsage through the currency manager. Switching
    ''' to "D" mode keeps the employee and benefit grids from moving until the user saves or
    ''' cancels.
    ''' </summary>
    Private Sub cmdnew_click()

        Cursor.Current = Cursors.WaitCursor
        Dim sMsg As String
        Try

            If grdEmp.ActiveRow Is Nothing Then
                sMsg = "Please select an Employee before entering data"
                MessageBox.Show(sMsg, "VelroVio HR", MessageBoxButtons.OK)
                Exit Sub
            End If
            BenefitUsageCrcyMgr.AddNew()
            cmbBenefitName.Focus()

            ' Disabling Some Toolbar Buttons
            grdEmp.Enabled = False
            fp_EnableDisableToolBar("D")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Commits the pending edit, then saves: any new row is stamped and sent first, then edited
    ''' rows are sent. Values are recalculated afterwards and the previously active usage row is
    ''' restored. Toolbar "E" mode is set at the start, and the Catch returns it to "D" so the user
    ''' can correct the row.
    ''' </summary>
    Private Sub cmdupdate_Click()

        Dim iResult As Integer
        Dim dr As DataRow
		'UPGRADE_NOTE: Object ActiveRow may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		Dim ActiveRow As UltraGridRow
		Dim RowIndex As Integer

		' Disabling Some Toolbar Buttons
		fp_EnableDisableToolBar("E")

		Try
			' Commits whatever binding the focused control uses. If the table is empty and that
			' control has no bindings, Item(0) throws and the empty Catch ignores it.
			If Me.ActiveControl.DataBindings.Count > 0 Or ds_BenefitUsage.Tables("BenefitUsage").Rows.Count < 1 Then
				Me.ActiveControl.DataBindings.Item(0).BindingManagerBase.EndCurrentEdit()
			End If
		Catch ex As Exception
		End Try

		Try

			If Not grdBenefitUsage.ActiveRow Is Nothing Then
				ActiveRow = grdBenefitUsage.ActiveRow
			Else
				ActiveRow = Nothing
			End If

			Cursor.Current = Cursors.WaitCursor
            BenefitUsageCrcyMgr.EndCurrentEdit()

            ' When fb_CancelCrcyMgr is set and nothing has changed, the pending edit is dropped
            ' instead of saved. The flag is cleared either way, so it affects only one save.
            If fb_CancelCrcyMgr = True Then
                If ds_BenefitUsage.HasChanges = False Then
                    BenefitUsageCrcyMgr.CancelCurrentEdit()
                    fp_EnableDisableToolBar("E")
                End If
                fb_CancelCrcyMgr = False
            End If


            ' Only the row at the manager's current position is stamped. The EmployeeID comes from
            ' grdEmp's active row, which stays fixed because "D" mode disables grdEmp while the
            ' row is being entered.
            If ds_BenefitUsage.HasChanges(DataRowState.Added) Then
                dr = ds_BenefitUsage.Tables("BenefitUsage").Rows(BenefitUsageCrcyMgr.Position)
                If ds_BenefitUsage.HasChanges = True Then
                    dr.BeginEdit()
                    dr("BenefitUsageID") = Guid.NewGuid()
                    dr("EmployeeID") = Me.grdEmp.ActiveRow.Cells("EmployeeID").Value
                    ' Converts the local clock to UTC, so LastUpdated does not depend on the
                    ' machine's time zone.
                    dr("LastUpdated") = TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                    dr.EndEdit()
                End If
                ' Only rows in the Added state are sent here. Edits to existing rows are sent by
                ' the modified branch below.
                da_BenefitUsage.Update(ds_BenefitUsage.Tables("BenefitUsage").Select(Nothing, Nothing, DataViewRowState.Added))

                'filter to show the selected employees records
                Dim EmployeeID As String
                ' After an insert, grdBenefitUsage is filtered to the saved employee's rows, so
                ' the new record appears among that employee's entries only.
                EmployeeID = CStr(Me.grdEmp.ActiveRow.Cells("EmployeeID").Value)
                grdBenefitUsage.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
                grdBenefitUsage.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, EmployeeID)

            End If
            ' Deleted rows are not sent here; cmdDelete_Click sends them as soon as they are
            ' removed.
            If ds_BenefitUsage.HasChanges(DataRowState.Modified) Then
                da_BenefitUsage.Update(ds_BenefitUsage.Tables("BenefitUsage").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))

            End If

			fp_ReCalcValues()
			setFirstSelectedRow()

			' ActiveRow was captured before the commit. If none was active, the selection left by
			' setFirstSelectedRow stands; otherwise that row becomes active and selected again.
			If ActiveRow Is Nothing Then Exit Sub
            grdBenefitUsage.ActiveRow = ActiveRow
            grdBenefitUsage.ActiveRow.Selected = True

        Catch ex As Exception

			' This exception comes from the BenefitTypeID and TotalDaysOff columns, which
			' fp_FillDataSet sets to disallow nulls. An empty benefit combo means the benefit is
			' missing; otherwise the total is assumed to be missing. Any other exception is
			' shown as it is.
			If ex.GetType.FullName = "System.Data.NoNullAllowedException" Then

                If Me.cmbBenefitName.SelectedRow Is Nothing Then
                    MessageBox.Show("Benefit name cannot be blank", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cmbBenefitName.Focus()
                Else
                    MessageBox.Show("Total Time Off cannot be blank", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtTotalTimeOff.Focus()
                End If

                'Disabling Some Toolbar Buttons
                fp_EnableDisableToolBar("D")
            Else
                MessageBox.Show(ex.Message)
                fp_EnableDisableToolBar("D")
            End If

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Needs at least one row and a selection. The confirmation defaults to No (Button2), and
    ''' DeleteSelectedRows(False) skips the grid's own prompt, so this is the only question asked.
    ''' </summary>
    Private Sub cmdDelete_Click()

        If grdBenefitUsage.Rows.Count = 0 Then Exit Sub

        If grdBenefitUsage.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Try
            If MessageBox.Show("Are you sure you want to Delete this Record? ", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' BeginUpdate pauses the grid's drawing while rows are removed, and the inner
                ' Finally resumes it even when the delete or the database update fails.
                grdBenefitUsage.BeginUpdate()
                Try
                    grdBenefitUsage.DeleteSelectedRows(False)


                    If ds_BenefitUsage.HasChanges(DataRowState.Deleted) Then
                        ' Update on the whole table sends every pending change in it, including
                        ' any unsaved added or modified rows, not only the deletions.
                        da_BenefitUsage.Update(ds_BenefitUsage.Tables("BenefitUsage"))
                    End If
                Finally
                    grdBenefitUsage.EndUpdate()
                End Try
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        Finally
            ' Runs whether the user confirmed, declined or hit an error, so the totals and
            ' selection always reflect the table after this call.
            fp_ReCalcValues()
            setFirstSelectedRow()
        End Try
    End Sub
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        ' Every % is stripped from the search text before any tool runs, so none reaches
        ' txtIDSearch_Validating.
        CType(TB.Tools("kSearch"), TextBoxTool).Text = Replace(CType(TB.Tools("kSearch"), TextBoxTool).Text, "%", "")

        Select Case e.Tool.Key

            Case "kHelp"
                BQHRHelp(Me)
            Case "kPrint"
            Case "kSave"
				cmdupdate_Click()
            Case "kDelete"
				cmdDelete_Click()
            Case "kNew"
				cmdnew_click()
            Case "kClose"
				Me.Close()
            Case "kSearch"
				txtIDSearch_Validating()
            Case "kAutofit"

            Case "kCancel"

                ' RejectChanges undoes every unsaved change in the data set, not just the current
                ' row. CancelCurrentEdit then drops any edit still pending in the manager, and the
                ' toolbar returns to "E" mode.
                fp_EnableDisableToolBar("E")
                ds_BenefitUsage.RejectChanges()
                BenefitUsageCrcyMgr.CancelCurrentEdit()
				setFirstSelectedRow()
            Case "kGo"
                txtIDSearch_Validating()
            Case "kShowGrid"
                ' Shows every docked pane and hides kShowGrid until it is needed again.
                dockBenifitUsage.ShowAll()
                TB.Tools("kShowGrid").SharedProps.Visible = False

            Case "kEmployeeBenefitUsageRpt"
                fp_openReport("kEmployeeBenefitUsageRpt")

            Case "kBenefitUsageAsOf"
                fp_openReport("KEmployeeBenefitUsageAsOf ")

        End Select

    End Sub


    ''' <summary>
    ''' Sets captions, order and width for the employee columns, and hides each column whose Key
    ''' matches none of the six strings tested. The grid is read-only: a click selects the whole
    ''' row, only one row at a time, and sorting works on several header columns.
    ''' </summary>
    Private Sub grdEmp_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmp.InitializeLayout
        Dim index As Integer
		'UPGRADE_NOTE: Object band may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		Dim band As UltraGridBand = e.Layout.Bands(0)

		With band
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

            For index = 0 To .Columns.Count - 1
                If (.Columns(index).Key = "EmployeeID" Or .Columns(index).Key = "EmpLName" _
                     Or .Columns(index).Key = "EmpFName" Or .Columns(index).Key = "EmpTitle" _
                     Or .Columns(index).Key = "EmpDepartment" Or .Columns(index).Key = "EmpMI") = False Then
                    .Columns(index).Hidden = True
                End If
            Next
        End With

		'UPGRADE_NOTE: Object band may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		band = Nothing

		With grdEmp.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False

        End With
		'UPGRADE_NOTE: Object grdEmp.DisplayLayout.Override may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        ' Shared grid preferences for the benefit usage form are applied after the layout set
        ' above.
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitUsage.ToString(), grdEmp)
    End Sub
    ''' <summary>
    ''' Gives cmbApprovedBy's list the same captions, order and hidden columns as grdEmp, since both
    ''' show dtEmp.
    ''' </summary>
    Private Sub fp_hideExtraColumns()
        Dim index As Integer
		'UPGRADE_NOTE: Object band may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		Dim band As UltraGridBand = cmbApprovedBy.DisplayLayout.Bands(0)

		With band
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

            For index = 0 To .Columns.Count - 1
                If (.Columns(index).Key = "EmployeeID" Or .Columns(index).Key = "EmpLName" _
                     Or .Columns(index).Key = "EmpFName" Or .Columns(index).Key = "EmpTitle" _
                     Or .Columns(index).Key = "EmpDepartment" Or .Columns(index).Key = "EmpMI") = False Then
                    .Columns(index).Hidden = True
                End If

            Next
        End With

		'UPGRADE_NOTE: Object band may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		band = Nothing
    End Sub
    ''' <summary>
    ''' The column layout is applied again each time the list is about to open, not only when the
    ''' layout is first built.
    ''' </summary>
    Private Sub cmbApprovedBy_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbApprovedBy.BeforeDropDown
        Call fp_hideExtraColumns()
    End Sub
    ''' <summary>
    ''' The list is made read-only with single whole-row selection, matching the settings used for
    ''' grdEmp.
    ''' </summary>
    Private Sub cmbApprovedBy_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbApprovedBy.InitializeLayout

        Call fp_hideExtraColumns()
        With cmbApprovedBy.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False

        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitUsage.ToString(), cmbApprovedBy)
    End Sub


End Class
