' Lets the user list, add, edit and delete journal status records in a grid bound to the one
' "JournalStatus" table of a DataSet, which da_JournalStatus fills from and writes back to over
' the connection given through setConnection. Load points the four commands at that connection,
' fills the table, makes StatusName its primary key and restores grid and TB layout through
' clsBQHRRegistry; Closed saves that layout back through the same object. Tool clicks route to
' cmdnew_click, cmdupdate_Click and cmdDelete_Click, which share the DataSet, the CurrencyManager
' and the fb_delete flag with the adapter's RowUpdating handler. Closing runs cmdupdate_Click with
' a prompt and keeps the form open only when it returns 0.
Option Strict Off
Option Explicit On

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid

Public Class frmJournalStatus
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The one table in this DataSet is shared by the grid, the CurrencyManager and
    ''' da_JournalStatus, so a change made through any of them is seen by the others.
    ''' </summary>
    Dim WithEvents ds_journalstatus As New DataSet
    ''' <summary>
    ''' Taken from BindingContext in Load, so it is Nothing until then. Code elsewhere uses it to
    ''' commit or cancel the current row edit and to add a blank row when the table loads empty.
    ''' </summary>
    Dim JournalStatusCrcyMgr As CurrencyManager
    Dim myReg As clsBQHRRegistry
    ''' <summary>
    ''' Set True by the kDelete tool. While it is True, da_JournalStatus_RowUpdating skips its
    ''' blank-name check.
    ''' </summary>
    Dim fb_delete As Boolean = False
    ''' <summary>
    ''' Closed passes this form name to frmMain after this form closes, but only when it is
    ''' non-empty, and then clears it.
    ''' </summary>
    Private _frmShowThisForm As String
    Private Shared m_vb6FormDefInstance As frmJournalStatus
    ''' <summary>
    ''' True only while DefInstance is constructing a new form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Dim myConn As New OleDb.OleDbConnection
    Private Shared fbAllowRead As Boolean = True

    ''' <summary>
    ''' Reading this returns one shared form. A new one is built when none exists or the last one
    ''' was disposed by closing. Otherwise the existing form is brought to the front and activated,
    ''' so every read also focuses a live form. The setter replaces the cached form directly.
    ''' </summary>
    Public Shared Property DefInstance() As frmJournalStatus
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmJournalStatus
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
                m_vb6FormDefInstance.Activate()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmJournalStatus)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' A closed connection is opened before it is stored, so the Fill in Load and later updates run
    ''' on an open connection. An open one is stored as it is. Load uses whatever is stored here, so
    ''' this is set before the form loads.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property

    Public WriteOnly Property _showThisForm() As String
        Set(ByVal Value As String)
            _frmShowThisForm = Value
        End Set
    End Property


    ''' <summary>
    ''' Called from Load after the grid is bound, so the stored grid settings apply to real columns.
    ''' The same myReg object is used again in Closed to save the settings.
    ''' </summary>
    Private Sub fp_GetReg()

        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()

        myReg.RetrieveGridSettings(grdJournalStatus)
        myReg.GetTBPosition(TB)

    End Sub

    ''' <summary>
    ''' "D" is the editing state: delete and new are off and cancel is on. "E" is the reverse. Any
    ''' other value changes nothing. Errors are shown, not thrown.
    ''' </summary>
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer

        Try
            If sAction = "D" Then
                TB.Tools("kDelete").SharedProps.Enabled = False
                TB.Tools("kCancel").SharedProps.Enabled = True
                TB.Tools("kNew").SharedProps.Enabled = False
                grdJournalStatus.Enabled = True
            ElseIf sAction = "E" Then
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                TB.Tools("kNew").SharedProps.Enabled = True
                grdJournalStatus.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Asks band 0 for a new row. When one is returned, the grid is cleared of selection and left
    ''' on a new active row with StatusName in edit mode, and the tools switch to the editing state.
    ''' </summary>
    Private Sub cmdnew_click()
        Dim ActiveRow As UltraGridRow

        Try
            ActiveRow = grdJournalStatus.ActiveRow
            ActiveRow = grdJournalStatus.DisplayLayout.Bands(0).AddNew


            If (Not (ActiveRow Is Nothing)) Then
                grdJournalStatus.Selected.Rows.Clear()
                grdJournalStatus.GetRow(1).CancelUpdate()
                grdJournalStatus.PerformAction(UltraGridAction.ExitEditMode)
                grdJournalStatus.DisplayLayout.Bands(0).AddNew()
                grdJournalStatus.ActiveRow = grdJournalStatus.GetRow(1)
                ' StatusName is the table's primary key and may not be blank, so the cursor starts
                ' there.
                grdJournalStatus.ActiveCell = grdJournalStatus.ActiveRow.Cells("StatusName")
                grdJournalStatus.PerformAction(UltraGridAction.EnterEditMode)
                fp_EnableDisableToolBar("D")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns 1 when there is nothing to save, when the user answers No, after a successful save,
    ''' and for any unrecognised error. Returns 0 when the user cancels or StatusName is blank, and
    ''' for a null or duplicate error when no prompt is wanted. It also returns 0 when the save
    ''' itself fails, because that error is shown and the function falls to its end. Closing treats
    ''' 0 as "stay open".
    ''' </summary>
    Private Function cmdupdate_Click(Optional ByVal bPrompt As Boolean = False) As Integer
        Dim response As DialogResult
        Dim dRow As DataRow
        Dim sMessage As String

        Try

            fp_EnableDisableToolBar("E")

            Try
                ' Commits any pending binding edit on the focused control before the checks below.
                ' Any failure here is ignored so the checks still run.
                If ActiveControl.DataBindings.Count > 0 Or ds_journalstatus.Tables("JournalStatus").Rows.Count < 1 Then
                    ActiveControl.DataBindings(0).BindingManagerBase.EndCurrentEdit()
                End If
            Catch ex As Exception
            End Try

            ' This check reads the grid's active row. With no active row it throws, and the outer
            ' handler then returns 1.
            If grdJournalStatus.ActiveRow.Cells("StatusName").Value.ToString.Trim = "" Then
                sMessage = "Status Name cannot be blank, please enter a valid value."
                MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                fp_EnableDisableToolBar("D")
                Return 0
            End If


            Cursor.Current = Cursors.WaitCursor
            ' Pushes the current row's edits into the DataTable so that HasChanges sees them. A
            ' blank or repeated StatusName breaks the primary key here, and the outer Catch
            ' handles it.
            JournalStatusCrcyMgr.EndCurrentEdit()

            If ds_journalstatus.HasChanges() = True Then
                If bPrompt = True Then
                    ' The default button is Cancel. Yes falls through to the save below.
                    response = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)

                    If response = DialogResult.No Then
                        Return 1

                    ElseIf response = DialogResult.Cancel Then
                        Return 0

                    Else
                    End If

                End If
            Else
                Return 1
            End If


            Try
                ' If any row was added, added and edited rows are sent together and the table is
                ' refilled. If rows were only edited, only those are sent and no refill happens.
                ' Deleted rows are not sent on either path; cmdDelete_Click sends them.
                If ds_journalstatus.HasChanges(DataRowState.Added) = True Then

                    ' Every added row gets a LastUpdated stamp.
                    For Each dRow In ds_journalstatus.Tables("JournalStatus").Select(Nothing, Nothing, DataViewRowState.Added)

                    If ds_journalstatus.HasChanges() = True Then '' if there is change, no matter we add it before or not, if has challnge will still go on assign value
                        dRow.BeginEdit()
                        ' Stores the local time converted to UTC. For example, 10:00 local at
                        ' UTC+2 is stored as 08:00.
                        dRow("LastUpdated") = TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                        dRow.EndEdit()
                    End If
                    Next

                    ' Added and edited rows are sent here. The table is then cleared and refilled so the
                    ' new rows get the StatusID generated by the database, which Updcmd and Delcmd
                    ' use as their key.
                    da_JournalStatus.Update(ds_journalstatus.Tables("JournalStatus").Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent))
                    grdJournalStatus.Enabled = True

                    gp_ShowConfirmMessage("Update Successful", True)

                    If ds_journalstatus.Tables.Count > 0 Then
                        ds_journalstatus.Clear()
                    End If

                    da_JournalStatus.Fill(ds_journalstatus, "JournalStatus")

                ElseIf ds_journalstatus.HasChanges(DataRowState.Modified) = True Then
                    da_JournalStatus.Update(ds_journalstatus.Tables("JournalStatus").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
                    grdJournalStatus.Enabled = True

                    gp_ShowConfirmMessage("Update Successful", True)
                End If

                Return 1

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Catch ex2 As Exception
            ' The exception is matched by its type name. When called with a prompt (from Closing),
            ' these errors return 1, so the form closes without a message. Otherwise RejectChanges
            ' discards every unsaved change in the DataSet, not only the bad row, and 0 keeps the
            ' user on the form.
            If ex2.GetType().FullName = "System.Data.NoNullAllowedException" Then
                If bPrompt = True Then
                    Return 1
                Else
                    MessageBox.Show("Status Name is required", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ds_journalstatus.RejectChanges()
                    JournalStatusCrcyMgr.CancelCurrentEdit()
                    Return 0
                End If
            ElseIf ex2.GetType().FullName = "System.Data.ConstraintException" Then
                If bPrompt = True Then
                    Return 1
                Else
                    MessageBox.Show("Cannot Enter a Duplicate Status", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ds_journalstatus.RejectChanges()
                    JournalStatusCrcyMgr.CancelCurrentEdit()
                    Return 0
                End If
            End If

            ' Any other exception type ends here silently with 1.
            Return 1
        End Try


    End Function

    ''' <summary>
    ''' Needs at least one selected row. The confirmation defaults to No. The grid deletes without
    ''' its own prompt, and then the whole table is passed to Update, so any other pending adds or
    ''' edits are sent along with the deletes.
    ''' </summary>
    Private Sub cmdDelete_Click()
        Dim response As DialogResult
        Dim sMessage As String
        Dim exOleDb As OleDb.OleDbException

        If grdJournalStatus.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Try
            response = MessageBox.Show("Are you sure you want to Delete the Selected Records? ", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

            If response = DialogResult.Yes Then '' should be if response = Windows.Forms.DialogResult.Yes then, Bug_ID 1397( this form use grid so no need active row =-1)

                ' grdJournalStatus_BeforeRowsDeleted can cancel this. In that case no row is
                ' marked Deleted and the Update below is skipped.
                grdJournalStatus.DeleteSelectedRows(False)

                If ds_journalstatus.HasChanges(DataRowState.Deleted) = True Then
                    da_JournalStatus.Update(ds_journalstatus.Tables("JournalStatus"))
                    gp_ShowConfirmMessage("Data Deleted", True)
                End If
            End If
        Catch exOleDb2 As OleDb.OleDbException
            exOleDb = exOleDb2
            ' This error code is reported as a status still used by journal entries. Other
            ' errors show the database message.
            If exOleDb.ErrorCode = -2147467259 Then
                sMessage = "This record cannot be deleted as it has some related Journal."
            Else
                sMessage = exOleDb.Message
            End If
                MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                ' After a failed delete the table is reloaded from the database, so the rows
                ' marked deleted appear again.
                If ds_journalstatus.Tables("JournalStatus").Rows.Count > 0 Then
                    ds_journalstatus.Tables("JournalStatus").Clear()
                End If

                da_JournalStatus.Fill(ds_journalstatus, "JournalStatus")
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' The commands get the connection before Fill uses them. The CurrencyManager is taken for the
    ''' same table object the grid is bound to, so the two share one current row. The primary key is
    ''' set after the fill, once the columns exist.
    ''' </summary>
    Private Sub frmJournal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim column(1) As DataColumn
        Selcmd.Connection = myConn
        Delcmd.Connection = myConn
        Updcmd.Connection = myConn
        Inscmd.Connection = myConn
        da_JournalStatus.Fill(ds_journalstatus, "JournalStatus")
        JournalStatusCrcyMgr = CType(Me.BindingContext(ds_journalstatus.Tables("JournalStatus")), CurrencyManager)
        grdJournalStatus.DataSource = ds_journalstatus.Tables("JournalStatus")

        column(0) = ds_journalstatus.Tables("JournalStatus").Columns("StatusName")
        ds_journalstatus.Tables("JournalStatus").PrimaryKey = column

        fp_GetReg()


        ' On an empty table, a blank row is added and the form opens in the editing state with
        ' cancel off.
        If grdJournalStatus.Rows.Count < 1 Then
            JournalStatusCrcyMgr.AddNew()
            fp_EnableDisableToolBar("D")
            TB.Tools("kCancel").SharedProps.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Stops the user from leaving any cell while the active row's StatusName is blank, and shows
    ''' the message on each attempt.
    ''' </summary>
    Private Sub grdJournalStatus_BeforeCellDeactivate(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdJournalStatus.BeforeCellDeactivate
        Dim sMessage As String

        If grdJournalStatus.ActiveRow.Cells.Item("StatusName").Text.Trim = "" Then
            sMessage = "Status Name cannot be blank, please enter a valid value."
            MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Saves pending changes before the grid inserts a row. The return value is ignored and
    ''' e.Cancel is not set, so the insert goes ahead even when the save returns 0.
    ''' </summary>
    Private Sub grdJournalStatus_BeforeRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowInsertEventArgs) Handles grdJournalStatus.BeforeRowInsert
        cmdupdate_Click()

    End Sub

    ''' <summary>
    ''' Hides the key and timestamp columns, captions and sizes StatusName, and shows IsInActive as
    ''' a checkbox. The editable new-row template sits at the bottom.
    ''' </summary>
    Private Sub grdJournalStatus_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdJournalStatus.InitializeLayout
        Dim i As Integer

        e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill

        With e.Layout.Bands(0)


            .Columns("StatusID").Hidden = True
            .Columns("LastUpdated").Hidden = True

            .Columns("StatusName").Header.Caption = "Status Name"
            .Columns("StatusName").Header.VisiblePosition = 0
            .Columns("StatusName").Width = 200

            .Columns("StatusName").Header.ToolTipText = "Status that can be assigned to a journal entry"
            ' Limits typing in the grid to 95 characters.
            .Columns("StatusName").MaxLength = 95

            .Columns("IsInActive").Header.Caption = "Inactive"
            .Columns("IsInActive").Width = 50
            .Columns("IsInActive").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            .Columns("IsInActive").DefaultCellValue = False 'to make the Inactive Check Field Unvalued

            .Columns("IsInActive").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center ' Column alignment

            .Columns("IsInActive").Header.ToolTipText = "Active/Inactive status"

            ' Makes every column editable, the hidden ones included.
            For i = 0 To .Columns.Count - 1
                .Columns(i).CellActivation = Activation.AllowEdit
            Next

        End With

        grdJournalStatus.DisplayLayout.GroupByBox.Hidden = True

        With grdJournalStatus.DisplayLayout.Override
            .SelectTypeRow = SelectType.Default
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left

            .RowSelectors = DefaultableBoolean.True

            .AllowUpdate = DefaultableBoolean.True
            .CellClickAction = CellClickAction.Edit
            .AllowDelete = DefaultableBoolean.True
            .TipStyleScroll = TipStyle.Show
            .AllowAddNew = AllowAddNew.TemplateOnBottom

        End With

        ' The colour scheme and stored preferences are applied after the settings above, so they
        ' run last.
        gp_SetColorScheme(sender, True, False, True, True, 10, 0)

        My.Forms.frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.JounralStatus.ToString, grdJournalStatus)

    End Sub

    ''' <summary>
    ''' Dispatches each tool key. Keys not listed here do nothing.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key

            Case "kNew"
                cmdnew_click()
            Case "kSave"
                ' Leaving edit mode first commits the value being typed into the grid row, so the
                ' save sees it.
                If grdJournalStatus.ActiveCell IsNot Nothing Then
                    grdJournalStatus.PerformAction(UltraGridAction.ExitEditMode)
                End If
                cmdupdate_Click()
            Case "kClose"
                Me.Close()
            Case "kDelete"
                fb_delete = True

                cmdDelete_Click()
            Case "kCancel"
                fp_EnableDisableToolBar("E")
                ' The tools are reset before the current row edit is cancelled.
                JournalStatusCrcyMgr.CancelCurrentEdit()
            Case "kHelp"
                BQHRHelp(Me)

            Case "kJournalStatusListRpt"
                Dim sFilter() As String = New String(0) {}

                Dim sFilterColumns() As String = New String(0) {}
                Dim sReportLocation As String

                ' Sets the global gs_ReportDir to the same report path that is passed to
                ' gp_PrintReport.
                gs_ReportDir = Application.StartupPath & "\Reports\Journal Status List.rpt"

                sReportLocation = Application.StartupPath & "\Reports\Journal Status List.rpt"

                gp_PrintReport("PV", sReportLocation, "", 0, sFilter, sFilterColumns, "", False, "")



        End Select
    End Sub


    ''' <summary>
    ''' Leaves edit mode so a half-typed value counts as a change, then offers to save. Only a
    ''' return of 0 cancels the close. Exceptions are swallowed, so the close goes ahead.
    ''' </summary>
    Private Sub frmJournalStatus_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim Ret As Integer


        Try
            If grdJournalStatus.ActiveCell IsNot Nothing Then
                grdJournalStatus.PerformAction(UltraGridAction.ExitEditMode)
            End If
            Ret = cmdupdate_Click(True)

            If Ret = 0 Then 'Cancel
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Layout save errors are ignored so that the follow-on form named in _frmShowThisForm still
    ''' opens.
    ''' </summary>
    Private Sub frmJournalStatus_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        Try
            myReg.SetReg()
            myReg.SetGridSettings(grdJournalStatus)
            myReg.SaveTBPosition(TB)
            myReg = Nothing

        Catch ex As Exception
        End Try

        If _frmShowThisForm <> "" Then
            frmMain.DefInstance.fp_openForms(_frmShowThisForm)
            _frmShowThisForm = ""
        End If

    End Sub
    ''' <summary>
    ''' Runs for each row the adapter sends. A row with a blank or null StatusName is skipped, so it
    ''' is not written and stays pending, and the grid's current edit is cancelled.
    ''' </summary>
    Private Sub da_JournalStatus_RowUpdating(ByVal sender As System.Object, ByVal e As System.Data.OleDb.OleDbRowUpdatingEventArgs) Handles da_JournalStatus.RowUpdating

        If fb_delete <> True Then
            If e.Row.Item("StatusName").ToString.Trim = "" Or e.Row.Item("StatusName") Is System.DBNull.Value Then
                MessageBox.Show("Status Name cannot be Null", "VelroVio HR", MessageBoxButtons.OK)

                e.Status = UpdateStatus.SkipCurrentRow
                JournalStatusCrcyMgr.CancelCurrentEdit()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Cancelling stops the grid from showing its own error message. Errors from the save paths are
    ''' reported by cmdupdate_Click instead.
    ''' </summary>
    Private Sub grdJournalStatus_Error(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdJournalStatus.Error
        e.Cancel = True
    End Sub
    Private Sub da_JournalStatus_FillError(ByVal sender As Object, ByVal e As System.Data.FillErrorEventArgs) Handles da_JournalStatus.FillError

    End Sub

    Private Sub grdJournalStatus_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles grdJournalStatus.BeforeRowsDeleted
        ' Every row being deleted is checked. If any name is "Open" in any letter case,
        ' the whole deletion is cancelled.
        For Each delRow As UltraGridRow In e.Rows
        ' Both sides are uppercased, so "open" and "OPEN" match. The name is not trimmed, so "
        ' Open" does not match.
        If (delRow.Cells("StatusName").Value).ToString.ToUpper = "Open".ToUpper Then
            e.Cancel = True
            MessageBox.Show("Status name :" & (delRow.Cells("StatusName").Value).ToString & " is required.", "VelroVio HR", MessageBoxButtons.OK)
            Exit For
        End If
        Next
    End Sub
End Class
