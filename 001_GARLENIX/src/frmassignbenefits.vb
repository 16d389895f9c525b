' Lets a user pick an employee in cmbEmp, view and edit that employee's benefit rows in
' grdAssignBenefits, and copy those benefits to other employees. On load the form gives myConn to
' the adapter commands and fills ds_AssignBenefits with the AssignBenefits and BenifitName tables
' and dtEmp with Emp. It then reads the department and title lists and restores the registry
' settings. This order matters because the combos and the grid need their data before saved
' selections are applied to them. Selecting an employee filters the grid by EmployeeID and sets
' the defaults for new rows, while fp_FilterRows limits cmbBenefitName to benefits the employee
' doesn't already hold. Edits stay in the DataSet until the toolbar or the closing prompt sends
' them through da_AssignBenefits.
Option Strict Off
Option Explicit On
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Public Class frmAssignBenefits
    ''' <summary>
    ''' Holds the AssignBenefits table bound to the grid and the BenifitName table bound to
    ''' cmbBenefitName. Every save, delete, copy and benefit filter in the form reads or writes this
    ''' one DataSet.
    ''' </summary>
    Private ds_AssignBenefits As DataSet = New DataSet()
    Private AssignBenefitsCrcyMgr As CurrencyManager
    ''' <summary>
    ''' EmployeeID of the row last selected in cmbEmp, set in cmbEmp_RowSelected. AfterCellUpdate
    ''' and BeforeRowDeactivate read it to build their filters. Until an employee has been selected
    ''' it is Nothing, and their Replace call then throws into their Catch.
    ''' </summary>
    Private empid As String
    ''' <summary>
    ''' Created in fp_GetReg and used again by the Closed handler to save settings. If loading stops
    ''' before fp_GetReg builds it, it stays Nothing and the Closed handler goes straight to its
    ''' Catch.
    ''' </summary>
    Private myreg As clsBQHRRegistry
    ''' <summary>
    ''' Set by CellDataError so that the Closing handler cancels one close attempt and then clears
    ''' it again.
    ''' </summary>
    Private fb_dataerror As Boolean = False
    ''' <summary>
    ''' The adapter commands pick up this object only when fp_SetConnection runs during Load.
    ''' Assigning setConnection after the form has loaded therefore doesn't reach them.
    ''' </summary>
    Private myConn As OleDb.OleDbConnection = New OleDb.OleDbConnection
    ''' <summary>
    ''' Every Emp row and column. It is the data source of both cmbEmp and
    ''' cmbcopytospecificemployee, and the copy routine searches it by title.
    ''' </summary>
    Private dtEmp As DataTable = New DataTable
    Private Shared fbAllowRead As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Upgrade Support "
    ''' <summary>
    ''' Single shared instance handed out by DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmAssignBenefits
    ''' <summary>
    ''' True only while DefInstance is constructing a new form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmAssignBenefits
        Get
            ' A disposed form can't be shown again, so a closed instance is replaced with a new
            ' one. A live instance is brought to the front instead.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAssignBenefits()
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAssignBenefits)
            ' Lets callers replace or clear the shared instance. After it is set to Nothing, the
            ' next Get builds a new form.
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            ' The reader and scalar queries in this form need an open connection, so a closed one
            ' is opened here. A data adapter, by contrast, opens and closes a closed connection by
            ' itself.
            If Value.State = ConnectionState.Closed Then Value.Open()
            myConn = Value
        End Set
    End Property
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal Value As DataTable)


        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the benefit drop-down filters for the employee active in cmbEmp. Every
    ''' BenefitTypeID that employee already holds becomes a NotEquals condition, and SICK or VAC
    ''' types are also excluded when the database shows the employee already has one. Any exception
    ''' ends the rebuild without a message.
    ''' </summary>
    Private Sub fp_FilterRows()
        Try
            ' With no active employee row, the method returns early and leaves the existing
            ' conditions in place.
            If Me.cmbEmp.ActiveRow Is Nothing Then Exit Sub
            Dim j As Integer
            Dim sEmpID As String = CStr(Me.cmbEmp.ActiveRow.Cells("EmployeeID").Value)
            Dim fil_string As String
            ' Doubling single quotes keeps the ID a valid Select literal. For example, A'1 becomes
            ' 'A''1'.
            fil_string = "EmployeeID='" & sEmpID.Replace("'", "''") & "' "
            Dim Musterroll_row As DataRow()
            ' Select looks at every current row of the table, not just the rows the grid filter
            ' shows. That includes rows added but not yet saved; rows marked deleted are skipped.
            Musterroll_row = ds_AssignBenefits.Tables("AssignBenefits").Select(fil_string)
            ' Both columns are cleared first, so each call replaces the conditions left by an
            ' earlier employee instead of adding to them.
            cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitTypeID").FilterConditions.Clear()
            cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitType").FilterConditions.Clear()
            ' Example: an employee holding BenefitTypeID 3 and 7 gets two NotEquals conditions,
            ' one for each assigned benefit.
            For j = 0 To Musterroll_row.Length - 1
                Me.cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitTypeID").FilterConditions.Add(FilterComparisionOperator.NotEquals, Musterroll_row(j).Item("BenefitTypeID"))
            Next
            ' The check queries the database, not the DataSet, so a SICK benefit added in the grid
            ' but not yet saved doesn't trigger it. A non-zero result hides every benefit of type
            ' SICK, not only the assigned one. VAC below works the same way.
            If GetSickBenefitTypeID(sEmpID) <> 0 Then
                Me.cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitType").FilterConditions.Add(FilterComparisionOperator.NotEquals, mdlBQHRConstants.BenefitType.SICK.ToString)
            End If
            If GetVacBenefitTypeID(sEmpID) <> 0 Then
                Me.cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitType").FilterConditions.Add(FilterComparisionOperator.NotEquals, mdlBQHRConstants.BenefitType.VAC.ToString)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' "D" switches the toolbar into entry of a new row, with only Cancel enabled. "E" switches it
    ''' back to browsing, with Delete and New enabled and Cancel disabled. Any other code changes
    ''' nothing. The result is the Integer default 0, and callers ignore it.
    ''' </summary>
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer
        Try
            If sAction = "D" Then 'disable delete and new, enable cancel
                Me.TB.Tools("kDelete").SharedProps.Enabled = False
                Me.TB.Tools("kCancel").SharedProps.Enabled = True
                Me.TB.Tools("kNew").SharedProps.Enabled = False

            ElseIf sAction = "E" Then 'enable delete and new, disable cancel
                Me.TB.Tools("kDelete").SharedProps.Enabled = True
                Me.TB.Tools("kCancel").SharedProps.Enabled = False
                Me.TB.Tools("kNew").SharedProps.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Restores the saved grid layout, toolbar position and last EmployeeID, then activates and
    ''' selects the first visible grid row. It runs after fp_FillData because it sets cmbEmp.Text
    ''' and uses Rows(0), and both need the employee list to be loaded.
    ''' </summary>
    Private Sub fp_GetReg()
        Try
            myreg = New clsBQHRRegistry(Me)
            myreg.GetReg()
            myreg.RetrieveGridSettings(Me.grdAssignBenefits)
            myreg.GetTBPosition(TB)
            ' A missing setting comes back as the supplied default, which the next check treats as
            ' no saved employee.
            Me.cmbEmp.Text = CStr(myreg.gf_GetRegSetting("EmployeeID", ""))
            If cmbEmp.Text.Trim = "" Then
                ' Falls back to the first employee. With an empty list Rows(0) throws, and the
                ' Catch ends the restore without a message, so no grid row is activated.
                cmbEmp.SelectedRow = Me.cmbEmp.Rows(0)
            End If
            ' GetRowAtVisibleIndex returns Nothing when no row is visible. The next line then
            ' throws into the same Catch.
            Me.grdAssignBenefits.ActiveRow = Me.grdAssignBenefits.Rows.GetRowAtVisibleIndex(0)
            Me.grdAssignBenefits.ActiveRow.Selected = True


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected grid rows after a confirmation prompt, then writes to the database.
    ''' Update receives the whole table, so any added or modified rows pending at that moment are
    ''' written along with the deletions.
    ''' </summary>
    Private Sub cmdDelete_Click()
        '***************************************************************************************
        If Me.grdAssignBenefits.Rows.Count = 0 Then Exit Sub '  Check to see if any data exist
        '***************************************************************************************


        If Me.grdAssignBenefits.ActiveRow Is Nothing Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf Me.grdAssignBenefits.ActiveRow.Selected = False Then
            ' An active row that isn't selected counts as no selection, because DeleteSelectedRows
            ' acts on the selection, not on the active row.
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Try
            ' Button2 makes No the default button, so pressing Enter doesn't delete.
            If MessageBox.Show("Are you sure you want to Delete this Record? ", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' False stops the grid from showing its own confirmation, since the prompt above
                ' has already asked.
                grdAssignBenefits.DeleteSelectedRows(False)
                ' When no row actually reached the Deleted state, nothing is sent and no
                ' confirmation message is shown.
                If ds_AssignBenefits.HasChanges(DataRowState.Deleted) Then    'Check for any changes in the data set
                    da_AssignBenefits.Update(ds_AssignBenefits.Tables("AssignBenefits"))
                    mdlBQHRGlobalProcedures.gp_ShowConfirmMessage("Data Deleted", True)
                End If
            End If


        Catch ex As Exception
            ' If Update fails, the rows keep their Deleted state in the DataSet and are sent again
            ' by the next Update on the table.
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Adds a row for entry and sets the toolbar to entry mode. When a row was already active, the
    ''' first added row is cancelled and a second one is added. That second row becomes the last row
    ''' and the active row, with its BenefitTypeID cell in edit mode. With no active row, the first
    ''' added row is kept as it is.
    ''' </summary>
    Private Sub cmdnew_click()
        Dim pre_active_row As UltraGridRow
        pre_active_row = Me.grdAssignBenefits.ActiveRow
        ' AddNew raises BeforeRowInsert, which saves pending changes and refilters the benefits
        ' before the row appears.
        Me.grdAssignBenefits.DisplayLayout.Bands(0).AddNew()
        If Not pre_active_row Is Nothing Then
            Me.grdAssignBenefits.Selected.Rows.Clear()
            ' CancelUpdate on the last row discards the row that AddNew has just appended.
            Me.grdAssignBenefits.GetRow(ChildRow.Last).CancelUpdate()
            Me.grdAssignBenefits.PerformAction(UltraGridAction.ExitEditMode)
            Me.grdAssignBenefits.DisplayLayout.Bands(0).AddNew()
            Me.grdAssignBenefits.ActiveRow = Me.grdAssignBenefits.GetRow(ChildRow.Last)
            Me.grdAssignBenefits.ActiveCell = Me.grdAssignBenefits.ActiveRow.Cells("BenefitTypeID")
            grdAssignBenefits.PerformAction(UltraGridAction.EnterEditMode)
        End If
        'call function to change toolbar state
        Call fp_EnableDisableToolBar("D")
    End Sub
    ''' <summary>
    ''' Commits the active control's edit, then writes either the added rows or, if there are none,
    ''' the modified rows. Both kinds never go in the same call, so when both exist the modified
    ''' rows wait for the next save. Deleted rows are written only by cmdDelete_Click.
    ''' </summary>
    Private Sub cmdupdate_Click()
        '***************************************************************************************
        Try
            ' Ending the binding's current edit pushes a half-typed value into the DataSet so
            ' HasChanges can see it. With no active control this throws; the error is reported and
            ' the save still goes ahead.
            If Me.ActiveControl.DataBindings.Count > 0 Then
                Me.ActiveControl.DataBindings.Item(0).BindingManagerBase.EndCurrentEdit()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        '***************************************************************************************

        '---------------------------------------------
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try
            If ds_AssignBenefits.HasChanges(DataRowState.Added) Then    'Check for any changes in the data set 
                ' Passing only the rows in the Added state makes the adapter run just its insert
                ' command for them.
                da_AssignBenefits.Update(ds_AssignBenefits.Tables("AssignBenefits").Select(Nothing, Nothing, DataViewRowState.Added))
                mdlBQHRGlobalProcedures.gp_ShowConfirmMessage("Update Successful", True)
            ElseIf ds_AssignBenefits.HasChanges(DataRowState.Modified) Then
                da_AssignBenefits.Update(ds_AssignBenefits.Tables("AssignBenefits").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
                mdlBQHRGlobalProcedures.gp_ShowConfirmMessage("Update Successful", True)

            End If
            ' Reached only when no Update threw, so after a failed save the toolbar stays in entry
            ' mode.
            Call fp_EnableDisableToolBar("E")
        Catch ex As Exception
            ' The primary key set in fp_FillData raises this when one employee gets the same
            ' benefit twice. Every other error is shown with its own message.
            If ex.GetType().FullName = "System.Data.ConstraintException" Then
                MessageBox.Show("Cannot Enter a Duplicate Benefit", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(ex.Message)
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Points the five commands at myConn. It must run before any fill or update that uses these
    ''' commands, which is why Load calls it first.
    ''' </summary>
    Private Sub fp_SetConnection()
        Me.selCmd.Connection = myConn
        Me.delCmd.Connection = myConn
        Me.updCmd.Connection = myConn
        Me.InsCmd.Connection = myConn
        Me.selBenifitName.Connection = myConn
    End Sub

    Private Sub fp_fillAssignBenefitsDataSet()

    End Sub

    ''' <summary>
    ''' Loads the benefit assignments, the benefit list and the employee list and binds them to the
    ''' grid and the combos. It then sets a two-column primary key on AssignBenefits.
    ''' </summary>
    Private Sub fp_FillData()
        Try
            ' Clear removes the rows from every table but keeps their schema, so a reload refills
            ' the tables instead of appending to old rows.
            If ds_AssignBenefits.Tables.Count > 0 Then
                ds_AssignBenefits.Clear()
            End If
            da_AssignBenefits.Fill(ds_AssignBenefits, "AssignBenefits")
            daBenifitName.Fill(ds_AssignBenefits, "BenifitName")
            Me.grdAssignBenefits.DataSource = ds_AssignBenefits.Tables("AssignBenefits")
            ' Setting the source to Nothing first means the next assignment is always a change of
            ' source, so the combo rebinds.
            Me.cmbBenefitName.DataSource() = Nothing
            Me.cmbBenefitName.DataSource() = ds_AssignBenefits.Tables("BenifitName")
            ' Every Emp column is loaded. The combos' InitializeLayout handlers hide all but a few
            ' of them.
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * from Emp", myConn)
            da.Fill(dtEmp)
            Me.cmbEmp.DataSource = Nothing
            Me.cmbEmp.DataSource = dtEmp
            Me.cmbcopytospecificemployee.DataSource = Nothing
            Me.cmbcopytospecificemployee.DataSource = dtEmp
            Dim dc(2) As DataColumn
            dc(0) = ds_AssignBenefits.Tables("AssignBenefits").Columns("BenefitTypeID")
            dc(1) = ds_AssignBenefits.Tables("AssignBenefits").Columns("EmployeeID")
            ' The key is (BenefitTypeID, EmployeeID). Employee 12 may hold benefits 3 and 7, but a
            ' second row for 12 with 3 is rejected with ConstraintException. If the loaded rows
            ' already repeat a pair, this line throws and the message box reports it.
            ds_AssignBenefits.Tables("AssignBenefits").PrimaryKey = dc
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Gives the employee combo the focus whenever the form is activated.
    ''' </summary>
    Private Sub frmAssignBenefits_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        cmbEmp.Focus()
    End Sub

    ''' <summary>
    ''' Also moves focus to cmbEmp when the form is deactivated, so the combo has focus when the
    ''' user comes back.
    ''' </summary>
    Private Sub frmAssignBenefits_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        cmbEmp.Focus()
    End Sub
    ''' <summary>
    ''' The order matters. The commands get their connection first, then the data is filled and
    ''' bound. Next the department and title lists are read on the already open connection, and
    ''' finally the saved settings are applied to the populated combos.
    ''' </summary>
    Private Sub frmAssignBenefits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        fp_SetConnection()
        fp_FillData()
        fp_FillUnboundcombos()
        fp_GetReg()

        mdlGeneralFunctions.gp_SetTabs(Me.UltraTabControl1, False)
        setFilters()
        ' Only employees whose Status is Active are listed. This filter is added after fp_GetReg,
        ' so the saved or first employee has already been chosen before it applies.
        Me.cmbEmp.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(FilterComparisionOperator.Equals, "Active")
    End Sub
    Private Sub grdAssignBenefits_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdAssignBenefits.AfterRowInsert
        ' Refilters the benefit drop-down once the new row exists.
        fp_FilterRows()
    End Sub
    Private Sub grdAssignBenefits_BeforeRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowInsertEventArgs) Handles grdAssignBenefits.BeforeRowInsert
        ' Before a row is added, pending edits are saved and the benefit list is refiltered, so
        ' the new row's drop-down leaves out the benefits just saved.
        cmdupdate_Click()
        fp_FilterRows()
    End Sub

    ''' <summary>
    ''' Sets up the grid's columns and behaviour once its layout is built. EmployeeID and LastUpdate
    ''' are hidden because cmbEmp_RowSelected supplies them as default cell values. BenefitTypeID
    ''' shows benefit names through cmbBenefitName.
    ''' </summary>
    Private Sub grdAssignBenefits_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdAssignBenefits.InitializeLayout
        With e.Layout
            .ScrollBounds = ScrollBounds.ScrollToFill

            With .Bands(0)
                .Columns("LastUpdate").Hidden = True
                .Columns("EmployeeID").Hidden = True

                .Columns("BenefitTypeID").Header.Caption = "Benefit Name"
                .Columns("BenefitTypeID").Width = 100
                .Columns("BenefitTypeID").Header.VisiblePosition = 0
                ' With the combo as the value list, the cell stores the combo's ValueMember
                ' (BenefitTypeID) and displays its DisplayMember. The filters on cmbBenefitName
                ' therefore also limit what this cell offers.
                .Columns("BenefitTypeID").ValueList = Me.cmbBenefitName
                .Columns("BenefitTypeID").Header.ToolTipText = "Name of the benefit to be assigned to the employee"

                .Columns("StartDate").Header.Caption = "Start Date"
                .Columns("StartDate").Width = 90
                .Columns("StartDate").Header.VisiblePosition = 1

                .Columns("StartDate").Header.ToolTipText = "Date from when benefit calculation will start"

                .Columns("EndDate").Header.Caption = "End Date"
                .Columns("EndDate").Width = 90
                .Columns("EndDate").Header.VisiblePosition = 2
                .Columns("EndDate").Header.ToolTipText = "Date when benefit calculation will end"

            End With

            '-------------------------------
            ' turn the groupby row off
            '-------------------------------
            Me.grdAssignBenefits.DisplayLayout.GroupByBox.Hidden = True
            With Me.grdAssignBenefits.DisplayLayout.Override
                .HeaderClickAction = HeaderClickAction.SortMulti
                .HeaderAppearance.TextHAlign = HAlign.Left
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.True
                .CellClickAction = CellClickAction.Edit
                .AllowDelete = Infragistics.Win.DefaultableBoolean.True
                .TipStyleScroll = TipStyle.Show
                ' TemplateOnBottom keeps an empty add row at the bottom. Typing into it adds a
                ' row, which raises the insert events handled above.
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
            End With


            '--------------------------------------------------
            ' Set new benefit DefaultCellValue
            '--------------------------------------------------
            Me.grdAssignBenefits.DisplayLayout.Bands(0).Columns("StartDate").DefaultCellValue() = Now

            '--------------------------------------------------
            'Apply the active look to the grid
            '--------------------------------------------------
            mdlGeneralFunctions.gp_SetColorScheme(sender, True, False, True, True, 10, 0)
            '--------------------------------------------------
            'Apply User preferences for font color
            '--------------------------------------------------

            frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.AssignBenifits.ToString, grdAssignBenefits)

            '--------------------------------------------------

        End With

    End Sub
    ''' <summary>
    ''' Dispatches the toolbar keys. kPrint, kSearch and kGo have no action in this form.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick

        Select Case e.Tool.Key

            Case "kHelp"
                Call mdlBQHRConstants.BQHRHelp(Me)

            Case "kPrint"

            Case "kSave"
                'this code tells the application process to complete the current row
                If Not Me.grdAssignBenefits.ActiveRow Is Nothing Then
                    'this performs an update moving out of the current row
                    Me.grdAssignBenefits.PerformAction(UltraGridAction.ExitEditMode)
                    'this performs an update column by moving out of the current cell
                    Me.grdAssignBenefits.PerformAction(UltraGridAction.AboveCell)
                End If
                cmdupdate_Click()

            Case "kDelete"
                cmdDelete_Click()

            Case "kNew"
                Call cmdnew_click()

            Case "kClose"
                Me.Close()
            Case "kSearch"

            Case "kAutofit"
                ' Makes the grid resize all columns to fit its width. The setting stays in place
                ' after the click.
                Me.grdAssignBenefits.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Case "kCancel"
                Call fp_EnableDisableToolBar("E")
                ' RejectChanges undoes every pending change in both tables, including all unsaved
                ' added and modified rows, not only the current new row.
                ds_AssignBenefits.RejectChanges()
            Case "kGo"

            Case "KEmpBenefitsListRpt"
                Call mdlMain.fp_openReport("KEmpBenefitsListRpt")
        End Select
    End Sub

    ''' <summary>
    ''' Keeps only benefits whose IsInActive equals 0. fp_FilterRows clears only the BenefitTypeID
    ''' and BenefitType filters, so this condition survives its rebuilds.
    ''' </summary>
    Private Sub setFilters()
        cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("IsInActive").ClearFilterConditions()
        cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("IsInActive").FilterConditions.Add(FilterComparisionOperator.Equals, 0)
    End Sub

    ''' <summary>
    ''' Makes the benefit combo display BenefitName and return BenefitTypeID, and hides the ID and
    ''' IsInActive columns. The name column takes the width of the grid's Benefit Name column, which
    ''' the grid's InitializeLayout sets to 100.
    ''' </summary>
    Private Sub cmbBenefitName_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbBenefitName.InitializeLayout
        mdlGeneralFunctions.gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        With Me.cmbBenefitName
            .DisplayMember = "BenefitName"
            .ValueMember = "BenefitTypeID"


            .DisplayLayout.Bands(0).Columns("BenefitName").Width = Me.grdAssignBenefits.DisplayLayout.Bands(0).Columns("BenefitTypeID").Width
            .DisplayLayout.Bands(0).Columns("BenefitTypeID").Hidden = True
            .DisplayLayout.Bands(0).Columns("IsInActive").Hidden = True
            .DisplayLayout.Bands(0).Columns("IsInActive").Header.Caption = "Active"
            .DisplayLayout.Bands(0).Columns("BenefitName").Header.Caption = "Benefit Name"
            .DisplayLayout.Bands(0).Columns("BenefitType").Header.Caption = "Benefit Type"
            .DisplayLayout.Bands(0).Columns("IsInActive").Style = ColumnStyle.CheckBox
            frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.AssignBenifits.ToString, cmbBenefitName)
        End With
    End Sub
    Sub fp_SetPref()

    End Sub
    ''' <summary>
    ''' Sets the order and captions of the employee columns, hides every other Emp column, and makes
    ''' the list read-only with single-row selection.
    ''' </summary>
    Private Sub cmbEmp_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbEmp.InitializeLayout

        With e.Layout
            With .Bands(0)
                'set cols visible
                .Columns("EmployeeId").Header.Caption = "ID"
                .Columns("EmployeeId").Header.VisiblePosition = 0
                .Columns("EmployeeId").Width = 70 ' set col width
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
                    ' The key tests are joined with And, so a column is hidden only when it
                    ' differs from all six keys. For example, EmpState matches none of them and is
                    ' hidden.
                    If .Columns(i).Key <> "EmployeeID" And .Columns(i).Key <> "EmpLName" And .Columns(i).Key <> "EmpFName" And .Columns(i).Key <> "EmpTitle" And .Columns(i).Key <> "EmpDepartment" And .Columns(i).Key <> "EmpMI" Then
                        .Columns(i).Hidden = True
                    End If
                Next
            End With
            ' With RowSelect and updates disallowed, a click picks the whole employee row and
            ' can't change the Emp data.
            With Me.cmbEmp.DisplayLayout.Override
                .SelectTypeRow = SelectType.Single
                .HeaderClickAction = HeaderClickAction.SortMulti
                .HeaderAppearance.TextHAlign = HAlign.Left
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellClickAction = CellClickAction.RowSelect

                .AllowDelete = Infragistics.Win.DefaultableBoolean.False

            End With

            '--------------------------------------------------
            'Apply the active look to the grid
            '--------------------------------------------------
            mdlGeneralFunctions.gp_SetColorScheme(sender, False, False, False, False, 10, 0)
            '--------------------------------------------------
            'Apply User preferences
            '--------------------------------------------------

            frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.AssignBenifits.ToString, cmbEmp)
            '--------------------------------------------------


        End With
    End Sub

    ''' <summary>
    ''' Switches the grid to the chosen employee. It stores empid, filters the grid to that
    ''' EmployeeID, activates the first visible row and sets the defaults that new rows receive. Any
    ''' exception ends the handler without a message.
    ''' </summary>
    Private Sub cmbEmp_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles cmbEmp.RowSelected
        Dim x As String
        Try
            x = Me.cmbEmp.ActiveRow.Cells("EmployeeID").Value
            empid = x
            ' Clearing first leaves exactly one EmployeeID condition. Otherwise every earlier
            ' selection would add another condition.
            Me.grdAssignBenefits.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
            Me.grdAssignBenefits.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, x)
            ' This is Nothing when the employee has no benefit rows yet, and then no row is
            ' activated.
            Dim firstRow As UltraGridRow = Me.grdAssignBenefits.Rows.GetRowAtVisibleIndex(0)
            If Not firstRow Is Nothing Then
                firstRow.Selected = True
                Me.grdAssignBenefits.ActiveRow = firstRow
            End If
            ' New rows take this EmployeeID. That is how a row typed into the template belongs to
            ' the selected employee while the column is hidden.
            Me.grdAssignBenefits.DisplayLayout.Bands(0).Columns("EmployeeID").DefaultCellValue = Me.cmbEmp.ActiveRow.Cells("EmployeeID").Value
            ' The LastUpdate default is the time of selection, and it is refreshed each time an
            ' employee is selected.
            Me.grdAssignBenefits.DisplayLayout.Bands(0).Columns("LastUpdate").DefaultCellValue = Now()
            Me.lblempname.Text = Me.cmbEmp.ActiveRow.Cells("EmpSalt").Value & " " & Me.cmbEmp.ActiveRow.Cells("EmpFName").Value & " " & Me.cmbEmp.ActiveRow.Cells("EmpMI").Value & " " & Me.cmbEmp.ActiveRow.Cells("EmpLName").Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After the drop-down closes, the benefit filters are rebuilt for the newly active employee.
    ''' </summary>
    Private Sub cmbEmp_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmp.AfterCloseUp
        Try
            Me.cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitTypeID").ClearFilterConditions()
            fp_FilterRows()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After any cell edit, adds one NotEquals condition to cmbBenefitName for each BenefitTypeID
    ''' held by the employee in empid. Nothing is cleared first, so the conditions pile up until
    ''' fp_FilterRows clears the column.
    ''' </summary>
    Private Sub grdAssignBenefits_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdAssignBenefits.AfterCellUpdate
        Try
            ' The check is on cmbEmp, but the filter below uses the empid field set by
            ' RowSelected.
            If Me.cmbEmp.ActiveRow Is Nothing Then Exit Sub
            Dim dt2_row As DataRow()
            Dim j As Integer

            Dim fil_string As String
            fil_string = "EmployeeID='" & empid.Replace("'", "''") & "'"
            dt2_row = ds_AssignBenefits.Tables("AssignBenefits").Select(fil_string)

            For j = 0 To dt2_row.Length - 1
                Me.cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitTypeID").FilterConditions.Add(FilterComparisionOperator.NotEquals, dt2_row(j).Item("BenefitTypeID"))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the copy-target combo with the same captions and positions as cmbEmp, but hides the
    ''' title and department columns.
    ''' </summary>
    Private Sub cmbcopytospecificemployee_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbcopytospecificemployee.InitializeLayout
        With e.Layout
            With .Bands(0)
                'set cols visible
                .Columns("EmployeeId").Header.Caption = "ID"
                .Columns("EmployeeId").Header.VisiblePosition = 0
                .Columns("EmployeeId").Width = 70 ' set col width
                .Columns("EmpLname").Header.Caption = "Last Name"
                .Columns("EmpLname").Header.VisiblePosition = 1

                .Columns("EmpMI").Header.Caption = "MI"
                .Columns("EmpMI").Header.VisiblePosition = 2

                .Columns("EmpFname").Header.Caption = "First Name"
                .Columns("EmpFname").Header.VisiblePosition = 3

                ' The loop below only ever hides columns, so these two stay hidden even though it
                ' lists their keys.
                .Columns("EmpTitle").Hidden = True
                .Columns("EmpDepartment").Hidden = True
                Dim i As Integer

                For i = 0 To .Columns.Count - 1
                    If .Columns(i).Key <> "EmployeeID" And .Columns(i).Key <> "EmpLName" And .Columns(i).Key <> "EmpFName" And .Columns(i).Key <> "EmpTitle" And .Columns(i).Key <> "EmpDepartment" And .Columns(i).Key <> "EmpMI" Then
                        .Columns(i).Hidden = True
                    End If
                Next
            End With

            With Me.cmbEmp.DisplayLayout.Override
                .SelectTypeRow = SelectType.Single
                .HeaderClickAction = HeaderClickAction.SortMulti
                .HeaderAppearance.TextHAlign = HAlign.Left
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellClickAction = CellClickAction.RowSelect

                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            End With

            '---------------------------------------------------------------------------------------
            'Apply the active look to the grid
            '
            mdlGeneralFunctions.gp_SetColorScheme(sender, False, False, False, False, 10, 0)

        End With
    End Sub

    ''' <summary>
    ''' Shows ID, names, title and department in that order and hides every other employee column.
    ''' </summary>
    Private Sub cmbcopytoemployeegroup_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        With e.Layout
            With .Bands(0)
                'set cols visible
                .Columns("EmployeeId").Header.Caption = "ID"
                .Columns("EmployeeId").Header.VisiblePosition = 0
                .Columns("EmployeeId").Width = 70 ' set col width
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
                    If .Columns(i).Key <> "EmployeeID" And .Columns(i).Key <> "EmpLName" And .Columns(i).Key <> "EmpFName" And .Columns(i).Key <> "EmpTitle" And .Columns(i).Key <> "EmpDepartment" And .Columns(i).Key <> "EmpMI" Then
                        .Columns(i).Hidden = True
                    End If
                Next
            End With
            With Me.cmbEmp.DisplayLayout.Override
                .SelectTypeRow = SelectType.Single
                .HeaderClickAction = HeaderClickAction.SortMulti
                .HeaderAppearance.TextHAlign = HAlign.Left
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellClickAction = CellClickAction.RowSelect

                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            End With
            '----------------------------------------------------------------------------------------
            'Apply the active look to the grid
            '
            mdlGeneralFunctions.gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        End With
    End Sub
    Private Sub cmbcopytoemployeeindepartment_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        mdlGeneralFunctions.gp_SetColorScheme(sender, False, False, False, False, 10, 0)
    End Sub
    Private Sub cmbcopytoemployeewithtitle_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        With e.Layout
            With .Bands(0)
                'set cols visible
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
                    If .Columns(i).Key <> "EmployeeID" And .Columns(i).Key <> "EmpLName" And .Columns(i).Key <> "EmpFName" And .Columns(i).Key <> "EmpTitle" And .Columns(i).Key <> "EmpDepartment" And .Columns(i).Key <> "EmpMI" Then
                        .Columns(i).Hidden = True
                    End If
                Next
            End With
            With Me.cmbEmp.DisplayLayout.Override
                .SelectTypeRow = SelectType.Single
                .HeaderClickAction = HeaderClickAction.SortMulti
                .HeaderAppearance.TextHAlign = HAlign.Left
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellClickAction = CellClickAction.RowSelect

                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            End With


        End With
        '----------------------------------------------------------------------------------------
        'Apply the active look to the grid
        '
        mdlGeneralFunctions.gp_SetColorScheme(sender, False, False, False, False, 10, 0)

    End Sub
    ''' <summary>
    ''' Fills txtDeptt and txtTitle with the distinct, non-empty departments and titles from Emp,
    ''' using one reused command. It needs the open connection that setConnection provides.
    ''' </summary>
    Private Sub fp_FillUnboundcombos()
        Try
            Dim cmd As OleDb.OleDbCommand
            Dim sCmd As String
            Dim rd As OleDb.OleDbDataReader
            sCmd = "SELECT DISTINCT Emp.EmpDepartment FROM Emp WHERE EmpDepartment Is Not Null and  EmpDepartment <> '';"
            cmd = New OleDb.OleDbCommand(sCmd, myConn)
            rd = cmd.ExecuteReader()
            txtDeptt.Items.Clear()
            While rd.Read()
                ' No ORDER BY is given, so both lists keep whatever order the database returns for
                ' the DISTINCT results.
                txtDeptt.Items.Add(rd.Item(0))
            End While
            ' Each reader is closed before the command runs again, because the connection can't
            ' start a new reader while one is still open.
            rd.Close()
            sCmd = "SELECT Distinct Emp.EmpTitle  FROM Emp WHERE EmpTitle Is Not Null and  EmpTitle <> '';"
            cmd.CommandText = sCmd
            rd = cmd.ExecuteReader()
            txtTitle.Items.Clear()
            While rd.Read()
                txtTitle.Items.Add(rd.Item(0))
            End While
            rd.Close()
            sCmd = "Select  distinct EmpState  FROM Emp WHERE EmpState Is Not Null and  EmpState <> '';"
            cmd.CommandText = sCmd
            rd = cmd.ExecuteReader()
            While rd.Read()
            End While
            rd.Close()
            cmd.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
    End Sub
    ''' <summary>
    ''' Two independent blocks run on every click, whatever option button is checked. The first
    ''' copies the cmbEmp employee's benefits to the employee picked in cmbcopytospecificemployee.
    ''' The second copies them to everyone whose EmpTitle equals txtTitle. A failure in either block
    ''' is reported, and the other block still runs.
    ''' </summary>
    Private Sub CopytoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopytoButton.Click
        Dim SingleEmpID As String
        Dim ToAssignID As String
        Dim dtSelectedEmpBenefit As DataRow()
        Dim j, k, l As Integer
        Dim drNewSingleEmp, drNewToAssignEmp As DataRow
        Try
            ' With no employee picked in the copy combo the first block is skipped.
            If Me.cmbcopytospecificemployee.ActiveRow Is Nothing Then Exit Try
            SingleEmpID = Me.cmbcopytospecificemployee.ActiveRow.Cells("EmployeeID").Value
            Dim EmpIDOFCopiedTO As String
            ' The source is the employee active in cmbEmp. With none active this line throws, and
            ' the first block ends with a message.
            EmpIDOFCopiedTO = CStr(Me.cmbEmp.ActiveRow.Cells("EmployeeID").Value)
            ' Rows come from the DataSet, so unsaved rows of the source employee are copied as
            ' well.
            dtSelectedEmpBenefit = ds_AssignBenefits.Tables("AssignBenefits").Select("EmployeeID='" & EmpIDOFCopiedTO.Replace("'", "''") & "'")
            For j = 0 To dtSelectedEmpBenefit.Length - 1
                ' Each copy keeps BenefitTypeID and both dates. LastUpdate isn't set here.
                drNewSingleEmp = ds_AssignBenefits.Tables("AssignBenefits").NewRow
                drNewSingleEmp.Item("EmployeeID") = SingleEmpID
                drNewSingleEmp.Item("BenefitTypeID") = dtSelectedEmpBenefit(j)("BenefitTypeID")
                drNewSingleEmp.Item("StartDate") = dtSelectedEmpBenefit(j)("StartDate")
                drNewSingleEmp.Item("EndDate") = dtSelectedEmpBenefit(j)("EndDate")
                ' Rows.Add enforces the (BenefitTypeID, EmployeeID) key. If the target already
                ' holds one of these benefits, the Add throws and the loop stops, and the copies
                ' added so far remain in the table unsaved.
                ds_AssignBenefits.Tables("AssignBenefits").Rows.Add(drNewSingleEmp)

            Next
            ' The Added rows passed here include any other unsaved new rows in the table, not just
            ' these copies.
            da_AssignBenefits.Update(ds_AssignBenefits.Tables("AssignBenefits").Select(Nothing, Nothing, DataViewRowState.Added))
            ' Clearing and refilling reloads the committed rows from the database, which drops any
            ' pending modifications in the table.
            ds_AssignBenefits.Tables("AssignBenefits").Clear()
            da_AssignBenefits.Fill(ds_AssignBenefits, "AssignBenefits")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Try
            Dim selected_title As String
            selected_title = Me.txtTitle.Text
            ' This block runs even if the first one failed, and it copies the same source
            ' employee's benefits.
            ToAssignID = Me.cmbEmp.ActiveRow.Cells("EmployeeID").Value

            Dim dtEmpToAssign As DataRow()
            Dim dtEmpToBeAssigned As DataRow()
            ' Example: a title held by three employees, with a source holding 2 benefits, adds 3 ×
            ' 2 = 6 rows. If the source employee also has that title, re-adding their own benefits
            ' breaks the key and the block stops with a message.
            dtEmpToAssign = dtEmp.Select("EmpTitle='" & selected_title & "'")
            ' This read happens after the first block refilled the table, so it reflects what is
            ' in the database.
            dtEmpToBeAssigned = ds_AssignBenefits.Tables("AssignBenefits").Select("EmployeeID='" & ToAssignID.Replace("'", "''") & "'")
            For k = 0 To dtEmpToAssign.Length - 1
                For l = 0 To dtEmpToBeAssigned.Length - 1
                    drNewToAssignEmp = ds_AssignBenefits.Tables("AssignBenefits").NewRow
                    drNewToAssignEmp.Item("EmployeeID") = dtEmpToAssign(k)("EmployeeID")
                    drNewToAssignEmp.Item("BenefitTypeID") = dtEmpToBeAssigned(l)("BenefitTypeID")
                    drNewToAssignEmp.Item("StartDate") = dtEmpToBeAssigned(l)("StartDate")
                    drNewToAssignEmp.Item("EndDate") = dtEmpToBeAssigned(l)("EndDate")
                    ds_AssignBenefits.Tables("AssignBenefits").Rows.Add(drNewToAssignEmp)
                Next
            Next
            da_AssignBenefits.Update(ds_AssignBenefits.Tables("AssignBenefits").Select(Nothing, Nothing, DataViewRowState.Added))
            ds_AssignBenefits.Tables("AssignBenefits").Clear()
            da_AssignBenefits.Fill(ds_AssignBenefits, "AssignBenefits")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the registry settings, grid layout, active EmployeeID and toolbar position. If myreg
    ''' was never created, the first line throws and nothing is saved.
    ''' </summary>
    Private Sub frmAssignBenefits_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Try
            Me.myreg.SetReg()
            myreg.SetGridSettings(grdAssignBenefits)
            If Not cmbEmp.ActiveRow Is Nothing Then
                ' Written only when an employee is active; otherwise the previously saved ID is
                ' kept.
                myreg.gf_SaveRegSetting("EmployeeID", cmbEmp.ActiveRow.Cells("EmployeeID").Value, "")
            End If
            myreg.SaveTBPosition(TB)
            myreg = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbEmp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbEmp.KeyDown
        ' Keyboard handling for the combo is passed on to gp_ddkeyup.
        gp_ddkeyup(e, sender, True)
    End Sub

    ''' <summary>
    ''' Runs the same exclusion step as AfterCellUpdate whenever the user leaves a row, so the
    ''' employee's benefits drop out of the drop-down before another row is edited. The conditions
    ''' pile up in the same way.
    ''' </summary>
    Private Sub grdAssignBenefits_BeforeRowDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdAssignBenefits.BeforeRowDeactivate
        Try
            If Me.cmbEmp.ActiveRow Is Nothing Then Exit Sub
            Dim dt2_row As DataRow()
            Dim j As Integer

            Dim fil_string As String
            fil_string = "EmployeeID='" & empid.Replace("'", "''") & "'"
            dt2_row = ds_AssignBenefits.Tables("AssignBenefits").Select(fil_string)

            For j = 0 To dt2_row.Length - 1
                Me.cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitTypeID").FilterConditions.Add(FilterComparisionOperator.NotEquals, dt2_row(j).Item("BenefitTypeID"))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Prompts only when a grid cell is active. Without an active cell the form closes without
    ''' asking, whatever HasChanges reports.
    ''' </summary>
    Private Sub frmAssignBenefits_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        fb_dataerror = False
        If Not Me.grdAssignBenefits.ActiveCell Is Nothing Then
            ' Leaving edit mode commits the cell value so HasChanges can see it. An invalid value
            ' raises CellDataError, which sets fb_dataerror.
            Me.grdAssignBenefits.PerformAction(UltraGridAction.ExitEditMode)
            ' this performs an update on the current cell by it changing the current cell
            If ds_AssignBenefits.HasChanges Then
                ' The default button is Cancel, so pressing Enter keeps the form open.
                Dim dlgresult As DialogResult = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)

                If dlgresult = Windows.Forms.DialogResult.Cancel Then
                    e.Cancel = True
                ElseIf dlgresult = Windows.Forms.DialogResult.No Then
                ElseIf dlgresult = Windows.Forms.DialogResult.Yes Then
                    ' A failed save shows its own message but doesn't cancel the close.
                    Call Me.cmdupdate_Click()
                End If
            End If

        End If
        ' Cancels the close when CellDataError fired during this Closing, then clears the flag so
        ' a later close can go ahead.
        If fb_dataerror = True Then
            e.Cancel = True
            fb_dataerror = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the cell in edit mode after an invalid benefit entry and flags the error for the
    ''' Closing handler.
    ''' </summary>
    Private Sub grdAssignBenefits_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdAssignBenefits.CellDataError
        MessageBox.Show(" Please enter a valid Benefit Name", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
        e.StayInEditMode = True
        fb_dataerror = True
    End Sub

    Private Sub grdAssignBenefits_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdAssignBenefits.Error
        ' Cancelling suppresses the grid's own error dialog, so the form's message boxes are the
        ' only feedback.
        e.Cancel = True
    End Sub

    Private Sub grdAssignBenefits_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdAssignBenefits.AfterRowUpdate

    End Sub

    Private Sub grdAssignBenefits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdAssignBenefits.KeyDown

        ' Only a bare Delete key matches, because any modifier changes KeyData. It goes through
        ' the same confirmation as the toolbar, except in a cell being edited.
        If CInt(e.KeyData) = Keys.Delete And Not (grdAssignBenefits.CurrentState And UltraGridState.InEdit) = UltraGridState.InEdit Then
            Call cmdDelete_Click()
        End If
    End Sub

    ''' <summary>
    ''' Returns the BenefitTypeID of an assignment of the given employee whose benefit type is SICK,
    ''' or 0 when there is none. ExecuteScalar takes the first column of the first row, so with
    ''' several SICK assignments the database's row order decides which one is returned.
    ''' </summary>
    Function GetSickBenefitTypeID(ByVal sEmpID As String) As Integer
        Dim cmdGetID As OleDb.OleDbCommand
        Dim sCommand As String = "Select  EmpBenefits.BenefitTypeID FROM BenefitList INNER JOIN EmpBenefits ON BenefitList.BenefitTypeID = EmpBenefits.BenefitTypeID WHERE (((EmpBenefits.EmployeeID)=?) AND ((BenefitList.BenefitType)='" & BenefitType.SICK.ToString & "'));"
        Dim objBenefitTypeID As Object
        cmdGetID = New OleDb.OleDbCommand()
        cmdGetID.CommandText = sCommand
        ' OLE DB binds ? placeholders by position, so the parameter name has no effect. If
        ' substitutes String.Empty for a Nothing ID so the parameter always has a value.
        cmdGetID.Parameters.AddWithValue("@EmployeeID", If(sEmpID, String.Empty))
        cmdGetID.Connection = myConn
        objBenefitTypeID = cmdGetID.ExecuteScalar()
        ' ExecuteScalar returns Nothing when no row matches and DBNull when the value is null.
        ' Both map to 0, which fp_FilterRows reads as no such benefit.
        If objBenefitTypeID Is Nothing Or objBenefitTypeID Is System.DBNull.Value Then
            Return 0
        Else
            ' Converting through CDbl accepts any numeric column type before CInt produces the
            ' Integer.
            Return CInt(CDbl(objBenefitTypeID))
        End If
    End Function
    ''' <summary>
    ''' Does the same lookup as GetSickBenefitTypeID but for type VAC, with the same 0-for-none
    ''' result and first-row rule.
    ''' </summary>
    Function GetVacBenefitTypeID(ByVal sEmpID As String) As Integer
        Dim cmdGetID As OleDb.OleDbCommand
        Dim sCommand As String = "Select  EmpBenefits.BenefitTypeID FROM BenefitList INNER JOIN EmpBenefits ON BenefitList.BenefitTypeID = EmpBenefits.BenefitTypeID WHERE (((EmpBenefits.EmployeeID)=?) AND ((BenefitList.BenefitType)='" & BenefitType.VAC.ToString & "'));"
        Dim objBenefitTypeID As Object
        cmdGetID = New OleDb.OleDbCommand()
        cmdGetID.CommandText = sCommand
        cmdGetID.Parameters.AddWithValue("@EmployeeID", If(sEmpID, String.Empty))
        cmdGetID.Connection = myConn
        objBenefitTypeID = cmdGetID.ExecuteScalar()
        If objBenefitTypeID Is Nothing Or objBenefitTypeID Is System.DBNull.Value Then
            Return 0
        Else
            Return CInt(CDbl(objBenefitTypeID))
        End If
    End Function
End Class
