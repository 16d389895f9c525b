Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Termination details of the employees: one EmpTermination row per terminated employee, shown in
''' the fields for the employee active in the grid. Saving a new record terminates the employee.
''' </summary>
Public Class frmEmpTermination
    Inherits System.Windows.Forms.Form
    Private dsTerm As New DataSet
    Private TermCrcyMgr As CurrencyManager
    Private dtEmp As New DataTable
    Private myConn As New OleDb.OleDbConnection
    Private myReg As clsBQHRRegistry
    ''' <summary>
    ''' Set by frmEmp after it changed the employee's status to Terminated: fp_FindRow then reloads
    ''' the records and starts the found employee's record.
    ''' </summary>
    Public ForceTerminateEmp As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Shared m_vb6FormDefInstance As frmEmpTermination
    Public Shared Property DefInstance() As frmEmpTermination
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New frmEmpTermination
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmEmpTermination)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            If Value.State = ConnectionState.Closed Then Value.Open()
            myConn = Value
        End Set
    End Property

    ''' <summary>
    ''' The employee grid shows this table; a different table handed to an open screen replaces it.
    ''' </summary>
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal Value As DataTable)
            If Value Is dtEmp Then Exit Property
            dtEmp = Value
            If Not TermCrcyMgr Is Nothing Then fp_BindEmp()
        End Set
    End Property

    Private Sub frmEmpTermination_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myReg = New clsBQHRRegistry(Me)
        Try
            selCmd.Connection = myConn
            insCmd.Connection = myConn
            updCmd.Connection = myConn
            delCmd.Connection = myConn
            daTerm.Fill(dsTerm, "EmpTermination")
            Dim dt As DataTable = dsTerm.Tables("EmpTermination")
            For Each sCol As String In New String() {"RecommendedRehiring", "ProtestUnemployment", "SeverancePaid", "Deceased"}
                dt.Columns(sCol).DefaultValue = 0
            Next
            txtEmpID.DataBindings.Add("Text", dt, "EmployeeID")
            txtType.DataBindings.Add("Text", dt, "TerminationType")
            txtReason.DataBindings.Add("Text", dt, "TerminationReason")
            dtLastDay.DataBindings.Add("Value", dt, "LastDayWorked")
            dtRelease.DataBindings.Add("Value", dt, "ReleaseDate")
            txtSevDesc.DataBindings.Add("Text", dt, "SeveranceDescription")
            txtNotes.DataBindings.Add("Text", dt, "TerminationNotes")
            ' The flags are SMALLINT and may be Null: formatting shows Null as unchecked.
            chkRehire.DataBindings.Add("Checked", dt, "RecommendedRehiring", True, DataSourceUpdateMode.OnValidation, False)
            chkProtest.DataBindings.Add("Checked", dt, "ProtestUnemployment", True, DataSourceUpdateMode.OnValidation, False)
            chkSeverance.DataBindings.Add("Checked", dt, "SeverancePaid", True, DataSourceUpdateMode.OnValidation, False)
            chkDeceased.DataBindings.Add("Checked", dt, "Deceased", True, DataSourceUpdateMode.OnValidation, False)
            TermCrcyMgr = CType(BindingContext(dt), CurrencyManager)
            myReg.GetReg()
            myReg.GetTBPosition(TB)
            fp_BindEmp()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the employees and activates the first one.
    ''' </summary>
    Private Sub fp_BindEmp()
        grdEmp.DataSource = dtEmp
        myReg.RetrieveGridSettings(grdEmp)
        grdEmp.ActiveRow = grdEmp.Rows.GetRowAtVisibleIndex(0)
        If Not grdEmp.ActiveRow Is Nothing Then grdEmp.ActiveRow.Selected = True
        fp_ShowRecord()
    End Sub

    ''' <summary>
    ''' Shows the active employee's record; an employee not yet terminated has none until New.
    ''' </summary>
    Private Sub fp_ShowRecord()
        Dim sEmpID As String = ""
        If Not grdEmp.ActiveRow Is Nothing Then sEmpID = grdEmp.ActiveRow.Cells("EmployeeID").Value.ToString
        With dsTerm.Tables("EmpTermination").DefaultView
            .RowFilter = "EmployeeID = '" & sEmpID.Replace("'", "''") & "'"
            pnlRecord.Enabled = .Count > 0
            pnlRecord.Visible = .Count > 0
        End With
    End Sub

    Private Sub grdEmp_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmp.AfterRowActivate
        fp_ShowRecord()
    End Sub

    ''' <summary>
    ''' Saves the records; the employee of a new record is terminated with it. Returns 0 when the
    ''' user cancels or the save fails (a close is then stopped), else 1.
    ''' </summary>
    Private Function cmdupdate_Click(Optional ByVal bPrompt As Boolean = False) As Integer
        If TermCrcyMgr Is Nothing Then Return 1
        TermCrcyMgr.EndCurrentEdit()
        ' Leaving a field writes its empty text over a Null (Mono validates every field on close),
        ' so a row that reads as before is not counted as changed.
        For Each drRow As DataRow In dsTerm.Tables("EmpTermination").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
            Dim bSame As Boolean = True
            For Each col As DataColumn In drRow.Table.Columns
                bSame = bSame AndAlso drRow(col, DataRowVersion.Original).ToString = drRow(col).ToString
            Next
            If bSame Then drRow.RejectChanges()
        Next
        If Not dsTerm.HasChanges Then Return 1
        If bPrompt Then
            Select Case MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
                Case Windows.Forms.DialogResult.No
                    Return 1
                Case Windows.Forms.DialogResult.Cancel
                    Return 0
            End Select
        End If
        Try
            For Each drRow As DataRow In dsTerm.Tables("EmpTermination").Select(Nothing, Nothing, DataViewRowState.Added)
                Dim cmd As New OleDb.OleDbCommand("UPDATE Emp SET Status = 'Terminated' WHERE EmployeeID = ?", myConn)
                cmd.Parameters.AddWithValue("EmployeeID", drRow("EmployeeID"))
                cmd.ExecuteNonQuery()
                For Each drEmp As DataRow In dtEmp.Select("EmployeeID = '" & drRow("EmployeeID").ToString.Replace("'", "''") & "'")
                    drEmp("Status") = "Terminated"
                    drEmp.AcceptChanges()
                Next
            Next
            daTerm.Update(dsTerm.Tables("EmpTermination"))
            gp_ShowConfirmMessage("Update Successful", True)
            Return 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Starts the active employee's record when there is none, and puts the cursor in it.
    ''' </summary>
    Private Sub cmdnew_click()
        If grdEmp.ActiveRow Is Nothing Then
            MessageBox.Show("Please select an Employee before entering data", "VelroVio HR", MessageBoxButtons.OK)
            Exit Sub
        End If
        If Not pnlRecord.Enabled Then
            TermCrcyMgr.AddNew()
            CType(TermCrcyMgr.Current, DataRowView)("EmployeeID") = grdEmp.ActiveRow.Cells("EmployeeID").Value
            TermCrcyMgr.EndCurrentEdit()
            pnlRecord.Enabled = True
            pnlRecord.Visible = True
        End If
        txtType.Focus()
    End Sub

    Private Sub cmdDelete_Click()
        If Not pnlRecord.Enabled Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you want to Delete this Record? ", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim drRow As DataRow = CType(TermCrcyMgr.Current, DataRowView).Row
                drRow.Delete()
                daTerm.Update(New DataRow() {drRow})
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            fp_ShowRecord()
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
                If CType(TB.Tools("kSearch"), TextBoxTool).Text <> "" AndAlso fp_FindRow() = False Then
                    MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "KTerminatedEmpListRpt", "kTerminatedEmployeesList(Detail)"
                fp_openReport(e.Tool.Key)
        End Select
    End Sub

    ''' <summary>
    ''' Activates the first listed employee whose ID, last name, first name or department contains
    ''' the text of the search box; after frmEmp terminated that employee, starts the record.
    ''' </summary>
    Public Function fp_FindRow() As Boolean
        Try
            If ForceTerminateEmp AndAlso Not dsTerm.HasChanges Then
                ' Reactivating an employee deletes the record on disk, so the rows are read again.
                dsTerm.Tables("EmpTermination").Clear()
                daTerm.Fill(dsTerm, "EmpTermination")
            End If
            If grdEmp.Rows.Count < 1 Then Return False
            fp_FindRow = gp_FindRow(grdEmp, CType(TB.Tools("kSearch"), TextBoxTool), "EmployeeID", "EmpLName", "EmpFName", "EmpDepartment", "")
            fp_ShowRecord()
            If fp_FindRow AndAlso ForceTerminateEmp Then cmdnew_click()
        Catch ex As Exception
            fp_FindRow = False
        Finally
            ForceTerminateEmp = False
        End Try
    End Function

    Private Sub grdEmp_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmp.InitializeLayout
        Dim sCols() As String = {"EmployeeID", "EmpLName", "EmpMI", "EmpFName", "Status", "EmpDepartment"}
        Dim sCaps() As String = {"ID", "Last Name", "MI", "First Name", "Status", "Department"}
        With e.Layout.Bands(0)
            For Each col As UltraGridColumn In .Columns
                col.Hidden = Array.IndexOf(sCols, col.Key) < 0
            Next
            For i As Integer = 0 To sCols.Length - 1
                .Columns(sCols(i)).Header.Caption = sCaps(i)
                .Columns(sCols(i)).Header.VisiblePosition = i
            Next
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeTermination.ToString, grdEmp)
    End Sub

    Private Sub frmEmpTermination_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If cmdupdate_Click(True) = 0 Then e.Cancel = True
    End Sub

    Private Sub frmEmpTermination_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        myReg.SetReg()
        If Not grdEmp.DataSource Is Nothing Then myReg.SetGridSettings(grdEmp)
        myReg.SaveTBPosition(TB)
        myReg = Nothing
    End Sub
End Class
