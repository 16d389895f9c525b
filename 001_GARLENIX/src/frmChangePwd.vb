Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.OleDb

''' <summary>
''' A Windows form that changes passwords for one employee at a time. It lists employees in cmbEmpId
''' and loads that employee's per-module security rows into f_dsSecurity. A new password is written
''' into the first '|'-separated field of the ModuleID 0 row's Settings string.
''' </summary>
Public Class frmChangePwd
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>
    ''' Created and read in fp_GetReg during Load. The Closed handler uses it again to store
    ''' registry state and the toolbar position.
    ''' </summary>
    Private myReg As clsBQHRRegistry

    ''' <summary>
    ''' Holds the "Emp" table filled in fp_FormLoad. ModuleTable and RightsTable are added to it
    ''' afterwards, once fp_CreateTables has copied the EmployeeID column type from Emp.
    ''' </summary>
    Private WithEvents f_dsCommon As New DataSet
    Private WithEvents f_daCommon As OleDbDataAdapter

    ''' <summary>
    ''' The adapter's SelectCommand text is replaced in cmbEmpId_AfterCloseUp. Its Update call in
    ''' fp_changePassword sends edited "Security" rows back. fp_FormLoad points all four commands at
    ''' myConn.
    ''' </summary>
    Friend WithEvents f_daSecurity As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents f_cmdSecuritySel As System.Data.OleDb.OleDbCommand
    Friend WithEvents f_cmdSecurityIns As System.Data.OleDb.OleDbCommand
    Friend WithEvents f_cmdSecurityUpd As System.Data.OleDb.OleDbCommand
    Friend WithEvents f_cmdSecurityDel As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The "Security" table has ModuleID, EmployeeID and Settings columns; the code reaches
    ''' Settings both by name and as column index 2. The row with ModuleID 0 keeps the encrypted
    ''' password as its first '|'-separated field.
    ''' </summary>
    Private WithEvents f_dsSecurity As New DataSet

    'Security datatables
    Private ModuleTable As New DataTable("ModuleTable")
    ''' <summary>
    ''' fp_CreateTables defines its columns, and fp_SetAccessSettings writes AccessLevel into each
    ''' row from a '|'-separated settings string.
    ''' </summary>
    Private RightsTable As New DataTable("RightsTable")

    Private fi_AllClicked As Boolean = False
    Private fi_SelectedRowIndex As Integer
    Private fb_formLoading As Boolean = True

    Private fb_CheckChange As Boolean = False

    Private fb_AllowUpdate As Boolean = True
    Private fb_SelfOnly As Boolean = False
    Private fb_AllowReadYours As Boolean = True
    Private fb_AllowUpdateYours As Boolean = True
    Private fb_AllowDeleteYours As Boolean = True
    Private fb_AllowUpdatePassOnly As Boolean = True
    Private Shared fbAllowRead As Boolean = True

    Private fb_CurrentUserSecurityChanged As Boolean

    ''' <summary>
    ''' Module loops run from 0 to this value inclusive, so each employee gets 26 Security rows
    ''' (ModuleID 0 to 25). The supervisor password string gets 26 "1|" fields.
    ''' </summary>
    Private Const GI_TOTAL_SEC_MODULES As Int16 = 25

#End Region 'End of Declarations

#Region "Properties"

    ''' <summary>
    ''' Opens a closed connection before storing it. It must be set before Load, because fp_FormLoad
    ''' hands myConn to the security commands and the Emp adapter.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal value As OleDb.OleDbConnection)
            If value.State = ConnectionState.Closed Then
                value.Open()
            End If
            myConn = value
        End Set
    End Property

    Dim myConn As New OleDb.OleDbConnection

    ''' <summary>
    ''' Shared, so every instance of the form sees the last value set through sUserID. It is
    ''' compared with "SUPERVISOR" to decide whether changes are saved. A Nothing value makes the
    ''' ToUpper calls in fp_FormLoad throw.
    ''' </summary>
    Dim Shared gs_UserID As String

    Public WriteOnly Property sUserID() As String
        Set(ByVal value As String)
            gs_UserID = value
        End Set
    End Property

#End Region

#Region "Functions & Procedures"

    ''' <summary>
    ''' Must run after Emp has been filled, because the EmployeeID column takes its DataType from
    ''' Emp. Any exception, such as a duplicate column on a second call, is swallowed by the empty
    ''' Catch.
    ''' </summary>
    Private Sub fp_CreateTables()
        Try
            'Module Tables
            ModuleTable.Columns.Add("ModuleID", System.Type.GetType("System.Int64"))
            ModuleTable.Columns.Add("ModuleName", System.Type.GetType("System.String"))
            ModuleTable.Columns.Add("EmployeeID", f_dsCommon.Tables("Emp").Columns("EmployeeID").DataType)
            ModuleTable.Columns.Add("AccessLevel", System.Type.GetType("System.Boolean"))

            'Access rights Table
            RightsTable.Columns.Add("ModuleID", System.Type.GetType("System.Int64"))
            RightsTable.Columns.Add("AccessName", System.Type.GetType("System.String"))
            RightsTable.Columns.Add("AccessLevel", System.Type.GetType("System.Boolean"))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Splits the settings string on '|' and walks the RightsTable rows in order. Each row's
    ''' AccessLevel becomes False only where the matching field is "0"; otherwise it is True. An
    ''' empty string leaves every row untouched.
    ''' </summary>
    Private Sub fp_SetAccessSettings(ByVal ls_Setting As String, Optional ByVal IsModZero As Boolean = False)
        Try

            'Access Settings are separated by '|'
            If ls_Setting.Length > 0 Then
                Dim s_arr_sett As String() = Split(ls_Setting, "|")
                Dim i_NoSettings As Short

                Dim li_loop As Integer
                Dim lo_Row As DataRow

                Dim i_CorrectionFactor As Int16 = 0

                'Number of settings delimited by '|'
                'Total number
                i_NoSettings = s_arr_sett.Length

                'Login username,password and description are invisible
                'Settings - master record for the table have only id & password for each module
                'Subtract 2 from the count because in RightstTable for current Module (selected from ModuleTable)
                'no of access rights will be equal to count(Table)-2 (SUI & Description excluded)
                '---For Modules other than Master Module (ID=0), visibility & login username are invisible
                '---For Master Module, only visibility setting is invisible
                If IsModZero = True Then
                    ' For module 0 the field index is shifted by two, so the first two fields of
                    ' the string are not read as rights.
                    i_CorrectionFactor = 2
                Else
                    i_CorrectionFactor = 0
                End If

                'Default is Current Module
                For li_loop = 0 To RightsTable.Rows.Count - 1 + i_CorrectionFactor
                    lo_Row = RightsTable.Rows.Item(li_loop)

                    'index to get Access rights from settings should not cross the number of rights
                    If li_loop > i_NoSettings - 2 Then
                        '-First '0' is not part of Access settings so total rights exceeds settings count by 1.
                        lo_Row.Item("AccessLevel") = True
                    Else
                        'Check Level is not 0
                        If s_arr_sett.Length > li_loop + i_CorrectionFactor Then
                            ' Trace with factor 0, settings "1|0|1" and three rights rows:
                            ' i_NoSettings is 3. Row 0 reads "1" and gets True, and row 1 reads
                            ' "0" and gets False. Row 2 has index greater than 3-2, so it is set
                            ' True without reading a field.
                            If s_arr_sett(li_loop + i_CorrectionFactor) = "0" Then
                                lo_Row.Item("AccessLevel") = False
                            Else
                                lo_Row.Item("AccessLevel") = True
                            End If
                        Else
                            lo_Row.Item("AccessLevel") = True
                        End If
                    End If
                Next li_loop
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the settings from the rows of f_dsSecurity to every resource id returned by sSQL. It
    ''' passes the row position as the module id. That matches ModuleID only while the rows sit in
    ''' 0..25 order, as fillSecurityDataset adds them. A nonzero status from gf_setSecuritySettings
    ''' shows stringTmp in an error box.
    ''' </summary>
    Private Sub fp_applySettings(ByVal isSup As Boolean, ByVal sSQL As String)
        Try
            Dim cmd As New OleDbCommand(sSQL, myConn)
            ' The reader is drained into array before the outer loops start, and the Finally
            ' closes it even if a row conversion fails.
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            Dim array(0) As String
            Dim i As Integer = 0
            Dim j As Integer = 0
            Try
            While reader.Read()

                If i > 0 Then
                    ' Grows the array one slot at a time. The first row fills the slot created by
                    ' the declaration Dim array(0).
                    ReDim Preserve array(i)
                End If
                array(i) = reader(0)
                i = i + 1
            End While
            Finally
                reader.Close()
            End Try

            Dim index As Integer
            Dim msg_out As String
            Dim stringTmp As String
            Dim k As Integer
            Dim settingLongEncr As String
            Dim sett As String
            ' Pre-sizes the output text to 255 spaces, so gf_setSecuritySettings has a buffer for
            ' its error message.
            stringTmp = Space(255)
            Dim statusc As Integer
            For index = 0 To f_dsSecurity.Tables("Security").Rows.Count - 1
                settingLongEncr = f_dsSecurity.Tables("Security").Rows(index)("Settings")
                If index = 0 Then
                    ' The row at position 0 loses its text up to and including the first '|'. For
                    ' a supervisor it also loses the second field. So "P|X|1|0|" becomes "X|1|0|",
                    ' or "1|0|" when isSup is True.
                    settingLongEncr = settingLongEncr.Remove(0, (settingLongEncr.IndexOf("|")) + 1)
                    If isSup Then
                        settingLongEncr = settingLongEncr.Remove(0, (settingLongEncr.IndexOf("|")) + 1)
                    End If
                End If
                k = 0
                For j = 0 To array.Length - 1
                    If index = 0 Then
                        ' For module 0 each resource keeps its own first stored field. That field
                        ' is passed through DoEncrypt and prepended to the trimmed template, so
                        ' the other resources' passwords are not overwritten by the template's
                        ' password.
                        sett = getSettings(array(j), 0)
                        sett = sett.Trim()
                        If sett <> "" Then
                            Dim temp As Integer = sett.IndexOf("|")
                            ' A stored setting with no '|' gives IndexOf -1. Substring then
                            ' throws, and the outer Catch ends the whole run.
                            sett = sett.Substring(0, temp)
                            sett = DoEncrypt(sett) + "|" + settingLongEncr

                        End If
                    Else
                        sett = settingLongEncr
                    End If
                    statusc = 0
                    If sett <> "" Then
                        statusc = gf_setSecuritySettings(index, array(j), sett, stringTmp)
                    End If
                    If statusc Then
                        MessageBox.Show("Error While updating settings for Resource: " & array(j) & vbCr & stringTmp, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Next
            Next
            ' Shown once after every resource and row has been processed, whatever the individual
            ' status values were.
            MessageBox.Show("Settings Applied Successfully", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "(" & ex.StackTrace & ")" & vbCrLf, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The loading steps must run in this order. Emp rows are loaded: only the current user's row
    ''' unless the current user is SUPERVISOR, who sees all rows with BQUser=1. The combo is bound,
    ''' then the rights tables are built. Finally the loading flag is cleared and AfterCloseUp is
    ''' called directly, so the first employee's security rows load without a user click.
    ''' </summary>
    Private Sub fp_FormLoad()
        Try
            ' If this throws, the form closes before any data is loaded.
            fp_SetFormSecurity()
        Catch ex As Exception
            Close()
            Return
        End Try

        Dim cmd_sel As New OleDbCommand

        Try

            Cursor().Current = Cursors.WaitCursor

            'Declare Command Objects
            f_cmdSecurityDel.Connection = myConn
            f_cmdSecurityIns.Connection = myConn
            f_cmdSecuritySel.Connection = myConn
            f_cmdSecurityUpd.Connection = myConn


            'GET EMPLOYEE DETAILS FROM EMP FOR COMBO

            Dim lo_Row As DataRow
            Dim selStr As String
            Dim isSup As Boolean = False

            If gsCurrentLoggedUser.ToUpper <> "SUPERVISOR" Then
                selStr = "Select EmployeeId,EmpFName,EmpLName from Emp WHERE EmployeeId = ?;"
            Else
                selStr = "Select EmployeeId,EmpFName,EmpLName from Emp WHERE BQUser=1 ORDER BY EmployeeId ;"
            End If

            f_daCommon = New OleDbDataAdapter(selStr, myConn)
            If gsCurrentLoggedUser.ToUpper <> "SUPERVISOR" Then
                ' OleDb binds parameters by position, so this single value fills the one '?'
                ' placeholder whatever its name.
                f_daCommon.SelectCommand.Parameters.AddWithValue("EmployeeId", gsCurrentLoggedUser)
            End If
            f_daCommon.Fill(f_dsCommon, "Emp")
            lo_Row = f_dsCommon.Tables("Emp").NewRow()

            ' Adds a built-in SUPERVISOR row to the combo only when gs_UserID matches the
            ' logged-in user, ignoring case. The row exists only in the DataSet, not in Emp.
            If gs_UserID.ToUpper = gsCurrentLoggedUser.ToUpper Then
                lo_Row("EmployeeID") = "SUPERVISOR"
                lo_Row("EmpLName") = "Account"
                lo_Row("EmpFName") = "Built-in"
                f_dsCommon.Tables("Emp").Rows.Add(lo_Row)

            End If

            cmbEmpId.DataSource = Nothing
            cmbEmpId.DataSource = f_dsCommon.Tables("Emp")
            ' Preselects the logged-in user's row, so the direct AfterCloseUp call below finds a
            ' SelectedRow.
            cmbEmpId.Value = gsCurrentLoggedUser


            fp_CreateTables()

            '---Add Module and Rights tables to dataset
            f_dsCommon.Tables.Add(ModuleTable)
            f_dsCommon.Tables.Add(RightsTable)

            ' Must be cleared before the next call, because cmbEmpId_AfterCloseUp fills the
            ' Security table only when this flag is False.
            fb_formLoading = False

            cmbEmpId_AfterCloseUp(cmbEmpId, New System.EventArgs()) 'this is to fill whatever record is present as default on the combo.

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "(" & ex.StackTrace & ")" & vbCrLf, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            cmd_sel.Dispose()

            Cursor().Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Asks to save only when gs_UserID is SUPERVISOR and the Security table has pending edits.
    ''' AcceptChanges runs first, but setSettings writes every row regardless of row state, so the
    ''' edits are still sent. Any error is swallowed and the form may stay open.
    ''' </summary>
    Private Sub cmdClose_Click()
        Try
            If gs_UserID.ToUpper = "SUPERVISOR" Then
                If f_dsSecurity.HasChanges Then
                    Dim dialogresult As DialogResult = MessageBox.Show("Do you want to Save Changes", "Save", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dialogresult = Windows.Forms.DialogResult.Yes Then
                        f_dsSecurity.Tables("Security").AcceptChanges()
                        setSettings()
                    End If
                End If
            End If
            Close()

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' The supervisor path is chosen from the combo text, not from the logged-in user.
    ''' </summary>
    Private Sub cmdPwd_Click()
        If cmbEmpId.Text.Trim.ToUpper() = "SUPERVISOR" Then
            Call fp_changePassword(True)
        Else
            Call fp_changePassword(False)
        End If
    End Sub

    ''' <summary>
    ''' Passes the new password only after the old password is verified, both new-password boxes
    ''' match after trimming, and BQHRSecurity holds at least one row for the employee. It then
    ''' rewrites the ModuleID 0 Settings string in f_dsSecurity. The change is sent to the database
    ''' only when gs_UserID is SUPERVISOR; otherwise the edited row stays modified in the DataSet.
    ''' </summary>
    Private Sub fp_changePassword(ByVal isSup As Boolean)
        Try
            Dim i_result As Integer, s_empID As String, l_sql_cmd As clsBQHRDataset, ls_newPassword As String, _
                ls_oldPassword As String, s_msg As String, ls_confirmedNewPassword As String
            ls_newPassword = ""
            ls_confirmedNewPassword = ""
            s_msg = ""

            ls_newPassword = txtPwd.Text.Trim
            ls_confirmedNewPassword = txtPwd2.Text.Trim

            If Not (fp_validateOldPwd(cmbEmpId.Text.Trim, txtOldPwd.Text)) Then
                MessageBox.Show("Please make sure your old password is correct before changing the password", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If ls_newPassword <> ls_confirmedNewPassword Then
                s_msg = "ReType password does not match the actual password. Please enter the password again."
                MessageBox.Show(s_msg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtPwd2.Text = ""
                txtPwd.Focus()
                txtPwd.SelectionStart = 0
                txtPwd.SelectionLength = txtPwd.Text.Length
                Exit Sub
            End If

            l_sql_cmd = New clsBQHRDataset
            s_empID = " SELECT COUNT (EmployeeID) FROM BQHRSecurity WHERE EmployeeID='" & cmbEmpId.Text.Trim.Replace("'", "''") & "'"

            ' COUNT returns 0 when the employee has no security rows at all, which blocks the
            ' change.
            i_result = CInt(l_sql_cmd.gf_ExecuteQueryScalarDBL(s_empID))

            If i_result = 0 Then
                MessageBox.Show("Cannot change the password", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                Dim empSecurityRows As DataRow()
                If isSup Then

                    'setting the password for all
                    empSecurityRows = f_dsSecurity.Tables("Security").Select("EmployeeID='SUPERVISOR' and ModuleID=0")

                    If empSecurityRows.Length > 0 Then
                        ' The supervisor string is rebuilt from scratch. For a new password P it
                        ' becomes DoEncrypt(P) followed by "|" and 26 copies of "1|". Any earlier
                        ' rights in that row are replaced.
                        ls_oldPassword = DoEncrypt(ls_newPassword) + "|"
                        For modID As Int16 = 0 To GI_TOTAL_SEC_MODULES
                            ls_oldPassword = ls_oldPassword + "1|"
                        Next

                        empSecurityRows(0).BeginEdit()
                        empSecurityRows(0)("Settings") = ls_oldPassword
                        empSecurityRows(0).EndEdit()
                    End If
                Else 'setting password for individuals
                    Dim empID As String = cmbEmpId.Text.Trim.ToUpper
                    Dim setArray() As String
                    empSecurityRows = f_dsSecurity.Tables("Security").Select("EmployeeID='" & empID.Replace("'", "''") & "' and ModuleID=0")
                    Dim setting As String
                    If empSecurityRows.Length > 0 Then
                        setting = empSecurityRows(0)("Settings")
                        ' Only field 0 is replaced. Rebuilding stops at the first empty field, so
                        ' the trailing empty element from a final '|' is dropped. "E|1|0|" becomes
                        ' "N|1|0|", and an empty field in the middle drops everything after it.
                        setArray = CType(setting.Split("|"), String())
                        If setArray.Length > 0 Then
                            setArray(0) = DoEncrypt(ls_newPassword)
                            setting = String.Empty
                            For i As Integer = 0 To setArray.Length - 1
                                If setArray(i) = "" Then Exit For
                                setting = setting + setArray(i) + "|"
                            Next
                            empSecurityRows(0).BeginEdit()
                            empSecurityRows(0)("Settings") = setting
                            empSecurityRows(0).EndEdit()
                        End If
                    End If
                End If
                s_msg = "Password changed successfully!"
                If gs_UserID.ToUpper = "SUPERVISOR" Then
                    ' Only supervisor sessions reach the adapter Update. Other users see the
                    ' refusal message after the DataSet row has already been edited.
                    f_daSecurity.Update(f_dsSecurity.Tables("Security"))
                    MessageBox.Show(s_msg, "Success!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    s_msg = "You do not have permission to change the password!"
                    MessageBox.Show(s_msg, "Failure!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error : " + ex.Message + vbCrLf + "(" + ex.StackTrace + ")" + vbCrLf, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Returns silently for SUPERVISOR. It compares the untrimmed combo text, while
    ''' fp_AssignSecurityDefaults receives the trimmed text.
    ''' </summary>
    Private Sub cmdReset_Click()
        Dim ls_message As String

        'Supervisor's setting cannot be reset
        If cmbEmpId.Text.ToUpper = "SUPERVISOR" Then Exit Sub

        ls_message = " You are about to reset Security settings(Incl. Password) for the selected Resource " & vbCr
        ls_message = ls_message & "to their default values. Do you want to continue?"

        If MessageBox.Show(ls_message, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
            fp_AssignSecurityDefaults(cmbEmpId.Text.Trim())
        End If
    End Sub

    ''' <summary>
    ''' Replaces Settings (column index 2) in every Security row for the employee. The value comes
    ''' from gf_getDefaultSecuritySettings with "S" for SUPERVISOR and "H" otherwise, plus the row's
    ''' own ModuleID. The rows are accepted, then all rows are written out through setSettings, so
    ''' no Apply step is needed.
    ''' </summary>
    Private Sub fp_AssignSecurityDefaults(ByVal ls_EmpID As String)
        Dim s_defaultVal As String, la_drSecurity() As DataRow, ll_cntr As Integer

        Try
            la_drSecurity = f_dsSecurity.Tables("Security").Select("EmployeeID='" & ls_EmpID.Replace("'", "''") & "'")
            Dim isSup As Boolean = False
            If ls_EmpID.Trim.ToUpper = "SUPERVISOR" Then
                isSup = True
            End If

            For ll_cntr = 0 To la_drSecurity.Length - 1
                If isSup Then
                    la_drSecurity(ll_cntr)(2) = gf_getDefaultSecuritySettings(ls_EmpID, "S", CInt(la_drSecurity(ll_cntr)("ModuleID")))
                Else
                    la_drSecurity(ll_cntr)(2) = gf_getDefaultSecuritySettings(ls_EmpID, "H", CInt(la_drSecurity(ll_cntr)("ModuleID")))
                End If
            Next

            f_dsSecurity.Tables("Security").AcceptChanges()

            'Update the Security table with the defaults. This was earlier executed on the Apply button click.
            'The code changes are made so that the execution doesn't depend on the clicking of Apply button.
            setSettings()
            MessageBox.Show("Changes Applied Successfully..", "SAVE", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "(" & ex.StackTrace & ")" & vbCrLf, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            la_drSecurity = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Any new combo selection clears the three password boxes, so typed passwords never carry over
    ''' to another employee.
    ''' </summary>
    Private Sub cmbEmpId_AfterCloseUp1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmpId.AfterCloseUp
        Call fp_ClearTxtBox()
    End Sub

    Private Sub fp_ClearTxtBox()
        txtPwd.Text = ""
        txtOldPwd.Text = ""
        txtPwd2.Text = ""
    End Sub

    ''' <summary>
    ''' Captions rely on the column order of the Emp query: EmployeeId, EmpFName, EmpLName.
    ''' </summary>
    Private Sub cmbEmpId_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbEmpId.InitializeLayout
        fp_SetColorScheme(sender)

        cmbEmpId.DisplayLayout.Bands(0).Columns(0).Header.Caption = "ID"

        cmbEmpId.DisplayLayout.Bands(0).Columns(1).Header.Caption = "First Name"

        cmbEmpId.DisplayLayout.Bands(0).Columns(2).Header.Caption = "Last Name"


        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.ChangePassword.ToString(), cmbEmpId)

    End Sub

    Private Sub cmdHelp_Click()


    End Sub

    ''' <summary>
    ''' Also called directly from fp_FormLoad. The Security table is emptied and refilled with all
    ''' rows of BQHRSecurity. fillSecurityDataset then appends 26 rows for the selected employee.
    ''' With no selected row or a blank id, nothing is reloaded.
    ''' </summary>
    Public Sub cmbEmpId_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If cmbEmpId.SelectedRow Is Nothing Then
                Exit Sub
            End If
            Dim s_empID As String = cmbEmpId.SelectedRow.Cells("EmployeeID").Text.Trim()
            Dim sql As String
            If s_empID.Length > 0 Then
                If f_dsSecurity.Tables("Security") IsNot Nothing Then
                    f_dsSecurity.Tables("Security").Clear()
                End If
                If Not (fb_formLoading) Then
                    sql = "SELECT * FROM BQHRSecurity ;"
                    f_daSecurity.SelectCommand.CommandText = sql
                    f_daSecurity.Fill(f_dsSecurity, "Security")
                End If
                ' Lets pending window messages run before the cursor changes and the per-module
                ' lookups start.
                Application.DoEvents()
                Cursor().Current = Cursors.WaitCursor
                fillSecurityDataset(s_empID)
                Cursor().Current = Cursors.Default
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "(" & ex.StackTrace & ")" & vbCrLf, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Writes every Security row through gf_setSecuritySettings, whatever employee or row state,
    ''' and ignores the returned status. For ModuleID 0 rows, the first field is passed through
    ''' DoEncrypt only when it equals the text in txtPwd, ignoring case. The rest of the string from
    ''' the first '|' is kept as it is.
    ''' </summary>
    Private Sub setSettings()
        Dim rowCnt As Int32, setting As String
        Dim dsettings As String
        Dim msgOut As String = String.Empty
        setting = String.Empty

        For rowCnt = 0 To f_dsSecurity.Tables("Security").Rows.Count - 1
            With f_dsSecurity.Tables("Security")
                setting = .Rows(rowCnt)("Settings")
                If .Rows(rowCnt)("ModuleID") = 0 Then
                    ' A module 0 setting without '|' makes IndexOf return -1 and Substring throw.
                    ' There is no handler here, so the error goes to the caller's Catch.
                    dsettings = setting.Substring(0, setting.IndexOf("|"))
                    If dsettings.ToUpper = txtPwd.Text.ToUpper Then
                        dsettings = DoEncrypt(dsettings)
                    End If
                    setting = dsettings + setting.Substring(setting.IndexOf("|"))
                End If
                gf_setSecuritySettings(.Rows(rowCnt)("ModuleID"), .Rows(rowCnt)("EmployeeID"), setting, msgOut)
            End With
        Next rowCnt
    End Sub

    ''' <summary>
    ''' gf_getSecuritySettings returns status 0 on success and puts the settings string in msgOut,
    ''' which is what this returns. Any other status gives an empty string. Callers read an empty
    ''' result as "nothing stored" and fall back to defaults.
    ''' </summary>
    Private Function getSettings(ByVal empID As String, ByVal moduleID As Integer) As String
        Dim rowCnt As Int32, setting As String
        Dim msgOut As String = String.Empty
        setting = String.Empty
        Dim rtVal As Integer
        rtVal = gf_getSecuritySettings(moduleID, empID, msgOut, setting)
        If rtVal = 0 Then
            Dim settingArray() As String = CType(msgOut.Split("|"), String())
            If settingArray.Length > 0 Then
                Return msgOut
            Else
                Return String.Empty
            End If
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Adds one row per module 0..25 for the employee, using stored settings where getSettings
    ''' finds them. Otherwise it uses defaults, "S" for SUPERVISOR and "H" for everyone else.
    ''' AcceptChanges marks the added rows unchanged, so HasChanges stays False until the user edits
    ''' something and the adapter's Update does not insert them.
    ''' </summary>
    Private Sub fillSecurityDataset(ByVal empID As String)
        Dim rtVal As Boolean
        Dim irow As DataRow
        Dim isSup As Boolean = False
        If empID.Trim.ToUpper = "SUPERVISOR" Then
            isSup = True
        End If

        Dim setting As String = String.Empty
        For modCnt As Integer = 0 To GI_TOTAL_SEC_MODULES
            setting = getSettings(empID, modCnt)
            If setting <> String.Empty Then
                rtVal = True
            Else
                rtVal = False
            End If
            If Not rtVal Then
                If isSup Then
                    setting = gf_getDefaultSecuritySettings(empID, "S", modCnt)
                Else
                    setting = gf_getDefaultSecuritySettings(empID, "H", modCnt)
                End If
                irow = f_dsSecurity.Tables("Security").NewRow()
                irow(2) = setting
                irow("ModuleID") = modCnt
                irow("EmployeeID") = empID
                f_dsSecurity.Tables("Security").Rows.Add(irow)
            Else
                irow = f_dsSecurity.Tables("Security").NewRow()
                irow("ModuleID") = modCnt
                irow("EmployeeID") = empID
                irow("Settings") = setting
                f_dsSecurity.Tables("Security").Rows.Add(irow)
            End If

        Next
        f_dsSecurity.Tables("Security").AcceptChanges()
    End Sub

    Private Sub fp_SetFormSecurity()


    End Sub

#End Region

#Region "Control Event Procedures"


    ''' <summary>
    ''' Keyboard handling for the drop-down goes through the shared helper gp_ddkeyup.
    ''' </summary>
    Private Sub cmbEmpId_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbEmpId.KeyDown
        gp_ddkeyup(eventArgs, cmbEmpId, True)

    End Sub

#End Region

#Region "Form Level control Procedures"

    ''' <summary>
    ''' Data loads first. Registry settings and tab setup follow, so fp_GetReg's toolbar position is
    ''' applied to the form after its controls are filled.
    ''' </summary>
    Private Sub frmChangePwd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        fp_FormLoad()

        fp_GetReg()
        Call gp_SetTabs(UltraTabControl1, False)

    End Sub

    ''' <summary>
    ''' Must run before the form closes, because the Closed handler calls SetReg and SaveTBPosition
    ''' on this object.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.GetTBPosition(TB)
    End Sub
#End Region

    ''' <summary>
    ''' ctrl is late-bound (Option Strict Off), so any Infragistics grid or combo exposing these
    ''' members can be passed. With isEditable False, the grid allows only single-row selection and
    ''' blocks add, delete and update. Only band 0 column headers are made transparent.
    ''' </summary>
    Public Sub fp_SetColorScheme(ByVal ctrl As Object, Optional ByVal AutoFitColumns As Boolean = False, Optional ByVal DoResize As Boolean = False, Optional ByVal ShowRowSelector As Boolean = True, Optional ByVal isEditable As Boolean = True)
        Dim i As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ctrl.FlatMode = True
        ctrl.DrawFilter = New NoRowBorders_DrawFilter
        ctrl.SupportThemes = True

        With ctrl.DisplayLayout
            '--Row borders
            .Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
            .Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None

            If isEditable = False Then
                .Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
                .Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
                .Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
                .Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
                .Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
                .Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            End If

            '--General appearance
            .Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
            .Appearance.FontData.Name = "Verdana"
            .Appearance.FontData.SizeInPoints = 8.0F

            '--Allow Column Sizing
            .Override.MinRowHeight = 14
            .Override.DefaultRowHeight = 16

            For Each i In ctrl.DisplayLayout.Bands(0).Columns
                i.Header.Appearance.ThemedElementAlpha = Alpha.Transparent
            Next

            '--Use bands to separate rows of information
            .Override.HeaderAppearance.BackColor = System.Drawing.SystemColors.ControlLightLight
            .Override.HeaderAppearance.BackColor2 = System.Drawing.SystemColors.ControlLight
            .Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
            .Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .Override.CellAppearance.BorderColor = System.Drawing.Color.Gainsboro
            If isEditable = True Then
                ' The light yellow edit background and larger font apply only to editable grids.
                .Override.EditCellAppearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
                .Override.EditCellAppearance.FontData.SizeInPoints = 10.0F
            End If

            .Override.RowAlternateAppearance.BackColor = Color.AliceBlue
            .Override.RowAlternateAppearance.BackColor2 = Color.LightBlue
            .Override.RowAlternateAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            .Override.RowAlternateAppearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.[Default]
            .Override.RowAlternateAppearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
            .Override.RowAlternateAppearance.BorderColor = Color.Transparent
            .Override.RowAppearance.BackColor = Color.White
            .Override.RowAlternateAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            .Override.RowAppearance.BorderColor = Color.Gainsboro

            '--Show Row Selectors?
            If ShowRowSelector = True Then
                .Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
                .Override.RowSelectorAppearance.BackColor = Color.WhiteSmoke
                .Override.RowSelectorAppearance.BackColor2 = System.Drawing.SystemColors.ControlDark
                .Override.RowSelectorAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
            Else
                .Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
            End If

            .Override.SelectedRowAppearance.BackColor = System.Drawing.SystemColors.Highlight
            .Override.SelectedRowAppearance.ForeColor = System.Drawing.SystemColors.HighlightText
            .Override.SelectedRowAppearance.BorderColor = Color.Black
            .Override.SelectedRowAppearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.None

            If AutoFitColumns = True Then
                '--Auto Fit Columns
                .AutoFitColumns = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Toolbar keys map to the same actions as the buttons. "kSave" runs the password change, not a
    ''' settings save.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key

            Case "kClose" : Close()
            Case "kSave" : cmdPwd_Click()
            Case "kHelp" : BQHRHelp(Me)
        End Select
    End Sub

    '---validate old pwd with the emp id provided before processing
    Public Function fp_validateOldPwd(ByVal pUserID As String, ByVal pPass As String) As Boolean
        ' Any runtime error jumps to ErrHandler and reports the old password as wrong. With no
        ' ModuleID 0 row, only the SUPERVISOR id is accepted, and only when the typed password
        ' equals that same word ignoring case. Otherwise the decrypted first field must equal the
        ' untrimmed typed text exactly.
        On Error GoTo ErrHandler
        Dim sql As String
        Dim secSettings() As String
        sql = "SELECT * FROM BQHRSecurity where EmployeeID='" & pUserID.ToUpper().Trim().Replace("'", "''") & "' AND ModuleID=0;"
        Dim settings As String
        secSettings = gp_GetSecurity(sql)
        If secSettings Is Nothing Then
            If pUserID.ToUpper = "SUPERVISOR" Then
                If pPass.ToUpper = "SUPERVISOR" Then
                    fp_validateOldPwd = True
                    Exit Function
                End If
            End If
        Else
            settings = DoDecrypt(secSettings(0))
            If settings = pPass Then
                fp_validateOldPwd = True
                Exit Function
            End If
            fp_validateOldPwd = False
        End If
        Exit Function
ErrHandler:
        fp_validateOldPwd = False
    End Function

    ''' <summary>
    ''' Stores the window and toolbar positions, then drops the DataSet, adapter and command
    ''' references held by the form.
    ''' </summary>
    Private Sub frmChangePwd_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        myReg.SetReg()
        myReg.SaveTBPosition(TB)

        f_dsCommon = Nothing
        f_daCommon = Nothing
        f_daSecurity = Nothing
        f_dsSecurity = Nothing
        f_cmdSecurityDel = Nothing
        f_cmdSecurityIns = Nothing
        f_cmdSecuritySel = Nothing
        f_cmdSecurityUpd = Nothing
    End Sub
End Class
