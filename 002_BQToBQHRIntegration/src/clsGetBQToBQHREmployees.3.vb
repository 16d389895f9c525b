' Copies employee records from the source database into the HR database's employee, payroll and
' contact tables. IniTVar binds the HR commands to _BQHRConnection and the source query to
' _BQConnection, and runs first because fp_fillDataset gives selBQEmp to daBQEmp and fills through
' it. fp_fillDataset loads the source rows and the current HR tables into dsBQtoBQHR, keying the
' HR employee and payroll tables on EmployeeID. fp_MoveEMPToBQHR then walks the source rows one at
' a time. It adds new rows, or, after the user confirms, hands duplicates to the update helpers,
' and saves all three HR tables at the end of each row while a progress form shows how far it has
' got.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Security.Cryptography
Imports System.Math

Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTabs
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.IO.Path
Imports System.Object

Partial Public Class clsGetBQToBQHREmployees

    ''' <summary>
    ''' Points every HR select, delete, insert and update command at _BQHRConnection and the single
    ''' source query at _BQConnection, so later reads and writes go to the right database.
    ''' </summary>
    Private Sub IniTVar()

        SelBQHREmp.Connection = _BQHRConnection
        delBQHREmp.Connection = _BQHRConnection
        InsBQHREmp.Connection = _BQHRConnection
        UpdBQHREmp.Connection = _BQHRConnection

        selBQHREmpPayroll.Connection = _BQHRConnection
        delBQHREmpPayroll.Connection = _BQHRConnection
        InsBQHREmpPayroll.Connection = _BQHRConnection
        updBQHREmpPayroll.Connection = _BQHRConnection

        selBQHREmpContact.Connection = _BQHRConnection
        delBQHREmpContact.Connection = _BQHRConnection
        InsBQHREmpContact.Connection = _BQHRConnection
        updBQHREmpContact.Connection = _BQHRConnection

        selBQEmp.Connection = _BQConnection
    End Sub

    Private Sub fp_fillDataset()

        Try
            ' daBQEmp gets its select command here, so the source fill just below depends on
            ' selBQEmp already having its connection from IniTVar.
            daBQEmp.SelectCommand = selBQEmp

            'Fill Employee Table
            daBQEmp.Fill(dsBQtoBQHR, "BQEmployee")
            ' HR employees are loaded before the key is set. Once EmployeeID is the primary key,
            ' adding a source row whose ID is already in HR raises a ConstraintException, which
            ' fp_MoveEMPToBQHR treats as "already present".
            daBQHREmp.Fill(dsBQtoBQHR, "BQHREmployee")
            Dim pk_col(1) As DataColumn
            pk_col(0) = dsBQtoBQHR.Tables("BQHREmployee").Columns("EmployeeID")
            dsBQtoBQHR.Tables("BQHREmployee").PrimaryKey = pk_col
            'Fill Employee Payroll Table
            daBQHREmpPayroll.Fill(dsBQtoBQHR, "BQHREmpPayroll")
            ' Payroll is keyed on EmployeeID for the same reason, so a second payroll row for an
            ' existing employee is detected as a ConstraintException.
            Dim pk_col1(1) As DataColumn
            pk_col1(0) = dsBQtoBQHR.Tables("BQHREmpPayroll").Columns("EmployeeID")
            dsBQtoBQHR.Tables("BQHREmpPayroll").PrimaryKey = pk_col1
            'Fill Employee Contact Table
            daBQHREmpContact.Fill(dsBQtoBQHR, "BQHREmpContact")

        Catch eR As Exception
            ' A fill failure is shown and swallowed, so the caller is not told that the dataset
            ' may be only partly filled.
            MessageBox.Show(eR.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds an HR employee, payroll and contact row from each source row and saves them. A
    ''' duplicate EmployeeID prompts once per employee, and that answer also decides whether
    ''' existing payroll and contact data is overwritten.
    ''' </summary>
    Private Sub fp_MoveEMPToBQHR()

        Try
            Dim local_ProgressIncrement As Double
            Dim EmployeeRow As DataRow
            Dim ContactRow As DataRow
            Dim PayrollRow As DataRow
            Dim l_TotalRecords As String
            Dim TerminatedEmployeeRow As DataRow
            Dim i As Integer
            Dim l_Progress As Double
            ' l_TotalRecords holds the row count as a String, converted implicitly under Option
            ' Strict Off, and is used only for the status label.
            l_TotalRecords = dsBQtoBQHR.Tables("BQEmployee").Rows.Count()

            ' Each source row is worth an equal share of 100; with 50 rows that is 2.0 per row.
            ' With no rows the division gives infinity rather than an error, and the loop never
            ' runs.
            local_ProgressIncrement = 100 / dsBQtoBQHR.Tables("BQEmployee").Rows.Count()
            frmBQToBQHR.DefInstance.Show()
            ' Progress continues from the bar's current value rather than from zero.
            l_Progress = frmBQToBQHR.DefInstance.prgEmpStatus.Value
            ' The counter set on each pass replaces this caption, so it stays visible only when
            ' there are no rows.
            frmBQToBQHR.DefInstance.lblTransferStatus.Text = "Transferring Employee(s) from VelroVio "
            For i = 0 To dsBQtoBQHR.Tables("BQEmployee").Rows.Count - 1
                ' Starts as True so that payroll and contacts are overwritten whenever no
                ' duplicate prompt was shown, including when the employee row failed for another
                ' reason.
                Dim l_OverwriteConfirmed As Boolean = True
                ' i is zero-based, so with 50 rows the label reads 0/50 for the first employee and
                ' 49/50 for the last.
                frmBQToBQHR.DefInstance.lblTransferStatus.Text = i.ToString & "/" & l_TotalRecords
                ' The new row stays detached until Rows.Add, so if any copy below throws, the row
                ' is simply dropped.
                EmployeeRow = dsBQtoBQHR.Tables("BQHREmployee").NewRow()
                Try
                    EmployeeRow("EmployeeID") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmployeeID")
                    EmployeeRow("EmpFName") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpFName")
                    EmployeeRow("EmpMI") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpMI")
                    EmployeeRow("EmpLName") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpLName")
                    EmployeeRow("EmpSalt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpSalt")
                    EmployeeRow("EmpCompany") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpCompany")
                    EmployeeRow("EmpStreet") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpStreet")
                    EmployeeRow("EmpStreet2") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpStreet2")
                    EmployeeRow("EmpCity") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpCity")
                    EmployeeRow("EmpState") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpState")
                    EmployeeRow("EmpZip") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpZip")
                    EmployeeRow("EmpCountry") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpCountry")
                    EmployeeRow("EmpSSN") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpSSN")
                    EmployeeRow("EmpTitle") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpTitle")
                    ' Both EmpPhone and EmpHPhone take the source home phone.
                    EmployeeRow("EmpPhone") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpHPhone")
                    EmployeeRow("EmpHPhone") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpHPhone")

                    EmployeeRow("EmpFax") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpHFax")
                    EmployeeRow("EmpEmail") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpEmail")
                    EmployeeRow("EmpURL") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpURL")
                    EmployeeRow("EmpBillRate") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpBillRate")
                    EmployeeRow("EmpCostRate") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpCostRate")
                    EmployeeRow("EmpOTBillRate") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpOTBillRate")
                    EmployeeRow("EmpOTCostRate") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpOTCostRate")
                    EmployeeRow("EmpDepartment") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpDepartment")
                    EmployeeRow("EmpDateHired") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpDateHired")
                    EmployeeRow("EmpDateReleased") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpDateReleased")
                    EmployeeRow("EmpManager") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpManager")
                    ' If the MobileNumber value cannot be read, an empty string is stored instead
                    ' of failing the whole employee.
                    Try
                        EmployeeRow("EmpCellPhone") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("MobileNumber")
                    Catch oEx As Exception
                        EmployeeRow("EmpCellPhone") = ""
                    End Try
                    ' Every transferred employee gets BQUser set to 0.
                    EmployeeRow("BQUser") = 0
                    EmployeeRow("Status") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("Status")
                    ' Appending an empty string turns DBNull into text, so the comparison does not
                    ' throw. The terminated ID is recorded before the row is added, so it is kept
                    ' even when the add fails as a duplicate.
                    If (EmployeeRow("Status") & "") = "Terminated" Then
                        TerminatedEmployeeRow = TerminatedEmpList.NewRow()
                        TerminatedEmployeeRow.Item(0) = EmployeeRow("EmployeeID")
                        TerminatedEmpList.Rows.Add(TerminatedEmployeeRow)
                    End If
                    EmployeeRow("LastUpdated") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("LastUpdated")
                    ' The source memo is RTF. Loading it into a throwaway RichTextBox and reading
                    ' Text stores plain text, and a null memo becomes an empty Rtf string.
                    Using m_RichTextBox As New RichTextBox
                        m_RichTextBox.Rtf = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpMemo") & ""
                        EmployeeRow("EmpMemo") = m_RichTextBox.Text
                    End Using
                    ' The EmployeeID key is checked against the existing HR rows here, which is
                    ' what raises the ConstraintException handled below.
                    dsBQtoBQHR.Tables("BQHREmployee").Rows.Add(EmployeeRow)
                Catch oEX As Exception
                    ' Only a duplicate EmployeeID prompts the user. Any other error skips this
                    ' employee's main row and is shown to the user.
                    If oEX.GetType.FullName = "System.Data.ConstraintException" Then
                        Dim l_Str As String
                        l_Str = "Employee " & """" & dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmployeeID") & """" & " is already present in VelroVio HR," & vbCrLf & "Do you want to transfer its details again?" & vbCrLf
                        l_Str = l_Str & " " & "It will overwrite all its previous details."
                        Dim result As DialogResult = MessageBox.Show(l_Str, "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        ' The answer is kept so that the payroll and contact steps for this same
                        ' employee follow it.
                        l_OverwriteConfirmed = (result = DialogResult.Yes)
                        If result = DialogResult.Yes Then
                            ' Instead of being added, the duplicate is passed to the update helper
                            ' with its EmployeeID and source row index.
                            fp_UpdateEmployeeTableAlreadyPresentData(dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmployeeID"), i)
                        End If
                    Else
                        MessageBox.Show(oEX.Message)
                    End If
                End Try


                ' Payroll runs whatever the answer to the overwrite prompt was, but existing
                ' payroll is only overwritten if the user agreed.
                Try
                    ' Payroll is built from the same source row whether or not the employee row
                    ' was added.
                    PayrollRow = dsBQtoBQHR.Tables("BQHREmpPayroll").NewRow()
                    PayrollRow("EmployeeID") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmployeeID")
                    PayrollRow("EPSalary") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPSalary")
                    PayrollRow("EPPayPeriod") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPPayPeriod")
                    PayrollRow("EPFedStatus") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPFedStatus")
                    PayrollRow("EPFedAllow") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPFedAllow")
                    PayrollRow("EPFedExtra") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPFedExtra")
                    PayrollRow("EPStateStatus") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPStateStatus")
                    PayrollRow("EPStatesWH") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPStatesWH")
                    PayrollRow("EPStatesUI") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPStatesUI")
                    PayrollRow("EPStateW2ID") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPStateW2ID")

                    PayrollRow("EPPayItemsWH") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPPayItemsWH")
                    PayrollRow("EPPayItemsSUI") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPPayItemsSUI")
                    PayrollRow("EPStateAllow") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPStateAllow")
                    PayrollRow("EPStateExtra") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPStateExtra")
                    PayrollRow("EPStateMisc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPStateMisc")

                    PayrollRow("EPLocalStatus") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPLocalStatus")
                    PayrollRow("EPLocalAllow") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPLocalAllow")
                    PayrollRow("EPLocalW2ID") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPLocalW2ID")

                    PayrollRow("EPFedTax") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPFedTax")
                    PayrollRow("EPSSec") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPSSec")
                    PayrollRow("EPMCare") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPMCare")
                    PayrollRow("EPFuta") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPFuta")
                    PayrollRow("EPPension") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPPension")
                    PayrollRow("EPDeferred") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPDeferred")

                    PayrollRow("EPDateLastRaise") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPDateLastRaise")

                    PayrollRow("EPStateDI") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPStateDI")
                    PayrollRow("EPPayItemsStateDI") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EPPayItemsStateDI")

                    PayrollRow("EmpBankRtng") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpBankRtng")
                    PayrollRow("EmpBankAcct") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpBankAcct")
                    PayrollRow("EmpAutoDeposit") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpAutoDeposit")
                    PayrollRow("EmpPensionAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpPensionAmt")
                    PayrollRow("EmpPensionPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpPensionPerc")
                    PayrollRow("EmpCafeteriaAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpCafeteriaAmt")
                    PayrollRow("EmpCafeteriaPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpCafeteriaPerc")
                    PayrollRow("EmpMedAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpMedAmt")
                    PayrollRow("EmpMedPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpMedPerc")
                    PayrollRow("EmpDentAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpDentAmt")
                    PayrollRow("EmpDentPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpDentPerc")
                    PayrollRow("EmpVisAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpVisAmt")
                    PayrollRow("EmpVisPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpVisPerc")
                    PayrollRow("EmpOtherDeduct1Amt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpOtherDeduct1Amt")
                    PayrollRow("EmpOtherDeduct1Perc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpOtherDeduct1Perc")
                    PayrollRow("EmpOtherDeduct2Amt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpOtherDeduct2Amt")
                    PayrollRow("EmpOtherDeduct2Perc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpOtherDeduct2Perc")
                    PayrollRow("EmpDefPymt") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpDefPymt")
                    PayrollRow("EmpDefPymtPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpDefPymtPerc")
                    PayrollRow("StandardDayHours") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("StandardDayHours")
                    ' The HR week-hours column is filled from the source StandardHours column.
                    PayrollRow("StandardWeekHours") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("StandardHours")
                    PayrollRow("AutoOTCheck") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("AutoOTCheck")
                    ' Payroll records the transfer time, while the employee row keeps the source
                    ' LastUpdated value.
                    PayrollRow("LastUpdated") = Now
                    dsBQtoBQHR.Tables("BQHREmpPayroll").Rows.Add(PayrollRow)
                Catch oEX As Exception
                    ' Payroll errors other than a confirmed duplicate are dropped without a
                    ' message, unlike in the employee and contact steps.
                    If oEX.GetType.FullName = "System.Data.ConstraintException" AndAlso l_OverwriteConfirmed Then
                        ' Existing payroll is overwritten unless the user declined above.
                        fp_UpdateEmployeePayrollTableAlreadyPresentData(dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmployeeID"), i)
                    End If
                End Try




                ' The contact table has no primary key in the dataset, so duplicates are found by
                ' querying the HR database directly. A fresh GUID is made on each attempt but is
                ' used only when the contact is new.
                Try
                    ContactRow = dsBQtoBQHR.Tables("BQHREmpContact").NewRow()
                    ContactRow("ContactID") = System.Guid.NewGuid
                    ' EmployeeRow is filled before any add, so it carries the source EmployeeID
                    ' even after a duplicate employee.
                    ContactRow("EmployeeID") = EmployeeRow("EmployeeID")
                    ContactRow("ContactName") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpContact")
                    ContactRow("ContactRelation") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpContactRelation")
                    ContactRow("ContactPhone") = dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpContactPhone")
                    ContactRow("isEmergencyContact") = 0

                    ContactRow("LastUpdated") = Now
                    ' A null, empty or whitespace-only contact name means no contact is written or
                    ' updated for this employee.
                    If IsDBNull(ContactRow("ContactName")) <> True Then
                        Dim l_twhereClause As String
                        l_twhereClause = ContactRow("ContactName") & ""
                        l_twhereClause = l_twhereClause.Trim()
                        If l_twhereClause = "" Then
                        Else


                            Dim lsql As String
                            ' OleDb binds the ? placeholders by position, so parameters must be
                            ' added in order, name and then employee ID; the @ names are not
                            ' matched.
                            lsql = "SELECT Count(EmployeeID) FROM EmpContacts "
                            lsql = lsql & "WHERE ContactName = ? "
                            lsql = lsql & "AND EmployeeID = ?;"
                            Dim sqlTemp As OleDbCommand

                            ' create a new instance of a command object
                            sqlTemp = New OleDbCommand

                            ' set the command object so it knows our query and which connection to go against
                            sqlTemp.Connection = _BQHRConnection
                            sqlTemp.CommandText = lsql
                            sqlTemp.Parameters.AddWithValue("@ContactName", dsBQtoBQHR.Tables("BQEmployee").Rows(i)("EmpContact") & "")
                            sqlTemp.Parameters.AddWithValue("@EmployeeID", EmployeeRow("EmployeeID") & "")
                            ' execute query
                            If sqlTemp.ExecuteScalar() = 0 Then
                                dsBQtoBQHR.Tables("BQHREmpContact").Rows.Add(ContactRow)
                            Else
                                ' The same command and its two parameters are reused, so only the
                                ' query text changes for this lookup.
                                lsql = "SELECT ContactID FROM EmpContacts "
                                lsql = lsql & "WHERE ContactName = ? "
                                lsql = lsql & "AND EmployeeID = ?;"

                                sqlTemp.Connection = _BQHRConnection
                                sqlTemp.CommandText = lsql
                                Dim l_GUID As Object
                                l_GUID = sqlTemp.ExecuteScalar()
                                ' If several rows match, ExecuteScalar returns only the first
                                ' row's ContactID, and only that contact is passed to the update
                                ' helper.
                                If Not l_GUID Is DBNull.Value AndAlso l_OverwriteConfirmed Then
                                    fp_UpdateEmployeeContactTableAlreadyPresentData(l_GUID.ToString, i)
                                End If

                            End If
                            sqlTemp = Nothing
                        End If
                    End If
                Catch oEx As Exception
                    MessageBox.Show(oEx.Message)
                End Try
                ' The bar first moves on the third row (i = 2). With 50 rows at 2.0 each, it gains
                ' 48 increments, or 96, on top of its starting value.
                If i > 1 Then
                    Try
                        l_Progress = l_Progress + local_ProgressIncrement
                        ' A value the progress bar rejects throws here, and the error is ignored
                        ' so the transfer goes on.
                        frmBQToBQHR.DefInstance.prgEmpStatus.Value = CInt(l_Progress)
                    Catch Ex As Exception
                    End Try
                    ' DoEvents lets the form repaint and respond between rows.
                    Application.DoEvents()
                End If
                Try
                    ' All three tables are saved after every employee, so each employee is
                    ' committed on its own and earlier employees stay saved if a later one fails.
                    daBQHREmp.Update(dsBQtoBQHR, "BQHREmployee")
                    dsBQtoBQHR.Tables("BQHREmployee").AcceptChanges()
                Catch oEX As Exception
                    ' RejectChanges drops the changes that failed to save, so the next employee's
                    ' save does not try to send them again.
                    dsBQtoBQHR.Tables("BQHREmployee").RejectChanges()
                    MessageBox.Show(oEX.Message)
                End Try
                Try
                    ' Contacts are saved before payroll. A failure in one table does not stop the
                    ' other from being saved.
                    daBQHREmpContact.Update(dsBQtoBQHR, "BQHREmpContact")
                    dsBQtoBQHR.Tables("BQHREmpContact").AcceptChanges()
                Catch oEX As Exception
                    dsBQtoBQHR.Tables("BQHREmpContact").RejectChanges()
                    MessageBox.Show(oEX.Message)
                End Try
                Try
                    daBQHREmpPayroll.Update(dsBQtoBQHR, "BQHREmpPayroll")
                    dsBQtoBQHR.Tables("BQHREmpPayroll").AcceptChanges()
                Catch oEX As Exception
                    dsBQtoBQHR.Tables("BQHREmpPayroll").RejectChanges()
                    MessageBox.Show(oEX.Message)
                End Try
            Next
        Catch eR As Exception
            ' An error outside the per-row handlers ends the loop and skips the remaining
            ' employees.
            MessageBox.Show(eR.Message)
        Finally
            ' The progress form is closed whether the loop finished or stopped on an error.
            frmBQToBQHR.DefInstance.Close()
        End Try

    End Sub

End Class
