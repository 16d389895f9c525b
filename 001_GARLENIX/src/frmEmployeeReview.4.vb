' Binds an employee-review dataset and an employee table to Infragistics grids and combos, and
' handles creating and saving reviews through OLE DB adapters. For the employee active in
' grdEmployee, fp_setActiveChildGrid finds that employee's first review in cmbPrevoiusReviews. The
' RowSelected handler then filters the detail grid to that review and moves EmpRevCrcyMgr so the
' bound header controls follow. cmdnew_click prepares a new row, suspends binding and switches the
' toolbar to mode "D". fp_SaveChanges writes the changes, restores mode "E" and re-finds the
' employee. fguid_EmpReviewID, fbAddNewEmpReview, drEmpReview and EmpRevCrcyMgr carry state
' between these steps, so fp_BindData must run before any of them use EmpRevCrcyMgr.
Imports System.Data.OleDb

Partial Public Class frmEmployeeReview
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " code for Binding"

    ''' <summary>
    ''' Setting each DataSource to Nothing before reassigning it forces the control to rebind to the
    ''' current table. The DataBindings.Add calls set up simple bindings, so this should run once
    ''' per form: binding the same control property twice throws, and the Catch would only show the
    ''' message.
    ''' </summary>
    Private Function fp_BindData() As Integer
        Try
            grdEmpReview.DataSource = dsEmpRev.Tables("EmpReviewDetails")
            cmbPrevoiusReviews.DataSource = Nothing
            cmbPrevoiusReviews.DataSource = dsEmpRev.Tables("EmpReview")
            grdEmployee.DataSource = dtEmp
            cmbGradedBy.DataSource = Nothing
            cmbGradedBy.DataSource = dtEmp
            cmbSectionList.DataSource = Nothing
            cmbSectionList.DataSource = dsEmpRev.Tables("ReviewSectionList")
            cmbReviewerID.DataBindings.Add("Text", dsEmpRev.Tables("EmpReview"), "ReviewerID")
            cmbReviewType.DataBindings.Add("Value", dsEmpRev.Tables("EmpReview"), "ReviewType")
            cmbLocation.DataBindings.Add("Text", dsEmpRev.Tables("EmpReview"), "Location")
            dtReviewDate.DataBindings.Add("Value", dsEmpRev.Tables("EmpReview"), "ReviewDate")
            dtNextReviewDate.DataBindings.Add("Value", dsEmpRev.Tables("EmpReview"), "NextReview")


            ' The currency manager is taken for the same EmpReview table object the simple
            ' bindings use, so changing its Position moves all five bound header controls
            ' together.
            EmpRevCrcyMgr = CType(Me.BindingContext(dsEmpRev.Tables("EmpReview")), CurrencyManager)
            ' Now() is evaluated once, here, so every later new row defaults to the time binding
            ' ran, not the time the row was created.
            dsEmpRev.Tables("EmpReview").Columns("ReviewDate").DefaultValue = Now()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

#End Region

#Region "Code for setting style for VelroVio of Grid COmbo"

    ''' <summary>
    ''' The reviewer combo shares dtEmp with grdEmployee and cmbGradedBy, so all three list the same
    ''' employee rows.
    ''' </summary>
    Private Sub fp_fillGrid()
        'bill-510 Start
        cmbReviewerID.DataSource = Nothing
        cmbReviewerID.DataSource = dtEmp

    End Sub

    ''' <summary>
    ''' Shows six employee columns in positions 0 to 5, sets the ID column to a width of 70 and
    ''' hides every other column. The drop-down is made read-only with single-row selection. The
    ''' preferences call comes last, after these defaults are set.
    ''' </summary>
    Private Sub cmbReviewerID_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbReviewerID.InitializeLayout
        Dim bnd As Infragistics.Win.UltraWinGrid.UltraGridBand
        bnd = e.Layout.Bands(0)

        With bnd

            .Columns.Item("EmployeeId").Header.Caption = "ID"
            .Columns.Item("EmployeeId").Header.VisiblePosition = 0
            .Columns.Item("EmployeeId").Width = 70

            .Columns.Item("EmpLname").Header.Caption = "Last Name"
            .Columns("EmpLname").Header.VisiblePosition = 1

            .Columns.Item("EmpMI").Header.Caption = "MI"
            .Columns.Item("EmpMI").Header.VisiblePosition = 2

            .Columns.Item("EmpFname").Header.Caption = "First Name"
            .Columns.Item("EmpFname").Header.VisiblePosition = 3

            .Columns.Item("EmpTitle").Header.Caption = "Title"
            .Columns.Item("EmpTitle").Header.VisiblePosition = 4

            .Columns.Item("EmpDepartment").Header.Caption = "Department"
            .Columns.Item("EmpDepartment").Header.VisiblePosition = 5

            Dim I As Integer
            For I = 0 To .Columns.Count - 1
                ' The empty If branch keeps the listed keys visible, and the Else hides all
                ' remaining columns; the keys are matched with VB string equality as written.
                If .Columns(I).Key = "EmployeeID" Or .Columns(I).Key = "EmpLName" Or .Columns(I).Key = "EmpFName" Or .Columns(I).Key = "EmpTitle" Or .Columns(I).Key = "EmpDepartment" Or .Columns(I).Key = "EmpMI" Then
                Else
                    .Columns(I).Hidden = True
                End If

            Next I
        End With
        'bill-510 End
        'bill-663
        With cmbReviewerID.DisplayLayout.Override

            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            .TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Show
        End With

        sender.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        ' While scrolling, the tip shows the EmployeeID of the row being scrolled to.
        sender.DisplayLayout.Bands(0).ScrollTipField = "EmployeeID"

        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        'bill-667 Save and Restore
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeReview.ToString, cmbReviewerID)
        'end
    End Sub

    ''' <summary>
    ''' The combo shows the Val text and stores the ReviewType code, and the code column is hidden
    ''' so only the label appears in the drop-down.
    ''' </summary>
    Private Sub cmbReviewType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbReviewType.InitializeLayout
        Try   'bill-510 End
            cmbReviewType.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            e.Layout.Bands(0).ColHeadersVisible = False
            gp_SetColorScheme(sender, False, False, True, True, 10, 0)
            cmbReviewType.DisplayMember = "Val"
            cmbReviewType.ValueMember = "ReviewType"

            cmbReviewType.DisplayLayout.Bands(0).Columns("ReviewType").Hidden = True

            gp_SetColorScheme(sender, False, False, False, False, 10, 0)
            'bill-667 Save and Restore
            frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeReview.ToString, cmbReviewType)
            'end
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

#End Region

#Region "Code for filling combos and setting active rows for grids"

    ''' <summary>
    ''' Builds a three-row lookup table in memory: codes 0, 1 and 2 map to General, Performance and
    ''' Salary. Columns added by name only are String columns, so the codes are held as "0", "1" and
    ''' "2". For example, a review whose bound ReviewType is 2 displays Salary.
    ''' </summary>
    Private Sub fp_fillCombos()

        Dim dtReviewType As DataTable
        Dim drReviewType As DataRow

        dtReviewType = New DataTable

        dtReviewType.Columns.Add("ReviewType")
        dtReviewType.Columns.Add("Val")

        drReviewType = dtReviewType.NewRow
        drReviewType.Item("ReviewType") = 0
        drReviewType.Item("Val") = "General"
        dtReviewType.Rows.Add(drReviewType)

        drReviewType = dtReviewType.NewRow
        drReviewType.Item("ReviewType") = 1
        drReviewType.Item("Val") = "Performance"
        dtReviewType.Rows.Add(drReviewType)

        drReviewType = dtReviewType.NewRow
        drReviewType.Item("ReviewType") = 2
        drReviewType.Item("Val") = "Salary"
        dtReviewType.Rows.Add(drReviewType)

        cmbReviewType.DataSource = Nothing
        cmbReviewType.DataSource = dtReviewType


    End Sub

    ''' <summary>
    ''' The filter compares ReviewID with an empty value, so detail rows that carry a review ID are
    ''' hidden until a review is chosen. If the employee has no review, the detail grid stays empty.
    ''' </summary>
    Private Sub fp_setActiveChildGrid()


        grdEmpReview.DisplayLayout.Bands(0).ColumnFilters("ReviewID").ClearFilterConditions()
        grdEmpReview.DisplayLayout.Bands(0).ColumnFilters("ReviewID").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, "")

        Try

            cmbPrevoiusReviews.ActiveRow = Nothing
            fp_setActiveChildComboPrevoiusRows()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Scans the combo rows in order and stops at the first band-0 row whose EmployeeID matches the
    ''' active employee. For rows belonging to employees A, B, B and active employee B, row 1 is
    ''' chosen. Setting SelectedRow raises cmbPrevoiusReviews_RowSelected, which filters the detail
    ''' grid. Errors, such as grdEmployee having no active row, are swallowed.
    ''' </summary>
    Private Sub fp_setActiveChildComboPrevoiusRows()


        Dim iCtr As Integer
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Try
            grdEmpReview.Selected.Rows.Clear()
            For iCtr = 0 To cmbPrevoiusReviews.Rows.Count - 1

                Row = cmbPrevoiusReviews.Rows(iCtr)
                If Row.Band.Index = 0 Then
                    If Row.Cells("EmployeeID").Value = grdEmployee.ActiveRow.Cells("EmployeeID").Value Then
                        cmbPrevoiusReviews.ActiveRow = Row

                        cmbPrevoiusReviews.SelectedRow = Row
                        Exit For

                    End If
                End If


            Next iCtr
        Catch ex As Exception

        End Try




    End Sub

#End Region

#Region " Toolbar Functionality"

#Region " New Button Click "

    ''' <summary>
    ''' The new row is created and stamped with a fresh GUID and the active EmployeeID, but it is
    ''' not added to the table here. drEmpReview and fbAddNewEmpReview carry it to fp_SaveChanges,
    ''' which calls fp_SaveEmpReview while the flag is set.
    ''' </summary>
    Private Sub cmdnew_click()
        Cursor.Current = Cursors.WaitCursor
        Try
            ' If this a new record ? add a row 
            If grdEmployee.ActiveRow Is Nothing Then
                MessageBox.Show("Please select an Employee before entering data", "VelroVio HR", MessageBoxButtons.OK)
            Else
                drEmpReview = dsEmpRev.Tables("EmpReview").NewRow
                fguid_EmpReviewID = Guid.NewGuid
                drEmpReview("ReviewID") = fguid_EmpReviewID
                drEmpReview("EmployeeID") = grdEmployee.ActiveRow.Cells("EmployeeID").Value

                fbAddNewEmpReview = True
                grdEmpReview.DisplayLayout.Bands(0).ColumnFilters("ReviewID").ClearFilterConditions()
                grdEmpReview.DisplayLayout.Bands(0).ColumnFilters("ReviewID").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, "")


                cmbReviewerID.Focus()

                cmbPrevoiusReviews.ActiveRow = Nothing
                ' Suspending binding detaches the header controls from the current EmpReview row,
                ' so clearing them below does not overwrite the previously shown review.
                EmpRevCrcyMgr.SuspendBinding()
                fp_EnableDisableToolBar("D")

            End If


            ' This clearing block sits outside the If, so it also runs when no employee is
            ' selected. The first assignment that throws stops the remaining clears without any
            ' message.
            Try
                cmbPrevoiusReviews.ActiveRow = Nothing
                cmbPrevoiusReviews.Text = ""

                cmbLocation.Text = ""
                cmbReviewerID.Text = ""
                cmbReviewType.Text = ""
                dtNextReviewDate.Value = ""
                dtReviewDate.Value = ""
                cmbPrevoiusReviews.Text = ""

            Catch ex As Exception

            End Try


        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Compares the string forms of the GUIDs. A DBNull cell becomes an empty string, so it never
    ''' matches. There is no Exit For, so the last matching row becomes active.
    ''' </summary>
    Private Sub fp_SelectNewlyCreatedReview()
        Dim iCtr As Integer

        Try
            For iCtr = 0 To cmbPrevoiusReviews.Rows.Count - 1

                If cmbPrevoiusReviews.Rows(iCtr).Cells("ReviewId").Value.ToString = fguid_EmpReviewID.ToString Then

                    cmbPrevoiusReviews.ActiveRow = cmbPrevoiusReviews.Rows(iCtr)

                End If



            Next iCtr
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region " Enable/ Disable Buttons"
    ''' <summary>
    ''' Mode "D" enters data entry: New and Delete are disabled, Cancel is enabled, and the employee
    ''' grid and review combo are locked so the selection cannot change. Mode "E" reverses this and
    ''' also enables kSearch. Any other string changes nothing, and the result is always 0, the
    ''' Integer default.
    ''' </summary>
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer

        Try
            If sAction = "D" Then
                TB.Tools("kDelete").SharedProps.Enabled = False
                TB.Tools("kCancel").SharedProps.Enabled = True
                TB.Tools("kNew").SharedProps.Enabled = False

                grdEmployee.Enabled = False
                cmbPrevoiusReviews.Enabled = False

            ElseIf sAction = "E" Then
                TB.Tools("kSearch").SharedProps.Enabled = True
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                TB.Tools("kNew").SharedProps.Enabled = True

                grdEmployee.Enabled = True
                cmbPrevoiusReviews.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function
#End Region

#Region "Save Record"

    Private Sub fp_SaveChanges()
        Dim sEmpID As String
        ' The employee ID is captured before any save so the Finally block can search back to the
        ' same employee. With no active employee row this line throws outside every Try.
        sEmpID = grdEmployee.ActiveRow.Cells("EmployeeID").Value
        Cursor.Current = Cursors.WaitCursor
        If fbAddNewEmpReview = True Then
            fp_SaveEmpReview()
            fbAddNewEmpReview = False
        End If


        Try
            If Me.ActiveControl.DataBindings.Count > 0 Or dsEmpRev.Tables("EmpReview").Rows.Count < 1 Then
                Me.ActiveControl.DataBindings.Item(0).BindingManagerBase.EndCurrentEdit()
            End If
        Catch ex As Exception

        End Try

        Try
            EmpRevCrcyMgr.EndCurrentEdit()

            ' When any row is in the Added state, only the added detail rows are sent, and then
            ' the whole review table. The Modified branch runs only when nothing is added; it
            ' sends both tables, accepts all changes and shows the confirmation.
            If dsEmpRev.HasChanges(Global.System.Data.DataRowState.Added) Then
                daEmpReviewDetail.Update(dsEmpRev.Tables("EmpReviewDetails").Select(Nothing, Nothing, DataViewRowState.Added))
                da_EmpRev.Update(dsEmpRev.Tables("EmpReview"))

            ElseIf dsEmpRev.HasChanges(Global.System.Data.DataRowState.Modified) Then
                daEmpReviewDetail.Update(dsEmpRev.Tables("EmpReviewDetails"))
                da_EmpRev.Update(dsEmpRev.Tables("EmpReview"))
                dsEmpRev.AcceptChanges()
                gp_ShowConfirmMessage("Update Successful", True)
            End If

        Catch DBEx As OleDb.OleDbException
            ' This error code gets its own message, other OLE DB errors their own text. Exceptions
            ' of other types still propagate after Finally runs.
            If DBEx.ErrorCode = -2147467259 Then
                Dim sMessage As String
                sMessage = "Invalid entry, please select the data from the list."


                MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                MessageBox.Show(DBEx.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Finally
            ' These steps run whether the save succeeded or raised an OLE DB error: the toolbar
            ' returns to mode "E", the lists are refilled, and the saved employee ID is placed in
            ' the kSearch text box for fp_FindRow.
            fp_EnableDisableToolBar("E")
            fp_fillUnboundCombos()
            DirectCast(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = sEmpID
            fp_FindRow()
        End Try

    End Sub
#End Region

#End Region

#Region " Combo Events "
    ''' <summary>
    ''' The review's GUID is kept in fguid_EmpReviewID and used to filter the detail grid to that
    ''' review alone. The currency manager position is set from the combo row index, which assumes
    ''' the combo rows are in the same order as the EmpReview list.
    ''' </summary>
    Private Sub cmbPrevoiusReviews_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles cmbPrevoiusReviews.RowSelected
        Dim gdv_EmpReviewID As Guid
        Dim gRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Try

            gdv_EmpReviewID = CType(cmbPrevoiusReviews.SelectedRow.Cells("ReviewID").Value, Guid)

            fguid_EmpReviewID = gdv_EmpReviewID

            grdEmpReview.DisplayLayout.Bands(0).ColumnFilters("ReviewID").ClearFilterConditions()
            grdEmpReview.DisplayLayout.Bands(0).ColumnFilters("ReviewID").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, gdv_EmpReviewID.ToString)

            EmpRevCrcyMgr.Position = (cmbPrevoiusReviews.ActiveRow.Index)

            ' This scrolls to the first visible detail row, then activates and selects it. When
            ' the filter leaves no rows, the resulting failure is swallowed and the grid is left
            ' as is.
            Try
                '  Set the next Grid row to be active so we can scroll to it.
                gRow = grdEmpReview.Rows.GetRowAtVisibleIndex(0)

                grdEmpReview.DisplayLayout.RowScrollRegions.Item(0).ScrollRowIntoView(gRow)

                ' Select the Grid Control 
                grdEmpReview.Select()


                ' Set the rwo to and Active row 
                grdEmpReview.ActiveRow = gRow

                ' Show the Active Row as selected 
                grdEmpReview.Rows(grdEmpReview.Rows.IndexOf(gRow)).Selected = True

            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Common Used Functions "
    ''' <summary>
    ''' Returns a boxed Double: DBNull or an empty string gives 0, and any other value goes through
    ''' CDbl, so "12.5" gives 12.5 under the current culture.
    ''' </summary>
    Private Function iiif(ByVal ob As Object) As Object
        Try
            If ob Is DBNull.Value Then Return 0.0000000
            If CStr(ob) = "" Then Return 0.0000000
            Return CDbl(ob)
        Catch ex As Exception
            Return CDbl(ob)
        End Try
    End Function

    ''' <summary>
    ''' Returns String.Empty for DBNull or an empty string, and otherwise the CStr text of the
    ''' value.
    ''' </summary>
    Private Function iiifStr(ByVal ob As Object) As Object
        Try
            If ob Is DBNull.Value Then Return String.Empty
            If CStr(ob) = "" Then Return String.Empty
            Return CStr(ob)
        Catch ex As Exception
            Return CStr(ob)
        End Try
    End Function

#End Region

#Region " Set Defult Values "
    Private Sub fp_SetDefaultValues()
        ' Rows added through the detail grid start with the active employee's ID. This requires
        ' grdEmployee to have an active row.
        grdEmpReview.DisplayLayout.Bands(0).Columns("EmployeeID").DefaultCellValue = grdEmployee.ActiveRow.Cells("EmployeeID").Value
    End Sub
#End Region


End Class
