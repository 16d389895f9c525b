' Copies one source employee's values from the BQEmployee table, picked by row index, onto the
' matching rows that already exist in the BQHREmployee, BQHREmpPayroll and BQHREmpContact tables
' of the shared dataset dsBQtoBQHR. These update methods only change in-memory DataRows. The
' employee update also appends the ID of each employee whose copied Status is "Terminated" to the
' shared TerminatedEmpList table. TerminateEmp later reads that list and writes to the
' EmpTermination table over _BQHRConnection, so the employee updates must run before TerminateEmp
' for their terminations to be stored. gf_CleanString doubles apostrophes for use inside quoted
' literals.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class clsGetBQToBQHREmployees



#Region "UpdateEmployee"

    ''' <summary>
    ''' Finds the BQHREmployee row whose EmployeeID equals sEmpID and overwrites its fields with the
    ''' BQEmployee row at index BQEmpLCV. Only the first match is edited, and nothing happens when
    ''' there is no match.
    ''' </summary>
    Private Sub fp_UpdateEmployeeTableAlreadyPresentData(ByVal sEmpID As String, ByVal BQEmpLCV As Integer)

        Dim drUpdateEmp() As DataRow
        Dim iEmpLCV As Integer
        ' iEmpLCV holds the same index as BQEmpLCV, so the EmpMemo read near the end uses the same
        ' source row as every other field.
        iEmpLCV = BQEmpLCV
        ' sEmpID sits inside single quotes in the filter, so any apostrophe in it is doubled there,
        ' or the filter expression fails to parse.
        drUpdateEmp = dsBQtoBQHR.Tables("BQHREmployee").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "'")
        ' An index outside the BQEmployee rows, or a missing column, throws inside this Try and is
        ' reported by the message box below.
        Try
            'Empty Catch should be handled for better coding
            'Added the message box
            If drUpdateEmp.Length > 0 Then
                ' BeginEdit holds back row change events and constraint checks until EndEdit, so
                ' constraint errors from these assignments surface when EndEdit runs.
                drUpdateEmp(0).BeginEdit()
                drUpdateEmp(0).Item("EmpFName") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpFName")
                drUpdateEmp(0).Item("EmpMI") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpMI")
                drUpdateEmp(0).Item("EmpLName") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpLName")
                drUpdateEmp(0).Item("EmpSalt") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpSalt")

                drUpdateEmp(0).Item("EmpCompany") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpCompany")
                drUpdateEmp(0).Item("EmpStreet") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpStreet")
                drUpdateEmp(0).Item("EmpStreet2") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpStreet2")
                drUpdateEmp(0).Item("EmpCity") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpCity")
                drUpdateEmp(0).Item("EmpState") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpState")
                drUpdateEmp(0).Item("EmpZip") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpZip")
                drUpdateEmp(0).Item("EmpCountry") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpCountry")
                drUpdateEmp(0).Item("EmpSSN") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpSSN")
                drUpdateEmp(0).Item("EmpTitle") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpTitle")
                ' Some names differ between the tables: both EmpPhone and EmpHPhone take the
                ' source EmpHPhone, and EmpFax takes the source EmpHFax.
                drUpdateEmp(0).Item("EmpPhone") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpHPhone")
                drUpdateEmp(0).Item("EmpHPhone") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpHPhone")
                drUpdateEmp(0).Item("EmpFax") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpHFax")
                drUpdateEmp(0).Item("EmpEmail") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpEmail")
                drUpdateEmp(0).Item("EmpURL") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpURL")

                drUpdateEmp(0).Item("EmpBillRate") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpBillRate")
                drUpdateEmp(0).Item("EmpCostRate") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpCostRate")
                drUpdateEmp(0).Item("EmpOTBillRate") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpOTBillRate")
                drUpdateEmp(0).Item("EmpOTCostRate") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpOTCostRate")

                drUpdateEmp(0).Item("EmpDepartment") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpDepartment")
                drUpdateEmp(0).Item("EmpDateHired") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpDateHired")
                drUpdateEmp(0).Item("EmpDateReleased") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpDateReleased")
                drUpdateEmp(0).Item("EmpManager") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("EmpManager")

                ' The cell phone has its own Try. If the source table has no MobileNumber column,
                ' reading it throws, the field becomes an empty string, and the remaining fields
                ' are still copied.
                Try
                    drUpdateEmp(0).Item("EmpCellPhone") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("MobileNumber")
                Catch ex As Exception
                    drUpdateEmp(0).Item("EmpCellPhone") = ""
                End Try


                drUpdateEmp(0).Item("Status") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("Status")


                ' The test runs on the value just copied and is an exact, case-sensitive match on
                ' "Terminated". A DBNull status becomes "" through ToString and does not match.
                If drUpdateEmp(0).Item("Status").ToString() = "Terminated" Then
                    ' Each matching call adds a row, so the same EmployeeID can appear in
                    ' TerminatedEmpList more than once. TerminateEmp handles this because it
                    ' deletes before it inserts.
                    Dim term As DataRow = TerminatedEmpList.NewRow
                    term.Item("TerminatedEmp") = drUpdateEmp(0).Item("EmployeeID")
                    TerminatedEmpList.Rows.Add(term)

                End If
                ' LastUpdated is copied from the source row here, while the payroll and contact
                ' updates stamp the current time instead.
                drUpdateEmp(0).Item("LastUpdated") = dsBQtoBQHR.Tables("BQEmployee").Rows(BQEmpLCV).Item("LastUpdated")
                drUpdateEmp(0).Item("EmpMemo") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpMemo")
                drUpdateEmp(0).EndEdit()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            If ex.GetType().FullName = "System.Data.ConstraintException" Then
            End If
        End Try

    End Sub
#End Region

#Region "UpdateEmployeePayroll"

    ''' <summary>
    ''' Finds the BQHREmpPayroll row for sEmpID and overwrites its payroll, withholding, bank and
    ''' deduction fields from the BQEmployee row at index BQEmpLCV. It edits only the first match,
    ''' and does nothing when no row matches.
    ''' </summary>
    Private Sub fp_UpdateEmployeePayrollTableAlreadyPresentData(ByVal sEmpID As String, ByVal BQEmpLCV As Integer)
        Dim iEmpLCV As Integer
        Try

            Dim drUpdateEmpPayroll() As DataRow
            iEmpLCV = BQEmpLCV
            drUpdateEmpPayroll = dsBQtoBQHR.Tables("BQHREmpPayroll").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "'")

            If drUpdateEmpPayroll.Length > 0 Then
                drUpdateEmpPayroll(0).BeginEdit()
                ' The key is rewritten from the source row. If sEmpID differs from that row's
                ' EmployeeID, the matched payroll row takes on the source's ID.
                drUpdateEmpPayroll(0).Item("EmployeeID") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmployeeID")
                drUpdateEmpPayroll(0).Item("EPSalary") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPSalary")
                drUpdateEmpPayroll(0).Item("EPPayPeriod") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPPayPeriod")
                drUpdateEmpPayroll(0).Item("EPFedStatus") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPFedStatus")
                drUpdateEmpPayroll(0).Item("EPFedAllow") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPFedAllow")
                drUpdateEmpPayroll(0).Item("EPFedExtra") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPFedExtra")
                drUpdateEmpPayroll(0).Item("EPStateStatus") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPStateStatus")
                drUpdateEmpPayroll(0).Item("EPStatesWH") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPStatesWH")
                drUpdateEmpPayroll(0).Item("EPStatesUI") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPStatesUI")
                drUpdateEmpPayroll(0).Item("EPStateW2ID") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPStateW2ID")
                drUpdateEmpPayroll(0).Item("EPPayItemsWH") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPPayItemsWH")
                drUpdateEmpPayroll(0).Item("EPPayItemsSUI") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPPayItemsSUI")
                drUpdateEmpPayroll(0).Item("EPStateAllow") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPStateAllow")
                drUpdateEmpPayroll(0).Item("EPStateExtra") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPStateExtra")
                drUpdateEmpPayroll(0).Item("EPStateMisc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPStateMisc")
                drUpdateEmpPayroll(0).Item("EPLocalStatus") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPLocalStatus")
                drUpdateEmpPayroll(0).Item("EPLocalAllow") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPLocalAllow")
                drUpdateEmpPayroll(0).Item("EPLocalW2ID") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPLocalW2ID")
                drUpdateEmpPayroll(0).Item("EPFedTax") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPFedTax")
                drUpdateEmpPayroll(0).Item("EPSSec") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPSSec")
                drUpdateEmpPayroll(0).Item("EPMCare") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPMCare")
                drUpdateEmpPayroll(0).Item("EPFuta") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPFuta")
                drUpdateEmpPayroll(0).Item("EPPension") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPPension")
                drUpdateEmpPayroll(0).Item("EPDeferred") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPDeferred")
                drUpdateEmpPayroll(0).Item("EPDateLastRaise") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPDateLastRaise")
                drUpdateEmpPayroll(0).Item("EPStateDI") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPStateDI")
                drUpdateEmpPayroll(0).Item("EPPayItemsStateDI") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EPPayItemsStateDI")
                drUpdateEmpPayroll(0).Item("EmpBankRtng") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpBankRtng")
                drUpdateEmpPayroll(0).Item("EmpBankAcct") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpBankAcct")
                drUpdateEmpPayroll(0).Item("EmpAutoDeposit") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpAutoDeposit")
                drUpdateEmpPayroll(0).Item("EmpPensionAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpPensionAmt")
                drUpdateEmpPayroll(0).Item("EmpPensionPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpPensionPerc")
                drUpdateEmpPayroll(0).Item("EmpCafeteriaAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpCafeteriaAmt")
                drUpdateEmpPayroll(0).Item("EmpCafeteriaPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpCafeteriaPerc")
                drUpdateEmpPayroll(0).Item("EmpMedAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpMedAmt")
                drUpdateEmpPayroll(0).Item("EmpMedPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpMedPerc")
                drUpdateEmpPayroll(0).Item("EmpDentAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpDentAmt")
                drUpdateEmpPayroll(0).Item("EmpDentPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpDentPerc")
                drUpdateEmpPayroll(0).Item("EmpVisAmt") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpVisAmt")
                drUpdateEmpPayroll(0).Item("EmpVisPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpVisPerc")
                drUpdateEmpPayroll(0).Item("EmpOtherDeduct1Amt") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpOtherDeduct1Amt")
                drUpdateEmpPayroll(0).Item("EmpOtherDeduct1Perc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpOtherDeduct1Perc")
                drUpdateEmpPayroll(0).Item("EmpOtherDeduct2Amt") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpOtherDeduct2Amt")
                drUpdateEmpPayroll(0).Item("EmpOtherDeduct2Perc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpOtherDeduct2Perc")
                drUpdateEmpPayroll(0).Item("EmpDefPymt") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpDefPymt")
                drUpdateEmpPayroll(0).Item("EmpDefPymtPerc") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpDefPymtPerc")
                drUpdateEmpPayroll(0).Item("StandardDayHours") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("StandardDayHours")

                ' The source column StandardHours is stored in StandardWeekHours; the day hours
                ' keep the same name in both tables.
                drUpdateEmpPayroll(0).Item("StandardWeekHours") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("StandardHours")
                drUpdateEmpPayroll(0).Item("AutoOTCheck") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("AutoOTCheck")
                ' Now is local machine time, so LastUpdated records when the sync ran, not when
                ' the source changed.
                drUpdateEmpPayroll(0).Item("LastUpdated") = Now
                drUpdateEmpPayroll(0).EndEdit()
            End If
        Catch ex As Exception
            ' Errors from a bad index or a missing source column end up here. Any fields already
            ' assigned before the error keep their new values in the row.
            MessageBox.Show(ex.Message)

        End Try
    End Sub
#End Region

#Region "UpdateEmployeeContact"

    ''' <summary>
    ''' Finds the BQHREmpContact row whose ContactID equals sContactGUID and refreshes its relation
    ''' and phone from the BQEmployee row at index BQEmpLCV.
    ''' </summary>
    Private Sub fp_UpdateEmployeeContactTableAlreadyPresentData(ByVal sContactGUID As String, ByVal BQEmpLCV As Integer)
        Dim drUpdateContact As DataRow()
        Dim iEmpLCV As Integer
        iEmpLCV = BQEmpLCV
        Try
            ' sContactGUID is placed between single quotes exactly as given, so the DataTable
            ' filter only matches a ContactID spelled the same way.
            drUpdateContact = dsBQtoBQHR.Tables("BQHREmpContact").Select("ContactID='" & sContactGUID & "'")
            If drUpdateContact.Length > 0 Then
                drUpdateContact(0).BeginEdit()
                drUpdateContact(0).Item("ContactRelation") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpContactRelation")
                drUpdateContact(0).Item("ContactPhone") = dsBQtoBQHR.Tables("BQEmployee").Rows(iEmpLCV).Item("EmpContactPhone")
                ' Every contact updated here is marked as not an emergency contact, whatever its
                ' value was before.
                drUpdateContact(0).Item("isEmergencyContact") = 0
                drUpdateContact(0).Item("LastUpdated") = Now
                drUpdateContact(0).EndEdit()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns sInput with each apostrophe doubled so it can sit inside a single-quoted literal.
    ''' For example, O'Brien becomes O''Brien, and an input with no apostrophes comes back
    ''' unchanged.
    ''' </summary>
    Public Function gf_CleanString(ByVal sInput As String) As String
        Dim sTempString As String
        Dim i As Int16
        Dim sOutput As String
        sTempString = ""
        ' Mid is 1-based, so the loop runs from 1 to the length. Len of Nothing is 0, so a Nothing
        ' input skips the loop and returns an empty string.
        For i = 1 To CType(Len(sInput), Short)
            If Mid(sInput, i, 1) = "'" Then
                sTempString = sTempString & "''"
            Else
                sTempString = sTempString & Mid(sInput, i, 1)
            End If
        Next i
        sOutput = sTempString
        gf_CleanString = sOutput
    End Function

    ''' <summary>
    ''' For each EmployeeID collected in TerminatedEmpList, this removes any existing EmpTermination
    ''' rows for that ID and then inserts one new row, so each listed ID ends with exactly one row.
    ''' _BQHRConnection must already be open, and database errors are not caught here, so they reach
    ''' the caller.
    ''' </summary>
    Private Sub TerminateEmp()
        Dim objOleDBCommand, objOleDBCommandInsert As OleDbCommand
        Dim result As Object
        Dim SQL, sSQL As String
        Dim i As Integer
        Dim objInsertCommand As OleDbCommand

        ' The list is read but not emptied. Running this twice over the same list leaves the same
        ' result, because each pass deletes and then re-inserts.
        For i = 0 To TerminatedEmpList.Rows.Count - 1 Step 1

            ' OleDb binds ? placeholders by position, not by the parameter name, so each command
            ' needs exactly one value added in that order.
            SQL = "Select Count(*) from EmpTermination where EmployeeID=?"

            objOleDBCommand = New OleDbCommand()
            objOleDBCommand.Connection = _BQHRConnection
            objOleDBCommand.CommandText = SQL
            ' The ID is read from the first column of the list row, which is where the employee
            ' update stores TerminatedEmp.
            objOleDBCommand.Parameters.AddWithValue("@EmployeeID", TerminatedEmpList.Rows(i)(0).ToString())
            result = objOleDBCommand.ExecuteScalar()
            ' Count(*) comes back as a numeric Object. With Option Strict Off, CType converts it,
            ' and a count of 0 skips the delete.
            If Not result Is Nothing AndAlso CType(result, Integer) > 0 Then
                sSQL = "Delete from EmpTermination where EmployeeID =?"
                objOleDBCommandInsert = New OleDbCommand
                objOleDBCommandInsert.Connection = _BQHRConnection
                objOleDBCommandInsert.CommandText = sSQL
                objOleDBCommandInsert.Parameters.AddWithValue("@EmployeeID", TerminatedEmpList.Rows(i)(0).ToString())
                objOleDBCommandInsert.ExecuteNonQuery()
            End If

            ' The insert runs whether or not a delete happened. For example, an ID that already
            ' had two rows is counted as 2, both rows are deleted, and one row is inserted.
            SQL = "INSERT INTO EmpTermination(EmployeeID)" & "VALUES (?)"

            objInsertCommand = New OleDbCommand
            objInsertCommand.Connection = _BQHRConnection
            objInsertCommand.CommandText = SQL
            objInsertCommand.Parameters.AddWithValue("@EmployeeID", TerminatedEmpList.Rows(i)(0).ToString())
            objInsertCommand.ExecuteNonQuery()
        Next

    End Sub

End Class
