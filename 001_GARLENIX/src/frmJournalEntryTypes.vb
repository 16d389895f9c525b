' Maintains the journal entry types table through an editable grid bound to a DataSet that is
' filled by a data adapter, with toolbar buttons for new, save, cancel, delete, search and close.
' On load, the commands receive the connection passed in through setConnection. The table is then
' filled, given EntryName as its primary key and bound to the grid, and the stored grid and
' toolbar layout is restored. Edits flow from the grid through the CurrencyManager into the
' DataSet, and fp_SaveChanges sends them back with the adapter. The toolbar switches between an
' editing state and a browsing state, and closing asks whether to save, can be cancelled, and then
' stores the layout.
Option Strict Off
Option Explicit On

Public Class frmJournalEntryTypes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disposed and set to Nothing at the end of fp_InitilizeForm, so it is Nothing for the rest of
    ''' the form's life.
    ''' </summary>
    Private dbcmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Holds the one JournalEntryTypes table the grid is bound to; every save, delete and reload
    ''' goes through this DataSet and da_Journalentrytypes.
    ''' </summary>
    Private dsJournalEntryTypes As New DataSet
    ''' <summary>
    ''' Tracks the current row of the bound table; EndCurrentEdit commits the grid's pending row
    ''' into the DataSet before a save, and CancelCurrentEdit discards it.
    ''' </summary>
    Private JournalentrytypesCrcyMgr As CurrencyManager
    Private fiIsAddNewMode As Short = 0
    ''' <summary>
    ''' Set only by the kClose toolbar action; when True, fp_SaveChanges skips the blank EntryName
    ''' check, so closing from the toolbar does not stop on an empty row.
    ''' </summary>
    Private fbClosing As Boolean = False
    ''' <summary>
    ''' Created in fp_GetReg during Load; the Closing handler uses it to write settings back, so
    ''' Load must have run first.
    ''' </summary>
    Private myReg As clsBQHRRegistry

    Private Shared fbAllowRead As Boolean = True

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' "D" (a new or pending row is being edited) disables Delete and New and enables Cancel; "E"
    ''' reverses all three. Any other value leaves the toolbar unchanged.
    ''' </summary>
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer
        Try
            ' ************************************************************************************************
            ' ' Description: Enable or Disable Toolbars
            ' ************************************************************************************************
            If sAction = "D" Then
                TB.Tools("kDelete").SharedProps.Enabled = False
                TB.Tools("kCancel").SharedProps.Enabled = True
                TB.Tools("kNew").SharedProps.Enabled = False

            ElseIf sAction = "E" Then
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                TB.Tools("kNew").SharedProps.Enabled = True

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Function

    Private Sub fp_InitilizeForm()
        ' ************************************************************************************************
        ' ' Description: Sets up the screen
        ' ************************************************************************************************
        Try
            ' These four commands take the connection set through setConnection, so that property
            ' must be assigned before the form loads for them to use the caller's connection.
            Ins_JournlEntryType.Connection = myConn
            Del_JournlEntryType.Connection = myConn
            Sel_JournlEntryType.Connection = myConn
            Upd_JournlEntryType.Connection = myConn

            da_Journalentrytypes.Fill(dsJournalEntryTypes, "JournalEntryTypes")

            ' Setting the DataSource raises the grid's InitializeLayout, which applies the column
            ' captions, widths and add/delete rules.
            grdjrnlentrytype.DataSource = dsJournalEntryTypes.Tables("JournalEntryTypes")

            ' The CurrencyManager is taken for the same table object the grid is bound to, so it
            ' follows the grid's current row and its uncommitted edits.
            JournalentrytypesCrcyMgr = Me.BindingContext.Item(dsJournalEntryTypes.Tables("JournalEntryTypes"))

            Dim pkc(1) As DataColumn
            ' With EntryName as the primary key, a second row with the same name raises a
            ' ConstraintException inside the DataSet before anything reaches the database.
            ' fp_SaveChanges and the grid's Error handler turn that exception into a message.
            pkc(0) = dsJournalEntryTypes.Tables("JournalEntryTypes").Columns("EntryName")
            dsJournalEntryTypes.Tables("JournalEntryTypes").PrimaryKey = pkc

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine, "Error Message from frmEmp InitializeForm ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            dbcmd.Dispose()
            dbcmd = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Loads the stored settings and applies them to the grid columns and the toolbar position; the
    ''' Closing handler writes the same three sets back.
    ''' </summary>
    Private Sub fp_GetReg()
        ' ************************************************************************************************
        ' ' Description: (Re)-Load the form according to the user's registry settings
        ' ************************************************************************************************
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.RetrieveGridSettings(grdjrnlentrytype)
        myReg.GetTBPosition(TB)

    End Sub
    Private _frmShowThisForm As String
    ''' <summary>
    ''' Name of a form to open once this one has closed, used by the FormClosed handler.
    ''' </summary>
    Public WriteOnly Property _showThisForm() As String
        Set(ByVal Value As String)
            _frmShowThisForm = Value
        End Set
    End Property
    Private Sub frmJournalEntryTypes_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only a non-empty name opens a form, and the field is cleared afterwards so the request
        ' runs once.
        If _frmShowThisForm <> "" Then
            frmMain.DefInstance.fp_openForms(_frmShowThisForm)
            _frmShowThisForm = ""
        End If
    End Sub

    ''' <summary>
    ''' fp_InitilizeForm sits outside the Try because it catches and reports its own errors.
    ''' </summary>
    Private Sub frmJournalEntryTypes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' ************************************************************************************************
        ' ' Description: Things to do when the form gets loaded - Set up data, de-serialize settings, etc
        ' ************************************************************************************************

        fp_InitilizeForm()

        Try
            ' An empty table starts the user directly on a new row, which also puts the toolbar
            ' into its "D" state.
            If grdjrnlentrytype.Rows.Count <= 0 Then
                fp_AddNew()
            End If

            gp_MakeEnterActLikeTab(grdjrnlentrytype)
            ' Runs after InitializeLayout has set the default captions and widths, so the stored
            ' settings are applied last and take precedence.
            fp_GetReg()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    Private Shared m_vb6FormDefInstance As frmJournalEntryTypes
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Keeps one shared instance. A new form is built when none exists or the last one was disposed
    ''' by closing; otherwise the live form is brought to the front and activated, so each read of
    ''' the getter also focuses it.
    ''' </summary>
    Public Shared Property DefInstance() As frmJournalEntryTypes
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' True only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmJournalEntryTypes()
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
                m_vb6FormDefInstance.Activate()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmJournalEntryTypes)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private myConn As New OleDb.OleDbConnection
    Public WriteOnly Property setConnection() As System.Data.OleDb.OleDbConnection
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            ' A closed connection is opened before it is kept, so the commands wired up in
            ' fp_InitilizeForm receive an open one. Passing Nothing fails on the State check.
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property
    Private Sub cmdClose_Click()
        ' Leaving edit mode first pushes the typed cell value into its row, so the save run by the
        ' Closing handler sees it.
        If Not grdjrnlentrytype.ActiveCell Is Nothing Then
            grdjrnlentrytype.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Starts a new row and moves the toolbar to the "D" state, which disables New and Delete until
    ''' a save or a cancel.
    ''' </summary>
    Sub fp_AddNew()
        ' ************************************************************************************************
        ' ' Description: To be called when the user clicks on "New"
        ' ************************************************************************************************
        grdjrnlentrytype.DisplayLayout.Bands(0).AddNew()


        ' AddNew has already run once. If that left an active row, the last row's pending edit is
        ' cancelled, edit mode ends, and a fresh row is added and made active with the cursor in
        ' EntryName; with no active row, AddNew is simply called again.
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        oRow = grdjrnlentrytype.ActiveRow
        If Not oRow Is Nothing Then
            grdjrnlentrytype.Selected.Rows.Clear()
            grdjrnlentrytype.GetRow(Infragistics.Win.UltraWinGrid.ChildRow.Last).CancelUpdate()
            grdjrnlentrytype.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            grdjrnlentrytype.DisplayLayout.Bands(0).AddNew()
            grdjrnlentrytype.ActiveRow = grdjrnlentrytype.GetRow(Infragistics.Win.UltraWinGrid.ChildRow.Last)
            grdjrnlentrytype.ActiveCell = grdjrnlentrytype.ActiveRow.Cells.Item("EntryName")
            grdjrnlentrytype.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

        Else
            grdjrnlentrytype.DisplayLayout.Bands(0).AddNew()

        End If

        fp_EnableDisableToolBar("D")

    End Sub

    Private Sub cmdDelete_Click()
        ' ************************************************************************************************
        ' ' Description: To be called when the user clicks on the Delete button
        ' ************************************************************************************************
        Try
            ' Deletion needs at least one selected row and a Yes to the prompt, whose default
            ' button is No.
            If grdjrnlentrytype.Selected.Rows.Count < 1 Then
                MessageBox.Show("Please select the record to delete", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If MessageBox.Show("Do you want to delete selected row(s)", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then Exit Sub

            ' False stops the grid from showing its own confirmation, since the user was already
            ' asked above. The rows become Deleted in the DataSet and are sent to the database
            ' only when that state is present.
            grdjrnlentrytype.DeleteSelectedRows(False)

            If dsJournalEntryTypes.HasChanges(DataRowState.Deleted) Then
                da_Journalentrytypes.Update(dsJournalEntryTypes.Tables("JournalEntryTypes"))
                gp_ShowConfirmMessage("Data Deleted", True)
            End If

        Catch ex As OleDb.OleDbException
            ' For this provider error code the user is told the row still has related journals.
            ' The table is then emptied and refilled from the database, so rows still marked
            ' deleted in the DataSet come back as they are stored.
            If ex.ErrorCode = -2147467259 Then
                Dim sMessage As String = "This record cannot be deleted as it has some related Journal."
                MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                If dsJournalEntryTypes.Tables("JournalEntryTypes").Rows.Count > 0 Then
                    dsJournalEntryTypes.Tables("JournalEntryTypes").Clear()
                End If
                da_Journalentrytypes.Fill(dsJournalEntryTypes, "JournalEntryTypes")
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns 1 after a completed save or a No answer. Returns 0 on Cancel, on a caught error or
    ''' on the blank-name exit, because the function value otherwise stays 0. The Closing handler
    ''' relies on 0 to keep the form open.
    ''' </summary>
    Private Function fp_SaveChanges(Optional ByVal bPrompt As Boolean = False) As Integer
        ' ************************************************************************************************
        ' ' Description: To be called whenever it is time to save changes made to the recordset to the database
        ' '              Returns an integer: 1 if save succeeded, 0 if it failed.
        ' ************************************************************************************************

        Try
            If Not fbClosing Then
                ' Unless the close came from the toolbar, a row with a blank EntryName is
                ' discarded and the function exits with 0. During a window close this keeps the
                ' form open.
                If grdjrnlentrytype.ActiveRow.Cells("EntryName").Text.Trim() = "" Then
                    MessageBox.Show("Entry Name is a required feild.", "Incomplete Entry", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    JournalentrytypesCrcyMgr.CancelCurrentEdit()

                    fp_EnableDisableToolBar("E")

                    Exit Function
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        Try
            Dim iAnswer As DialogResult

            ' Commits the current row into the DataSet so HasChanges can see it; a duplicate
            ' EntryName throws a ConstraintException here because of the primary key.
            JournalentrytypesCrcyMgr.EndCurrentEdit()

            If dsJournalEntryTypes.HasChanges Then
                ' Testing to give a "Would you like to save this row?" prompt before saving
                If bPrompt Then
                    ' Prompt with yes/no e.t.c.
                    iAnswer = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
                    ' No keeps the pending changes unsaved and returns 1, so closing continues.
                    ' Cancel returns 0, so the Closing handler keeps the form open. Yes falls
                    ' through to the save.
                    If iAnswer = Windows.Forms.DialogResult.No Then '  No (don't save)
                        bPrompt = False
                        fp_EnableDisableToolBar("E")
                        Return 1

                    ElseIf iAnswer = Windows.Forms.DialogResult.Cancel Then
                        Return 0

                    End If
                End If
            End If

            ' Added rows are checked first. After the Update, the table is cleared and refilled so
            ' the grid shows the rows as they are stored. With only modified rows, the changes are
            ' accepted without a reload. If both kinds exist, the first branch's Update sends
            ' both, because the adapter processes every changed row.
            If dsJournalEntryTypes.HasChanges(DataRowState.Added) Then

                da_Journalentrytypes.Update(dsJournalEntryTypes.Tables("JournalEntryTypes"))
                gp_ShowConfirmMessage("Update Successful", True)

                dsJournalEntryTypes.AcceptChanges()
                If dsJournalEntryTypes.Tables.Count > 0 Then
                    dsJournalEntryTypes.Clear()
                End If
                da_Journalentrytypes.Fill(dsJournalEntryTypes, "JournalEntryTypes")

            ElseIf dsJournalEntryTypes.HasChanges(DataRowState.Modified) Then
                da_Journalentrytypes.Update(dsJournalEntryTypes.Tables("JournalEntryTypes"))
                gp_ShowConfirmMessage("Update Successful", True)

                dsJournalEntryTypes.AcceptChanges()

            End If
            ' Runs on every path that reaches here, including a Yes with no changes. After
            ' AcceptChanges there is normally nothing left for it to send.
            da_Journalentrytypes.Update(dsJournalEntryTypes.Tables("JournalEntryTypes"))
            fp_EnableDisableToolBar("E")

            fp_SaveChanges = 1


        Catch ex As Exception
            ' Errors are matched by type name, and for null or duplicate key errors the current
            ' edit is discarded. Every caught error leaves the toolbar in the "D" state and
            ' returns 0.
            If ex.GetType.FullName = "System.Data.NoNullAllowedException" Then
                MessageBox.Show(" Entry type is required field", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                JournalentrytypesCrcyMgr.CancelCurrentEdit()

            ElseIf ex.GetType.FullName = "System.Data.ConstraintException" Then
                MessageBox.Show("Duplicate entries cannot be created", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                JournalentrytypesCrcyMgr.CancelCurrentEdit()

            Else
                MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            fp_EnableDisableToolBar("D")

        End Try

    End Function

    Private Sub TB_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        ' ************************************************************************************************
        ' ' Description:  To be invoked when the toolbar gets clicked
        ' ************************************************************************************************

        Select Case e.Tool.Key
            Case "kHelp"
                BQHRHelp(Me)

            Case "kPrint"

            Case "kDelete"
                Call cmdDelete_Click()

            Case "kNew"
                Call fp_AddNew()

            Case "kSave"
                ' ' Force an update on any edit from a combobox

                If Not grdjrnlentrytype.ActiveCell Is Nothing Then
                    grdjrnlentrytype.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                End If

                fp_SaveChanges()

            Case "kClose"
                ' Set before closing so the save run by the Closing handler skips the blank-name
                ' check.
                fbClosing = True
                cmdClose_Click()

            Case "kCancel"
                fp_EnableDisableToolBar("E")
                ' Discards the current row's uncommitted edit and returns the toolbar to the "E"
                ' state.
                JournalentrytypesCrcyMgr.CancelCurrentEdit()

            Case "kGo"
                ' kGo and kSearch run the same search on the kSearch text box.
                txtIDSearch_Validating()

            Case "kSearch"
                txtIDSearch_Validating()

            Case "KJournalEntryTypesListRpt"
                'Open JournalEntryTypes Listing
                fp_openReport("KJournalEntryTypesListRpt")

        End Select

    End Sub

    ''' <summary>
    ''' Reads the kAutofit state button: checked makes every column resize to fit the grid width,
    ''' unchecked leaves the widths as set.
    ''' </summary>
    Private Sub chkAutoFitColumns_CheckedChanged()
        'Run the AutoFitColumns logic to display the columns appropriate

        Dim chkIsOn As Boolean = CType(TB.Tools("kAutofit"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked
        If chkIsOn = True Then
            grdjrnlentrytype.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Else
            grdjrnlentrytype.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
        End If

    End Sub
    ''' <summary>
    ''' An empty search box does nothing. The active row is remembered and deselected, and with no
    ''' active row the search stops. When fp_FindRow finds no match, a message is shown, the
    ''' remembered row is made active and selected again, and the search box is reset to that row's
    ''' EntryName.
    ''' </summary>
    Private Sub txtIDSearch_Validating()

        Dim oldRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        If CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = "" Then
            Exit Sub
        End If

        Try
            oldRow = grdjrnlentrytype.ActiveRow

            Try
                grdjrnlentrytype.ActiveRow.Selected = False
            Catch ex As Exception
            End Try

            If oldRow Is Nothing Then
                Exit Sub
            End If
            oldRow.Selected = True


            If fp_FindRow() = False Then
                MessageBox.Show("This item doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                grdjrnlentrytype.ActiveRow = oldRow
                grdjrnlentrytype.ActiveRow.Selected = True

                If Not oldRow Is Nothing Then

                    grdjrnlentrytype.ActiveRow = oldRow
                    CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = oldRow.Cells("EntryName").Text & ""

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub
    ''' <summary>
    ''' An empty grid returns False, the default value, without searching. Otherwise gp_FindRow
    ''' matches the kSearch text against the EntryName column, and any exception it raises becomes
    ''' False.
    ''' </summary>
    Public Function fp_FindRow() As Boolean
        ' ************************************************************************************************
        ' ' Description: shared generic routine to find a record in a UltraWinGrid on a toolbar entry line
        ' ' and select it, so that you may, for example, edit it.
        ' ' Returns    : True if the row was found.
        ' ************************************************************************************************

        Try
            If grdjrnlentrytype.Rows.Count < 1 Then Exit Function
            Return gp_FindRow(grdjrnlentrytype, CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool), "EntryName", "", "", "", "")
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Cancelling keeps focus in the current cell while the active row's EntryName is blank, so the
    ''' user cannot leave a row without a name by moving between cells. This also holds when the
    ''' cell being left is in another column of that row.
    ''' </summary>
    Private Sub grdjrnlentrytype_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdjrnlentrytype.BeforeCellDeactivate
        ' ************************************************************************************************
        ' ' Description:  To be invoked before focus is moved to a different cell
        ' ************************************************************************************************

        If grdjrnlentrytype.ActiveRow.Cells("EntryName").Text.Trim() = "" Then
            Dim sMessage As String
            sMessage = "Entry Name cannot be blank, please enter a valid value."
            MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True

        End If
    End Sub


    Private Sub grdjrnlentrytype_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdjrnlentrytype.Error
        ' ************************************************************************************************
        ' ' Description:  Putting up the correct error message to the user
        ' ************************************************************************************************

        If e.DataErrorInfo.Exception IsNot Nothing Then
            ' Exceptions whose Source is System.Data, such as the DataSet's primary key or null
            ' checks, get a fixed message, and all others show their own text.
            If e.DataErrorInfo.Exception.Source = "System.Data" Then
                MessageBox.Show("Entry Type cannot be duplicates or blank", "VelroVio", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(e.DataErrorInfo.Exception.Message, "VelroVio", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

            ' Cancel stops the grid from showing its own error dialog as well.
            e.Cancel = True
        End If

    End Sub

''' <summary>
''' Runs when the DataSource is set in fp_InitilizeForm, then applies the preferences for this
''' form's grid last.
''' </summary>
Sub grdjrnlentrytype_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdjrnlentrytype.InitializeLayout
    gp_SetColorScheme(sender, True, False, True, True, 10, 0)

    ' ' Columns presentation and property settings
    With e.Layout.Override
        .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        ' New rows come from a template row at the bottom, and the grid's own deletion is off, so
        ' rows are removed only through cmdDelete_Click.
        .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        .AllowDelete = Infragistics.Win.DefaultableBoolean.False
    End With

    ' ' Band 0 effects
    With grdjrnlentrytype.DisplayLayout.Bands(0)
        ' The ID and timestamp columns stay in the table but are hidden from the user; EntryName
        ' is shown first.
        .Columns("EntryTypeID").Hidden = True
        .Columns("LastUpdate").Hidden = True

        .Columns("EntryName").Header.Caption = "Entry Type"
        .Columns("EntryName").Header.VisiblePosition = 0
        .Columns("EntryName").Width = 200
        .Columns("EntryName").Header.ToolTipText = "Journal entry types"

        .Columns("IsInactive").Header.Caption = "Inactive"
        .Columns("IsInactive").Width = 50
        .Columns("IsInactive").Header.ToolTipText = "Status of the journal entry type"
        .Columns("IsInactive").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        ' New rows added through the grid start with the check box unchecked instead of empty.
        .Columns("IsInactive").DefaultCellValue = False

        .Columns("IsInactive").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

    End With

    My.Forms.frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.JounralEntryTypes.ToString, grdjrnlentrytype)

End Sub

Private Sub grdjrnlentrytype_BeforeRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableRowEventArgs) Handles grdjrnlentrytype.BeforeRowUpdate
End Sub

''' <summary>
''' Ending edit mode first makes sure a value still being typed reaches the row before the save.
''' </summary>
Private Sub frmJournalEntryTypes_Closing(ByVal sender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    ' ************************************************************************************************
    ' ' Description: Things to do when the form is closed --  such as save registry settings, etc
    ' ************************************************************************************************

    If Not grdjrnlentrytype.ActiveCell Is Nothing Then
        grdjrnlentrytype.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
    End If

    ' fp_SaveChanges(True) asks before saving. A 0 result from Cancel, from a blank name outside a
    ' toolbar close, or from an error cancels the close and skips storing settings.
    If fp_SaveChanges(True) = 0 Then
        eventArgs.Cancel = True
        Exit Sub
    End If

    ' Settings are stored only when the close goes ahead, using the myReg created in fp_GetReg
    ' during Load.
    myReg.SetReg()
    myReg.SetGridSettings(grdjrnlentrytype)
    myReg.SaveTBPosition(TB)

End Sub

Sub grdjrnlentrytype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdjrnlentrytype.KeyDown
    ' Shared grid navigation runs first for every key.
    gp_GridNavigation(sender, e)

    ' The Delete key is routed to cmdDelete_Click because the layout turns off the grid's own row
    ' deletion. In a cell being edited it erases text.
    If e.KeyValue = 46 And Not (grdjrnlentrytype.CurrentState And Infragistics.Win.UltraWinGrid.UltraGridState.InEdit) = Infragistics.Win.UltraWinGrid.UltraGridState.InEdit Then 'DELETE
        cmdDelete_Click()
    Else
        ' Every other key is left unhandled so the grid still processes it.
        e.Handled = False
    End If

End Sub
End Class
