Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Salary history of the employees: the EmpSalaryHistory rows of the employee active in the
''' employee grid, edited in the salary grid.
''' </summary>
Public Class frmEmpSalaryHistory
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The whole EmpSalaryHistory table that selCmd reads is held here, not one employee's rows;
    ''' the employee filter on grdSalary only hides other employees' rows, so Save writes pending
    ''' changes for every employee.
    ''' </summary>
    Private dsSalary As New DataSet
    ''' <summary>
    ''' Stays Nothing until Load has bound the salary table, which is how cmdupdate_Click and
    ''' setEmpTable tell a loaded screen from one that is not.
    ''' </summary>
    Private SalaryCrcyMgr As CurrencyManager
    ''' <summary>
    ''' The employee list handed in through setEmpTable; the form filters and reads it and changes
    ''' none of its rows.
    ''' </summary>
    Private dtEmp As New DataTable
    ''' <summary>
    ''' Replaced through setConnection; Load gives it to the four adapter commands, so the
    ''' connection must be set before the form is first loaded.
    ''' </summary>
    Private myConn As New OleDb.OleDbConnection
    Private myReg As clsBQHRRegistry

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Shared m_vb6FormDefInstance As frmEmpSalaryHistory
    Public Shared Property DefInstance() As frmEmpSalaryHistory
        Get
            ' A closed form is disposed, so the next call builds a fresh one; an open one is only
            ' brought to the front and keeps its unsaved edits.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New frmEmpSalaryHistory
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmEmpSalaryHistory)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            ' A closed connection is opened before it is stored and is left open for the commands
            ' Load binds to it.
            If Value.State = ConnectionState.Closed Then Value.Open()
            myConn = Value
        End Set
    End Property

    ''' <summary>
    ''' The employee grid shows this table; a different table handed to an open screen replaces it.
    ''' </summary>
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal Value As DataTable)
            ' The same table again changes nothing, so the active employee and the salary filter
            ' stay as they are.
            If Value Is dtEmp Then Exit Property
            dtEmp = Value
            ' Before Load the manager is Nothing and the grid is bound by Load's own call to
            ' fp_BindEmp instead.
            If Not SalaryCrcyMgr Is Nothing Then fp_BindEmp()
        End Set
    End Property

    Private Sub frmEmpSalaryHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myReg = New clsBQHRRegistry(Me)
        Try
            selCmd.Connection = myConn
            insCmd.Connection = myConn
            updCmd.Connection = myConn
            delCmd.Connection = myConn
            daSalary.Fill(dsSalary, "EmpSalaryHistory")
            Dim dt As DataTable = dsSalary.Tables("EmpSalaryHistory")
            ' With these defaults a row added by New starts at 0 in each amount column instead of
            ' Null.
            For Each sCol As String In New String() {"HoursPerWeek", "GrossAnnualSalary", "PayCheck", "Commissions", "Bonus", "Misc", "CostofBenefits"}
                dt.Columns(sCol).DefaultValue = 0
            Next
            ' Taken from the form's binding context for the same table that grdSalary shows, so
            ' AddNew and EndCurrentEdit act on the grid's rows.
            SalaryCrcyMgr = CType(BindingContext(dt), CurrencyManager)
            grdSalary.DataSource = dt
            ' Saved grid settings are restored only after DataSource is set, when the grid has its
            ' columns.
            myReg.GetReg()
            myReg.GetTBPosition(TB)
            myReg.RetrieveGridSettings(grdSalary)
            ' Runs last because it needs myReg and a bound salary grid: activating an employee
            ' fires AfterRowActivate, which filters grdSalary.
            fp_BindEmp()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the active employees and activates the first one.
    ''' </summary>
    Private Sub fp_BindEmp()
        grdEmp.DataSource = dtEmp
        myReg.RetrieveGridSettings(grdEmp)
        fp_StatusFilter()
        ' The first row that passes the Active filter; when no employee is active this is Nothing
        ' and nothing gets selected.
        grdEmp.ActiveRow = grdEmp.Rows.GetRowAtVisibleIndex(0)
        If Not grdEmp.ActiveRow Is Nothing Then grdEmp.ActiveRow.Selected = True
    End Sub

    Private Sub fp_StatusFilter()
        With grdEmp.DisplayLayout.Bands(0).ColumnFilters("Status")
            .ClearFilterConditions()
            ' For example an employee whose Status is Terminated is hidden and cannot be searched
            ' or given new rows here.
            .FilterConditions.Add(FilterComparisionOperator.Equals, "Active")
        End With
    End Sub

    ''' <summary>
    ''' Shows only the active employee's rows, as the journal screen does with its entries.
    ''' </summary>
    Private Sub grdEmp_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmp.AfterRowActivate
        With grdSalary.DisplayLayout.Bands(0).ColumnFilters("EmployeeID")
            .ClearFilterConditions()
            .FilterConditions.Add(FilterComparisionOperator.Equals, grdEmp.ActiveRow.Cells("EmployeeID").Value)
        End With
        ' A row of the previous employee must not stay active or selected for Delete.
        grdSalary.Selected.Rows.Clear()
        ' The first visible row of the new employee, or Nothing when that employee has no salary
        ' rows yet.
        grdSalary.ActiveRow = grdSalary.Rows.GetRowAtVisibleIndex(0)
    End Sub

    ''' <summary>
    ''' Returns 0 when the user cancels, a row has no Effective Date or the save fails (a close is
    ''' then stopped), else 1.
    ''' </summary>
    Private Function cmdupdate_Click(Optional ByVal bPrompt As Boolean = False) As Integer
        ' Before Load has bound the table there is nothing to save, and 1 lets a close go on.
        If SalaryCrcyMgr Is Nothing Then Return 1
        ' The cell being edited is committed to its row and the bound edit ended, so HasChanges
        ' also sees the last value typed.
        If Not grdSalary.ActiveCell Is Nothing Then grdSalary.PerformAction(UltraGridAction.CommitRow)
        SalaryCrcyMgr.EndCurrentEdit()
        If Not dsSalary.HasChanges Then Return 1
        If bPrompt Then
            ' Cancel is the default button, so pressing Enter keeps the form open with the
            ' changes.
            Select Case MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
                Case Windows.Forms.DialogResult.No
                    Return 1
                Case Windows.Forms.DialogResult.Cancel
                    Return 0
            End Select
        End If
        Dim dt As DataTable = dsSalary.Tables("EmpSalaryHistory")
        ' Only added and changed rows are checked; for example, with two new rows where the second
        ' has no Effective Date, the message shows and neither row is written.
        For Each drRow As DataRow In dt.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent)
            If IsDBNull(drRow("EffectiveDate")) Then
                MsgBox("Effective Date is a required field. Cannot save record without this field." & vbLf, MsgBoxStyle.Exclamation, "Warning")
                Return 0
            End If
            ' The stamp is the local time turned into UTC.
            drRow("LastUpdated") = TimeZone.CurrentTimeZone.ToUniversalTime(Now)
        Next
        Try
            ' The adapter sends the inserts and updates through insCmd and updCmd in one call.
            daSalary.Update(dt)
            gp_ShowConfirmMessage("Update Successful", True)
            Return 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds a row for the active employee with a new key, today as Effective Date and the
    ''' employee's title; it is written to the data file by Save.
    ''' </summary>
    Private Sub cmdnew_click()
        If grdEmp.ActiveRow Is Nothing Then
            MessageBox.Show("Please select an Employee before entering data", "VelroVio HR", MessageBoxButtons.OK)
            Exit Sub
        End If
        Try
            SalaryCrcyMgr.AddNew()
            Dim drvNew As DataRowView = SalaryCrcyMgr.Current
            ' A Guid key lets rows be created on the screen before any of them is saved.
            drvNew("EmpDataID") = Guid.NewGuid
            drvNew("EmployeeID") = grdEmp.ActiveRow.Cells("EmployeeID").Value
            drvNew("EffectiveDate") = Today
            drvNew("Title") = grdEmp.ActiveRow.Cells("EmpTitle").Value
            ' Ending the edit turns the new row into an Added row, so Save and the close prompt
            ' see it.
            SalaryCrcyMgr.EndCurrentEdit()
            grdSalary.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdDelete_Click()
        ' With no row selected the active row is taken, so Delete acts on the row the cursor is
        ' in.
        If grdSalary.Selected.Rows.Count = 0 AndAlso Not grdSalary.ActiveRow Is Nothing Then grdSalary.ActiveRow.Selected = True
        If grdSalary.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you want to Delete this Record? ", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Try
                ' False suppresses the grid's own confirmation, since the message above has asked
                ' already.
                grdSalary.DeleteSelectedRows(False)
                ' Only the deleted rows are sent, so the deletion reaches the data file at once
                ' while other edits wait for Save.
                daSalary.Update(dsSalary.Tables("EmpSalaryHistory").Select(Nothing, Nothing, DataViewRowState.Deleted))
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kHelp"
                BQHRHelp(Me)
            Case "kSave"
                cmdupdate_Click()
            Case "kDelete"
                cmdDelete_Click()
            Case "kNew"
                cmdnew_click()
            Case "kClose"
                Me.Close()
            Case "kSearch", "kGo"
                ' An empty search box does nothing; the message shows only when text was given and
                ' no employee matched.
                If CType(TB.Tools("kSearch"), TextBoxTool).Text <> "" AndAlso fp_FindRow() = False Then
                    MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' The tool key is passed as it is to fp_openReport.
            Case "KEmpSalaryHistory(Monthly)Rpt", "KEmpSalaryHistory(Yearly)Rpt", "KEmpSalaryHistory(Monthly)ByDepttRpt", "KEmpSalaryHistory(Yearly)ByDepttRpt"
                fp_openReport(e.Tool.Key)
        End Select
    End Sub

    ''' <summary>
    ''' Activates the first listed employee whose ID, last name, first name or department contains
    ''' the text of the search box.
    ''' </summary>
    Public Function fp_FindRow() As Boolean
        Try
            If grdEmp.Rows.Count < 1 Then Return False
            ' The Active filter is applied again before searching, so only active employees can be
            ' found.
            fp_StatusFilter()
            Return gp_FindRow(grdEmp, CType(TB.Tools("kSearch"), TextBoxTool), "EmployeeID", "EmpLName", "EmpFName", "EmpDepartment", "")
        Catch ex As Exception
            ' Any error counts as not found, so TB_ToolClick shows its not-found message.
            Return False
        End Try
    End Function

    Private Sub grdEmp_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmp.InitializeLayout
        Dim sCols() As String = {"EmployeeID", "EmpLName", "EmpMI", "EmpFName", "EmpTitle", "EmpDepartment"}
        Dim sCaps() As String = {"ID", "Last Name", "MI", "First Name", "Title", "Department"}
        With e.Layout.Bands(0)
            For Each col As UltraGridColumn In .Columns
                ' Each column not in sCols is hidden, so extra columns in the employee table stay
                ' out of sight.
                col.Hidden = Array.IndexOf(sCols, col.Key) < 0
            Next
            For i As Integer = 0 To sCols.Length - 1
                .Columns(sCols(i)).Header.Caption = sCaps(i)
                ' The index in sCols sets the order in which these columns appear.
                .Columns(sCols(i)).Header.VisiblePosition = i
            Next
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeSaralyHistory.ToString, grdEmp)
    End Sub

    Private Sub grdSalary_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdSalary.InitializeLayout
        With e.Layout.Bands(0)
            ' The key, the employee link and the update stamp are set by code and kept out of the
            ' user's reach.
            .Columns("EmpDataID").Hidden = True
            .Columns("EmployeeID").Hidden = True
            .Columns("LastUpdated").Hidden = True
            .Columns("EffectiveDate").Header.Caption = "Effective Date"
            .Columns("HoursPerWeek").Header.Caption = "Hours/Week"
            .Columns("GrossAnnualSalary").Header.Caption = "Gross Annual Salary"
            .Columns("PayCheck").Header.Caption = "Pay Check"
            .Columns("CostofBenefits").Header.Caption = "Cost of Benefits"
        End With
        With e.Layout.Override
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.True
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True
            ' A single click puts the cell straight into editing.
            .CellClickAction = CellClickAction.Edit
        End With
        gp_SetColorScheme(sender, True, False, True, True, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeSaralyHistory.ToString, grdSalary)
    End Sub

    Private Sub frmEmpSalaryHistory_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A Cancel answer, a missing Effective Date or a failed save keeps the form open.
        If cmdupdate_Click(True) = 0 Then e.Cancel = True
    End Sub

    Private Sub frmEmpSalaryHistory_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        myReg.SetReg()
        ' A grid's settings are saved only when it was bound, since a Load that failed before
        ' binding leaves DataSource Nothing.
        If Not grdEmp.DataSource Is Nothing Then myReg.SetGridSettings(grdEmp)
        If Not grdSalary.DataSource Is Nothing Then myReg.SetGridSettings(grdSalary)
        myReg.SaveTBPosition(TB)
        myReg = Nothing
    End Sub
End Class
