' A Windows form for employee reviews: a docked grid lists employees, filtered to Active status,
' and activating one of them drives a review-detail grid, a previous-reviews combo and a header
' with the employee's picture, name and title. The caller must assign setConnection, and
' setEmpTable for pictures, before the form loads, because loading gives myConn to every command
' and fills the EmpReview, EmpReviewDetails and ReviewSectionList tables of dsEmpRev. Row
' activation goes through empActivate, and toolbar clicks are routed by tool key in TB_ToolClick.
' The flags fbAddNewEmpReview and fbAddNewEmpReview_ByUser are shared between the toolbar, row
' activation and closing, and they decide whether closing prompts to save.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
Imports System.Data.OleDB
Imports Microsoft.Win32
Imports System.Security
Imports System.IO

Partial Public Class frmEmployeeReview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new form when none is cached or the cached one was disposed, with
    ''' m_InitializingDefInstance raised only while it is being built. Otherwise the getter brings
    ''' the live form to the front and activates it, so every read of it on an open form has that
    ''' visible side effect. The setter replaces the cached instance unchecked.
    ''' </summary>
    Public Shared Property DefInstance() As frmEmployeeReview
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmEmployeeReview
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
                m_vb6FormDefInstance.Activate()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmEmployeeReview)
            m_vb6FormDefInstance = value
        End Set
    End Property
    ''' <summary>
    ''' A closed connection is opened before it is stored, so the form's commands always receive an
    ''' open one. Passing Nothing throws on the State check.
    ''' </summary>
    Public WriteOnly Property setConnection() As System.Data.OleDb.OleDbConnection
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property

    ''' <summary>
    ''' pic_Binding reads pictures from this table by row position. If it was never set, each lookup
    ''' fails into its Catch branch and the placeholder label is shown.
    ''' </summary>
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal Value As System.Data.DataTable)
            dtEmp = Value
        End Set
    End Property


    ''' <summary>
    ''' The prompt appears only when fbAddNewEmpReview_ByUser is set, which the kNew tool does. Yes
    ''' saves and clears both flags, Cancel keeps the form open, and No closes without saving.
    ''' </summary>
    Private Sub frmEmployeeReview_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Frmst As DialogResult

        If fbAddNewEmpReview_ByUser = True Then
            Frmst = MessageBox.Show("Do you want to save changes to prevoius record?", "VelroVio HR", MessageBoxButtons.YesNoCancel, _
                MessageBoxIcon.Information)

            If Frmst = DialogResult.Yes Then
                fp_SaveEmpReview()
                fbAddNewEmpReview = False
                fbAddNewEmpReview_ByUser = False
            ElseIf Frmst = DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' fp_InitilizeForm runs first so that the dataset tables are filled before the grid filling,
    ''' binding and combo calls that follow. The saved registry layout is applied after the grids
    ''' exist.
    ''' </summary>
    Private Sub frmEmployeeReview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call fp_InitilizeForm()
        Call fp_fillCombos()
        Call fp_fillGrid()
        gp_SetTabs(TBEmpReview, False)
        Call fp_BindData()
        Call fp_GetReg()
        Call fp_fillUnboundCombos()
        '--- Add filter rule for active employees
        grdEmployee.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(FilterComparisionOperator.Equals, "Active")
        'activates the first record, aligns grid position and faccilitates clicking other tool bar buttons on opening the form

        grdEmployee.ActiveRow = grdEmployee.Rows.GetRowAtVisibleIndex(0)
        ' GetRowAtVisibleIndex(0) gives no row when the Active filter leaves nothing visible, so
        ' the selection is guarded.
        If Not grdEmployee.ActiveRow Is Nothing Then grdEmployee.ActiveRow.Selected = True
    End Sub

    ''' <summary>
    ''' Restores the docking area width, the toolbar position and the saved layouts of both grids
    ''' through clsBQHRRegistry, and keeps the instance in myReg.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        WindowDockingArea1.Width = myReg.gf_GetRegSetting("gridWidth", WindowDockingArea1.Width)
        myReg.GetTBPosition(TB)
        myReg.RetrieveGridSettings(grdEmployee)
        myReg.RetrieveGridSettings(grdEmpReview)
    End Sub

    ''' <summary>
    ''' The False argument deletes the selected review-detail rows without a confirmation prompt.
    ''' When deletions are pending, daEmpReviewDetail.Update writes every pending change in
    ''' EmpReviewDetails, not only the deletions.
    ''' </summary>
    Private Sub cmdDeleteGrid()
        If grdEmpReview.Selected.Rows.Count > 0 Then
            grdEmpReview.DeleteSelectedRows(False)
            If dsEmpRev.HasChanges(DataRowState.Deleted) = True Then
                Me.daEmpReviewDetail.Update(dsEmpRev.Tables("EmpReviewDetails"))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Replaces the grid's data-error dialog according to the column of the active cell. Setting
    ''' e.Cancel suppresses the grid's own message. If there is no active cell, the resulting
    ''' exception is shown through the Catch.
    ''' </summary>
    Private Sub grdEmpReview_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdEmpReview.Error
        Dim strMsg As String

        Try
            If grdEmpReview.ActiveCell.Column.Key = "SectionID" Then
                Dim str As String
                str = grdEmpReview.ActiveRow.Cells("SectionID").Text
                ' The SectionID cell stores an Int32 id from cmbSectionList, so a typed name that
                ' is not in the list fails conversion. Only this exact error text gets the
                ' friendly message, and any other text falls through to the grid's default
                ' handling.
                If e.ErrorText = "Unable to update the data value: Value could not be converted to System.Int32." Then
                    strMsg = "Section name " + str + " does not exist, please select from the list."
                    MessageBox.Show(strMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If

            ElseIf grdEmpReview.ActiveCell.Column.Key = "SectionScore" Then

                strMsg = "Invalid value."

                MessageBox.Show(strMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the id and timestamp columns. GradedBy and SectionID are attached to value lists, so
    ''' those cells show list text while holding ids. New grade rows are typed in the fixed add row
    ''' at the top. Global preferences are applied last, so they override the settings here.
    ''' </summary>
    Private Sub grdEmpReview_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmpReview.InitializeLayout

        gp_SetColorScheme(sender, True, True, True, True, 10, 0)

        With e.Layout.Bands(0)
            .Columns("ReviewID").Hidden = True
            .Columns("ReviewDetailID").Hidden = True
            .Columns("LastUpdate").Hidden = True


            .Columns("GradedBy").Header.Caption = "Graded By"
            .Columns("GradedBy").Header.VisiblePosition = 0
            .Columns("GradedBy").Width = 20
            .Columns("GradedBy").ValueList = cmbGradedBy
            .Columns("GradedBy").Header.ToolTipText = "Employee ID of the reviewer"

            .Columns("SectionID").Header.Caption = "Section"
            .Columns("SectionID").Header.VisiblePosition = 1
            .Columns("SectionID").Width = 50
            .Columns("SectionID").ValueList = cmbSectionList
            .Columns("SectionID").Header.ToolTipText = "Section name of employee review"
            .Columns("SectionScore").Header.Caption = "Score"
            .Columns("SectionScore").Header.VisiblePosition = 2
            .Columns("SectionScore").Width = 15
            .Columns("SectionScore").Header.ToolTipText = "Score obtained for this review section"
            .Columns("SectionGrade").Header.Caption = "Grade"
            .Columns("SectionGrade").Header.VisiblePosition = 3
            .Columns("SectionGrade").Width = 15
            .Columns("SectionGrade").Header.ToolTipText = "Grade obtained for this review section"

            .Columns("Notes").Header.Caption = "Notes"
            .Columns("Notes").Header.VisiblePosition = 4
            .Columns("Notes").Width = 120
            .Columns("Notes").Header.ToolTipText = "Notes about this review section"
        End With

        With sender.DisplayLayout.Override
            .SelectTypeRow = SelectType.Extended
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.True

            .CellClickAction = CellClickAction.EditAndSelectText
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True

            .AllowAddNew = AllowAddNew.FixedAddRowOnTop
        End With
        e.Layout.Override.RowSizing = RowSizing.AutoFree

        e.Layout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.True

        'Gets any global preferences set for this grid
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeReview.ToString, grdEmpReview)

    End Sub

    ''' <summary>
    ''' Every command gets the form's connection before any fill runs. An exception in any fill
    ''' skips the fills after it and is only shown, so loading carries on with partly filled tables.
    ''' </summary>
    Private Sub fp_InitilizeForm()

        Try
            Ins_EmpRev.Connection = myConn
            Del_EmpRev.Connection = myConn
            Sel_EmpRev.Connection = myConn
            Upd_EmpRev.Connection = myConn


            da_EmpRev.Fill(dsEmpRev, "EmpReview")

            InsEmpReviewDetail.Connection = myConn
            delEmpReviewDetail.Connection = myConn
            UpdEmpReviewDetail.Connection = myConn
            selEmpReviewDetail.Connection = myConn
            selReviewSectionList.Connection = myConn

            daEmpReviewDetail.Fill(dsEmpRev, "EmpReviewDetails")

            daReviewSectionList.Fill(dsEmpRev, "ReviewSectionList")

        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + "(" + ex.StackTrace + ")" + vbCrLf, "Error Message from frmEmp InitializeForm ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' The employee grid is read-only with single selection and row select, so clicking any cell
    ''' activates the whole row and fires AfterRowActivate. The loop hides every column whose key is
    ''' not in its list.
    ''' </summary>
    Private Sub grdEmployee_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmployee.InitializeLayout

        Dim col As Integer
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

            For col = 0 To .Columns.Count - 1
                If Not (.Columns(col).Key = "EmployeeID" Or _
                    .Columns(col).Key = "EmpLName" Or _
                    .Columns(col).Key = "EmpFName" Or _
                    .Columns(col).Key = "EmpTitle" Or _
                    .Columns(col).Key = "EmpDepartment" Or _
                    .Columns(col).Key = "EmpMI") Then

                    .Columns(col).Hidden = True

                End If
            Next col

        End With
        With grdEmployee.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False

            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)

        'Gets any global preferences set for this grid
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeReview.ToString, grdEmployee)
    End Sub

    ''' <summary>
    ''' Resumes binding, clears the previous EmployeeID filter so that conditions do not pile up
    ''' across employees, filters cmbPrevoiusReviews to the active id, then refreshes the header.
    ''' When fp_reInit returns 0, the child grid is not reactivated and fbAddNewEmpReview is left as
    ''' it was. Any exception, such as no active row, is swallowed without a message.
    ''' </summary>
    Private Sub empActivate()
        Try
            EmpRevCrcyMgr.ResumeBinding()
            Dim lValue As Object
            lValue = grdEmployee.ActiveRow.Cells("EmployeeId").Value
            cmbPrevoiusReviews.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
            cmbPrevoiusReviews.DisplayLayout.Bands(0).ColumnFilters("EmployeeId").FilterConditions.Add(FilterComparisionOperator.Equals, lValue)

            pic_Binding()
            If fp_reInit(lValue) = 0 Then
                Exit Sub
            End If
            fp_setActiveChildGrid()
            fbAddNewEmpReview = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pending edits in EmpRevCrcyMgr are cancelled before switching employee, so half-typed review
    ''' fields from the previous employee are discarded rather than carried over.
    ''' </summary>
    Private Sub grdEmployee_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmployee.AfterRowActivate
        EmpRevCrcyMgr.CancelCurrentEdit()
        Call empActivate()
    End Sub

    Private Sub TB_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick

        Dim tool As Infragistics.Win.UltraWinToolbars.ToolBase = e.Tool
        Select Case tool.Key
            Case "kHelp"
                Call BQHRHelp(Me)


            Case "kPrint"

            Case "kSave"
                ' A grade row still being typed, also one just begun in the add row, is committed
                ' to its table first, as the journal screen does with its grid.
                grdEmpReview.PerformAction(UltraGridAction.CommitRow)
                fp_SaveChanges()
                ' Runs after fp_SaveChanges so that the selection happens on saved data.
                Call fp_SelectNewlyCreatedReview()

            Case "kDelete"
                cmdDeleteReview()

            Case "kNew"
                ' The flag is set before cmdnew_click, and it is what makes FormClosing offer to
                ' save.
                fbAddNewEmpReview_ByUser = True
                cmdnew_click()

            Case "kClose"
                Call Close()

            Case "kSearch"
                ' kSearch and kGo run the same lookup against the search text box.
                txtIDSearch_Validating()

            Case "kGo"
                txtIDSearch_Validating()

            Case "kAutofit"

            Case "kFilters"

            Case "kCancel"

                ' Clears and refills EmpReview from the database, which discards unsaved review
                ' header changes, then rebinds to the active employee through empActivate.
                dsEmpRev.Tables("EmpReview").Clear()
                da_EmpRev.Fill(dsEmpRev, "EmpReview")
                fp_EnableDisableToolBar("E")
                fbAddNewEmpReview = False
                empActivate()

            Case "kEmployeeGrid"
                ' Shows the docked panes and hides this tool. DockEmpReview_AfterPaneButtonClick
                ' shows the tool again when a pane is closed.
                DockEmpReview.ShowAll()
                Me.TB.Tools("kEmployeeGrid").SharedProps.Visible = False

            Case "KEmpReviewHistoryRpt"
                ' The tool key itself is passed to mdlMain.fp_openReport, so each report tool's
                ' key must match what that routine expects.
                mdlMain.fp_openReport(tool.Key)

            Case "KEmpReviewHistory(Detail)Rpt"
                mdlMain.fp_openReport(tool.Key)

            Case "KEmpReviewComparisonByTypeRpt"
                mdlMain.fp_openReport(tool.Key)

        End Select
    End Sub

    ''' <summary>
    ''' Does nothing when the search text is empty or no employee row is active. When the lookup
    ''' fails, the previous row is reactivated and its id is written back into the search box, so
    ''' the box matches the employee on screen.
    ''' </summary>
    Private Sub txtIDSearch_Validating()
        Dim currentRow As UltraGridRow

        If CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = "" Then Exit Sub
        Try
            'Store the current row for later reference
            currentRow = grdEmployee.ActiveRow
            If currentRow Is Nothing Then Exit Sub
            currentRow.Selected = True

            If fp_FindRow() = False Then
                MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                grdEmployee.ActiveRow = currentRow
                grdEmployee.ActiveRow.Selected = True
                If Not currentRow Is Nothing Then
                    grdEmployee.ActiveRow = currentRow
                    CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = currentRow.Cells("EmployeeId").Text & ""
                End If
                grdEmployee.ActiveRow.Selected = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + "(" + ex.StackTrace + ")" + vbCrLf, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the grid has no rows, because leaving early keeps the Boolean default,
    ''' and also when gp_FindRow throws. The Active status filter is added again after each lookup.
    ''' </summary>
    Public Function fp_FindRow() As Boolean
        Try
            If grdEmployee.Rows.Count < 1 Then
                Exit Function
            End If

            fp_FindRow = gp_FindRow(grdEmployee, CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool), "EmployeeID", "EmpLName", "EmpFName", "EmpDepartment", "")
            ' Reapply Employee Active Filter
            grdEmployee.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(FilterComparisionOperator.Equals, "Active")
        Catch ex As Exception
            fp_FindRow = False
        End Try
    End Function

    ''' <summary>
    ''' The picture bytes come from dtEmp at the active row's ListIndex, so dtEmp must be in the
    ''' same row order as the grid's list. A DBNull picture fails the cast to Byte(), and bad image
    ''' data fails FromStream. Either failure lands in the Catch, which shows the placeholder label
    ''' instead.
    ''' </summary>
    Private Sub pic_Binding()
        Dim vImage() As Byte
        Dim rowIndex As Integer

        If Not grdEmployee.ActiveRow Is Nothing Then
            rowIndex = grdEmployee.ActiveRow.ListIndex
            Try
                vImage = dtEmp.Rows(rowIndex)("EmpPicture")
                Dim ms As New MemoryStream(vImage)
                picEmployee.Image = Image.FromStream(ms)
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

            ' VB's & turns DBNull into an empty string. For example, no salutation, Ann, no middle
            ' initial and Lee give " Ann  Lee".
            lblEmp.Text = grdEmployee.ActiveRow.Cells("EmpSalt").Value & " " & _
                        grdEmployee.ActiveRow.Cells("EmpFName").Value & " " & _
                        grdEmployee.ActiveRow.Cells("EmpMI").Value & " " & _
                        grdEmployee.ActiveRow.Cells("EmpLName").Value
            lblEmp.ForeColor = Color.Black

            ' A null title shows the word Title in silver, the same placeholder style as when no
            ' row is active.
            lblEmpTitle.Text = IIf(grdEmployee.ActiveRow.Cells("EmpTitle").Value Is DBNull.Value, "Title", grdEmployee.ActiveRow.Cells("EmpTitle").Value)
            If grdEmployee.ActiveRow.Cells("EmpTitle").Value Is DBNull.Value Then
                lblEmpTitle.ForeColor = Color.Silver
            Else
                lblEmpTitle.ForeColor = Color.Black
            End If
        Else
            ' With no active employee, every header field returns to its silver placeholder and
            ' the picture is hidden.
            lblEmp.Text = "Emp Name"
            lblEmp.ForeColor = Color.Silver
            lblEmpTitle.Text = "Title"
            lblEmpTitle.ForeColor = Color.Silver
            picEmployee.Image = Nothing
            lblLogofiller.Visible = True
            lblLogofiller.BringToFront()
            picEmployee.Visible = False
            picEmployee.SendToBack()

        End If
    End Sub


    ''' <summary>
    ''' Only the pane's Close button brings back the kEmployeeGrid tool, which kEmployeeGrid hides
    ''' when it reopens the panes.
    ''' </summary>
    Private Sub DockEmpReview_AfterPaneButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinDock.PaneButtonEventArgs) Handles DockEmpReview.AfterPaneButtonClick
        If e.Button = Infragistics.Win.UltraWinDock.PaneButton.Close Then
            Me.TB.Tools("kEmployeeGrid").SharedProps.Visible = True
        End If
    End Sub

End Class
