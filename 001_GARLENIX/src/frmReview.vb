' Maintains a list of review sections (a name plus a description) held in one DataSet table and
' saved through an OleDb data adapter. The grid is read-only and only shows and selects rows,
' while two text boxes bound to the same table edit the current row. The toolbar sends each action
' to a handler, and every save or delete ends by reloading the table and rebinding the controls.
' The connection must be supplied before Load runs. Closing the form asks whether to save pending
' changes and can cancel the close.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Public Class frmReview

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the single table "ReviewSectionList". fp_filldataset rebuilds it on every refresh, so
    ''' code must not keep references to its old table or rows.
    ''' </summary>
    Private ds_ReviewSecList As New DataSet
    Private cmd_ReviewSecList As New OleDb.OleDbCommand
    ''' <summary>
    ''' Tracks the row shown in the text boxes. AddNew, EndCurrentEdit and CancelCurrentEdit all act
    ''' on that row.
    ''' </summary>
    Private ReviewCrcyMgr As CurrencyManager
    Private myReg As clsBQHRRegistry
    ''' <summary>
    ''' Set only when the form opens on an empty table, so the automatically started first row is
    ''' marked as such.
    ''' </summary>
    Private fb_cancel As Boolean = False
    Private Shared fbAllowRead As Boolean = True
#Region " Windows Form Designer generated code "

#Region "Upgrade Support "

    Private Shared m_vb6FormDefInstance As frmReview
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Returns the one live instance. A new form is created when none exists or the previous one
    ''' was disposed; otherwise the existing form is brought to the front and activated.
    ''' </summary>
    Public Shared Property DefInstance() As frmReview

        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmReview
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
                m_vb6FormDefInstance.Activate()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmReview)
            m_vb6FormDefInstance = Value
        End Set

    End Property


#End Region
    Dim myConn As New OleDb.OleDbConnection

    ''' <summary>
    ''' Opens a closed connection before storing it. Load gives this connection to all four adapter
    ''' commands, so it must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property

#End Region
    Dim _frmShowThisForm As String

    Public WriteOnly Property _showThisForm() As String
        Set(ByVal Value As String)
            _frmShowThisForm = Value
        End Set
    End Property

    ''' <summary>
    ''' "D" puts the form in edit mode: Delete and New are disabled and the grid is locked, so the
    ''' user has to save or cancel the pending row. "E" restores browse mode. Any other value does
    ''' nothing, and the Integer result is never set.
    ''' </summary>
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer
        Try
            If sAction = "D" Then
                TB.Tools("kDelete").SharedProps.Enabled = False
                ' fb_cancel is set only when the form opens on an empty list and is cleared by "E",
                ' so this path leaves Cancel disabled until that first row is saved.
                If Not fb_cancel Then
                    TB.Tools("kCancel").SharedProps.Enabled = True
                    fb_cancel = False
                End If
                TB.Tools("kNew").SharedProps.Enabled = False
                grdReviewSecList.Enabled = False
            ElseIf sAction = "E" Then
                TB.Tools("kSearch").SharedProps.Enabled = True
                TB.Tools("kClose").SharedProps.Enabled = True
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                fb_cancel = False
                TB.Tools("kNew").SharedProps.Enabled = True
                grdReviewSecList.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Restores the saved grid layout and toolbar position, then selects the first row. On an empty
    ''' grid Rows(0) throws, and the empty Catch leaves nothing selected.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)

        myReg.GetReg()
        myReg.RetrieveGridSettings(Me.grdReviewSecList)
        myReg.GetTBPosition(Me.TB)

        Try
            grdReviewSecList.Rows(0).Selected = True
            grdReviewSecList.ActiveRow = grdReviewSecList.Rows(0)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Discards the pending edit or the row added by AddNew, moves back to the first visible row
    ''' and returns to browse mode.
    ''' </summary>
    Private Sub cmdCancel_Click()
        ReviewCrcyMgr.CancelCurrentEdit()
        grdReviewSecList.ActiveRow = grdReviewSecList.Rows.GetRowAtVisibleIndex(0)
        grdReviewSecList.ActiveRow.Selected = True
        fp_EnableDisableToolBar("E")
    End Sub

    Private Sub cmdDelete_Click()
        ' Or evaluates both tests, so the message appears both when the grid is empty and when no
        ' row is selected.
        If grdReviewSecList.Rows.Count = 0 Or grdReviewSecList.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return
        End If
        Dim msgConfirm As String
        msgConfirm = ""
        msgConfirm = msgConfirm & "Are you sure you want to Delete this Record? "
        Try

            If MessageBox.Show(msgConfirm, "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                ' False stops the grid from showing its own prompt, because the confirmation was
                ' already asked above.
                grdReviewSecList.DeleteSelectedRows(False)
                ReviewCrcyMgr.EndCurrentEdit()
                ' The adapter is called only when a deletion is pending. AcceptChanges then marks
                ' the rows as unchanged, and the table is reloaded whether the user chose Yes or
                ' No.
                If ds_ReviewSecList.HasChanges(DataRowState.Deleted) Then
                    da_ReviewSectionList.Update(ds_ReviewSecList.Tables("ReviewSectionList"))
                    gp_ShowConfirmMessage("Data deleted successfully", True)
                End If
                ds_ReviewSecList.AcceptChanges()
            End If
            fp_filldataset()
        Catch dberr As OleDb.OleDbException
            ' Only this error code gets the related-details message; other OleDb errors show
            ' their own message. Both refill the grid.
            If dberr.ErrorCode = -2147467259 Then
                Dim strDBError As String
                strDBError = "This record cannot be deleted as it has some related Review details."

                MessageBox.Show(strDBError, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fp_filldataset()
            Else
                MessageBox.Show(dberr.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fp_filldataset()
            End If
        Finally

        End Try

    End Sub

    Public Function fp_FindRow() As Boolean
        'gets total row count and weeds out return only necess row for find
        Try
            ' Exit Function leaves the default result False, so an empty grid gives the caller's
            ' "not listed" message.
            If grdReviewSecList.Rows.Count < 1 Then Exit Function

            fp_FindRow = gp_FindRow(grdReviewSecList, CType(TB.Tools("kSearch"), TextBoxTool), "SectionName", "SectionDetailedDesc", "", "", "")
        Catch ex As Exception
            fp_FindRow = False
        End Try
    End Function

    ''' <summary>
    ''' An empty search box does nothing. Otherwise the current row is remembered first, so that a
    ''' failed search can put the selection back on it and write its SectionName into the search
    ''' box.
    ''' </summary>
    Private Sub txtIDSearch_Validating()
        If CType(TB.Tools("kSearch"), TextBoxTool).Text = "" Then Exit Sub

        Try
            Dim bm As UltraGridRow
            bm = grdReviewSecList.ActiveRow
            If bm Is Nothing Then Exit Sub
            grdReviewSecList.Selected.Rows.Clear()
            bm.Selected = True
            ' find row will move active row #
            If Not fp_FindRow() Then
                MessageBox.Show("This Section Name does not appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                grdReviewSecList.ActiveRow = bm
                grdReviewSecList.ActiveRow.Selected = True
                If Not bm Is Nothing Then
                    grdReviewSecList.ActiveRow = bm
                    CType(TB.Tools("kSearch"), TextBoxTool).Text = bm.Cells("SectionName").Text & ""
                End If
                grdReviewSecList.ActiveRow.Selected = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "(" & ex.StackTrace & ")" & vbCrLf, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Rebinding is needed after every refill, because the refill creates a new table object.
    ''' </summary>
    Private Sub fp_bindings()
        Try
            grdReviewSecList.DataSource = ds_ReviewSecList.Tables("ReviewSectionList")
            ' When this runs again after a refill, the text boxes are still bound to the old
            ' table. Adding a second Text binding throws, and the Catch below then clears both
            ' boxes and binds them to the new table.
            txtSecName.DataBindings.Add("Text", ds_ReviewSecList.Tables("ReviewSectionList"), "SectionName")
            txtSecDesc.DataBindings.Add("Text", ds_ReviewSecList.Tables("ReviewSectionList"), "SectionDetailedDesc")
            ' The currency manager is taken for the same table object the text boxes use, so its
            ' position and edits match what those boxes show.
            ReviewCrcyMgr = CType(Me.BindingContext(ds_ReviewSecList.Tables("ReviewSectionList")), CurrencyManager)
        Catch ex As Exception
            txtSecName.DataBindings.Clear()
            txtSecDesc.DataBindings.Clear()
            txtSecName.DataBindings.Add("Text", ds_ReviewSecList.Tables("ReviewSectionList"), "SectionName")
            txtSecDesc.DataBindings.Add("Text", ds_ReviewSecList.Tables("ReviewSectionList"), "SectionDetailedDesc")
            grdReviewSecList.DataSource = ds_ReviewSecList.Tables("ReviewSectionList")
            ReviewCrcyMgr = CType(Me.BindingContext(ds_ReviewSecList.Tables("ReviewSectionList")), CurrencyManager)
        End Try
    End Sub


    ''' <summary>
    ''' AddNew appends a blank row that the text boxes display. Edit mode then blocks the grid until
    ''' the row is saved or cancelled.
    ''' </summary>
    Private Sub cmdNew_Click()
        txtSecName.Focus()
        ReviewCrcyMgr.AddNew()
        Me.fp_EnableDisableToolBar("D")
    End Sub


    Private Sub cmdClose_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns 0 only when the user picks Cancel in the prompt or when an exception is caught,
    ''' because the Catch sets no result. The Closing handler uses 0 to keep the form open. Every
    ''' other path returns 1.
    ''' </summary>
    Private Function cmdUpdate_Click(Optional ByVal bPrompt As Boolean = False) As Integer
        'Update/Save is by sec type

        Try
            Dim ds_drSectionList As DataRow

            ' A blank name stays in edit mode but returns 1, so a close that reaches this check is
            ' not cancelled.
            If txtSecName.Text.Trim = "" Then
                MessageBox.Show("Section Name cannot be blank", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtSecName.Focus()
                fp_EnableDisableToolBar("D")
                Return 1
            End If

            ' Committing the edit checks the SectionName primary key. For example, a new row named
            ' like an existing one raises ConstraintException here, and the Catch shows the
            ' duplicate message.
            ReviewCrcyMgr.EndCurrentEdit()
            ' Reads the row at the currency position in table order. Only this row gets the
            ' LastUpdated stamp.
            ds_drSectionList = ds_ReviewSecList.Tables("ReviewSectionList").Rows(ReviewCrcyMgr.Position)
            If ds_ReviewSecList.HasChanges Then
                If bPrompt Then
                    Dim response As DialogResult = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
                    If response = DialogResult.No Then
                        Return 1
                    ElseIf response = DialogResult.Cancel Then
                        Return 0
                    End If
                End If
                ds_drSectionList.BeginEdit()
                ' Stores the current local time converted to UTC.
                ds_drSectionList("LastUpdated") = (TimeZone.CurrentTimeZone.ToUniversalTime(Now))
                ds_drSectionList.EndEdit()

            End If

            ' Added rows are sent first, then modified rows.
            If ds_ReviewSecList.HasChanges(DataRowState.Added) Then
                ' Select with DataViewRowState.Added returns only the new rows, so this Update
                ' call sends inserts only. The next call sends only the modified rows.
                da_ReviewSectionList.Update(ds_ReviewSecList.Tables("ReviewSectionList").Select(Nothing, Nothing, DataViewRowState.Added))
                gp_ShowConfirmMessage("Update Successful", True)
            End If
            If ds_ReviewSecList.HasChanges(DataRowState.Modified) Then
                da_ReviewSectionList.Update(ds_ReviewSecList.Tables("ReviewSectionList").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
                gp_ShowConfirmMessage("Update Successful", True)
            End If


            fp_EnableDisableToolBar("E")
            ' Reloading picks up what the database now holds for the saved rows and rebinds the
            ' controls.
            fp_filldataset()

            Return 1
        Catch ex As System.Exception
            ' The type is compared by its full name string, so only an exact ConstraintException
            ' gets the duplicate message, the focus back on the name box and edit mode.
            If ex.GetType.FullName = "System.Data.ConstraintException" Then
                MessageBox.Show("Cannot Enter a Duplicate Section name", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtSecName.Focus()
                fp_EnableDisableToolBar("D")
            Else
                MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Finally

        End Try
    End Function

    Private Sub frmReview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' All four adapter commands share the connection passed in through setConnection.
            SelCmd.Connection = myConn
            DelCmd.Connection = myConn
            UpdCmd.Connection = myConn
            InsCmd.Connection = myConn

            fp_filldataset()

            ' An empty table starts a new row straight away and records that fact in fb_cancel.
            If ds_ReviewSecList.Tables("ReviewSectionList").Rows.Count < 1 Then
                txtSecName.Focus()
                ReviewCrcyMgr.AddNew()
                fb_cancel = True
                fp_EnableDisableToolBar("D")
            End If
            gp_MakeEnterActLikeTab(grdReviewSecList)
            fp_GetReg()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub fp_filldataset()
        ' Clearing the tables makes Fill build a new table rather than merging into the old rows,
        ' so deleted or reverted rows do not linger.
        If ds_ReviewSecList.Tables.Count > 0 Then
            ds_ReviewSecList.Tables.Clear()
        End If
        da_ReviewSectionList.Fill(ds_ReviewSecList, "ReviewSectionList")
        ' Sets SectionName as the table's primary key, so duplicate names are caught locally when
        ' an edit is committed.
        Dim keys(1) As DataColumn
        keys(0) = ds_ReviewSecList.Tables("ReviewSectionList").Columns("SectionName")
        ds_ReviewSecList.Tables("ReviewSectionList").PrimaryKey = keys
        fp_bindings()
    End Sub


    Private Sub TB_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kHelp"
                Call BQHRHelp(Me)
            Case "kSave"
                ' The save result is ignored here; only the Closing handler uses it.
                cmdUpdate_Click()
            Case "kDelete"
                Call cmdDelete_Click()
            Case "kNew"
                Call cmdNew_Click()
            Case "kClose"
                cmdClose_Click()
            ' The search box tool and the Go button run the same search.
            Case "kSearch"
                Call txtIDSearch_Validating()
            Case "kAutofit"
                Call chkAutoFitColumns_CheckedChanged()
            Case "kCancel"
                Call cmdCancel_Click()
            Case "kGo"
                Call txtIDSearch_Validating()
            ' Print has no action of its own.
            Case "kPrint"
            Case "KReviewListRpt"
                fp_openReport("KReviewListRpt")
        End Select
    End Sub
    ''' <summary>
    ''' Reads the toggle's checked state after the click: checked fits all columns to the grid
    ''' width, unchecked turns fitting off.
    ''' </summary>
    Private Sub chkAutoFitColumns_CheckedChanged()
        Dim bChecked As Boolean
        bChecked = CType(TB.Tools("kAutofit"), StateButtonTool).Checked
        If bChecked Then
            grdReviewSecList.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        Else
            grdReviewSecList.DisplayLayout.AutoFitStyle = AutoFitStyle.None
        End If
    End Sub

    Private Sub grdReviewSecList_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdReviewSecList.BeforeCellDeactivate

    End Sub

    ''' <summary>
    ''' The grid allows no update, delete or add, so all editing goes through the text boxes and the
    ''' toolbar. The empty Catch lets the form open even if a named column is missing.
    ''' </summary>
    Private Sub grdReviewSecList_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdReviewSecList.InitializeLayout
        Try
            gp_SetColorScheme(sender, True, False, True, True, 10, 0)
            With e.Layout.Override
                .SelectTypeRow = SelectType.Single
                .HeaderClickAction = HeaderClickAction.Default
                .HeaderAppearance.FontData.Bold = DefaultableBoolean.False
                .RowSelectors = DefaultableBoolean.True
                .AllowUpdate = DefaultableBoolean.False
                .CellClickAction = CellClickAction.CellSelect
                .AllowDelete = DefaultableBoolean.False
                .AllowAddNew = AllowAddNew.No
                .TipStyleScroll = TipStyle.Show
            End With
            With e.Layout.Bands(0)
                ' The ID and timestamp columns stay in the data but are hidden from the user.
                .Columns("SectionID").Hidden = True
                .Columns("LastUpdated").Hidden = True

                .Columns("SectionName").Header.Caption = "Section Name"
                .Columns("SectionName").Width = 30
                .Columns("SectionName").Header.VisiblePosition = 0
                .Columns("SectionName").Header.Appearance.TextHAlign = HAlign.Left
                .Columns("SectionName").Header.ToolTipText = "Section names to be used for employee review"

                .Columns("SectionDetailedDesc").Header.Caption = "Description"
                .Columns("SectionDetailedDesc").Width = 50
                .Columns("SectionDetailedDesc").Header.VisiblePosition = 1
                .Columns("SectionDetailedDesc").Header.Appearance.TextHAlign = HAlign.Left
                .Columns("SectionDetailedDesc").Header.ToolTipText = "Description of the section name"

            End With
            grdReviewSecList.DisplayLayout.GroupByBox.Hidden = True
            frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.Review.ToString(), grdReviewSecList)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the registry, grid and toolbar settings, then opens any form name passed in through
    ''' _showThisForm. The name is cleared afterwards so it opens only once.
    ''' </summary>
    Private Sub frmReview_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        myReg.SetReg()
        myReg.SetGridSettings(Me.grdReviewSecList)
        myReg.SaveTBPosition(Me.TB)
        myReg = Nothing

        If _frmShowThisForm <> "" Then
            frmMain.DefInstance.fp_openForms(_frmShowThisForm)
            _frmShowThisForm = ""
        End If
    End Sub


    ''' <summary>
    ''' Asks before saving. Choosing Cancel, or an error during the save, returns 0 and keeps the
    ''' form open.
    ''' </summary>
    Private Sub frmReview_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If cmdUpdate_Click(True) = 0 Then
            e.Cancel = True

        End If
    End Sub

    Private Sub grdReviewSecList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdReviewSecList.KeyDown
        ' KeyData includes modifier keys, so Shift+Delete gives a different value and does not
        ' delete. Only the plain Delete key does.
        Dim iKeyValue As Integer = e.KeyData
        If iKeyValue = Keys.Delete Then
            cmdDelete_Click()
        End If
    End Sub
End Class
