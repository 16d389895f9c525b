' Sets up the employee review form's drop-down grids and keeps a pending review header row,
' drEmpReview, in step with the reviewer and type picks while fbAddNewEmpReview is set. That
' header is saved through da_EmpRev before the first detail row is inserted in grdEmpReview, so
' every detail row can carry a ReviewID. The grid is then filtered to that review. Edits to the
' grader and section cells are checked against the Emp and ReviewSectionList tables through one
' shared count helper. Deleting a review pushes the deletion to the database and calls
' empActivate, and closing the form saves grid, toolbar and dock settings through myReg.
Option Strict Off
Option Explicit On
Partial Public Class frmEmployeeReview
    Inherits System.Windows.Forms.Form

    '--- program definitions, defined in class - not global
    '***************************************************************************************************************
    '**'Name:                    Private Sub cmbPrevoiusReviews_InitializeLayout
    '**
    '**'Inputs:                  ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs
    '**'Description:           Initializes the layout of the cmbPrevoiusReviews and displays the comboBox quick setup.
    '**
    Private Sub cmbPrevoiusReviews_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbPrevoiusReviews.InitializeLayout
        ' One width shared by the three visible columns: review date, reviewer and next review
        ' date.
        Const lCSTCOLUMNWIDTH As Short = 100

        ' Same flag arguments as cmbSectionList, while cmbGradedBy passes False for the middle
        ' two.
        Call gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        ' The combo shows the date text, but its value and the ReviewID cell of its active row are
        ' the review key that grdEmpReview_AfterRowInsert and cmdDeleteReview read back.
        cmbPrevoiusReviews.DisplayMember = "ReviewDate"
        cmbPrevoiusReviews.ValueMember = "ReviewID"

        With e.Layout.Bands(0)
            ' Key columns are hidden but stay in each row, so code can still read ReviewID from
            ' the active row.
            .Columns.Item("ReviewID").Hidden = True
            .Columns.Item("EmployeeID").Hidden = True
            .Columns.Item("Location").Hidden = True
            .Columns.Item("LastUpdated").Hidden = True
            .Columns.Item("ReviewType").Hidden = True
            .Columns.Item("ReviewDate").Header.Caption = "Reviewed On"
            .Columns.Item("ReviewDate").Header.VisiblePosition = 0
            .Columns.Item("ReviewDate").Width = lCSTCOLUMNWIDTH
            .Columns.Item("ReviewerID").Header.Caption = "Reviewed By"
            .Columns.Item("ReviewerID").Header.VisiblePosition = 2
            .Columns.Item("ReviewerID").Width = lCSTCOLUMNWIDTH
            .Columns.Item("NextReview").Header.Caption = "Next Review Date"
            .Columns.Item("NextReview").Header.VisiblePosition = 3
            .Columns.Item("NextReview").Width = lCSTCOLUMNWIDTH
        End With
        ' sender is typed Object and Option Strict is Off, so DisplayLayout is resolved late-bound
        ' at run time.
        With sender.DisplayLayout.Override
            '--- enable single row selection
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            '--- multi-column sorting on column headers
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            '--- left-align header text
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            '--- disable grid edit mode
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
        End With

        ' Runs after all layout changes above, keyed by this form's name in
        ' frmPrefrences.FormNames.
        Call frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeReview.ToString, cmbPrevoiusReviews)
    End Sub
    '**************************************************************************

    Private Sub cmbSectionList_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbSectionList.InitializeLayout
        cmbSectionList.DisplayMember = "SectionName"
        cmbSectionList.ValueMember = "SectionID"
        ' DropDownList style keeps the user from typing a section that is not in the list.
        cmbSectionList.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Call gp_SetColorScheme(sender, False, False, True, True, 10, 0)

        With e.Layout.Bands(0)
            .Columns.Item("SectionID").Hidden = True
            .Columns.Item("LastUpdated").Hidden = True
            .Columns.Item("SectionName").Header.Caption = "Section"
            .Columns.Item("SectionName").Header.VisiblePosition = 0
            ' Fixed widths of 70 and 150 leave the longer description column the most room.
            .Columns.Item("SectionName").Width = 70
            .Columns.Item("SectionDetailedDesc").Header.Caption = "Description"
            .Columns.Item("SectionDetailedDesc").Header.VisiblePosition = 1
            .Columns.Item("SectionDetailedDesc").Width = 150
        End With
        With sender.DisplayLayout.Override
            '--- enable single row selection
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            '--- multi-column sorting on column headers
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            '--- left-align header text
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            '--- disable grid edit mode
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
        End With

        Call frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeReview.ToString, cmbSectionList)
    End Sub

    ''' <summary>
    ''' Ties each new detail row to a review: either the header that has just been saved, or the
    ''' review picked in cmbPrevoiusReviews.
    ''' </summary>
    Private Sub grdEmpReview_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdEmpReview.AfterRowInsert
        Try
            ' When a new review header is still pending, it is saved before the first detail row
            ' so the row can take that review's ReviewID. The save clears fbAddNewEmpReview only
            ' when the adapter update succeeds, so a set flag afterwards means the save failed.
            If fbAddNewEmpReview And dsEmpRev.HasChanges Then
                fp_SaveEmpReview()
                If fbAddNewEmpReview Then Exit Sub
                ' The save has just set the header, so the new detail row takes the same
                ' fguid_EmpReviewID.
                grdEmpReview.ActiveRow.Cells("ReviewID").Value = fguid_EmpReviewID
                grdEmpReview.ActiveRow.Cells("ReviewDetailID").Value = Guid.NewGuid
                fbAddNewEmpReview = False
            Else
                grdEmpReview.ActiveRow.Cells("ReviewDetailID").Value = Guid.NewGuid
                '--- Get the review key of the selected review and set it to the ReviewID of the new row.
                If cmbPrevoiusReviews.ActiveRow Is Nothing Then
                    ' With no previous review picked, the row falls back to the form's current
                    ' review key.
                    grdEmpReview.ActiveRow.Cells("ReviewID").Value = fguid_EmpReviewID
                Else
                    grdEmpReview.ActiveRow.Cells("ReviewID").Value = cmbPrevoiusReviews.ActiveRow.Cells("ReviewID").Value
                End If
                ' LastUpdate is stamped only in this branch, not when the header was saved first.
                grdEmpReview.ActiveRow.Cells("LastUpdate").Value = Now
            End If
            Dim lReviewID As Guid = fguid_EmpReviewID
            ' Clearing first leaves exactly one Equals condition on ReviewID instead of adding a
            ' new one to each earlier insert's condition.
            grdEmpReview.DisplayLayout.Bands(0).ColumnFilters("ReviewID").ClearFilterConditions()
            grdEmpReview.DisplayLayout.Bands(0).ColumnFilters("ReviewID").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, lReviewID.ToString)
            ' The grader defaults to the reviewer's text, which grdEmpReview_BeforeCellDeactivate
            ' checks against Emp when the cell is left.
            grdEmpReview.ActiveRow.Cells("GradedBy").Value = cmbReviewerID.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbGradedBy_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbGradedBy.InitializeLayout
        Dim iCount As Integer

        With e.Layout.Bands(0)
            .Columns.Item("EmployeeId").Header.Caption = "ID"
            .Columns.Item("EmployeeId").Header.VisiblePosition = 0
            .Columns.Item("EmployeeId").Width = 70
            .Columns.Item("EmpLname").Header.Caption = "Last Name"
            .Columns.Item("EmpLname").Header.VisiblePosition = 1
            .Columns.Item("EmpMI").Header.Caption = "MI"
            .Columns.Item("EmpMI").Header.VisiblePosition = 2
            .Columns.Item("EmpFname").Header.Caption = "First Name"
            .Columns.Item("EmpFname").Header.VisiblePosition = 3
            .Columns.Item("EmpTitle").Header.Caption = "Title"
            .Columns.Item("EmpTitle").Header.VisiblePosition = 4
            .Columns.Item("EmpDepartment").Header.Caption = "Department"
            .Columns.Item("EmpDepartment").Header.VisiblePosition = 5
            ' Hides every column whose key is not one of the six listed, so extra fields in the
            ' bound table stay out of view.
            For iCount = 0 To .Columns.Count - 1
                If Not (.Columns.Item(iCount).Key = "EmployeeID" Or
                        .Columns.Item(iCount).Key = "EmpLName" Or
                        .Columns.Item(iCount).Key = "EmpFName" Or
                        .Columns.Item(iCount).Key = "EmpTitle" Or
                        .Columns.Item(iCount).Key = "EmpDepartment" Or
                        .Columns.Item(iCount).Key = "EmpMI") Then .Columns.Item(iCount).Hidden = True
            Next iCount
        End With
        With sender.DisplayLayout.Override
            '--- enable single row selection
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            '--- multi-column sorting on column headers
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            '--- left-align header text
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            '--- disable grid edit mode
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
        End With

        ' Unlike the other two combos, the colour scheme is applied here after the layout, with
        ' the middle flags set to False.
        Call gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        Call frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeReview.ToString, cmbGradedBy)
    End Sub

    Private Sub cmbReviewerID_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReviewerID.AfterCloseUp
        If fbAddNewEmpReview Then
            ' Only the text is stored here. fp_SaveEmpReview later overwrites ReviewerID with the
            ' EmployeeId cell of the reviewer's active row.
            drEmpReview("ReviewerID") = cmbReviewerID.Text
        End If
    End Sub

    ''' <summary>
    ''' Fills the pending header from the form's controls. Only if that succeeds does it add the row
    ''' and send inserts. On success it clears both add flags, which callers test to see whether the
    ''' save went through.
    ''' </summary>
    Private Sub fp_SaveEmpReview()
        Dim sLocation As String
        Try
            ' The location is taken as typed text, so it may be a value not among those loaded by
            ' fp_fillUnboundCombos.
            sLocation = cmbLocation.Text
            If dsEmpRev.Tables("EmpReview").Rows.Count > 0 Then
            End If
            If fbAddNewEmpReview Then
                drEmpReview("ReviewerID") = cmbReviewerID.ActiveRow.Cells("EmployeeId").Value
                drEmpReview("ReviewType") = cmbReviewType.ActiveRow.Cells("ReviewType").Value
                ' The two-argument If returns DBNull.Value when the picker's value is Nothing, so
                ' an empty date is stored as a database null.
                drEmpReview("NextReview") = If(dtNextReviewDate.Value, DBNull.Value)
                drEmpReview("ReviewDate") = If(dtReviewDate.Value, DBNull.Value)
                drEmpReview("Location") = sLocation
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' This runs only when the fill above succeeded, so the row is not added with those
        ' fields unset.
        Try
            dsEmpRev.Tables("EmpReview").Rows.Add(drEmpReview)
            ' Select with DataViewRowState.Added returns only the newly added rows, so this Update
            ' sends inserts only and leaves other pending changes in the table.
            da_EmpRev.Update(dsEmpRev.Tables("EmpReview").Select(Nothing, Nothing, DataViewRowState.Added))
            ' Reached only when Update did not throw. If it throws, the flags stay True and
            ' grdEmpReview_AfterRowInsert stops.
            fbAddNewEmpReview = False
            fbAddNewEmpReview_ByUser = False
            ' The employee row is found again by its index, then made active and selected after
            ' being cleared. The same employee stays current as long as the row order has not
            ' changed.
            Dim iActiveRowIndex As Integer = grdEmployee.ActiveRow.Index
            grdEmployee.ActiveRow = Nothing
            grdEmployee.ActiveRow = grdEmployee.Rows(iActiveRowIndex)
            grdEmployee.ActiveRow.Selected = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbReviewType_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReviewType.AfterCloseUp
        ' With nothing selected, the pending header keeps its earlier review type.
        If cmbReviewType.SelectedRow Is Nothing Then Exit Sub

        If fbAddNewEmpReview Then
            ' Stores the combo's value rather than its display text.
            drEmpReview("ReviewType") = cmbReviewType.Value
        End If

    End Sub

    Private Sub frmEmployeeReview_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' SetReg is called before any setting is saved, and myReg is released only after the
        ' toolbar position is stored.
        myReg.SetReg()
        Call myReg.gf_SaveRegSetting("gridWidth", WindowDockingArea1.Width, "")
        myReg.SetGridSettings(grdEmployee)
        myReg.SetGridSettings(grdEmpReview)
        myReg.SaveTBPosition(TB)
        myReg = Nothing
    End Sub

    ''' <summary>
    ''' Runs a scalar query and returns its result as a string. The connection is opened only if it
    ''' was closed and is closed only in that case, so a caller's open connection stays open. OleDb
    ''' binds parameters by position, so the name is a label and the value fills the single question
    ''' mark.
    ''' </summary>
    Private Function fp_CountRows(ByVal sSQL As String, ByVal sParamName As String, ByVal oValue As Object) As String
        Using oCmd As New OleDb.OleDbCommand(sSQL, myConn)
            oCmd.Parameters.AddWithValue(sParamName, oValue)
            Dim bOpened As Boolean = False
            If myConn.State = ConnectionState.Closed Then
                myConn.Open()
                bOpened = True
            End If
            Try
                Return CStr(oCmd.ExecuteScalar())
            Finally
                If bOpened Then myConn.Close()
            End Try
        End Using
    End Function

    Private Sub grdEmpReview_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdEmpReview.BeforeCellDeactivate
        Dim sSQLText As String
        Dim sGradedBy As String
        Dim sEmpCount As String
        Dim sMessage As String
        Dim sSQLTexti As String
        Dim sSectionCount As String
        Dim sSectionid As String
        Dim sMessage1 As String
        ' The column key is upper-cased and compared with upper-case literals, so
        ' "SectionID".ToUpper matches the key "SECTIONID".
        Select Case UCase(grdEmpReview.ActiveCell.Column.Key)
            Case "GRADEDBY"
                sGradedBy = grdEmpReview.ActiveRow.Cells("GradedBy").Text.ToUpper
                sSQLText = "SELECT count(*) FROM Emp Where EmployeeID=?;"

                ' The grader text is upper-cased before lookup, so for example "ab12" is looked up
                ' as "AB12".
                sEmpCount = fp_CountRows(sSQLText, "@EmployeeID", sGradedBy)

                ' A count of "0" gives CDbl 0, so the message shows, and e.Cancel keeps the cell
                ' active until a known reviewer is entered.
                If Not CDbl(sEmpCount) > 0 Then

                    sMessage = "Reviewer " & sGradedBy & " does not exist, please select from the list."
                    MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    e.Cancel = True

                End If

            Case "SectionID".ToUpper

                ' An empty section cell is let through without a lookup.
                If grdEmpReview.ActiveRow.Cells("SectionID").Value Is DBNull.Value Then
                    Exit Sub
                End If

                sSectionid = grdEmpReview.ActiveRow.Cells("SectionID").Value
                sSQLTexti = "SELECT count(*) FROM ReviewSectionList Where SectionID=?;"

                sSectionCount = fp_CountRows(sSQLTexti, "@SectionID", grdEmpReview.ActiveRow.Cells("SectionID").Value)

                If Not CDbl(sSectionCount) > 0 Then

                    sMessage1 = "Section name " & sSectionid & " does not exist, please select from the list."
                    MessageBox.Show(sMessage1, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' Cancelling keeps focus in the section cell, as in the grader case.
                    e.Cancel = True

                End If

            Case "SectionGrade".ToUpper
                ' Grades are stored upper-case, so for example "b+" becomes "B+".
                grdEmpReview.ActiveCell.Value = grdEmpReview.ActiveCell.Value.ToString.ToUpper
        End Select
    End Sub

    ''' <summary>
    ''' Loads cmbLocation with each distinct location already used in EmpReview. ExecuteReader needs
    ''' myConn to be open already, and any error is swallowed, leaving the list as it was.
    ''' </summary>
    Private Sub fp_fillUnboundCombos()
        Dim oCmd As OleDb.OleDbCommand
        Dim oDR As OleDb.OleDbDataReader
        Dim sSQLtext As String
        Try
            sSQLtext = "SELECT DISTINCT (EmpReview.Location) FROM EmpReview;"
            oCmd = New OleDb.OleDbCommand(sSQLtext, myConn)

            oDR = oCmd.ExecuteReader
            ' The list is cleared only after the reader opens, so a failed query leaves the old
            ' items in place.
            cmbLocation.Items.Clear()

            While oDR.Read
                cmbLocation.Items.Add(oDR(0))
            End While

            oDR.Close()
            oDR = Nothing
            oCmd.Dispose()
            oCmd = Nothing
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Returns 0 when the employee has no reviews, after starting a new one through cmdnew_click,
    ''' and returns 1 otherwise after setting toolbar mode "E". On an exception the function falls
    ''' through and returns the Integer default, 0.
    ''' </summary>
    Private Function fp_reInit(ByVal sEmpID As String) As Integer
        Dim myset() As DataRow
        Try
            '--- get the reviews of the selected employee
            myset = dsEmpRev.Tables("EmpReview").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "'")

            If myset.Length < 1 Then
                Call cmdnew_click()
                grdEmployee.Enabled = True
                Return 0
            End If
            fp_EnableDisableToolBar("E")

            Return 1
        Catch ex As Exception

        End Try
    End Function

    Private Sub cmbReviewerID_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles cmbReviewerID.RowSelected
        If fbAddNewEmpReview Then
            drEmpReview("ReviewerID") = cmbReviewerID.Text
        End If
    End Sub

    Private Sub grdEmpReview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdEmpReview.KeyDown
        ' The Delete key is routed to cmdDeleteGrid, except in a cell being edited.
        If e.KeyData = Keys.Delete And Not (grdEmpReview.CurrentState And Infragistics.Win.UltraWinGrid.UltraGridState.InEdit) = Infragistics.Win.UltraWinGrid.UltraGridState.InEdit Then
            Call cmdDeleteGrid()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Deletes the review picked in cmbPrevoiusReviews after a Yes/No prompt whose default button
    ''' is No. The deletion is written through da_EmpRev, and the form is then refreshed with
    ''' empActivate.
    ''' </summary>
    Private Sub cmdDeleteReview()
        Dim iSelection As DialogResult
        Dim sMessage As String
        Dim orows() As DataRow
        Dim oReviewID As System.Guid

        If Not cmbPrevoiusReviews.SelectedRow Is Nothing Then
            sMessage = ("Do you want to delete the selected record.")
            iSelection = MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)

            If iSelection = DialogResult.Yes Then
                ' The guard above checks SelectedRow, but the key is read from ActiveRow.
                oReviewID = cmbPrevoiusReviews.ActiveRow.Cells("ReviewID").Value
                orows = dsEmpRev.Tables("EmpReview").Select("ReviewID='" & oReviewID.ToString & "'")
                If orows.Length > 0 Then
                    orows(0).Delete()
                    ' A row that was added and never saved is removed outright by Delete, so no
                    ' Deleted change exists and Update and empActivate are skipped.
                    If dsEmpRev.HasChanges(DataRowState.Deleted) Then
                        da_EmpRev.Update(dsEmpRev.Tables("EmpReview"))
                        empActivate()
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub cmbReviewerID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReviewerID.Leave
        ' Text matching no list row is cleared when focus leaves, so no unmatched reviewer text
        ' stays in the box.
        If sender.activeRow Is Nothing Then
            sender.text = ""
        End If
    End Sub

    Private Sub cmbReviewType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReviewType.Leave
        ' Same rule for review type: free text that matched no row is wiped when focus leaves.
        If sender.activeRow Is Nothing Then
            sender.text = ""
        End If
    End Sub
End Class
