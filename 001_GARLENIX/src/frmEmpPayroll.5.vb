' Event handlers for the employee payroll form: they restrict what can be typed into the allowance
' and amount boxes, set their length limits and select their contents on click. Several handlers
' copy a control's value straight into the first row of drEmpPayrollTable, but only while
' fb_hasChngdEvent is False, so the same handlers can run during programmatic loads without
' writing back. Validating replaces blanks with zero and rejects text that won't parse as
' currency. Closing pushes pending binding edits into dsPayroll and then offers to save them
' through daPayroll.
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Security.Cryptography
Imports system.IO
Imports System.Security.Principal
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms


Partial Public Class frmEmpPayroll
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Typed characters pass only if they are digits, backspace (8) or period (46), so letters and
    ''' signs never reach the box; pasted text bypasses KeyPress and isn't filtered.
    ''' </summary>
    Private Sub txtFedAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFedAllow.KeyPress
        Try
            ' For example, '7' and '.' are accepted, while '-' and 'a' are marked handled and
            ' dropped.
            If IsNumeric(e.KeyChar) = True Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Applies the same digit, backspace and period filter as txtFedAllow_KeyPress.
    ''' </summary>
    Private Sub txtFedWithholding_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFedWithholding.KeyPress
        Try
            If IsNumeric(e.KeyChar) = True Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same digit, backspace and period filter as txtFedAllow_KeyPress.
    ''' </summary>
    Private Sub txtStateAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStateAllow.KeyPress
        Try
            If IsNumeric(e.KeyChar) = True Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An emptied box is set to 0 on leaving, so the bound value is never left blank.
    ''' </summary>
    Private Sub txtFedWithholding_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFedWithholding.Leave
        If sender.Text = String.Empty Then
            sender.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Applies the same digit, backspace and period filter as txtFedAllow_KeyPress.
    ''' </summary>
    Private Sub txtStateExtraWithholding_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStateExtraWithholding.KeyPress
        Try
            If IsNumeric(e.KeyChar) = True Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by every listed box; any one of them gaining focus resets all the limits together.
    ''' MaxLength caps only what the user types, so text set from code or bound data is not cut back
    ''' to these lengths.
    ''' </summary>
    Private Sub txtFedAllow_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFedAllow.Enter, txtFedWithholding.Enter, txtStateAllow.Enter, txtStateExtraWithholding.Enter, txtPenAmt.Enter, txtVisAmt.Enter, txtMisc2Amt.Enter, txtMisc1Amt.Enter, txtMedAmt.Enter, txtDentAmt.Enter, txtDefPymtAmt.Enter, txtCafAmt.Enter, txtPenPerc.Enter
        txtFedAllow.MaxLength = "2"
        txtFedWithholding.MaxLength = "8"
        txtStateAllow.MaxLength = "2"
        txtStateExtraWithholding.MaxLength = "8"

        txtPenAmt.MaxLength = "20"
        txtMedAmt.MaxLength = "20"
        txtPenAmt.MaxLength = "20"
        txtDentAmt.MaxLength = "20"
        txtVisAmt.MaxLength = "20"
        txtDefPymtAmt.MaxLength = "20"
        txtCafAmt.MaxLength = "20"
        txtMisc1Amt.MaxLength = "20"
        txtMisc2Amt.MaxLength = "20"
        txtPenPerc.MaxLength = "8"

    End Sub

    ''' <summary>
    ''' Runs before the form closes: it commits any in-progress edit, then asks whether to save only
    ''' when dsPayroll holds modified or added rows.
    ''' </summary>
    Private Sub frmEmpPayroll_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim lint_Choice As Integer = DialogResult.No
        Try
            ' Moving focus makes the box being edited lose focus, so its validation and binding
            ' run before the edit is committed.
            Me.txtEmpID.Focus()
            Me.PayrollCrcyMannager.EndCurrentEdit()
            ' The active control may be bound through a different binding manager than
            ' PayrollCrcyMannager, so its own pending edit is ended here as well.
            If Me.ActiveControl.DataBindings.Count > 0 Then
                Me.ActiveControl.DataBindings.Item(0).BindingManagerBase.EndCurrentEdit()
            End If
            ' Ends the current edit again, after the active control's manager, so anything that
            ' manager pushed into the payroll rows is also committed before HasChanges is checked.
            Me.PayrollCrcyMannager.EndCurrentEdit()
            If Me.dsPayroll.HasChanges(DataRowState.Modified Or DataRowState.Added) Then
                lint_Choice = MessageBox.Show("Do you want to save the changes ?", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Any answer other than Yes or Cancel, including the starting No, closes without
                ' saving.
                If lint_Choice = DialogResult.Yes Then
                    ' Only rows in the ModifiedCurrent state of the EmpPayroll table are passed to
                    ' the adapter.
                    Me.daPayroll.Update(Me.dsPayroll.Tables("EmpPayroll").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
                ElseIf lint_Choice = DialogResult.Cancel Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ' An error here is shown; when it came from the save, the close is cancelled so the
            ' edits stay pending.
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If lint_Choice = DialogResult.Yes Then e.Cancel = True

        End Try
    End Sub

    ''' <summary>
    ''' Clicking selects the whole value so that typing replaces it instead of inserting into it.
    ''' </summary>
    Private Sub txtPenAmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenAmt.Click
        txtPenAmt.SelectAll()
    End Sub

    Private Sub txtVisAmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVisAmt.Click
        txtVisAmt.SelectAll()
    End Sub

    Private Sub txtMisc2Amt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMisc2Amt.Click
        txtMisc2Amt.SelectAll()
    End Sub

    Private Sub txtMedAmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMedAmt.Click
        txtMedAmt.SelectAll()
    End Sub

    Private Sub txtCafAmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCafAmt.Click
        txtCafAmt.SelectAll()
    End Sub

    Private Sub txtMisc1Amt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMisc1Amt.Click
        txtMisc1Amt.SelectAll()
    End Sub

    Private Sub txtDentAmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDentAmt.Click
        txtDentAmt.SelectAll()
    End Sub

    Private Sub txtDefPymtAmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefPymtAmt.Click
        txtDefPymtAmt.SelectAll()
    End Sub

    Private Sub mskSalary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskSalary.Click
        mskSalary.SelectAll()
    End Sub

    ''' <summary>
    ''' Writes the combo's text, passed through iiifStr, into EPLocalW2ID on the payroll row when
    ''' focus leaves; any error during the write is ignored.
    ''' </summary>
    Private Sub cmbLocalW2ID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocalW2ID.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0)("EPLocalW2ID") = iiifStr(cmbLocalW2ID.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbLocalW2ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbLocalW2ID.KeyDown
        ' Sets fb_cmbStateW2ID on any key pressed in the local W2 combo.
        fb_cmbStateW2ID = True

    End Sub

    ''' <summary>
    ''' Copies the picked date into EPDateLastRaise unless fb_hasChngdEvent marks a programmatic
    ''' change; errors are swallowed.
    ''' </summary>
    Private Sub ssDateLastRaise_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ssDateLastRaise.ValueChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0)("EPDateLastRaise") = ssDateLastRaise.DateTime
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtLocalAllowances_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalAllowances.KeyPress
        Try
            If IsNumeric(e.KeyChar) = True Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke stores the raw text in StandardDayHours; if the row rejects the value, the
    ''' exception is swallowed and the column keeps its earlier value.
    ''' </summary>
    Private Sub txtStanHrsDaily_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStanHrsDaily.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0)("StandardDayHours") = txtStanHrsDaily.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same write-back as the daily hours, into StandardWeekHours.
    ''' </summary>
    Private Sub txtStanHrsWeekly_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStanHrsWeekly.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0)("StandardWeekHours") = txtStanHrsWeekly.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The parse checks only whether the text can be read as a currency value; its result is
    ''' discarded and the text is left as typed.
    ''' </summary>
    Private Sub mskSalary_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mskSalary.Validating, txtMedAmt.Validating, txtPenAmt.Validating
        Dim txtBox As TextBox
        Try
            txtBox = CType(sender, TextBox)
            If txtBox.Text.Trim = "" Then
                txtBox.Text = "0"
            End If
            ' NumberStyles.Currency under the current culture accepts symbols, thousands
            ' separators and decimals; under en-US, "$1,234.50" passes and "12a" fails.
            Decimal.Parse(txtBox.Text.Trim, NumberStyles.Currency)

        Catch OvrFlw As OverflowException
            ' Text beyond the Decimal range is reset to 0, and e.Cancel keeps focus in the box.
            MessageBox.Show(" Value is too large. ", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtBox.Text = 0
            e.Cancel = True
        Catch ex As Exception
            ' Any other parse failure is likewise reset to 0, and focus stays in the box.
            MessageBox.Show(" Value is not Valid. ", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtBox.Text = 0
            e.Cancel = True
        End Try
    End Sub

End Class
