' Edits one employee's payroll settings on a form that pairs an employee grid with bound and
' unbound controls. Activating a grid row rebinds the picture and loads that employee's payroll
' record through fp_getEmpPayroll. Each check box, text box and combo handler copies its value
' into drEmpPayrollTable(0), but only while fb_hasChngdEvent is False, so the flag decides whether
' control changes reach the row. Saving commits pending edits, sends modified rows through
' daPayroll and refills the state and local combo lists from stored values. The toolbar routes
' save, search, report and grid-pane commands, and closing the form stores layout settings through
' myReg.
Option Strict Off
Option Explicit On
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.OleDb
Imports System.Globalization

Partial Public Class frmEmpPayroll
    Inherits System.Windows.Forms.Form

#Region "Form Data Manipulation"
    ''' <summary>
    ''' Returns an Integer that nothing in this method assigns, and bPrompt is not read. Errors from
    ''' the adapter are shown in a message box and not rethrown.
    ''' </summary>
    Private Function cmdupdate_Click(Optional ByVal bPrompt As Boolean = False) As Integer
        'Allows the user to book the entry of work records into the
        'database
        Dim lResponse As Integer

        ' Moving focus to the employee ID box makes the control being edited lose focus first. Its
        ' LostFocus or Leave handler then writes the last value into the row before the save reads
        ' it.
        txtEmpID.Focus()
        ' Commits the pending edit of the bound current row, so its values count as changes in the
        ' check that follows.
        PayrollCrcyMannager.EndCurrentEdit()

        Try
            ' The adapter is called only when the dataset holds modified or added rows; otherwise
            ' no save happens and no confirmation is shown.
            If dsPayroll.HasChanges(DataRowState.Modified) Or dsPayroll.HasChanges(DataRowState.Added) Then
                ' Passes only the EmpPayroll rows whose current version is ModifiedCurrent, chosen
                ' with a row-state Select that has no filter and no sort.
                daPayroll.Update(dsPayroll.Tables("EmpPayroll").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
                ' Refilling after the save lets a code newly typed into a combo appear in that
                ' combo's drop-down list.
                fp_FillUnBoundcombos()
                mdlBQHRGlobalProcedures.gp_ShowConfirmMessage("Update Successful", True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Function
    ''' <summary>
    ''' Rebuilds five combo lists, each from the distinct non-null, non-empty values of one
    ''' EmpPayroll column, read with a data reader on myConn. ExecuteReader needs myConn to be open.
    ''' If one query fails, the message is shown and the combos after it keep their old items.
    ''' </summary>
    Private Sub fp_FillUnBoundcombos()
        Dim myCmd As OleDbCommand
        Dim myReader As OleDbDataReader
        Dim sqlStr As String

        Try
            ' The filter drops both NULL and empty values, so a blank code never becomes a list
            ' item.
            sqlStr = "SELECT DISTINCT EPStateW2ID FROM EmpPayroll " & _
                "WHERE EPStateW2ID Is Not Null and  EPStateW2ID <> '';"
            myCmd = New OleDbCommand(sqlStr, myConn)
            myReader = myCmd.ExecuteReader()
            ' Clearing before reading keeps repeat calls, such as the call after every save, from
            ' stacking duplicate items.
            cmbStateW2ID.Items.Clear()
            While myReader.Read
                cmbStateW2ID.Items.Add(myReader.Item(0))
            End While
            ' The reader is closed before the next command runs on the same connection.
            myReader.Close()
            myReader = Nothing
            myCmd.Dispose()
            myCmd = Nothing

            sqlStr = "SELECT DISTINCT EPStateDI FROM EmpPayroll " & _
                "WHERE EPStateDI Is Not Null and  EPStateDI <> '';"
            myCmd = New OleDbCommand(sqlStr, myConn)
            myReader = myCmd.ExecuteReader()
            cmbStateDisability.Items.Clear()
            While myReader.Read
                cmbStateDisability.Items.Add(myReader.Item(0))
            End While
            myReader.Close()
            myReader = Nothing
            myCmd.Dispose()
            myCmd = Nothing


            sqlStr = "SELECT DISTINCT EPStatesUI FROM EmpPayroll " & _
                "WHERE EPStatesUI Is Not Null and  EPStatesUI <> '';"
            myCmd = New OleDbCommand(sqlStr, myConn)
            myReader = myCmd.ExecuteReader()
            cmbStateUnemploy.Items.Clear()
            While myReader.Read
                cmbStateUnemploy.Items.Add(myReader.Item(0))
            End While
            myReader.Close()
            myReader = Nothing
            myCmd.Dispose()
            myCmd = Nothing

            sqlStr = "SELECT DISTINCT EPStatesWH FROM EmpPayroll " & _
                "WHERE EPStatesWH Is Not Null and  EPStatesWH <> '';"
            myCmd = New OleDbCommand(sqlStr, myConn)
            myReader = myCmd.ExecuteReader()
            cmbStateWithhold.Items.Clear()
            While myReader.Read
                cmbStateWithhold.Items.Add(myReader.Item(0))
            End While
            myReader.Close()
            myReader = Nothing
            myCmd.Dispose()
            myCmd = Nothing


            sqlStr = "SELECT DISTINCT EPLocalW2ID FROM EmpPayroll " & _
                "WHERE EPLocalW2ID Is Not Null and  EPLocalW2ID <> '';"
            myCmd = New OleDbCommand(sqlStr, myConn)
            myReader = myCmd.ExecuteReader()
            cmbLocalW2ID.Items.Clear()
            While myReader.Read
                cmbLocalW2ID.Items.Add(myReader.Item(0))
            End While
            myReader.Close()
            myReader = Nothing
            myCmd.Dispose()
            myCmd = Nothing


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Form Toolbar Control"
    ''' <summary>
    ''' Dispatches toolbar clicks by tool key; a key with no matching case does nothing.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As System.Object, _
                             ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) _
    Handles TB.ToolClick

        Select Case e.Tool.Key
            Case "kHelp"
                BQHRHelp(Me)

            ' kPrint has an empty body. Visual Basic cases do not fall through, so it does not run
            ' the report call below it.
            Case "kPrint"
            Case "kEmpPayrollRpt"
                ' The three report keys each pass their own key, so fp_openReport picks the report
                ' from the key.
                fp_openReport(e.Tool.Key)

            Case "KEmpWithholdingRpt"
                fp_openReport(e.Tool.Key)

            Case "kEmpWithholdingTabularRpt"
                fp_openReport(e.Tool.Key)

            Case "kSave"
                cmdupdate_Click()
            Case "kClose"
                Me.Close()
            ' kSearch and kGo both run the same search on the text in the kSearch box.
            Case "kSearch"
                txtIDSearch_Validating()
            ' kAutofit has an empty body, so clicking it changes nothing.
            Case "kAutofit"
            Case "kGo"
                txtIDSearch_Validating()
            Case "kShowGrid"
                ' Shows the docked grid pane again. Its button is then hidden until
                ' dockempPayroll_BeforePaneButtonClick shows it once more when the pane is closed.
                dockempPayroll.ShowAll()

                TB.Tools("kShowGrid").SharedProps.Visible = False

        End Select

    End Sub
#End Region


#Region "Grid Searches"

    ''' <summary>
    ''' Searches the grid for the text in the kSearch toolbar box. If nothing matches, it restores
    ''' the row that was active before and puts that row's employee ID back in the search box.
    ''' </summary>
    Private Sub txtIDSearch_Validating()
        '***************************************************
        'Description: Select record selected in the search box
        'Syntax: txtIDSearch_Validating()
        'Parameters: none
        'Returns: nothing
        '****************************************************
        Dim CurrentRow As UltraGridRow

        ' An empty search box ends the method before the grid is touched.
        If CType(TB.Tools("kSearch"), TextBoxTool).Text = "" Then
            Exit Sub
        End If

        Try

            ' The row that was active before the search is kept so it can be restored on a miss.
            ' With no active row, no search is made.
            CurrentRow = grdEmp.ActiveRow
            If (CurrentRow Is Nothing) Then
                Exit Sub
            End If
            CurrentRow.Selected = True

            ' On a match, the row that gp_FindRow settled on is left as it is.
            If fp_FindRow() = False Then
                MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                grdEmp.ActiveRow = CurrentRow
                grdEmp.ActiveRow.Selected = True

                If Not CurrentRow Is Nothing Then
                    grdEmp.ActiveRow = CurrentRow
                    ' Shows the previous employee's ID in the search box, so the box does not keep
                    ' the text that failed.
                    CType(TB.Tools("kSearch"), TextBoxTool).Text = CStr(CurrentRow.Cells("EmployeeId").Text) & ""
                End If

                grdEmp.ActiveRow.Selected = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & _
            "(" & ex.StackTrace & ")" & vbCrLf, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when gp_FindRow reports a match on the kSearch text, which is given the
    ''' EmployeeID, EmpLName, EmpFName and EmpDepartment columns. An empty grid returns the default
    ''' False before any search.
    ''' </summary>
    Public Function fp_FindRow() As Boolean
        '*******************************************************
        '  Description: Looks thru grdEmp and finds the specified row
        '******************************************************


        Try


            If (grdEmp.Rows.Count < 1) Then Exit Function
            'Try to find an exact match on the ID field


            fp_FindRow = gp_FindRow(grdEmp, CType(TB.Tools("kSearch"), TextBoxTool), "EmployeeID", "EmpLName", "EmpFName", "EmpDepartment", "")

            ' After the search, an Equals "Active" condition is added to the Status column filter
            ' of the first band.
            grdEmp.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions. _
                    Add(FilterComparisionOperator.Equals, "Active")


        Catch ex As Exception
            ' Any error, including one from the filter step after a match, makes the search report
            ' no match.
            fp_FindRow = False
        End Try
    End Function
#End Region


#Region "Grid Events"


    ''' <summary>
    ''' Reloads the payroll controls for the newly activated employee row.
    ''' </summary>
    Private Sub grdEmp_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles grdEmp.AfterRowActivate
        Dim lEmpID As String

        Try
            ' The picture binding is refreshed before the payroll record is loaded, even when the
            ' row has no employee ID.
            pic_Binding()
            ' Or evaluates both sides. A row whose EmployeeID is Nothing or DBNull loads no
            ' payroll record, so the controls keep their previous record.
            If Not (grdEmp.ActiveRow.Cells("EmployeeID").Value Is Nothing Or _
            grdEmp.ActiveRow.Cells("EmployeeID").Value Is System.DBNull.Value) Then

                ' Example: a cell value of 1042 becomes "1042" and is passed to fp_getEmpPayroll.
                lEmpID = CStr(grdEmp.ActiveRow.Cells("EmployeeID").Value)
                fp_getEmpPayroll(lEmpID)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Textbox Changes"

    ''' <summary>
    ''' CheckState is stored as its enumeration value: 0 for unchecked, 1 for checked, 2 for
    ''' indeterminate. Errors are ignored, so a missing row leaves the click unrecorded.
    ''' </summary>
    Private Sub chkAutoOT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoOT.Click
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("AutoOTCheck") = Me.chkAutoOT.CheckState
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkDeferred_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDeferred.Click
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPDeferred") = Me.chkDeferred.CheckState
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkFUTA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFUTA.Click
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPFuta") = Me.chkFUTA.CheckState
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub chkFedTax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFedTax.Click
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPFedTax") = Me.chkFedTax.CheckState
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the other check boxes, except that a failure here is shown to the user.
    ''' </summary>
    Private Sub chkMedicare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMedicare.Click
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPMCare") = Me.chkMedicare.CheckState
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub chkSS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSS.Click
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPSSec") = Me.chkSS.CheckState
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkPension_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPension.Click
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPPension") = Me.chkPension.CheckState
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the automatic deposit check state; like the Medicare box, it reports errors instead
    ''' of ignoring them.
    ''' </summary>
    Private Sub ChkAutoDep_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAutoDep.Click
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EmpAutoDeposit") = Me.ChkAutoDep.CheckState
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Upper-cases the text on leaving the combo, for example "ab" becomes "AB". Writing to the row
    ''' stays with the SelectedIndexChanged handler.
    ''' </summary>
    Private Sub txtStateW2ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStateW2ID.Leave
        Try
            cmbStateW2ID.Text = cmbStateW2ID.Text.ToUpper

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns a cell or text value into a Double, with DBNull and "" becoming 0.0. A value that CDbl
    ''' cannot convert fails again in the Catch, so the exception reaches the caller, whose own Try
    ''' decides what happens.
    ''' </summary>
    Private Function iiif(ByVal ob As Object) As Object
        Try
            If ob Is DBNull.Value Then
                Return 0.0
            ElseIf CStr(ob) = "" Then
                Return 0.0
            Else
                Return CDbl(ob)
            End If

        Catch ex As Exception
            Return CDbl(ob)
        End Try
    End Function
    ''' <summary>
    ''' String counterpart of iiif: DBNull and "" give String.Empty, and any other value gives CStr
    ''' of it.
    ''' </summary>
    Private Function iiifStr(ByVal ob As Object) As Object
        Try
            If ob Is DBNull.Value Then
                Return String.Empty
            ElseIf CStr(ob) = "" Then
                Return String.Empty
            Else
                Return CStr(ob)
            End If

        Catch ex As Exception
            Return CStr(ob)
        End Try
    End Function
    ''' <summary>
    ''' The amount text without the current culture's currency symbol, wherever the culture places it
    ''' and however long it is, e.g. "$1,234.50" gives "1,234.50".
    ''' </summary>
    Private Function fp_WithoutCurrencySymbol(ByVal sAmount As String) As String
        Return sAmount.Replace(CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol, "").Trim()
    End Function

#End Region


    ''' <summary>
    ''' Makes the kShowGrid toolbar button visible again when the user closes the docked grid pane,
    ''' so the pane can be reopened.
    ''' </summary>
    Private Sub dockempPayroll_BeforePaneButtonClick(ByVal sender As Object, _
        ByVal e As Infragistics.Win.UltraWinDock.CancelablePaneButtonEventArgs) _
        Handles dockempPayroll.BeforePaneButtonClick
        If e.Button = Infragistics.Win.UltraWinDock.PaneButton.Close Then
            TB.Tools("kShowGrid").SharedProps.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Saves layout when the form closes: the docking area width under "gridWidth", the grid
    ''' settings and the toolbar position.
    ''' </summary>
    Private Sub frmEmpPayroll_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim sValue As String
        ' SetReg is called before any setting is saved through myReg.
        myReg.SetReg()

        With WindowDockingArea1
            sValue = CStr(.Width)
            myReg.gf_SaveRegSetting("gridWidth", sValue, "")
            ' Assigns back the width that was just read, so the docking area's size is unchanged.
            .Width = CInt(sValue)
        End With
        myReg.SetGridSettings(grdEmp)
        myReg.SaveTBPosition(TB)

        ' Releasing myReg here means it cannot be used again after the form has closed.
        myReg = Nothing
    End Sub

    ''' <summary>
    ''' Stores the raw text with no numeric conversion, so an empty box stores "".
    ''' </summary>
    Private Sub txtFedAllow_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFedAllow.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPFedAllow") = txtFedAllow.Text
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lets through digits, backspace (8) and the period (46), and swallows every other key. Pasted
    ''' text is not filtered by this handler.
    ''' </summary>
    Private Sub mskSalary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles mskSalary.KeyPress
        If (IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8) Or Asc(e.KeyChar) = 46 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub mskSalary_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles mskSalary.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                ' Reformats the value as currency, e.g. 1234.5 shows as "$1,234.50" under a
                ' US-dollar culture. The current culture's currency symbol is then removed, so
                ' "1,234.50" is stored, wherever the culture places the symbol.
                mskSalary.Text = Format(iiif(mskSalary.Text), "C")
                drEmpPayrollTable(0).Item("EPSalary") = fp_WithoutCurrencySymbol(mskSalary.Text)
            End If
        Catch ex As Exception
            ' If formatting or storing fails, the box shows zero as currency and the row keeps its
            ' previous salary.
            mskSalary.Text = Format(0, "C")
        End Try
    End Sub

#Region "ComboBoxes"
    ''' <summary>
    ''' Copies the combo text into the row once a list item is chosen.
    ''' </summary>
    Private Sub cmbStateW2ID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStateW2ID.SelectedIndexChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPStateW2ID") = cmbStateW2ID.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any key press in the combo sets fb_cmbStateW2ID to True. The other state combos have
    ''' matching flags set the same way.
    ''' </summary>
    Private Sub cmbStateW2ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStateW2ID.KeyDown
        fb_cmbStateW2ID = True
    End Sub

    ''' <summary>
    ''' Same key filter as the salary box. Allowed keys leave Handled untouched, and blocked keys
    ''' set it to True.
    ''' </summary>
    Private Sub txtStanHrsDaily_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStanHrsDaily.KeyPress
        Try
            If (IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8) Or Asc(e.KeyChar) = 46 Then
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub cmbStateDisability_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStateDisability.KeyDown
        fb_cmbStateDisability = True
    End Sub
    Private Sub cmbStateDisability_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStateDisability.Leave
        Try
            cmbStateDisability.Text = cmbStateDisability.Text.ToUpper

        Catch ex As Exception
        End Try

    End Sub

    Private Sub cmbStateDisability_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStateDisability.SelectedIndexChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPStateDI") = cmbStateDisability.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbStateUnemploy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStateUnemploy.SelectedIndexChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPStatesUI") = cmbStateUnemploy.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbStateUnemploy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStateUnemploy.KeyDown
        fb_cmbStateUnemploy = True
    End Sub

    Private Sub cmbStateWithhold_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStateWithhold.SelectedIndexChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPStatesWH") = cmbStateWithhold.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbStateWithhold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStateWithhold.KeyDown
        fb_cmbStateWithhold = True
    End Sub

    ''' <summary>
    ''' Text that is not numeric gets a message, is reset to "0" and keeps the focus; the row is not
    ''' updated on that pass. Numeric text is stored without its currency symbol. Errors are
    ''' ignored.
    ''' </summary>
    Private Sub txtFedWithholding_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFedWithholding.LostFocus
        Dim sMessage As String
        Try
            If Not IsNumeric(txtFedWithholding.Text) Then
                sMessage = "Please enter numeric value."
                MessageBox.Show(sMessage, "VelroVio HR", MessageBoxButtons.OK)
                txtFedWithholding.Text = CStr(0)
                txtFedWithholding.Focus()
            Else
                If fb_hasChngdEvent = False Then
                    ' Same currency round trip as the salary box; the row gets the value without
                    ' its currency symbol.
                    txtFedWithholding.Text = Format(iiif(txtFedWithholding.Text), "C")
                    drEmpPayrollTable(0).Item("EPFedExtra") = fp_WithoutCurrencySymbol(txtFedWithholding.Text)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the box with its numeric value, for example "07" becomes "7" and an empty box
    ''' becomes "0". That assignment raises TextChanged once more, and the second pass finds the
    ''' text already in that form. Non-numeric text fails in iiif and leaves the row unchanged.
    ''' </summary>
    Private Sub txtStateAllow_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStateAllow.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                txtStateAllow.Text = CStr(iiif(txtStateAllow.Text))
                drEmpPayrollTable(0).Item("EPStateAllow") = txtStateAllow.Text
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same currency round trip as the salary box, but a failure is ignored and the box keeps what
    ''' was typed.
    ''' </summary>
    Private Sub txtStateExtraWithholding_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStateExtraWithholding.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                txtStateExtraWithholding.Text = Format(iiif(txtStateExtraWithholding.Text), "C")
                drEmpPayrollTable(0).Item("EPStateExtra") = fp_WithoutCurrencySymbol(txtStateExtraWithholding.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Like the other raw-text boxes that follow, stores the text as typed with no numeric check.
    ''' </summary>
    Private Sub txtLocalAllowances_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalAllowances.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPLocalAllow") = txtLocalAllowances.Text
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtPIStateDI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIStateDI.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPPayItemsStateDI") = txtPIStateDI.Text
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPIStateUI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIStateUI.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPPayItemsSUI") = txtPIStateUI.Text
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPIStateWithholding_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIStateWithholding.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPPayItemsWH") = txtPIStateWithholding.Text
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtEPStateMisc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEPStateMisc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPStateMisc") = txtEPStateMisc.Text
            End If

        Catch ex As Exception
        End Try
    End Sub


    Private Sub txtPenPerc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenPerc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                ' The numeric value is written to the row without rewriting the box, so a decimal
                ' point can be typed; a conversion error resets the box to "0".
                drEmpPayrollTable(0).Item("EmpPensionPerc") = CStr(iiif(txtPenPerc.Text))
            End If
        Catch ex As Exception
            ' Setting the box to "0" raises TextChanged again. With the flag still False, that
            ' pass stores "0" in EmpPensionPerc.
            txtPenPerc.Text = CStr(0)

        End Try
    End Sub

    ''' <summary>
    ''' Formats the pension amount as currency and stores it without the symbol. On failure the box
    ''' shows zero as currency and the row keeps its value.
    ''' </summary>
    Private Sub txtPenAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenAmt.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                txtPenAmt.Text = Format(iiif(txtPenAmt.Text), "C")
                drEmpPayrollTable(0).Item("EmpPensionAmt") = fp_WithoutCurrencySymbol(txtPenAmt.Text)
            End If
        Catch ex As Exception
            txtPenAmt.Text = Format(0, "C")

        End Try
    End Sub

    Private Sub txtDefPymtPerc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefPymtPerc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                ' Stored like the pension percent box; a conversion error resets the box to "0".
                drEmpPayrollTable(0).Item("EmpDefPymtPerc") = CStr(iiif(txtDefPymtPerc.Text))
            End If

        Catch ex As Exception
            ' As with the pension percent box, resetting the text to "0" raises TextChanged, which
            ' stores "0" in the row.
            txtDefPymtPerc.Text = CStr(0)
        End Try
    End Sub

    ''' <summary>
    ''' Same currency handling as the pension amount box, applied to EmpDefPymt.
    ''' </summary>
    Private Sub txtDefPymtAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefPymtAmt.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                txtDefPymtAmt.Text = Format(iiif(txtDefPymtAmt.Text), "C")
                drEmpPayrollTable(0).Item("EmpDefPymt") = fp_WithoutCurrencySymbol(txtDefPymtAmt.Text)
            End If
        Catch ex As Exception
            txtDefPymtAmt.Text = Format(0, "C")
        End Try
    End Sub
#End Region

End Class
