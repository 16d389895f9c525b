' Lets the user browse, add, edit and delete records of a single BenefitList table, picking a
' record in the grid and editing it through bound text boxes and drop-downs. On load the adapter
' commands receive myConn, the table is filled and keyed on BenefitName, the lookup drop-downs are
' built, every editor is bound through one CurrencyManager, and saved grid and tool settings are
' restored. Saving, cancelling, deleting and closing all come through TB_ToolClick or the Closing
' event, with fp_update committing the current edit and sending changes through da_benefitlist.
' fp_EnableDisableToolBar switches between an editing mode ("D"), which locks the grid, and a
' browsing mode ("E").
Option Strict Off
Option Explicit On
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.Printing
Imports Infragistics.Win.Misc
''' <summary>
''' A single shared instance is exposed through DefInstance; the form's data lives in dsBenefitList
''' and every bound editor follows the position of BenefitListCrcyMgr.
''' </summary>
Public Class frmBenifitList
    Private Shared m_vb6FormDefInstance As frmBenifitList
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the shared form, creating a new one when none exists or the previous one was
    ''' disposed; an existing live form is brought to the front instead of being recreated.
    ''' </summary>
    Public Shared Property DefInstance() As frmBenifitList
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmBenifitList()
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmBenifitList)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#Region " Variable Declarations "
    Dim dbcmd As New System.Data.OleDb.OleDbCommand
    Dim dsBenefitList As New System.Data.DataSet
    ''' <summary>
    ''' Position manager for the BenefitList table, set in InitializeBinding; AddNew, EndCurrentEdit
    ''' and CancelCurrentEdit on it act on the row shown in the bound editors.
    ''' </summary>
    Dim BenefitListCrcyMgr As CurrencyManager
    Dim myConn As New OleDbConnection
    ''' <summary>
    ''' Must be assigned before the form loads, because Load hands myConn to the four adapter
    ''' commands; without it they get the unopened connection created by the field initializer.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDbConnection
        Set(ByVal value As OleDbConnection)
            'Opening the connection if it is set to clsed
            If value.State = ConnectionState.Closed Then value.Open()
            'Setting the current connection  to passes connection
            myConn = value
        End Set
    End Property
    Private Shared fbAllowRead As Boolean = True
    Dim fs_GotFocusText As String
    Dim h, m As String
    Private myReg As clsBQHRRegistry
#End Region

    ''' <summary>
    ''' Restores saved settings through clsBQHRRegistry and keeps the instance in myReg so
    ''' frmBenifitList_Closed can write the settings back.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.RetrieveGridSettings(grdbenifitlst)

        myReg.GetTBPosition(TB)
        Try
            ' Throws when the grid has no rows; the empty Catch lets loading carry on in that
            ' case.
            grdbenifitlst.ActiveRow = grdbenifitlst.Rows(0)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The order matters: the commands need the connection before the fill, the lookup tables must
    ''' exist before their drop-downs are bound, and binding needs the filled table.
    ''' </summary>
    Private Sub frmBenifitList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        fp_InitilizeConnVar()
        fp_FillDataSet()
        fp_FillCombos()
        InitializeBinding()
        ' An empty table starts the form straight in add mode, with one new row and the grid
        ' locked.
        If dsBenefitList.Tables.Item("Benefitlist").Rows.Count < 1 Then
            cmdAddNew_Click()
        End If
        Call gp_SetTabs(benifitTabControl, False)
        fp_GetReg()
        ' Activates the first row in visible order, which follows any sort restored by fp_GetReg,
        ' rather than the first row of the table.
        grdbenifitlst.ActiveRow = grdbenifitlst.Rows.GetRowAtVisibleIndex(0)

        grdbenifitlst.ActiveRow.Selected = True

    End Sub

    ''' <summary>
    ''' Binds the grid and every editor to the same DataTable through the form's BindingContext, so
    ''' moving in the grid moves all editors together. The drop-downs bind their value, not their
    ''' text, so they store the key columns built in fp_FillCombos.
    ''' </summary>
    Private Sub InitializeBinding()
        Try
            grdbenifitlst.DataSource = dsBenefitList.Tables("BenefitList")
            BenefitListCrcyMgr = BindingContext(dsBenefitList.Tables("BenefitList"))
            txtbenefitname.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "BenefitName")
            txtperiod1.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "Period1")
            Txternrate1.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "EarnRate1")
            txtperiod2.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "Period2")
            Txternrate2.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "EarnRate2")
            txtperiod3.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "Period3")
            Txternrate3.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "EarnRate3")
            txtperiod4.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "Period4")
            Txternrate4.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "EarnRate4")
            txtperiod5.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "Period5")
            Txternrate5.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "EarnRate5")
            txtperiod6.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "Period6")
            Txternrate6.DataBindings.Add("Text", dsBenefitList.Tables("BenefitList"), "EarnRate6")
            cmbPeriodUnits.DataBindings.Add("value", dsBenefitList.Tables("BenefitList"), "PeriodUnits")
            CmbEarnUnits.DataBindings.Add("value", dsBenefitList.Tables("Benefitlist"), "EarnUnits")
            cmbstatus.DataBindings.Add("value", dsBenefitList.Tables("Benefitlist"), "IsInActive")
            cmbBenefitType.DataBindings.Add("value", dsBenefitList.Tables("Benefitlist"), "BenefitType")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the selected grid row and sends the deletion to the database at once. A failed
    ''' database delete reloads the table, so the row removed in memory reappears.
    ''' </summary>
    Private Sub cmdDelete_Click()
        Dim vsTmp As String
        If grdbenifitlst.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Try
            If MessageBox.Show("Are you sure you want to Delete this Record? ", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                ' The confirmation was just shown, so False is passed to skip the grid's own
                ' prompt. grdbenifitlst_BeforeRowsDeleted may still cancel the delete, in which
                ' case no Deleted rows exist and no update runs.
                grdbenifitlst.DeleteSelectedRows(False)
                If dsBenefitList.HasChanges(DataRowState.Deleted) Then
                    da_benefitlist.Update(dsBenefitList.Tables("benefitList"))
                End If
            End If

        Catch excep As OleDbException
            ' The code treats this one OLE DB error code as the row still being referenced by
            ' employee data; any other database error shows its own message.
            If excep.ErrorCode = -2147467259 Then
                vsTmp = "This record cannot be deleted as it has been assigned to some employee."
                MessageBox.Show(vsTmp, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fp_FillDataSet()
            Else
                MessageBox.Show(excep.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fp_FillDataSet()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' The kAutofit state tool decides the fit: checked stretches every column to fill the grid,
    ''' unchecked widens only the last column.
    ''' </summary>
    Private Sub chkAutoFitColumns_CheckedChanged()
        Dim bChecked As Boolean
        bChecked = CType(TB.Tools.Item("kAutofit"), StateButtonTool).Checked
        If bChecked Then
            grdbenifitlst.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        Else
            grdbenifitlst.DisplayLayout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
        End If
    End Sub
    ''' <summary>
    ''' Searches the BenefitName column for the kSearch text through gp_FindRow and returns its
    ''' result. With no rows it exits early and returns the default False.
    ''' </summary>
    Function fp_FindRow() As Boolean
        Try
            ' Exit Function leaves the return value at its default of False, so callers report
            ' "not found".
            If grdbenifitlst.Rows.Count < 1 Then Exit Function
            fp_FindRow = gp_FindRow(grdbenifitlst, CType(TB.Tools.Item("kSearch"), TextBoxTool), "BenefitName", "", "", "", "")
        Catch excep As Exception
            fp_FindRow = False
        End Try
    End Function
    ''' <summary>
    ''' Runs for both kSearch and kGo; an empty search box does nothing.
    ''' </summary>
    Private Sub txtIDSearch_Validating()
        'Should put a check to see whether the record exists or no
        'if the record does not exists inform the user and locate to
        'the previous position in database where search criteria was
        Dim lastrow As UltraGridRow

        If CType(TB.Tools.Item("kSearch"), TextBoxTool).Text = "" Then Exit Sub

        Try
            ' The active row is saved first so the grid can return to it when the search fails.
            lastrow = grdbenifitlst.ActiveRow
            If lastrow Is Nothing Then Exit Sub
            lastrow.Selected = True

            If Not fp_FindRow() Then
                MessageBox.Show("This Benefit does not appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                grdbenifitlst.ActiveRow = lastrow
                grdbenifitlst.ActiveRow.Selected = True

                If Not lastrow Is Nothing Then
                    grdbenifitlst.ActiveRow = lastrow
                    ' Puts the restored row's name back into the search box, so the box matches
                    ' the row the grid shows.
                    CType(TB.Tools.Item("kSearch"), TextBoxTool).Text = lastrow.Cells("BenefitName").Text & ""
                End If
                grdbenifitlst.ActiveRow.Selected = True
            End If

        Catch excep As Exception
            MessageBox.Show(excep.Message & vbNewLine & "(" & excep.StackTrace & ")" & vbNewLine, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Returns 1 when the caller may go on (saved, nothing to save, or the user chose No) and 0
    ''' when it must stop (user chose Cancel, or an exception was caught, since Exit Function leaves
    ''' the default 0). frmBenifitList_Closing relies on this to keep the form open.
    ''' </summary>
    Private Function fp_update(Optional ByVal bPrompt As Boolean = False) As Integer
        'Function to update current record
        Dim dr As DialogResult
        Dim vsTmpName As String
        Try
            fp_EnableDisableToolBar("E")
            Try
                ' Commits the value still typed in the focused control to its row before the
                ' dataset is checked for changes; a control without bindings throws here and is
                ' ignored.
                If ActiveControl.DataBindings.Count > 0 Then ActiveControl.DataBindings.Item(0).BindingManagerBase.EndCurrentEdit()
            Catch e As Exception
            End Try

            ' Commits the whole current row, including a row begun by AddNew, so HasChanges can
            ' see it.
            BenefitListCrcyMgr.EndCurrentEdit()


            'Check for dataset if it exists or not
            If dsBenefitList Is Nothing Then
                fp_update = 1
                Exit Function
            End If

            If dsBenefitList.HasChanges = True Then
                'Create Row from the data set
                Dim drEmpData() As DataRow

                ' A blank name stops the save and stays in editing mode so the user can fill it
                ' in.
                If txtbenefitname.Text.Trim = String.Empty Then
                    Dim vsTmp As String
                    vsTmp = "Benefit name is a required field. Cannot save record without this fields." & vbLf
                    MessageBox.Show(vsTmp, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    fp_EnableDisableToolBar("D")
                    Return 1
                End If

                ' Finds the edited row by name in the table; single quotes are doubled for the
                ' filter, so O'Neil becomes 'O''Neil'.
                drEmpData = dsBenefitList.Tables("BenefitList").Select("BenefitName ='" & txtbenefitname.Text.Replace("'", "''") & "'")
                drEmpData(0).BeginEdit()
                ' Stamps the row with the current local time converted to UTC.
                drEmpData(0).Item("LastUpdated") = TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                drEmpData(0).EndEdit()
                ' With bPrompt, Yes goes on to save, No returns 1 so closing proceeds, and Cancel
                ' returns 0 so closing stops.
                If bPrompt Then
                    dr = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)

                    If dr = Windows.Forms.DialogResult.No Then
                        Return 1
                    ElseIf dr = Windows.Forms.DialogResult.Cancel Then
                        Return 0
                    End If
                End If
                ' When there are new rows, all pending changes are sent, then the table is reloaded so it holds what the
                ' database now has. The saved name is put in the search box and found again, so
                ' the new benefit is reselected after the refill.
                If dsBenefitList.HasChanges(DataRowState.Added) Then
                    ' Every pending row, added or edited, is passed to the adapter here.
                    da_benefitlist.Update(dsBenefitList.Tables("BenefitList"))
                    gp_ShowConfirmMessage("Update Successful", True)
                    vsTmpName = Me.txtbenefitname.Text
                    fp_FillDataSet()
                    CType(TB.Tools.Item("kSearch"), TextBoxTool).Text = vsTmpName
                    fp_FindRow()
                    Return 1
                ElseIf dsBenefitList.HasChanges(DataRowState.Modified) Then
                    ' Only rows whose current version is modified are passed to the adapter, so
                    ' its update command alone runs.
                    da_benefitlist.Update(dsBenefitList.Tables("BenefitList").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
                    gp_ShowConfirmMessage("Update Successful", True)
                    Return 1
                Else
                    ' Reached when the pending changes are neither additions nor edits; the table
                    ' is reloaded from the database.
                    fp_FillDataSet()
                End If
            End If
            Return 1
        Catch excep As Exception
            'Error occurs only when 
            'User "inserts a duplicate value in Branch ID/Data Base
            'Changes the DB name without changing Branch ID
            If excep.GetType.FullName = "System.Data.ConstraintException" Then
                ' A ConstraintException comes from the BenefitName primary key set in
                ' fp_FillDataSet, so it means the name is already in the table.
                MessageBox.Show("Cannot Enter a Duplicate Benefit Name", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtbenefitname.Focus()
                fp_EnableDisableToolBar("D")
            ElseIf excep.GetType.FullName = "System.Data.NoNullAllowedException" Then
                ' NoNullAllowedException is raised when a column that refuses nulls is left empty
                ' on the row.
                MessageBox.Show("Benefit Name cannot be blank.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtbenefitname.Focus()
                fp_EnableDisableToolBar("D")
            Else
                MessageBox.Show(excep.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                fp_EnableDisableToolBar("D")
            End If

            ' The return value is still 0 here, which tells frmBenifitList_Closing to cancel the
            ' close.
            Exit Function
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Starts a new record: editing mode is switched on first so the grid cannot change the
    ''' position while the new row is open.
    ''' </summary>
    Public Sub cmdAddNew_Click()
        Try
            Cursor.Current = Cursors.WaitCursor

            fp_EnableDisableToolBar("D")

            ' Adds a row carrying the column defaults from fp_setDefaultValues and moves every
            ' bound editor to it.
            BenefitListCrcyMgr.AddNew()
            ' Picking "Active" by its text sets the IsInActive value of the new row to the key of
            ' that lookup row.
            cmbstatus.Text = "Active"

            txtbenefitname.Focus()
            Cursor.Current = Cursors.WaitCursor

        Catch excep As Exception
            MessageBox.Show(excep.Message)
        End Try

    End Sub

    ''' <summary>
    ''' "D" locks the grid, disables kNew and kDelete and enables kCancel for editing; "E" reverses
    ''' each of these. Any other value changes no tool but still runs the resort below. Returns 1,
    ''' or 0 after an error.
    ''' </summary>
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer
        Try
            If sAction = "D" Then


                TB.Tools.Item("kDelete").SharedProps.Enabled = False

                TB.Tools.Item("kCancel").SharedProps.Enabled = True
                TB.Tools.Item("kNew").SharedProps.Enabled = False
                grdbenifitlst.Enabled = False

            ElseIf sAction = "E" Then

                TB.Tools.Item("kDelete").SharedProps.Enabled = True
                TB.Tools.Item("kCancel").SharedProps.Enabled = False
                TB.Tools.Item("kNew").SharedProps.Enabled = True
                grdbenifitlst.Enabled = True
            End If
            ' The last grid row, where a newly added row sits, is moved back to its sorted
            ' position; with a single row there is nothing to resort.
            If dsBenefitList.Tables("Benefitlist").Rows.Count > 1 Then
                grdbenifitlst.GetRow(ChildRow.Last).RefreshSortPosition()
                If Not grdbenifitlst.ActiveRow Is Nothing Then
                    grdbenifitlst.ActiveRow.Selected = True
                End If
            End If
            Return 1
        Catch excep As Exception
            MessageBox.Show(excep.Message)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Builds the in-memory lookup tables behind the drop-downs. Each holds a key column, which the
    ''' bound record stores, and a Val column, which is shown; for example a PeriodUnits value of 2
    ''' appears as "Week".
    ''' </summary>
    Private Sub fp_FillCombos()
        Dim i, j, k, l As DataRow

        Dim dtIsInActive As New DataTable
        Dim dtPeriodUnits As DataTable
        Dim dtEarnUnits As DataTable
        Dim dtBenefitType As DataTable

        ' Columns added without a type hold strings, so the keys below are stored as text such as
        ' "0" and "1".
        dtIsInActive.Columns.Add("IsInActive")
        dtIsInActive.Columns.Add("Val")

        j = dtIsInActive.NewRow()
        j.Item("IsInActive") = 0
        j.Item("Val") = "Active"
        dtIsInActive.Rows.Add(j)

        j = dtIsInActive.NewRow()
        j.Item("IsInActive") = 1
        j.Item("Val") = "Inactive"
        dtIsInActive.Rows.Add(j)

        ' Clearing DataSource first makes the drop-down drop its old rows before the new table is
        ' attached.
        cmbstatus.DataSource = Nothing
        cmbstatus.DataSource = dtIsInActive

        ' Set parameter for Period Combo.
        dtPeriodUnits = New DataTable
        dtEarnUnits = New DataTable
        dtPeriodUnits.Columns.Add("PeriodUnits")
        dtPeriodUnits.Columns.Add("Val")
        dtEarnUnits.Columns.Add("EarnUnits")
        dtEarnUnits.Columns.Add("Val")

        ' Period and earn units use the same keys 0 to 4 for Hour through Year, so the two
        ' drop-downs line up.
        i = dtPeriodUnits.NewRow()
        i.Item("PeriodUnits") = 0
        i.Item("Val") = "Hour"
        dtPeriodUnits.Rows.Add(i)

        i = dtPeriodUnits.NewRow()
        i.Item("PeriodUnits") = 1
        i.Item("Val") = "Day"
        dtPeriodUnits.Rows.Add(i)

        i = dtPeriodUnits.NewRow()
        i.Item("PeriodUnits") = 2
        i.Item("Val") = "Week"
        dtPeriodUnits.Rows.Add(i)

        i = dtPeriodUnits.NewRow()
        i.Item("PeriodUnits") = 3
        i.Item("Val") = "Month"
        dtPeriodUnits.Rows.Add(i)

        i = dtPeriodUnits.NewRow()
        i.Item("PeriodUnits") = 4
        i.Item("Val") = "Year"
        dtPeriodUnits.Rows.Add(i)

        cmbPeriodUnits.DataSource = Nothing
        cmbPeriodUnits.DataSource = dtPeriodUnits


        'Set parameter for Earned Units combo
        l = dtEarnUnits.NewRow()
        l.Item("EarnUnits") = 0
        l.Item("Val") = "Hour"
        dtEarnUnits.Rows.Add(l)

        l = dtEarnUnits.NewRow()
        l.Item("EarnUnits") = 1
        l.Item("Val") = "Day"
        dtEarnUnits.Rows.Add(l)

        l = dtEarnUnits.NewRow()
        l.Item("EarnUnits") = 2
        l.Item("Val") = "Week"
        dtEarnUnits.Rows.Add(l)

        l = dtEarnUnits.NewRow()
        l.Item("EarnUnits") = 3
        l.Item("Val") = "Month"
        dtEarnUnits.Rows.Add(l)

        l = dtEarnUnits.NewRow()
        l.Item("EarnUnits") = 4
        l.Item("Val") = "Year"
        dtEarnUnits.Rows.Add(l)

        CmbEarnUnits.DataSource = Nothing
        CmbEarnUnits.DataSource = dtEarnUnits


        dtBenefitType = New DataTable
        dtBenefitType.Columns.Add("BenefitType")

        ' BenefitType stores the enum member name as text, which also matches the default that
        ' fp_setDefaultValues gives the column.
        k = dtBenefitType.NewRow()
        k.Item("BenefitType") = BenefitType.VAC.ToString
        dtBenefitType.Rows.Add(k)

        k = dtBenefitType.NewRow()
        k.Item("BenefitType") = BenefitType.SICK.ToString
        dtBenefitType.Rows.Add(k)

        k = dtBenefitType.NewRow()
        k.Item("BenefitType") = BenefitType.OTHER.ToString
        dtBenefitType.Rows.Add(k)

        cmbBenefitType.DataSource = Nothing
        cmbBenefitType.DataSource = dtBenefitType
    End Sub

       ''' <summary>
       ''' Sends each tool key to its action; kSearch and kGo both run the search.
       ''' </summary>
       Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) _
    Handles TB.ToolClick

        '******************************
        'Handles clicks on all toolbar buttons in Benefit List screen.
        '******************************

        Select Case e.Tool.Key

            Case "kHelp"
                Call BQHRHelp(Me)

            Case "kPrint"

            ' Saves without asking; the return value is not needed here.
            Case "kSave"
                fp_update(False)

            Case "kDelete"
                cmdDelete_Click()

            Case "kNew"
                cmdAddNew_Click()

            Case "kClose"
                cmdClose_Click()

            Case "kSearch"
                txtIDSearch_Validating()

            Case "kAutofit"
                chkAutoFitColumns_CheckedChanged()

            ' Returning to browsing mode before CancelCurrentEdit unlocks the grid; cancelling a
            ' row begun by AddNew removes it, while cancelling an existing row restores its last
            ' committed values.
            Case "kCancel"
                fp_EnableDisableToolBar("E")
                BenefitListCrcyMgr.CancelCurrentEdit()

            Case "kGo"
                txtIDSearch_Validating()

            Case "KCompanyBenefitsListRpt"
                Call fp_openReport("KCompanyBenefitsListRpt")

            Case "KCompanyBenefitsList(Detail)Rpt"
                Call fp_openReport("KCompanyBenefitsList(Detail)Rpt")

        End Select
    End Sub
    ''' <summary>
    ''' Blocks deletion of the built-in SICK and VAC benefits; the name is compared without regard
    ''' to case, so "sick" is refused as well.
    ''' </summary>
    Private Sub grdbenifitlst_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles grdbenifitlst.BeforeRowsDeleted


        ' Only the first row is checked, which covers every case while the grid allows a single
        ' selected row.
        If e.Rows.Item(0).Cells("BenefitName").Value.ToString.ToUpper = mdlBQHRConstants.BenefitType.SICK.ToString.ToUpper Or e.Rows.Item(0).Cells("BenefitName").Value.ToString.ToUpper = mdlBQHRConstants.BenefitType.VAC.ToString.ToUpper Then
            e.Cancel = True
            MessageBox.Show("Benefit name :" & e.Rows.Item(0).Cells("BenefitName").Value.ToString & " is required.", "VelroVio HR", MessageBoxButtons.OK)

        End If
    End Sub
    ''' <summary>
    ''' Shows only BenefitName in the grid; IsInActive gets a caption and a checkbox style but stays
    ''' hidden, like every other column.
    ''' </summary>
    Private Sub grdbenifitlst_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdbenifitlst.InitializeLayout
        Dim iCtr As Integer

        With e.Layout.Bands(0)
            .Columns.Item("BenefitName").Header.Caption = "Benefit Name"
            .Columns.Item("BenefitName").Header.VisiblePosition = 0
            .Columns.Item("BenefitName").Width = 70
            .Columns.Item("BenefitName").Header.ToolTipText = "Name of the company benefit"

            .Columns.Item("IsInActive").Header.Caption = "Inactive"
            .Columns.Item("IsInActive").Header.VisiblePosition = 1
            .Columns.Item("IsInActive").Style = ColumnStyle.CheckBox
            .Columns.Item("IsInActive").Header.Appearance.TextHAlign = HAlign.Center
            .Columns.Item("IsInActive").Header.ToolTipText = "Status of the company benefit"
            .Columns.Item("IsInActive").Hidden = True

            ' Hides every column except the two named, so columns from the database with other
            ' names are hidden as well.
            For iCtr = 0 To .Columns.Count - 1
                If Not (.Columns.Item(iCtr).Key = "BenefitName" Or .Columns.Item(iCtr).Key = "IsInActive") Then
                    .Columns.Item(iCtr).Hidden = True
                End If
            Next
        End With

        ' Single-row selection is what grdbenifitlst_BeforeRowsDeleted relies on when it checks
        ' only the first row.
        With grdbenifitlst.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = DefaultableBoolean.False
            ' Rows cannot be edited in the grid; changes go through the bound editors and
            ' fp_update.
            .AllowUpdate = DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = DefaultableBoolean.False
            .TipStyleScroll = TipStyle.Hide
        End With
        '-------------------------------
        'Set general layout appearance
        'of grid
        '-------------------------------
        Call gp_SetColorScheme(sender, True, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitLists.ToString, grdbenifitlst)
    End Sub
    ''' <summary>
    ''' Reloads the table in place: Clear keeps the table and its bindings, so controls bound in
    ''' InitializeBinding keep working after each refill.
    ''' </summary>
    Private Sub fp_FillDataSet()

        Try
            If dsBenefitList.Tables.Count > 0 Then dsBenefitList.Clear()
            da_benefitlist.Fill(dsBenefitList, "BenefitList")
            ' BenefitName is set as the primary key on every fill, so a duplicate name raises
            ' ConstraintException as soon as it is committed.
            Dim PK(1) As DataColumn
            PK(0) = dsBenefitList.Tables("BenefitList").Columns("BenefitName")
            dsBenefitList.Tables("BenefitList").PrimaryKey = PK
            ' Defaults are set again after each fill so rows from cmdAddNew start with zero
            ' periods and rates and BenefitType OTHER.
            fp_setDefaultValues()
        Catch excep As Exception
            MessageBox.Show(excep.Message)
        End Try
    End Sub
    Private Sub fp_setDefaultValues()
        Me.dsBenefitList.Tables("BenefitList").Columns("PeriodUnits").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("EarnUnits").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("Period1").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("EarnRate1").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("Period2").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("EarnRate2").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("Period3").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("EarnRate3").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("Period4").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("EarnRate4").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("Period5").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("EarnRate5").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("Period6").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("EarnRate6").DefaultValue = 0
        Me.dsBenefitList.Tables("BenefitList").Columns("BenefitType").DefaultValue = BenefitType.OTHER.ToString
    End Sub
    ''' <summary>
    ''' Points the insert, delete, select and update commands at myConn; must run before
    ''' fp_FillDataSet.
    ''' </summary>
    Private Sub fp_InitilizeConnVar()
        'Initializing all the data adapters 
        'And command objects to the current database
        Try
            ins_benflist.Connection = myConn
            del_benflist.Connection = myConn
            sel_benflist.Connection = myConn
            upd_benflist.Connection = myConn
        Catch excep As Exception
            MessageBox.Show(excep.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Closing asks whether to save pending changes; Cancel or a failed save returns 0 and keeps
    ''' the form open.
    ''' </summary>
    Private Sub frmBenifitList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If fp_update(True) = 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub cmbperiodunit_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        e.Layout.Bands(0).ColHeadersVisible = False
        Call gp_SetGridlayout(e)

    End Sub

    Private Sub cmbearnunits_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        e.Layout.Bands(0).ColHeadersVisible = False
        Call gp_SetGridlayout(e)
    End Sub
    ''' <summary>
    ''' Either units drop-down changing its row rebuilds the captions that show the units.
    ''' </summary>
    Private Sub CmbEarnUnits_RowSelected1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CmbEarnUnits.RowSelected
        fp_UpdateLabels()
    End Sub
    Private Sub cmbPeriodUnits_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles cmbPeriodUnits.RowSelected
        fp_UpdateLabels()
    End Sub
    ''' <summary>
    ''' Builds the unit captions from the shown texts; with Week as period unit and Day as earn unit
    ''' the period captions read "Weeks" and the rate captions "Days/Week".
    ''' </summary>
    Private Sub fp_UpdateLabels()
        lblperiod1.Text = cmbPeriodUnits.Text & "s"
        lblperiod2.Text = cmbPeriodUnits.Text & "s"
        lblperiod3.Text = cmbPeriodUnits.Text & "s"
        lblperiod4.Text = cmbPeriodUnits.Text & "s"
        lblperiod5.Text = cmbPeriodUnits.Text & "s"
        lblperiod6.Text = cmbPeriodUnits.Text & "s"

        lblearnunits1.Text = CmbEarnUnits.Text & "s/" & cmbPeriodUnits.Text
        lblearnunits2.Text = CmbEarnUnits.Text & "s/" & cmbPeriodUnits.Text
        lblearnunits3.Text = CmbEarnUnits.Text & "s/" & cmbPeriodUnits.Text
        lblearnunits4.Text = CmbEarnUnits.Text & "s/" & cmbPeriodUnits.Text
        lblearnunits5.Text = CmbEarnUnits.Text & "s/" & cmbPeriodUnits.Text
        lblearnunits6.Text = CmbEarnUnits.Text & "s/" & cmbPeriodUnits.Text

    End Sub

    ''' <summary>
    ''' Shows the Val text and stores the EarnUnits key, hiding the key column so only the unit
    ''' names appear.
    ''' </summary>
    Private Sub CmbEarnUnits_InitializeLayout1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CmbEarnUnits.InitializeLayout
        CmbEarnUnits.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = False
        CmbEarnUnits.DisplayMember = "val"
        CmbEarnUnits.ValueMember = "EarnUnits"
        Call gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        CmbEarnUnits.DisplayLayout.Bands(0).Columns.Item("EarnUnits").Hidden = True
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitLists.ToString, CmbEarnUnits)
    End Sub

    Private Sub cmbPeriodUnits_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbPeriodUnits.InitializeLayout
        cmbPeriodUnits.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = False
        Call gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        cmbPeriodUnits.DisplayMember = "val"
        cmbPeriodUnits.ValueMember = "PeriodUnits"
        cmbPeriodUnits.DisplayLayout.Bands(0).Columns.Item("PeriodUnits").Hidden = True
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitLists.ToString, cmbPeriodUnits)
    End Sub

    Private Sub CmbEarnUnits_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEarnUnits.KeyDown
        Call gp_ddkeyup(e, sender, True)
    End Sub

    Private Sub cmbPeriodUnits_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPeriodUnits.KeyDown
        Call gp_ddkeyup(e, sender, True)
    End Sub

    ''' <summary>
    ''' Same arrangement for the status drop-down: Val is shown and IsInActive is stored, which lets
    ''' cmdAddNew pick "Active" by text.
    ''' </summary>
    Private Sub cmbstatus_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbstatus.InitializeLayout
        cmbstatus.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = False
        Call gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        cmbstatus.DisplayLayout.Bands(0).Columns.Item("IsInActive").Hidden = True
        cmbstatus.ValueMember = "IsInActive"
        cmbstatus.DisplayMember = "Val"
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitLists.ToString, cmbstatus)
    End Sub

    ''' <summary>
    ''' Writes back the settings read in fp_GetReg, including the grid layout and tool positions,
    ''' then releases myReg.
    ''' </summary>
    Private Sub frmBenifitList_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        'Save the settings in the XML file
        myReg.SetReg()
        myReg.SetGridSettings(grdbenifitlst)
        myReg.SaveTBPosition(TB)
        myReg = Nothing
    End Sub
    ''' <summary>
    ''' Keeps the search box showing the active row's name; a row with a blank name leaves the box
    ''' as it was.
    ''' </summary>
    Private Sub grdbenifitlst_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdbenifitlst.AfterRowActivate
        If grdbenifitlst.ActiveRow.Cells("BenefitName").Text.Trim <> "" Then CType(TB.Tools.Item("kSearch"), TextBoxTool).Text = grdbenifitlst.ActiveRow.Cells("BenefitName").Text & ""
    End Sub

    ''' <summary>
    ''' Any data error from System.Data raised while the grid commits a value is shown as a
    ''' duplicate name, and the grid's own error display is cancelled.
    ''' </summary>
    Private Sub grdbenifitlst_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdbenifitlst.Error
        If e.DataErrorInfo.Exception.Source = "System.Data" Then
            Dim vsTmp As String
            vsTmp = "Benefit name cannot contain duplicate value."
            MessageBox.Show(vsTmp, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' sender is reached late-bound, which Option Strict Off allows; this drop-down has a single
    ''' column, so that column is both shown and stored.
    ''' </summary>
    Private Sub cmbBenefitType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbBenefitType.InitializeLayout
        sender.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = False
        Call gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitLists.ToString, cmbBenefitType)
    End Sub
End Class
