' Shows a list of employees beside the contacts stored for each of them, and lets the user add,
' edit, delete and save contact rows through bound text fields and a contacts grid. The caller
' hands over an OLE DB connection and an employee table through setConnection and setEmpTable
' before the form loads. Load then points the adapter commands at that connection, fills the
' contacts DataSet, binds the controls, fills the state and relation lists and restores the saved
' layout. Activating an employee filters the contacts grid to that employee's ID, and an employee
' with no contacts gets a blank new row that fb_CancelCrcyMgr tracks so that saving, switching
' employees or closing can drop it if nothing was typed. Saves go through cmdupdate_Click, which
' stamps keys and times and sends added or modified rows through daContacts. Deletes are sent at
' once by cmdDelete_Click.
Imports GARLENIX.mdlGeneralFunctions
Imports GARLENIX.mdlBQHRGlobalProcedures
Imports GARLENIX.mdlBQHRConstants
Imports GARLENIX.mdlMain
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Public Class frmEmpContacts
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds one table, "EmpContacts", filled from daContacts; every text binding, the contacts
    ''' grid and every save work on this one table.
    ''' </summary>
    Private dsContacts As New DataSet
    ''' <summary>
    ''' Set in fp_InitializeBinding. Its Position picks the row that cmdupdate_Click stamps and
    ''' saves, and its AddNew, CancelCurrentEdit and EndCurrentEdit calls drive the whole new-row
    ''' cycle.
    ''' </summary>
    Private ContactCrcyMannager As CurrencyManager
    ''' <summary>
    ''' Employee rows shown in grdEmp; the EmployeeID, name, title, department and Status columns
    ''' are read by the grid layout, the Active filter and the search.
    ''' </summary>
    Private dtEmp As New DataTable
    Private fb_hasChngdEvent As Boolean = False
    Private drContactsTable As DataRow()
    ''' <summary>
    ''' Replaced in Load and in fp_GetReg by an instance tied to this form; written out and released
    ''' in the Closed handler.
    ''' </summary>
    Private myReg As New clsBQHRRegistry
    ''' <summary>
    ''' True while a blank row started by fp_reInit, or a row kept after Cancel at the save prompt,
    ''' is pending. cmdupdate_Click, grdEmp_BeforeRowDeactivate and the Closing handler read and
    ''' clear it.
    ''' </summary>
    Private fb_CancelCrcyMgr As Boolean = False
    Private Shared fbAllowRead As Boolean = True


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Default Form Instance Code"
    ' 
    ' Added by UpgdDefInstance
    Private Shared m_vb6FormDefInstance As frmEmpContacts
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Hands out one shared form. A new one is built when none exists or the last one was disposed;
    ''' otherwise the open one is brought to the front and returned, so repeated calls reuse a
    ''' single window.
    ''' </summary>
    Public Shared Property DefInstance() As frmEmpContacts
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmEmpContacts
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmEmpContacts)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private myConn As New OleDb.OleDbConnection


    ''' <summary>
    ''' Opens the given connection only when its state is Closed, then keeps it. It must be set
    ''' before Load, because InitVar gives it to the four adapter commands and fp_FillUnboundcombos
    ''' runs readers on it.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal myParamConn As System.Data.OleDb.OleDbConnection)

            If myParamConn.State = ConnectionState.Closed Then
                myParamConn.Open()
            End If

            myConn = myParamConn

        End Set
    End Property

    ''' <summary>
    ''' Keeps the caller's table as it is; it must be set before Load, since fp_FillDataSet binds
    ''' grdEmp to it.
    ''' </summary>
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal dtempparam As System.Data.DataTable)
            dtEmp = dtempparam
        End Set
    End Property


    ''' <summary>
    ''' The order of calls matters: InitVar connects the commands before fp_FillDataSet fills
    ''' through daContacts, and binding needs the filled table. Any exception ends the rest of the
    ''' sequence and is shown as a message.
    ''' </summary>
    Private Sub frmEmpContacts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gp_SetTabs(UltraTabControl1, False)
        Try

            txtEmpID.ReadOnly = True
            txtEmpID.BackColor = System.Drawing.Color.AliceBlue
            Call InitVar()
            Call fp_FillDataSet()
            Call fp_InitializeBinding()
            Call fp_FillUnboundcombos()
            myReg = New clsBQHRRegistry(Me)
            Call fp_GetReg()
            ' Only employees whose Status is "Active" stay visible; the Status column is hidden by
            ' the layout but can still be filtered.
            grdEmp.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(FilterComparisionOperator.Equals, "Active")
            ' With no visible employee, GetRowAtVisibleIndex gives Nothing and no row is selected.
            grdEmp.ActiveRow = grdEmp.Rows.GetRowAtVisibleIndex(0)
            If Not grdEmp.ActiveRow Is Nothing Then grdEmp.ActiveRow.Selected = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    '**********************************************************************************
    'Name:      fp_FillUnboundcombos
    'Purpose:   This function fills the needed unbound combos
    '   Parameters: none
    'Date:      15-FEB-2007
    '**********************************************************************************
    Private Sub fp_FillUnboundcombos()
        ' Both lists are built from values already stored in EmpContacts, so a state or relation
        ' is offered only after some saved contact uses it. Typed text still reaches the row
        ' through the combos' Text bindings.
        Try

            Dim Sqlcmd As OleDb.OleDbCommand
            Dim drCombo As OleDb.OleDbDataReader
            Dim sSQLStr As String

            'get states list for State list

            sSQLStr = "Select  distinct ContactState  FROM EmpContacts " & _
                        "WHERE ContactState Is Not Null and  ContactState <> '';"
            ' States skip null and empty values; the relation query below has no such filter and
            ' is sorted.
            Sqlcmd = New OleDb.OleDbCommand(sSQLStr, myConn)
            Sqlcmd.CommandText = sSQLStr
            drCombo = Sqlcmd.ExecuteReader
            cmbState.Items.Clear()
            Do While drCombo.Read
                ' The raw field object is added as the list item.
                cmbState.Items.Add(drCombo(0))
            Loop
            ' Each reader is closed before the next command runs on the shared connection.
            drCombo.Close()


            'get relations list for Relation list
            'set relation (Relation)dropdown
            sSQLStr = "SELECT DISTINCT ContactRelation From EmpContacts " & _
                     "ORDER BY ContactRelation;"
            Sqlcmd = New OleDb.OleDbCommand(sSQLStr, myConn)
            Sqlcmd.CommandText = sSQLStr
            drCombo = Sqlcmd.ExecuteReader
            cmbRelation.Items.Clear()
            Do While drCombo.Read
                cmbRelation.Items.Add(drCombo(0))
            Loop
            drCombo.Close()
            Sqlcmd.Dispose()

        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

    '**********************************************************************************
    'Name:      cmdDelete_Click
    'Purpose:   This function handles Deletion of data
    '   Parameters: none
    'Date:      Nov 25, 2002
    'Modifications: 07-Dec-2004:   optimizing
    '               08-Dec-2004:   revisions

    '**********************************************************************************
    Private Sub cmdDelete_Click()

        ' The contacts grid must have a selected row; otherwise the user is told so and nothing
        ' changes.
        If grdcontacts.Selected.Rows.Count = 0 Then
            Dim SMsg As String
            SMsg = "Please select a Contact for deletion"
            MessageBox.Show(SMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Try

            If MessageBox.Show("Are you sure you want to Delete this Record? ", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                ' Passing False suppresses the grid's own prompt, since the user was just asked.
                ' The rows are marked Deleted in the bound table.
                grdcontacts.DeleteSelectedRows(False)
                ' The whole table goes to the adapter, so any pending added or modified rows are
                ' sent in the same call as the deletion.
                If dsContacts.HasChanges(DataRowState.Deleted) Then
                    daContacts.Update(dsContacts.Tables("EmpContacts"))
                End If
            End If
            ' Runs whether the user answered Yes or No. It filters the grid to the current
            ' employee again and, if that employee is left with no contacts, starts a blank row
            ' through fp_reInit.
            Call setValueForSelecetdGrid()
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        Finally

        End Try

    End Sub

    '**********************************************************************************
    'Name:      fp_GetReg
    'Purpose:   Gets the registry settings saved for this form
    'Parameters: none
    'Date:      Feb 20, 2006
    'Modifications: none
    '**********************************************************************************
    Private Sub fp_GetReg()
        ' Reads this form's saved settings. The docking width falls back to its current width when
        ' nothing is stored, and both grids get their saved layouts.
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.GetTBPosition(TB)
        WindowDockingArea1.Width = CInt(myReg.gf_GetRegSetting("gridWidth", CStr(WindowDockingArea1.Width)))
        myReg.RetrieveGridSettings(grdEmp)
        myReg.RetrieveGridSettings(grdcontacts)

        ' Selects the first employee row; with an empty grid Rows(0) throws and the error is
        ' ignored.
        Try
            grdEmp.Rows(0).Selected = True
            grdEmp.ActiveRow = grdEmp.Rows(0)
        Catch Ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Points the delete, select, insert and update commands at the supplied connection. It returns
    ''' 1 on success and 0 after showing the error, and Load ignores the result.
    ''' </summary>
    Private Function InitVar() As Integer
        Try

            delCmd.Connection = myConn
            selCmd.Connection = myConn
            InsCmd.Connection = myConn
            updCmd.Connection = myConn
            InitVar = 1

        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
            InitVar = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' The isEmergencyContact default of 0 means rows started by AddNew are not emergency contacts
    ''' until the box is checked.
    ''' </summary>
    Private Function fp_FillDataSet() As Integer

        Try

            daContacts.Fill(dsContacts, "EmpContacts")
            grdEmp.DataSource = dtEmp
            'Sets Default Values
            dsContacts.Tables("EmpContacts").Columns("isEmergencyContact").DefaultValue = 0

        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Function

    Private Sub fp_InitializeBinding()
        Try


            ' Every control below binds to this same table object, so they all share this one
            ' CurrencyManager and show the same row.
            ContactCrcyMannager = CType(Me.BindingContext(dsContacts.Tables("EmpContacts")), CurrencyManager)
            ' EmployeeID is shown read-only. cmdnew_click writes into it, and cmdupdate_Click
            ' later overwrites the value from the employee grid.
            txtEmpID.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "EmployeeID")
            txtStreet1.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "ContactStreet")
            txtStreet2.DataBindings.Add("text", dsContacts.Tables("EmpContacts"), "ContactStreet2")
            txtCellPhone.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "ContactCellPhone")
            txtcity.DataBindings.Add("text", dsContacts.Tables("EmpContacts"), "ContactCity")
            txtContactName.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "ContactName")
            txtcountry.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "ContactCountry")
            txtfax.DataBindings.Add("text", dsContacts.Tables("EmpContacts"), "ContactFax")
            txtHomePhone.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "ContactHPhone")
            txtWorkPhone.DataBindings.Add("text", dsContacts.Tables("EmpContacts"), "ContactPhone")
            txtZip.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "ContactZip")
            cmbRelation.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "ContactRelation")
            ChkEmergency.DataBindings.Add("Checked", dsContacts.Tables("EmpContacts"), "isEmergencyContact")
            Dim bndEmergency As New System.Windows.Forms.Binding("Checked", dsContacts.Tables("EmpContacts"), "isEmergencyContact")
            AddHandler bndEmergency.Format, AddressOf CheckBoxNullHandler
            cmbState.DataBindings.Add("Text", dsContacts.Tables("EmpContacts"), "ContactState")

            '' The code for Grid 
            grdcontacts.DataSource = dsContacts.Tables("EmpContacts")


        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Sub

    'Constrains CheckBox Value To Valid Values 0 , 1 , Null
    Private Sub CheckBoxNullHandler(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        Try

            If Not IsDBNull(cevent.Value) Then
                cevent.Value = 0
            End If


        Catch Ex As InvalidCastException
        End Try
    End Sub

    '**********************************************************************************
    'Name:      fp_EnableDisableToolBar
    'Purpose:   This sub changes the TBbuttons Properties
    '   Action D id Disable Button
    '   Action E id Enable Button
    'Date:      Nov 25, 2002
    'Modifications: 07-Dec-2004:   optimizing
    '               08-Dec-2004:   revisions
    '**********************************************************************************
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer
        ' "D" enters edit mode: New and Delete are disabled, Save and Cancel are enabled, and both
        ' grids are locked so the user cannot leave the row being edited. "E" returns to browsing
        ' and also enables Search, but leaves Save as it was. Any other code changes nothing.
        Try
            If sAction = "D" Then
                TB.Tools("kDelete").SharedProps.Enabled = False
                TB.Tools("kCancel").SharedProps.Enabled = True
                TB.Tools("kNew").SharedProps.Enabled = False
                TB.Tools("ksave").SharedProps.Enabled = True
                grdcontacts.Enabled = False
                grdEmp.Enabled = False
                Exit Function

            ElseIf sAction = "E" Then
                TB.Tools("kSearch").SharedProps.Enabled = True
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                TB.Tools("kNew").SharedProps.Enabled = True
                grdcontacts.Enabled = True
                grdEmp.Enabled = True
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Function
    '**********************************************************************************
    'Name:      cmdupdate_Click
    'Purpose:   Saves changes made by the user
    'Parameters: none
    'Date:      Nov 25, 2002
    'Modifications: 07-Dec-2004:   optimizing
    '               08-Dec-2004:   revisions
    '               08-Feb-2004:   Modified to Save a Contact without
    '                              requiring user selection of Employee
    Private Function cmdupdate_Click(Optional ByVal bPrompt As Boolean = False) As Integer

        ' A database error is shown and any other exception is swallowed. Either way the function
        ' returns 0. From the Closing handler, that keeps the form open.
        Try

            ' A row added by fp_reInit, or one left after the user cancelled the save prompt, is
            ' not committed while its contact name is empty and nothing else changed; leaving
            ' the employee or closing drops it. Once a name is typed the flag is cleared.
            If fb_CancelCrcyMgr = True Then
                If dsContacts.HasChanges = False AndAlso txtContactName.Text.Trim = String.Empty Then
                    cmdupdate_Click = 1
                    Exit Function
                End If
                fb_CancelCrcyMgr = False
            End If

            ' Ends the pending edit of the focused control's binding manager so its text reaches
            ' the row. The test also passes when the table is empty, and any exception here, such
            ' as a control with no bindings, is ignored.
            Try
                If Me.ActiveControl.DataBindings.Count > 0 Or dsContacts.Tables("EmpContacts").Rows.Count < 1 Then

                    Me.ActiveControl.DataBindings(0).BindingManagerBase.EndCurrentEdit()

                End If
            Catch
            End Try

            ' Ending the form's own edit turns a row begun with AddNew into an Added row, which
            ' HasChanges then counts.
            ContactCrcyMannager.EndCurrentEdit()


            If dsContacts Is Nothing Then
                cmdupdate_Click = 1
                Exit Function
            End If

            If dsContacts.HasChanges Then
                ' The name is read from the text box, that is, from the current row. When it is
                ' empty, every pending change in the table is rejected, not just this row's. The
                ' warning appears only if the grid shows at least one contact, so an employee with
                ' none is reset silently.
                If txtContactName.Text.Trim = String.Empty Then
                    If grdcontacts.Rows.FilteredInRowCount > 0 Then
                        Dim sMsg As String
                        sMsg = "Contact Name is a required field. Cannot save record without this field." & vbLf
                        MsgBox(sMsg, MsgBoxStyle.Exclamation, "Warning")
                    End If
                    ' During the current editing,
                    ' mark the DataRow as reject.
                    dsContacts.Tables("EmpContacts").RejectChanges()
                    ' Starts a fresh blank row and puts the form back into edit mode through "D".
                    Call cmdnew_click()
                    txtContactName.Focus()
                    Try
                        Call setValueForSelecetdGrid()
                    Catch
                    End Try
                    cmdupdate_Click = 1
                    Exit Function
                End If

                ' bPrompt is True only from the Closing handler. No returns 1, so the form closes
                ' without saving. Cancel returns 0 and sets the flag, so the close is cancelled
                ' and the row stays pending.
                If bPrompt = True Then
                    Dim mResult As DialogResult

                    mResult = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
                    If mResult = DialogResult.No Then
                        cmdupdate_Click = 1
                        Exit Function
                    ElseIf mResult = DialogResult.Cancel Then
                        fb_CancelCrcyMgr = True
                        cmdupdate_Click = 0
                        Exit Function
                    End If
                End If

                ' The toolbar goes back to browse mode before the rows are sent.
                fp_EnableDisableToolBar("E")

                ' Added rows take priority: if there are both added and modified rows, only the
                ' added ones are sent in this pass. Deleted rows are never sent here.
                If dsContacts.HasChanges(DataRowState.Added) Then

                    Dim drRowID As DataRow
                    drRowID = dsContacts.Tables("EmpContacts").Rows(ContactCrcyMannager.Position)
                    'Row Changed in binding manager stack altering ChildIDcolumn , 
                    ' cancel Update and prompt msg is done in event, so skip the processing
                    If dsContacts.HasChanges = False Then

                    Else
                        drRowID.BeginEdit()
                        ' Each new contact gets a fresh Guid key. Its EmployeeID is taken from the
                        ' active employee row, so the contact belongs to the selected employee
                        ' whatever the text box holds.
                        drRowID("ContactID") = Guid.NewGuid

                        'Update Employee ID forcefully
                        'will set lastupdated to current date
                        drRowID("EmployeeID") = grdEmp.ActiveRow.Cells("EmployeeID").Value
                        ' The local time is converted to UTC before it is stored.
                        drRowID("LastUpdated") = TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                        drRowID.EndEdit()

                        ' Only rows in the Added state are passed, so the adapter runs InsCmd for
                        ' each of them.
                        daContacts.Update(dsContacts.Tables("EmpContacts").Select(Nothing, Nothing, DataViewRowState.Added))

                        gp_ShowConfirmMessage("Update Successful", True)

                        ' Filters the grid to the active employee again after the save; for
                        ' example, active employee E102 gives the condition EmployeeID = E102.
                        Dim sfilter As String
                        sfilter = grdEmp.ActiveRow.Cells("EmployeeID").Value
                        grdcontacts.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
                        grdcontacts.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, sfilter)
                        grdcontacts.ActiveRow.Selected = True

                        cmdupdate_Click = 1
                        Exit Function
                    End If

                ElseIf dsContacts.HasChanges(DataRowState.Modified) Then


                    Dim drRowID As DataRow
                    drRowID = dsContacts.Tables("EmpContacts").Rows(ContactCrcyMannager.Position)
                    'Row Changed in binding manager stack altering ChildIDcolumn , 
                    ' cancel Update and prompt msg is done in event , so skip the processing
                    If dsContacts.HasChanges = False Then

                    Else

                        drRowID.BeginEdit()
                        ' A modified row only gets its LastUpdated refreshed; its ContactID and
                        ' EmployeeID are kept.
                        drRowID("LastUpdated") = TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                        drRowID.EndEdit()

                        ' Every row in the ModifiedCurrent state is sent, but only the row at the
                        ' manager's position had its time stamped above.
                        daContacts.Update(dsContacts.Tables("EmpContacts").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))

                        gp_ShowConfirmMessage("Update Successful", True)

                        grdcontacts.ActiveRow.Selected = True
                        cmdupdate_Click = 1
                        Exit Function
                    End If
                End If
            End If
            ' Reached when nothing was pending, after the blank-name case, or after the empty
            ' branches above.
            grdcontacts.ActiveRow.Selected = True

            cmdupdate_Click = 1
            Exit Function
        Catch Ex As OleDb.OleDbException
            MessageBox.Show(Ex.Message)
        Catch Ex As DBConcurrencyException
            MessageBox.Show(Ex.Message)
        Catch

        Finally

        End Try

    End Function

    '**********************************************************************************
    'Name:      cmdnew_click
    'Purpose:   Adds a new record
    'Parameters: none
    'Date:      Nov 25, 2002
    'Modifications: 25-Nov-2002:   passed back True or False
    '               07-Dec-2004:   optimizing
    '               08-Dec-2004:   revisions
    '**********************************************************************************
    Private Sub cmdnew_click()

        ' An active employee is required. With one, the form enters edit mode and AddNew appends a
        ' row, which takes the column defaults and moves the bound controls onto it.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try

            If grdEmp.ActiveRow Is Nothing Then
                MessageBox.Show("Please select an Employee before entering data", "VelroVio HR", MessageBoxButtons.OK)
            Else
                fp_EnableDisableToolBar("D")
                ContactCrcyMannager.AddNew()
                ' Writing into the bound text box copies the employee's ID into the new row
                ' through the binding.
                txtEmpID.Text = grdEmp.ActiveRow.Cells("EmployeeID").Value
                Me.txtContactName.Focus()
            End If

            System.Windows.Forms.Cursor.Current = Cursors.Default

        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Sub

    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick

        Dim sSearch As String
        ' Every tool click first strips "%" from the search box, so typed wildcards never reach
        ' the search; "Sm%th" becomes "Smth".
        CType(TB.Tools("kSearch"), TextBoxTool).Text = Replace(CType(TB.Tools("kSearch"), TextBoxTool).Text, "%", "")

        Select Case e.Tool.Key
            Case "kHelp"
                BQHRHelp(Me)
            Case "kPrint"


            ' The grid filter is applied again whatever cmdupdate_Click returned. This branch
            ' reads the active employee row, so one must be active.
            Case "kSave"
                cmdupdate_Click()
                sSearch = Me.grdEmp.ActiveRow.Cells("EmployeeID").Value
                grdcontacts.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
                grdcontacts.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, sSearch)
                txtEmpID.Text = grdEmp.ActiveRow.Cells("EmployeeID").Value
            Case "kDelete"
                cmdDelete_Click()
            Case "kNew"
                cmdnew_click()
            Case "kClose"
                Me.Close()
            Case "kSearch"
                Call txtIDSearch_Validating()
            Case "kAutofit"
            ' Cancelling the current edit drops the pending row or changes.
            ' setValueForSelecetdGrid may then start a new blank row if the employee still has no
            ' contacts.
            Case "kCancel"
                fp_EnableDisableToolBar("E")
                ContactCrcyMannager.CancelCurrentEdit()
                grdEmp.Enabled = True
                Call setValueForSelecetdGrid()
            Case "kGo"
                Call txtIDSearch_Validating()
            ' Reopens the docked panes and hides this button; DockEmpContact_AfterPaneButtonClick
            ' shows the button again when a pane is closed.
            Case "kShowGrid"
                DockEmpContact.ShowAll()
                TB.Tools("kShowGrid").SharedProps.Visible = False
            ' The report key is passed unchanged to fp_openReport.
            Case "KEmpContactListRpt"
                fp_openReport("KEmpContactListRpt")
            Case "KEmpContact(Detail)Rpt"
                fp_openReport("KEmpContact(Detail)Rpt")

        End Select
    End Sub

    '*Code for Incremental search
    Private Sub txtIDSearch_Validating()


        '**Code Added for Showing Row Searched for 
        If CType(TB.Tools("kSearch"), TextBoxTool).Text = "" Then
            Exit Sub

        End If
        Try
            Dim ActiveRow As UltraGridRow
            ActiveRow = grdEmp.ActiveRow


            If ActiveRow Is Nothing Then
                Exit Sub
            End If

            ActiveRow.Selected = True


            ' When fp_FindRow reports no match, the remembered employee is made active again and
            ' the search box is reset to that employee's ID.
            If fp_FindRow() = False Then
                MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                grdEmp.ActiveRow = ActiveRow
                grdEmp.ActiveRow.Selected = True
                If Not ActiveRow Is Nothing Then
                    grdEmp.ActiveRow = ActiveRow
                    CType(TB.Tools("kSearch"), TextBoxTool).Text = ActiveRow.Cells("EmployeeId").Text & ""
                End If
                grdEmp.ActiveRow.Selected = True

            End If
        Catch ex As Exception
            ' Errors show the message together with the stack trace.
            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    '**********************************************************************************
    'Name:      fp_FindRow
    'Purpose:   Process the control when user types in characters in the search box
    '   Parameters:     none
    'Date:      Nov 25, 2002
    'Modifiedby:  30-Mar-04
    '           06-Dec-2004:   optimizing
    '           07-Dec-2004:   revisions
    '           15-Nov-2005:   Modified to Apply Emp Status Filter
    '**********************************************************************************
    Function fp_FindRow() As Boolean
        ' An empty employee grid returns the default False.
        Try
            If grdEmp.Rows.Count < 1 Then Exit Function


            ' Matching is done by gp_FindRow over the ID, last name, first name and department
            ' columns, using the search box text.
            fp_FindRow = gp_FindRow(grdEmp, CType(TB.Tools("kSearch"), TextBoxTool), "EmployeeID", "EmpLName", "EmpFName", "EmpDepartment", "")
            ' Adds the Status = Active condition to the employee grid again after the search.
            grdEmp.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(FilterComparisionOperator.Equals, "Active")

        Catch Ex As Exception
            fp_FindRow = False
        End Try
    End Function

    '******************************************************************************
    'Name: GrdEmp_InitializeLayout
    'Desc: Sets banding and appearance of ultragrid
    'Inputs: As needed by .Net
    'Returns: None
    '******************************************************************************
    Private Sub grdEmp_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmp.InitializeLayout
        ' Puts six employee columns first in a fixed order and hides every other column. The grid
        ' settings below make it read-only, with single-row selection and no row selectors.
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
                If Not (.Columns(i).Key = "EmployeeID" Or .Columns(i).Key = "EmpLName" Or _
                .Columns(i).Key = "EmpFName" Or .Columns(i).Key = "EmpTitle" Or _
                .Columns(i).Key = "EmpDepartment" Or .Columns(i).Key = "EmpMI") Then
                    .Columns(i).Hidden = True
                End If
            Next i
        End With

        'Set general formatting and behavior for all bands
        With grdEmp.DisplayLayout.Override
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            .TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Show
        End With
        '-----------------------------

        gp_SetColorScheme(sender, False, False, False, False, 10, 0)

        ' The saved preferences for this form are applied last, so they override the defaults set
        ' above.
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeContacts.ToString, grdEmp)
    End Sub

    '******************************************************************************
    'Name: GrdContacts_InitializeLayout_1
    'Desc: Sets banding and appearance of ultragrid
    'Inputs: As needed by .Net
    'Returns: None
    '******************************************************************************
    Private Sub grdcontacts_InitializeLayout_1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdcontacts.InitializeLayout
        ' Shows the contact's name, relation, phone, city and state. All other columns, including
        ' EmployeeID, are hidden, although the EmployeeID filter still works on the hidden column.
        With e.Layout.Bands(0)

            .Columns("ContactName").Header.Caption = "Contact Name"
            .Columns("ContactName").Header.VisiblePosition = 0
            .Columns("ContactName").Width = 70
            .Columns("ContactName").Header.ToolTipText = "Name of employee's contact"

            .Columns("ContactRelation").Header.Caption = "Relation"
            .Columns("ContactRelation").Header.VisiblePosition = 1
            .Columns("ContactRelation").Header.ToolTipText = "Relation of contact with the employee"

            .Columns("ContactPhone").Header.Caption = "Phone"
            .Columns("ContactPhone").Header.VisiblePosition = 3
            .Columns("ContactPhone").Header.ToolTipText = "Home phone number of the contact"
            ' The phone is masked for display, so a stored 5551234567 appears as (555) 123-4567.
            .Columns("ContactPhone").MaskInput = "(###) ###-####"
            .Columns("ContactPhone").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals


            .Columns("ContactCity").Header.Caption = "City"
            .Columns("ContactCity").Header.VisiblePosition = 4
            .Columns("ContactCity").Header.ToolTipText = "City to which the employee contact belongs"

            .Columns("ContactState").Header.Caption = "State"
            .Columns("ContactState").Header.VisiblePosition = 5
            .Columns("ContactState").Header.ToolTipText = "State to which the employee contact belongs"

            Dim i As Integer
            For i = 0 To .Columns.Count - 1
                If Not (.Columns(i).Key = "ContactName" Or .Columns(i).Key = "ContactRelation" Or _
                                    .Columns(i).Key = "ContactPhone" Or .Columns(i).Key = "ContactCity" Or _
                                    .Columns(i).Key = "ContactState") Then
                    .Columns(i).Hidden = True
                End If
            Next i
        End With

        'Set general formatting and behavior for all bands
        With grdcontacts.DisplayLayout.Override
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            ' Unlike the employee grid, this grid allows cell updates and row deletes, which
            ' cmdDelete_Click relies on.
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.True
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True
            .TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Show
        End With
        '-----------------------------

        gp_SetColorScheme(sender, True, False, True, False, 10, 0)

        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeContacts.ToString, grdcontacts)
    End Sub

    ''' <summary>
    ''' Walks the rows of the contacts grid and activates the first top-band row whose EmployeeID
    ''' matches the active employee. If none matches, no contact row stays active, and any exception
    ''' is ignored.
    ''' </summary>
    Private Sub fp_setActiveChildGrid()
        Try
            Dim rowChild As UltraGridRow
            Dim i As Integer
            For i = 0 To grdcontacts.Rows.Count - 1
                rowChild = grdcontacts.Rows(i)

                If rowChild.Band.Index = 0 Then
                    If rowChild.Cells("EmployeeID").Value = grdEmp.ActiveRow.Cells("EmployeeID").Value Then
                        grdcontacts.ActiveRow = rowChild
                        grdcontacts.ActiveRow.Selected = True
                        Exit Sub
                    End If
                End If
            Next

            grdcontacts.ActiveRow = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs on each employee activation, after a delete, after Cancel and after a rejected save. It
    ''' filters the contacts to the active employee, activates one of that employee's contacts, then
    ''' lets fp_reInit start a blank row when there are none.
    ''' </summary>
    Private Sub setValueForSelecetdGrid()
        Dim sEmpID As String
        ' Reads the active employee row, so it expects one to be active.
        sEmpID = grdEmp.ActiveRow.Cells("EmployeeID").Value
        grdcontacts.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
        grdcontacts.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, sEmpID)
        Call fp_setActiveChildGrid()
        Call fp_reInit(sEmpID)
    End Sub

    Private Sub grdEmp_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmp.AfterRowActivate
        Call setValueForSelecetdGrid()

    End Sub

    Private Sub frmEmpContacts_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The blank row fp_reInit started, never given a name, is dropped before the edit is ended.
        If fb_CancelCrcyMgr = True And txtContactName.Text.Trim = String.Empty Then
            ContactCrcyMannager.CancelCurrentEdit()
            fb_CancelCrcyMgr = False
        End If
        ' Commits any other pending edit. If changes remain, or a name was typed into the started
        ' row and the flag is still set, the user is asked to save, and a result of 0 cancels the
        ' close.
        ContactCrcyMannager.EndCurrentEdit()
        If dsContacts.HasChanges Or fb_CancelCrcyMgr = True Then

            If cmdupdate_Click(True) = 0 Then
                e.Cancel = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Looks in the whole table, not the filtered grid. Apostrophes are doubled for the filter
    ''' expression, so an ID of A'1 gives EmployeeID='A''1'.
    ''' </summary>
    Private Sub fp_reInit(ByVal sEmpID As String)
        Try
            Dim drEmpContacts() As DataRow = dsContacts.Tables("EmpContacts").Select("EmployeeID='" & Replace(sEmpID, "'", "''") & "'")
            ' With no contacts, a new row is started, but Cancel is disabled and both grids are
            ' unlocked again so the user can still move to another employee; the flag marks the
            ' row as started automatically.
            If drEmpContacts.Length < 1 Then
                Call cmdnew_click()
                TB.Tools("kCancel").SharedProps.Enabled = False
                grdEmp.Enabled = True
                grdcontacts.Enabled = True
                txtContactName.Focus()
                fb_CancelCrcyMgr = True
            Else
                ' An employee who already has contacts gets Save enabled; any error in this method
                ' is ignored.
                TB.Tools("ksave").SharedProps.Enabled = True
            End If
        Catch Ex As Exception

        End Try
    End Sub

    Private Sub DockEmpContact_AfterPaneButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDock.PaneButtonEventArgs) Handles DockEmpContact.AfterPaneButtonClick
        If e.Button = Infragistics.Win.UltraWinDock.PaneButton.Close Then
            TB.Tools("kShowGrid").SharedProps.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Writes back the same settings fp_GetReg reads: the docking width, both grid layouts and the
    ''' toolbar position.
    ''' </summary>
    Private Sub frmEmpContacts_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        myReg.SetReg()
        myReg.gf_SaveRegSetting("gridWidth", CStr(WindowDockingArea1.Width), "")
        myReg.SetGridSettings(grdEmp)
        myReg.SetGridSettings(grdcontacts)
        myReg.SaveTBPosition(TB)
        myReg = Nothing
    End Sub

    ''' <summary>
    ''' Before leaving an employee, a blank row started automatically is cancelled when the dataset
    ''' reports no changes, and the toolbar returns to browse mode. The flag is cleared in both
    ''' cases.
    ''' </summary>
    Private Sub grdEmp_BeforeRowDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdEmp.BeforeRowDeactivate
        If fb_CancelCrcyMgr = True Then
            If dsContacts.HasChanges = False Then
                ContactCrcyMannager.CancelCurrentEdit()
                fp_EnableDisableToolBar("E")
            End If
            fb_CancelCrcyMgr = False
        End If
    End Sub

    Private Sub txtZip_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZip.KeyPress
        Try
            ' Only digits, backspace (8) and period (46) get through, so a hyphen cannot be typed
            ' and "12345-6789" cannot be entered.
            If IsNumeric(e.KeyChar) = True Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbRelation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbRelation.KeyUp
        ' Key releases with Shift held skip autocomplete; every other key release is passed to
        ' gp_AutoCompleteCombo.
        If e.Shift Then Exit Sub
        gp_AutoCompleteCombo(sender, e)

    End Sub
End Class
