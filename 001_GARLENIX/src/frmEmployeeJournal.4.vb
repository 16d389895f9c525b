' Runs the employee journal form, where journal entries for the employee picked in one grid are
' listed, added, edited, deleted and saved through OleDb data adapters. The caller hands in an
' open connection and the employee table through the write-only properties before the form loads.
' Load then fills the journal, entry type and status datasets, binds the grids and short-form
' controls, and applies the active-row filters. Toolbar clicks route to the new, save, delete and
' cancel routines. These routines share the EmployeeJournalCrcyMgr currency manager and switch the
' toolbar between an editing mode and a browsing mode.
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class frmEmployeeJournal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used to create a Def instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmEmployeeJournal
        Get
            ' A single shared form instance is built lazily and rebuilt once the previous one has
            ' been disposed. m_InitializingDefInstance is True only while the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmEmployeeJournal()
                m_InitializingDefInstance = False
            Else
                ' Reading the property when a live instance exists also brings that form to the
                ' front and activates it, so the getter has a visible side effect.
                m_vb6FormDefInstance.BringToFront()
                m_vb6FormDefInstance.Activate()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmEmployeeJournal)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' Sets the Connection
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            ' A closed connection is opened here, so Load can run its adapters without opening it
            ' again. A null value throws at this line. This property must be set before the form
            ' loads, because Load assigns myConn to every command.
            If Value.State = ConnectionState.Closed Then Value.Open()
            myConn = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Employee Table as a combo list
    ''' </summary>
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal value As DataTable)
            ' The employee table feeds the employee grid, both employee combos and pic_Binding's
            ' photo lookup, so it must be set before Load.
            dtEmp = value
        End Set
    End Property
    ''' <summary>
    ''' Set Journal Entry Types for use on the Entry Type DropDown
    ''' </summary>
    Public WriteOnly Property setJournalEntryTypeTable() As DataTable
        Set(ByVal value As DataTable)
            dtJournalEntryType = value
        End Set
    End Property
    ''' <summary>
    ''' Limits the journal status combo's list to rows whose IsInActive column equals 0. Existing
    ''' conditions are cleared first so repeated calls do not stack filters.
    ''' </summary>
    Private Sub setFilters()
        'Filter Active Record Only
        cmbJournalStatus.DisplayLayout.Bands(0).ColumnFilters("IsInActive").ClearFilterConditions()
        cmbJournalStatus.DisplayLayout.Bands(0).ColumnFilters("IsInActive").FilterConditions.Add(FilterComparisionOperator.Equals, 0)
    End Sub
    Private Sub fp_bindings()

        ' Each combo's DataSource is set to Nothing before it is reassigned, so its list is
        ' rebuilt from the given table.
        cmbRecBy.DataSource = Nothing
        cmbRecBy.DataSource = dtEmp

        cmbReportedBy.DataSource = Nothing
        cmbReportedBy.DataSource = dtEmp

        cmbJournalType.DataSource = Nothing
        cmbJournalType.DataSource = ds_JournalEntryType.Tables("JournalEntryType")
        cmbJournalStatus.DataSource = Nothing
        cmbJournalStatus.DataSource = ds_JournalStatus.Tables("JournalStatus")

        'Short Form Rows
        txtJournalNotes.DataBindings.Add("Text", ds_EmpJournal.Tables("EmpJournal"), "Note1")
        txtAddNotes.DataBindings.Add("Text", ds_EmpJournal.Tables("EmpJournal"), "Note2")


        ' DataBindings.Add throws if a control property is already bound, so fp_bindings must run
        ' only once. Load is the only caller here.
        cmbRecordDate.DataBindings.Add("Value", ds_EmpJournal.Tables("EmpJournal"), "RecordDate")
        cmbRecBy.DataBindings.Add("Value", ds_EmpJournal.Tables("EmpJournal"), "RecordedBy")
        cmbReportedBy.DataBindings.Add("Value", ds_EmpJournal.Tables("EmpJournal"), "ReportedBy")
        cmbJournalStatus.DataBindings.Add("Value", ds_EmpJournal.Tables("EmpJournal"), "Status")
        cmbJournalType.DataBindings.Add("Value", ds_EmpJournal.Tables("EmpJournal"), "EntryTypeID")

        'Binding Manager
        EmployeeJournalCrcyMgr = CType(BindingContext(ds_EmpJournal.Tables("EmpJournal")), CurrencyManager)
        Try
            ' New rows created through the currency manager's AddNew get Status 1 unless the user
            ' picks another status.
            ds_EmpJournal.Tables("EmpJournal").Columns("Status").DefaultValue = 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Scans the journal grid for the first band-0 row whose EmployeeID matches the selected
    ''' employee, then makes it active and selected. For example, if that employee's first row sits
    ''' at index 4, row 4 becomes active and the loop stops. If no row matches, no journal row is
    ''' active. Any error, such as having no selected employee, is silently ignored.
    ''' </summary>
    Private Sub fp_setActiveChildGrid()
        'Sets the Active Record of the Child Grid

        Dim Row As UltraGridRow
        Dim i As Integer
        Try
            For i = 0 To grdEmpJournals.Rows.Count - 1
                Row = grdEmpJournals.Rows.Item(i)
                If Row.Band.Index = 0 AndAlso Row.Cells("EmployeeID").Value = grdEmp.ActiveRow.Cells("EmployeeID").Value Then
                    grdEmpJournals.ActiveRow = Row
                    grdEmpJournals.ActiveRow.Selected = True
                    Exit Sub
                End If
            Next i
            grdEmpJournals.ActiveRow = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frmEmployeeJournal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pending control edits are pushed into the row first, so HasChanges also reflects edits
        ' that have not yet been committed.
        EmployeeJournalCrcyMgr.EndCurrentEdit()
        'FormClosing
        If ds_EmpJournal.HasChanges = True Then
            ' The save prompt appears only in editing mode, where Cancel is enabled (mode "D").
            ' Choosing No closes the form without saving.
            If TB.Tools("kCancel").SharedProps.Enabled = True Then
                Dim msg As String
                Dim DR As DialogResult
                msg = "Do you want to save the changes?"
                DR = MessageBox.Show(msg, "VelroVio HR", _
                    System.Windows.Forms.MessageBoxButtons.YesNoCancel, _
                    System.Windows.Forms.MessageBoxIcon.Information)
                If DR = Windows.Forms.DialogResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                ElseIf DR = Windows.Forms.DialogResult.Yes Then
                    ' A nonzero result means the save threw an exception, so the form stays open
                    ' rather than losing the changes.
                    If cmdupdate_Click() <> 0 Then e.Cancel = True
                End If

            End If
        End If

    End Sub
    Private Sub frmEmployeeJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load Event
        Try
            ' Every command gets the connection before any Fill, because the adapters run their
            ' select commands on it.
            Selcmd.Connection = myConn
            Inscmd.Connection = myConn
            Updcmd.Connection = myConn
            Delcmd.Connection = myConn
            Sel_JournalEntryTypes_cmd.Connection = myConn
            Sel_JournalStatus_Cmd.Connection = myConn

            'Fill Datasets & Bind Grids
            da_JournalEntryTypes.Fill(ds_JournalEntryType, "JournalEntryType")
            ' The datasets must be filled before fp_bindings, which binds controls to the tables
            ' by name. Any exception in this block shows its message and skips every later step.
            da_EmpJournal.Fill(ds_EmpJournal, "EmpJournal")
            da_JournalStaus.Fill(ds_JournalStatus, "JournalStatus")

            grdEmpJournals.DataSource = ds_EmpJournal.Tables("EmpJournal")
            grdEmp.DataSource = dtEmp

            'Bind Components on Short Form
            fp_bindings()
            'Set Filters
            setFilters()
            'Set Registery
            fp_GetReg()
            'Create Design
            gp_SetTabs(Me.UltraTabControl1, False)
            fp_FilterActivecmbJournalType()
            ' Only employees whose Status is "Active" are listed. The first visible row is then
            ' selected, so a journal can be added right away.
            Me.grdEmp.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, "Active")
            grdEmp.ActiveRow = grdEmp.Rows.GetRowAtVisibleIndex(0)
            If Not grdEmp.ActiveRow Is Nothing Then grdEmp.ActiveRow.Selected = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub fp_FilterActivecmbJournalType()
        cmbJournalType.DisplayLayout.Bands(0).ColumnFilters("IsInActive").ClearFilterConditions()
        cmbJournalType.DisplayLayout.Bands(0).ColumnFilters("IsInActive").FilterConditions.Add(FilterComparisionOperator.Equals, 0)
    End Sub
    ''' <summary>
    ''' Mode "D" is editing: New and Delete are disabled, Cancel is enabled, and both grids are
    ''' locked. Mode "E" restores browsing. Any other code changes nothing.
    ''' </summary>
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer
        Try
            If sAction = "D" Then
                'if Records in dataset are being edited
                TB.Tools("kDelete").SharedProps.Enabled = False
                TB.Tools("kCancel").SharedProps.Enabled = True
                TB.Tools("kNew").SharedProps.Enabled = False
                grdEmp.Enabled = False
                grdEmpJournals.Enabled = False
            ElseIf sAction = "E" Then
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                TB.Tools("kNew").SharedProps.Enabled = True

                grdEmp.Enabled = True
                grdEmpJournals.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Saves the journal table. The added row is stamped and inserted first, then modified rows are
    ''' updated. The result is 1 only when the save throws. Afterwards the journal row that was
    ''' active before the save is reselected.
    ''' </summary>
    Private Function cmdupdate_Click(Optional ByVal bPrompt As Boolean = False) As Integer

        Dim CurrentRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        If Not grdEmpJournals.ActiveRow Is Nothing Then
            CurrentRow = grdEmpJournals.ActiveRow
        Else
            CurrentRow = Nothing
        End If

        ' A missing journal type discards every pending change in the dataset, not just the
        ' current row, before the warning is shown.
        If cmbJournalType.Text = "" Or cmbJournalType.Text Is System.DBNull.Value Then

            ds_EmpJournal.RejectChanges()
            MessageBox.Show(" Please enter a value for Journal Type", "VelroVio HR", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If
        Try
            'Finish All Pending Edits in Text
            If Me.ActiveControl.DataBindings.Count > 0 Then Me.ActiveControl.DataBindings(0).BindingManagerBase.EndCurrentEdit()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Cursor.Current = Cursors.WaitCursor
        'Finish Updating create on Parent Form as well as Child Rows
        EmployeeJournalCrcyMgr.EndCurrentEdit()
        ' When the flag is set and nothing changed, the pending edit is cancelled and the toolbar
        ' returns to browsing mode. The flag is reset here either way.
        If fb_CancelCrcyMgr Then
            If Not ds_EmpJournal.HasChanges Then
                EmployeeJournalCrcyMgr.CancelCurrentEdit()
                'Enable DIsable toolbar Buttons
                fp_EnableDisableToolBar("E")
            End If
            fb_CancelCrcyMgr = False
        End If
        Try
            ' Added rows are sent first. When a save holds both new and modified rows, the
            ' modified ones are sent right after the new ones.
            If ds_EmpJournal.HasChanges(DataRowState.Added) Then
                Dim crow As DataRow
                Dim sEmpID As String
                ' Only the row at the currency manager's current position is stamped, which after
                ' cmdnew_click's AddNew is the new row. Position 3, for example, stamps Rows(3).
                ' It gets a new GUID key, the selected employee's ID and the current time
                ' converted to UTC.
                crow = ds_EmpJournal.Tables("EmpJournal").Rows(EmployeeJournalCrcyMgr.Position)
                If ds_EmpJournal.HasChanges Then
                    crow.BeginEdit()
                    crow("EntryID") = System.Guid.NewGuid
                    crow("EmployeeID") = grdEmp.ActiveRow.Cells("EmployeeID").Value
                    crow("LastUpdated") = System.TimeZone.CurrentTimeZone.ToUniversalTime(Now())
                    crow.EndEdit()
                End If

                'Insert
                da_EmpJournal.Update(ds_EmpJournal.Tables("EmpJournal").Select(Nothing, Nothing, DataViewRowState.Added))
                sEmpID = grdEmp.ActiveRow.Cells("EmployeeID").Value
                ' After the insert, the journal grid is filtered to the selected employee's ID, so
                ' only that employee's entries stay visible.
                grdEmpJournals.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
                grdEmpJournals.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, sEmpID)
            End If
            If ds_EmpJournal.HasChanges(DataRowState.Modified) Then
                da_EmpJournal.Update(ds_EmpJournal.Tables("EmpJournal").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
            End If
            'Enable DIsable toolbar Buttons
            fp_EnableDisableToolBar("E")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            cmdupdate_Click = 1
        End Try
        Call setValueForSelectedGrid()
        If Not CurrentRow Is Nothing Then
            grdEmpJournals.ActiveRow = CurrentRow
            grdEmpJournals.ActiveRow.Selected = True
        End If

    End Function
    ''' <summary>
    ''' Starts a new journal entry for the selected employee. AddNew appends a row through the
    ''' currency manager, focus moves to the entry-type combo, and the toolbar enters editing mode.
    ''' EmployeeID is filled in only at save time.
    ''' </summary>
    Private Sub cmdnew_click()

        'Select Employee
        Cursor.Current = Cursors.WaitCursor
        Try
            If grdEmp.ActiveRow Is Nothing Then
                MessageBox.Show("Please select an Employee before entering data", "VelroVio HR", MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Without a selected employee the save could not stamp EmployeeID, which is why the
            ' check above stops the add first.
            EmployeeJournalCrcyMgr.AddNew()
            cmbJournalType.Focus()

            'Enable DIsable toolbar Buttons
            fp_EnableDisableToolBar("D")

            fb_CancelCrcyMgr = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub cmdDelete_Click()

        'Delete
        If grdEmpJournals.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Try
            If MessageBox.Show("Are you sure you want Delete the Selected Records? ", _
                               "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                ' False suppresses the grid's own delete prompt, since the user has already
                ' confirmed with the dialog above.
                grdEmpJournals.DeleteSelectedRows(False)

                If ds_EmpJournal.HasChanges(DataRowState.Deleted) Then
                    ' Update on the whole table sends the deletions and also any other pending
                    ' added or modified rows.
                    da_EmpJournal.Update(ds_EmpJournal.Tables("EmpJournal"))
                End If
            End If

            Call setValueForSelectedGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key

            Case "kHelp"
                BQHRHelp(Me)
            Case "kPrint"
            Case "kSave"
                ' Committing the grid row first makes edits typed directly into the grid reach the
                ' dataset before the save reads it.
                If Not grdEmpJournals.ActiveCell Is Nothing Then grdEmpJournals.PerformAction(UltraGridAction.CommitRow)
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

                fp_EnableDisableToolBar("E")
                ' CancelCurrentEdit drops the row started by AddNew, or reverts an uncommitted
                ' edit, after the toolbar returns to browsing mode.
                EmployeeJournalCrcyMgr.CancelCurrentEdit()
                grdEmp.Enabled = True
                Call setValueForSelectedGrid()

            Case "kGo"
                txtIDSearch_Validating()
            Case "kShowGrid"
                DockEmpJournal.ShowAll()
                ' ShowAll brings back the docked journal panes, and the button then hides itself
                ' until it is needed again.
                TB.Tools("kShowGrid").SharedProps.Visible = False

            Case "KEmpJournalRpt"
                fp_openReport("KEmpJournalRpt")
            Case "KEmpJournalDetails(WithNotes)Rpt"
                fp_openReport("KEmpJournalDetails(WithNotes)Rpt")
        End Select
    End Sub
    ''' <summary>
    ''' Shows the selected employee's photo, full name and department, or silver placeholders when
    ''' no employee is selected.
    ''' </summary>
    Private Sub pic_Binding()

        If Not grdEmp.ActiveRow Is Nothing Then
            Dim img As Byte()
            ' ListIndex is the row's index in the bound list. The grid is bound to dtEmp, so this
            ' index picks the matching row of that table.
            Dim iIndex As Integer = grdEmp.ActiveRow.ListIndex
            Try

                ' A null or invalid picture makes the cast or image decoding throw. The catch then
                ' hides the picture box and shows the filler label instead.
                img = (CType(dtEmp.Rows(iIndex).Item("EmpPicture"), Byte()))
                Dim MemStream As New IO.MemoryStream(img)
                picEmployee.Image = Drawing.Image.FromStream(MemStream)
                lblLogofiller.Visible = False
                lblLogofiller.SendToBack()
                picEmployee.Visible = True
                picEmployee.BringToFront()
            Catch ex As Exception
                picEmployee.Image = Nothing
                lblLogofiller.Visible = True
                lblLogofiller.BringToFront()
                picEmployee.Visible = False
                picEmployee.SendToBack()
            End Try
            ' The name is built as salutation, first name, middle initial and last name joined by
            ' single spaces. An empty middle initial therefore leaves two spaces between the first
            ' and last names.
            lblEmp.Text = grdEmp.ActiveRow.Cells("EmpSalt").Value & " " & _
                                                          grdEmp.ActiveRow.Cells("EmpFName").Value & " " & _
                                                          grdEmp.ActiveRow.Cells("EmpMI").Value & " " & _
                                                          grdEmp.ActiveRow.Cells("EmpLName").Value
            lblEmp.ForeColor = Color.Black
            Try
                ' If reading the department into the label fails, the label shows a silver
                ' "Department" placeholder.
                lblDeptt.Text = grdEmp.ActiveRow.Cells("EmpDepartment").Value
                lblDeptt.ForeColor = Color.Black

            Catch ex As Exception
                lblDeptt.Text = "Department"
                lblDeptt.ForeColor = Color.Silver
            End Try

        Else
            lblEmp.Text = "Emp Name"
            lblEmp.ForeColor = Color.Silver
            picEmployee.Image = Nothing
            lblLogofiller.Visible = True
            lblLogofiller.BringToFront()
            picEmployee.Visible = False
            picEmployee.SendToBack()
        End If
    End Sub

    ''' <summary>
    ''' Lays out the employee grid: six columns get captions and positions 0 to 5, every other
    ''' column is hidden, and the grid is made read-only with single-row selection.
    ''' </summary>
    Private Sub grdEmp_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmp.InitializeLayout
        Dim band As UltraGridBand = e.Layout.Bands(0)
        Dim i As Integer

        'Set Header Show Lesser Columns
        band.Columns("EmployeeId").Header.Caption = "ID"
        band.Columns("EmployeeId").Header.VisiblePosition = 0
        band.Columns("EmployeeId").Width = 70

        band.Columns("EmpLname").Header.Caption = "Last Name"

        band.Columns("EmpLname").Header.VisiblePosition = 1
        band.Columns("EmpMI").Header.Caption = "MI"
        band.Columns("EmpMI").Header.VisiblePosition = 2
        band.Columns("EmpFname").Header.Caption = "First Name"

        band.Columns("EmpFname").Header.VisiblePosition = 3
        band.Columns("EmpTitle").Header.Caption = "Title"
        band.Columns("EmpTitle").Header.VisiblePosition = 4


        band.Columns("EmpDepartment").Header.Caption = "Department"

        band.Columns("EmpDepartment").Header.VisiblePosition = 5


        For i = 0 To band.Columns.Count - 1
            ' A column stays visible only if its key exactly matches one of these six names. Every
            ' other column is hidden.
            If band.Columns(i).Key = "EmployeeID" Or _
               band.Columns(i).Key = "EmpLName" Or _
               band.Columns(i).Key = "EmpFName" Or _
                band.Columns(i).Key = "EmpTitle" Or _
               band.Columns(i).Key = "EmpDepartment" Or _
               band.Columns(i).Key = "EmpMI" Then
            Else
                band.Columns(i).Hidden = True
            End If
        Next
        With grdEmp.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortSingle
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        ' Stored grid preferences for this form are applied last, so they can override the layout
        ' set above.
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeJounral.ToString, grdEmp)
    End Sub

End Class
