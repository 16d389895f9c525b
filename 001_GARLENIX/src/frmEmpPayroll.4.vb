' Keeps the employee payroll form's deduction, bank and tax-status boxes in step with the first
' row of drEmpPayrollTable, and limits what can be typed into its numeric boxes. Amount boxes are
' rewritten as currency when they lose focus, and are then stored without the symbol. Percentage,
' bank and combo boxes write to the row on every text change. Each writing handler first checks
' fb_hasChngdEvent and does nothing while it is True, so code that fills the boxes itself can set
' it to keep the row untouched. KeyPress handlers admit only digits, backspace and the period, and
' Leave handlers turn an emptied box into 0.
#Region "Imports"
Imports System.Data.OleDb
Imports GARLENIX.General_Procedures
#End Region

Partial Public Class frmEmpPayroll
    Inherits System.Windows.Forms.Form

    'Variabled defined as global to this form

    Private Sub txtMedAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMedAmt.LostFocus
        ' Runs once per exit from the box rather than per keystroke, so rewriting the text as
        ' currency never interferes with typing in progress.
        Try
            ' While the flag is True the box is neither reformatted nor stored, so whatever text
            ' was placed in it stays as it is.
            If fb_hasChngdEvent = False Then
                txtMedAmt.Text = Format(iiif(txtMedAmt.Text), "C")
                ' The current culture's currency symbol is removed, taking the "$12.50" example
                ' to "12.50" for storage, wherever the culture places the symbol and however
                ' long it is.
                drEmpPayrollTable(0).Item("EmpMedAmt") = fp_WithoutCurrencySymbol(txtMedAmt.Text)
            End If
        Catch Ex As Exception
            ' Any failure lands here: for example, drEmpPayrollTable having no row 0, or iiif or
            ' the strip helper throwing. The box then shows zero in currency form, and EmpMedAmt
            ' keeps whatever it held before.
            txtMedAmt.Text = Format(0, "C")
        End Try
    End Sub

    ''' <summary>
    ''' Percentages are stored on TextChanged, so the row follows every keystroke: typing "12"
    ''' writes once after "1" and again after "12".
    ''' </summary>
    Private Sub txtMedPerc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMedPerc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                ' The numeric value is written to the row without rewriting the box, so a decimal
                ' point can be typed.
                drEmpPayrollTable(0).Item("EmpMedPerc") = CStr(iiif(txtMedPerc.Text))
            End If
        Catch Ex As Exception
            ' The Integer 0 becomes the text "0" through implicit conversion. Because the text
            ' changes, TextChanged is raised again and the handler retries the write with "0".
            txtMedPerc.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as the medical amount, writing the EmpCafeteriaAmt column.
    ''' </summary>
    Private Sub txtCafAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCafAmt.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                ' This follows the same currency round trip as the medical amount: format, then
                ' drop the currency symbol before storing.
                txtCafAmt.Text = Format(iiif(txtCafAmt.Text), "C")
                drEmpPayrollTable(0).Item("EmpCafeteriaAmt") = fp_WithoutCurrencySymbol(txtCafAmt.Text)
            End If
        Catch Ex As Exception
            ' A failed cafeteria write resets only the box; EmpCafeteriaAmt is left unchanged.
            txtCafAmt.Text = Format(0, "C")
        End Try
    End Sub

    ''' <summary>
    ''' Cafeteria percentage is stored in EmpCafeteriaPerc with the same per-keystroke rule as the
    ''' other percentages.
    ''' </summary>
    Private Sub txtCafPerc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCafPerc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EmpCafeteriaPerc") = CStr(iiif(txtCafPerc.Text))
            End If
        Catch Ex As Exception
            txtCafPerc.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Dental amount follows the same format-then-strip round trip into EmpDentAmt.
    ''' </summary>
    Private Sub txtDentAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDentAmt.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                txtDentAmt.Text = Format(iiif(txtDentAmt.Text), "C")
                drEmpPayrollTable(0).Item("EmpDentAmt") = fp_WithoutCurrencySymbol(txtDentAmt.Text)
            End If
        Catch Ex As Exception
            txtDentAmt.Text = Format(0, "C")
        End Try
    End Sub

    ''' <summary>
    ''' Dental percentage writes EmpDentPerc on each text change.
    ''' </summary>
    Private Sub txtDentPerc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDentPerc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EmpDentPerc") = CStr(iiif(txtDentPerc.Text))
            End If
        Catch Ex As Exception
            txtDentPerc.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' The two miscellaneous boxes write to the EmpOtherDeduct1 and EmpOtherDeduct2 columns, not to
    ''' columns named after the controls.
    ''' </summary>
    Private Sub txtMisc1Perc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMisc1Perc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EmpOtherDeduct1Perc") = CStr(iiif(txtMisc1Perc.Text))
            End If
        Catch Ex As Exception
            txtMisc1Perc.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Misc 1 amount goes to EmpOtherDeduct1Amt after the currency round trip.
    ''' </summary>
    Private Sub txtMisc1Amt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMisc1Amt.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                txtMisc1Amt.Text = Format(iiif(txtMisc1Amt.Text), "C")
                drEmpPayrollTable(0).Item("EmpOtherDeduct1Amt") = fp_WithoutCurrencySymbol(txtMisc1Amt.Text)
            End If
        Catch Ex As Exception
            txtMisc1Amt.Text = Format(0, "C")
        End Try
    End Sub

    ''' <summary>
    ''' Vision percentage writes EmpVisPerc on each text change.
    ''' </summary>
    Private Sub txtVisPerc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVisPerc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EmpVisPerc") = CStr(iiif(txtVisPerc.Text))
            End If
        Catch Ex As Exception
            txtVisPerc.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Vision amount goes to EmpVisAmt after the currency round trip.
    ''' </summary>
    Private Sub txtVisAmt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVisAmt.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                txtVisAmt.Text = Format(iiif(txtVisAmt.Text), "C")
                drEmpPayrollTable(0).Item("EmpVisAmt") = fp_WithoutCurrencySymbol(txtVisAmt.Text)
            End If
        Catch Ex As Exception
            txtVisAmt.Text = Format(0, "C")
        End Try
    End Sub

    ''' <summary>
    ''' Misc 2 percentage writes EmpOtherDeduct2Perc on each text change.
    ''' </summary>
    Private Sub txtMisc2Perc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMisc2Perc.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EmpOtherDeduct2Perc") = CStr(iiif(txtMisc2Perc.Text))
            End If
        Catch Ex As Exception
            txtMisc2Perc.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Misc 2 amount goes to EmpOtherDeduct2Amt after the currency round trip.
    ''' </summary>
    Private Sub txtMisc2Amt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMisc2Amt.LostFocus
        Try
            If fb_hasChngdEvent = False Then
                txtMisc2Amt.Text = Format(iiif(txtMisc2Amt.Text), "C")
                drEmpPayrollTable(0).Item("EmpOtherDeduct2Amt") = fp_WithoutCurrencySymbol(txtMisc2Amt.Text)
            End If
        Catch Ex As Exception
            txtMisc2Amt.Text = Format(0, "C")
        End Try
    End Sub

    ''' <summary>
    ''' Bank fields are copied as raw text with no numeric conversion, so leading zeros in a routing
    ''' or account number are kept.
    ''' </summary>
    Private Sub txtRouting_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRouting.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                ' The column is rewritten on every keystroke. Any exception, such as a missing row
                ' 0, is swallowed by the empty Catch, and the box keeps what was typed.
                drEmpPayrollTable(0).Item("EmpBankRtng") = txtRouting.Text
            End If
        Catch Ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The account number follows the same raw-text, per-keystroke rule as the routing number.
    ''' </summary>
    Private Sub txtAccount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccount.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EmpBankAcct") = txtAccount.Text
            End If
        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A combo box raises TextChanged both when an item is picked and when text is typed. The
    ''' column therefore takes whatever text is showing, including half-typed entries.
    ''' </summary>
    Private Sub cmbPayPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPayPeriod.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPPayPeriod") = cmbPayPeriod.Text
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Federal status is stored as the combo's visible text, not as an index or a code.
    ''' </summary>
    Private Sub cmbFedStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFedStatus.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPFedStatus") = cmbFedStatus.Text
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' State status uses the same text-copy rule, into EPStateStatus.
    ''' </summary>
    Private Sub cmbStateStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStateStatus.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPStateStatus") = cmbStateStatus.Text
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Local status uses the same text-copy rule, into EPLocalStatus.
    ''' </summary>
    Private Sub cmbLocalStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocalStatus.TextChanged
        Try
            If fb_hasChngdEvent = False Then
                drEmpPayrollTable(0).Item("EPLocalStatus") = cmbLocalStatus.Text
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Filters keystrokes before they reach the box.
    ''' </summary>
    Private Sub txtStanHrsWeekly_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStanHrsWeekly.KeyPress
        Try
            ' Character codes 8 and 46 are backspace and the period. Any other key, including
            ' minus and comma, is swallowed by setting Handled, so typing "4a0" leaves "40".
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            ' Unlike the other KeyPress handlers here, this one reports an exception to the user
            ' instead of ignoring it.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In WinForms, Leave fires before Validating. An emptied daily-hours box therefore reaches the
    ''' numeric check as "0" and passes it.
    ''' </summary>
    Private Sub txtStanHrsDaily_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStanHrsDaily.Leave
        ' sender is declared as Object, so Text is resolved by late binding at run time; assigning
        ' 0 gives the text "0".
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub
    Private Sub txtStanHrsDaily_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtStanHrsDaily.Validating
        Try
            ' CType throws if this handler is ever attached to a control that is not a TextBox.
            ' The empty Catch then lets focus move on without a check.
            Dim textBoxSender As TextBox
            textBoxSender = CType(sender, TextBox)
            ' Trim lets surrounding spaces through, so " 8 " passes, while "abc" or "8.5.1" fails.
            If Not IsNumeric(textBoxSender.Text.Trim) Then
                MessageBox.Show("Please enter a valid Numeric Value in this box." & Chr(13) & "", "Information",
                      MessageBoxButtons.OK)
                ' Selecting the whole entry means the next keystroke replaces the bad text
                ' outright.
                textBoxSender.SelectAll()
                ' Cancelling keeps focus in the box, so the user cannot leave until the text is
                ' numeric or empty.
                e.Cancel = True
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Weekly hours get the same empty-to-zero rule as daily hours, but no Validating check follows
    ''' here.
    ''' </summary>
    Private Sub txtStanHrsWeekly_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStanHrsWeekly.Leave
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub

    ''' <summary>
    ''' Pension percentage is defaulted to "0" when left empty.
    ''' </summary>
    Private Sub txtPenPerc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPenPerc.Leave
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub

    ''' <summary>
    ''' Same key filter as the other numeric boxes. Because the period is allowed on every press,
    ''' more than one can be typed.
    ''' </summary>
    Private Sub txtPenPerc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPenPerc.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Medical percentage key filter; any text that gets in is passed to iiif by the TextChanged
    ''' handler.
    ''' </summary>
    Private Sub txtMedPerc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMedPerc.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Misc 1 percentage key filter.
    ''' </summary>
    Private Sub txtMisc1Perc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMisc1Perc.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Misc 1 percentage defaults to "0" when left empty, which raises its TextChanged handler and
    ''' stores that value.
    ''' </summary>
    Private Sub txtMisc1Perc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMisc1Perc.Leave
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub

    ''' <summary>
    ''' Misc 2 percentage defaults to "0" when left empty, which also goes through its TextChanged
    ''' write.
    ''' </summary>
    Private Sub txtMisc2Perc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMisc2Perc.Leave
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub

    ''' <summary>
    ''' Misc 2 percentage key filter.
    ''' </summary>
    Private Sub txtMisc2Perc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMisc2Perc.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Vision percentage key filter.
    ''' </summary>
    Private Sub txtVisPerc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisPerc.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Vision percentage defaults to "0" when left empty, which also goes through its TextChanged
    ''' write.
    ''' </summary>
    Private Sub txtVisPerc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVisPerc.Leave
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub

    ''' <summary>
    ''' Deferred-payment percentage defaults to "0" when left empty.
    ''' </summary>
    Private Sub txtDefPymtPerc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefPymtPerc.Leave
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub

    ''' <summary>
    ''' Deferred-payment percentage key filter.
    ''' </summary>
    Private Sub txtDefPymtPerc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDefPymtPerc.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cafeteria percentage key filter.
    ''' </summary>
    Private Sub txtCafPerc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCafPerc.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cafeteria percentage defaults to "0" when left empty, which also goes through its
    ''' TextChanged write.
    ''' </summary>
    Private Sub txtCafPerc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCafPerc.Leave
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub

    ''' <summary>
    ''' Dental percentage defaults to "0" when left empty, which also goes through its TextChanged
    ''' write.
    ''' </summary>
    Private Sub txtDentPerc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDentPerc.Leave
        If sender.Text = String.Empty Then sender.Text = 0
    End Sub

    ''' <summary>
    ''' Dental percentage key filter.
    ''' </summary>
    Private Sub txtDentPerc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDentPerc.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Amount boxes use the same filter, so "$" and "," cannot be typed. A box that already shows
    ''' currency text can have digits added or deleted, but the symbol cannot be retyped.
    ''' </summary>
    Private Sub txtPenAmt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPenAmt.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Medical amount key filter; LostFocus later reformats whatever digits remain.
    ''' </summary>
    Private Sub txtMedAmt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMedAmt.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Misc 2 amount key filter.
    ''' </summary>
    Private Sub txtMisc2Amt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMisc2Amt.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Misc 1 amount key filter.
    ''' </summary>
    Private Sub txtMisc1Amt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMisc1Amt.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Dental amount key filter.
    ''' </summary>
    Private Sub txtDentAmt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDentAmt.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cafeteria amount key filter.
    ''' </summary>
    Private Sub txtCafAmt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCafAmt.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Vision amount key filter.
    ''' </summary>
    Private Sub txtVisAmt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisAmt.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deferred-payment amount key filter. Its Catch, like most here, ignores any exception, so the
    ''' key is then neither explicitly allowed nor blocked.
    ''' </summary>
    Private Sub txtDefPymtAmt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDefPymtAmt.KeyPress
        Try
            If IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
