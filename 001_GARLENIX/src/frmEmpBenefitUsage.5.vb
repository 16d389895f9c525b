' Recalculates the selected employee's sick and vacation totals, imports sick and vacation data
' from an external database, and looks up which sick and vacation benefit types an employee
' already holds. The link handler opens the external connection, builds clsGetSickVacfromBQ for
' the active employee, reloads the BenefitUsage table and, when the employee is found there, calls
' fp_ReCalcValues. That method refreshes the data and filters the usage grid to the employee. The
' fb_CancelCrcyMgr flag links fp_reInit to grdEmp_BeforeRowDeactivate: one sets it and the other
' consumes it on the next row change.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmEmpBenefitUsage
    Inherits System.Windows.Forms.Form

    Private Sub fp_ReCalcValues()

        Dim sEmpID As String
        fp_FillDataSet()
        ' The accrual object is rebuilt on each recalculation so it reflects the current
        ' cmbDateAsOf date.
        dsEmpBenfitAccrued = New clsCalcBenifitsAccrued(myConn, cmbDateAsOf.DateTime)
        fp_CalcSickAndVacHrs()
        ' Requires an active row in grdEmp; the link handler checks this before it reaches here.
        sEmpID = grdEmp.ActiveRow.Cells("EmployeeID").Value
        ' Clearing first keeps a single EmployeeID condition; otherwise each recalculation would
        ' add another equality condition.
        grdBenefitUsage.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
        grdBenefitUsage.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, sEmpID)

        ' Runs after the steps above so it sums whatever the used and available labels hold at
        ' that point.
        fp_CalcTotalEarned()
        Try
            Call fp_setActiveChildGrid()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub fp_CalcTotalEarned()
        Try
            ' Val reads only the leading number, so a used value of "4.00 hrs" and an available
            ' value of "12.50 hrs" give 16.5, which is shown as "16.50 hrs".
            lblSickHrsEarned.Text = FormatNumber(Val(lblSickHrsUsed.Text) + Val(lblSickHrsAvailable.Text), 2)
            lblVacHrsEarned.Text = FormatNumber(Val(lblVacHrsUsed.Text) + Val(lblVacHrsAvailable.Text), 2)
            lblSickHrsEarned.Text &= " hrs"
            lblVacHrsEarned.Text &= " hrs"
        Catch ex As Exception
            ' Any failure blanks both labels rather than leaving one of them stale.
            lblSickHrsEarned.Text = ""
            lblVacHrsEarned.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' When the employee has no usage rows, starts a new record, re-enables both grids and disables
    ''' Cancel. It also sets fb_CancelCrcyMgr so that leaving the employee row can discard that
    ''' record.
    ''' </summary>
    Private Sub fp_reInit(ByVal sEmpID As String)
        Dim Row() As DataRow
        Try

            'see if empexists
            'if it does then don't enable new button
            Row = ds_BenefitUsage.Tables("BenefitUsage").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "'")

            If Row.Length < 1 Then    ' active employee has no rows then
                Call cmdnew_click()
                grdEmp.Enabled = True
                grdBenefitUsage.Enabled = True
                fb_CancelCrcyMgr = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                Exit Sub
            End If
            TB.Tools("ksave").SharedProps.Enabled = True
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Runs once per flag: if nothing in the dataset changed, the pending new record is cancelled
    ''' and the toolbar returns to mode "E". The flag is cleared in either case.
    ''' </summary>
    Private Sub grdEmp_BeforeRowDeactivate(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdEmp.BeforeRowDeactivate
        If (fb_CancelCrcyMgr) Then
            If ds_BenefitUsage.HasChanges = False Then
                BenefitUsageCrcyMgr.CancelCurrentEdit()
                Call fp_EnableDisableToolBar("E")
            End If
            fb_CancelCrcyMgr = False
        End If
    End Sub
    Private Sub lnkGetFromVelroVio_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetFromVelroVio.LinkClicked
        Dim Cn_BQ As New OleDbConnection
        Try


            If grdEmp.ActiveRow Is Nothing Then
                Exit Sub
            End If


            If gp_getBQDBParams <> 0 Then
            End If
            ' Both global settings must be non-blank before connecting; otherwise the handler
            ' shows an error and exits, and the Finally block still closes the unopened
            ' connection.
            If gs_BQConnectString Is Nothing OrElse gs_BQConnectString.Trim = "" Then
                MessageBox.Show(Me, "No VelroVio Datafile found, please run the VelroVio application!", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If gs_BQDBDir Is Nothing OrElse gs_BQDBDir.Trim = "" Then
                MessageBox.Show(Me, "VelroVio Database Path not Found!", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            With Cn_BQ
                .ConnectionString = gs_BQConnectString
                .Open()
            End With

            Dim myGetSickVacfromBQ As BQToBQHRIntegration.clsGetSickVacfromBQ
            Try
                ' If construction with the active employee's ID throws, the constructor without an
                ' ID is used instead.
                myGetSickVacfromBQ = New BQToBQHRIntegration.clsGetSickVacfromBQ(myConn, Cn_BQ, grdEmp.ActiveRow.Cells("EmployeeId").Value.ToString)
            Catch ex As Exception
                myGetSickVacfromBQ = New BQToBQHRIntegration.clsGetSickVacfromBQ(myConn, Cn_BQ)
            End Try


            'blank out fields and refresh from ds
            If Not ds_BenefitUsage.Tables("BenefitUsage") Is Nothing Then
                ' Clearing before Fill makes the table a fresh copy instead of merging the new
                ' rows into the old ones.
                ds_BenefitUsage.Tables("BenefitUsage").Clear()
            End If
            ' The combo is detached while the table refills and is then rebound to the BenefitList
            ' table.
            cmbBenefitName.DataSource = Nothing
            da_BenefitUsage.Fill(ds_BenefitUsage, "BenefitUsage")
            cmbBenefitName.DataSource = ds_BenefitUsage.Tables("BenefitList")
            ' A missing employee is checked first. Closing the picker without a choice exits
            ' before the usage grid is reset. Only a found employee recalculates totals.
            If myGetSickVacfromBQ.DoesEmpExist = BQToBQHRIntegration.clsGetSickVacfromBQ.EmployeeIDExist.NO Then
                MessageBox.Show("EmployeeID does not exist in VelroVio", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                setFirstSelectedRow()

            ElseIf myGetSickVacfromBQ.Status = BQToBQHRIntegration.clsGetSickVacfromBQ.FRMSTATUS.CLOSED_WITHOUTSELCTION Then
                Exit Sub
            ElseIf myGetSickVacfromBQ.DoesEmpExist = BQToBQHRIntegration.clsGetSickVacfromBQ.EmployeeIDExist.YES Then
                fp_EnableDisableToolBar("E")
                fp_ReCalcValues()
            End If

            ' Reached in every case except closing without a selection, which exits above.
            fp_setActiveChildGrid()
            myGetSickVacfromBQ = Nothing

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path, including the early Exit Sub calls inside the Try.
            Cn_BQ.Close()

        End Try
    End Sub


    Private Sub grdBenefitUsage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdBenefitUsage.KeyDown
        If e.KeyData = Keys.Delete Then
            ' The Delete key uses the same delete routine as the toolbar command.
            cmdDelete_Click()
        End If
    End Sub

    Private Sub cmbStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStartDate.ValueChanged

    End Sub

    Private Sub btnGetFromVelroVio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFromVelroVio.Click
        ' Passes Nothing for both arguments; the link handler reads neither of them.
        Call lnkGetFromVelroVio_LinkClicked(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Adds NotEquals conditions to the benefit combo for SICK and VAC when the employee already
    ''' holds that type, so those types are hidden from the choices.
    ''' </summary>
    Private Sub fp_FilterRows(ByVal sEMpiD As String)
        Try

            With cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("BenefitType")
                ' Cleared first so conditions left from a previous employee do not carry over.
                .FilterConditions.Clear()
                If Me.GetSickBenefitTypeID(sEMpiD) <> 0 Then
                    .FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.NotEquals, BenefitType.SICK.ToString())
                End If


                If Me.GetVacBenefitTypeID(sEMpiD) <> 0 Then
                    .FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.NotEquals, BenefitType.VAC.ToString())
                End If
            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the BenefitTypeID of the employee's SICK benefit, or 0 when there is none.
    ''' ExecuteScalar takes the first column of the first row, and myConn must already be open.
    ''' </summary>
    Public Function GetSickBenefitTypeID(ByVal sEmpID As String) As Integer
        Dim cmd As OleDbCommand
        Dim o As Object
        Dim sqlstring As String

        sqlstring = "Select  EmpBenefits.BenefitTypeID FROM BenefitList INNER JOIN EmpBenefits ON BenefitList.BenefitTypeID = EmpBenefits.BenefitTypeID WHERE (((EmpBenefits.EmployeeID)=?) AND ((BenefitList.BenefitType)='" & BenefitType.SICK.ToString & "'));"

        cmd = New OleDbCommand()
        cmd.CommandText = sqlstring
        cmd.Connection = myConn
        ' The ID is bound to the positional parameter, and Nothing is sent as an empty string.
        cmd.Parameters.AddWithValue("?", If(sEmpID, ""))
        o = cmd.ExecuteScalar

        If o Is Nothing Or o Is System.DBNull.Value Then
            Return 0
        End If
        Return CDbl(o)

    End Function
    ''' <summary>
    ''' Same lookup as GetSickBenefitTypeID but for the VAC type; 0 means the employee holds no VAC
    ''' benefit.
    ''' </summary>
    Public Function GetVacBenefitTypeID(ByVal sEmpID As String) As Integer
        Dim cmd As OleDbCommand
        Dim o As Object
        Dim sqlstring As String

        sqlstring = "Select  EmpBenefits.BenefitTypeID FROM BenefitList INNER JOIN EmpBenefits ON BenefitList.BenefitTypeID = EmpBenefits.BenefitTypeID WHERE (((EmpBenefits.EmployeeID)=?) AND ((BenefitList.BenefitType)='" & BenefitType.VAC.ToString & "'));"

        cmd = New OleDbCommand()
        cmd.CommandText = sqlstring
        cmd.Connection = myConn
        cmd.Parameters.AddWithValue("?", If(sEmpID, ""))
        o = cmd.ExecuteScalar

        If o Is Nothing Or o Is System.DBNull.Value Then
            Return 0
        End If
        Return CDbl(o)

    End Function
End Class
