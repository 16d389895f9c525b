' Loads employee benefit enrolments, benefit definitions and employees into this DataSet, then
' works out for each enrolment how much has been accrued and used as of a given date. The
' constructor drives the work: adapters fill "MyEmpBenfits", "BenfitList" and "Emp", and
' fp_getBenefitAccruedDetails adds three result columns to "MyEmpBenfits" and fills them row by
' row. Accrual walks up to six tiers on the benefit's BenfitList row, each with a period length
' and an earn rate. The total is reported once as text with a unit word and once converted to
' hours. Used time sums usage records and converts days to hours with the employee's standard day
' length, and the hours conversion briefly changes the shared BQHRBenefitAccruedConstants.Day
' value.
Option Explicit On
Imports System.Data.OleDb
Public Class clsCalcBenifitsAccrued
    Inherits DataSet
    ''' <summary>
    ''' Every adapter and command here uses this connection. The constructor stores it as given,
    ''' while setConnection opens it first. OleDbDataAdapter.Fill opens and closes a closed
    ''' connection itself, but ExecuteScalar needs it already open.
    ''' </summary>
    Private myConn As New OleDbConnection
    Private sEmpiD As String
    Public WriteOnly Property setConnection() As OleDbConnection
        ' Purpose : Contains any code that is executed whenever the 
        '           value of a property is changed
        Set(ByVal Value As OleDbConnection)
            ' Opening before storing lets the scalar queries run; a connection that is already
            ' open is kept as it is.
            If Value.State = ConnectionState.Closed Then Value.Open()
            myConn = Value
        End Set

    End Property
    Public WriteOnly Property setEmployeeID() As String
        ' Purpose : Contains any code that is executed whenever the 
        '           value of a property is changed
        Set(ByVal Value As String)
            sEmpiD = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns "NA" when the benefit type has no BenfitList row, the employee has no enrolment for
    ''' it, or the enrolment has no start date. Otherwise it returns the accrued amount with two
    ''' decimals and a unit word. Only the first row of each Select is used, so duplicate enrolments
    ''' all get the first one's dates.
    ''' </summary>
    Private Function calcBenifitCurrentValue(ByVal pBenefitTypeID As Integer, ByVal pEmployeeID As String, ByVal pDateAsof As Date) As String
        ' Purpose : Return the benefit accrued based on input parameters. We return a string to allow
        ' us to return units of days\weeks etc.
        Dim iBenefitUnits As Integer
        Dim dDatDiff As Double
        Dim dBenefitAccrued As Double
        Dim datStart As Date
        Dim datEnd As Date
        Dim dtEnd(6) As Date
        Dim sResults As String
        Dim myRow() As DataRow
        myRow = Tables("BenfitList").Select("BenefitTypeID=" & pBenefitTypeID)
        If myRow.Length > 0 Then
            ' first lets find when we start computing units
            iBenefitUnits = CType(myRow(0)("PeriodUnits"), Integer)
            ' Find the starting date of benefit
            Dim EmpBenfitsRows() As DataRow
            ' Quotes in the employee ID are doubled so the value stays inside the quoted literal
            ' of the DataTable filter expression.
            EmpBenfitsRows = Tables("MyEmpBenfits").Select("BenefitTypeID = " & pBenefitTypeID & " AND EmployeeID = '" & Replace(pEmployeeID, "'", "''") & "'")
            If EmpBenfitsRows.Length > 0 Then
                ' We can only continue if we have a start date.
                If EmpBenfitsRows(0)("StartDate") IsNot DBNull.Value Then
                    datStart = CType(EmpBenfitsRows(0)("StartDate"), Date)
                Else
                    Return "NA"
                End If
                ' get the end date if there is any
                If EmpBenfitsRows(0)("EndDate") IsNot DBNull.Value Then
                    datEnd = CType(EmpBenfitsRows(0)("EndDate"), Date)
                Else
                    ' With no end date, the enrolment counts as running up to the as-of date.
                    datEnd = pDateAsof
                End If

            Else
                Return "NA"
            End If
            ' Pass i reads tier i: Period{i} is its length in PeriodUnits and EarnRate{i} the
            ' amount per unit. dtEnd(i) is where the tier would finish from datStart. dDatDiff is
            ' the units elapsed from datStart to the end date if the tier passes it, otherwise to
            ' the as-of date. Example in days: Period1 = 30, EarnRate1 = 0.5, EarnRate2 = 1, as-of
            ' 45 days after start, no end date. Tier 1 finishes early, adds 0.5 × 30 = 15 and
            ' moves datStart 30 days on. Tier 2 overruns and adds 1 × 15 elapsed days, giving 30.
            For i As Integer = 1 To 6
                Select Case iBenefitUnits
                    Case 0  'hours
                        ' Hours are measured in whole minutes over 60, so part hours count as
                        ' fractions.
                        dtEnd(i) = DateAdd("h", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            dDatDiff = DateDiff("n", datStart, datEnd) / 60
                        Else
                            dDatDiff = DateDiff("n", datStart, pDateAsof) / 60
                        End If

                    Case 1  'days
                        dtEnd(i) = DateAdd("d", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            ' Days are counted in whole hours over 24, keeping part days as
                            ' fractions.
                            dDatDiff = DateDiff("h", datStart, datEnd) / 24
                        Else
                            dDatDiff = DateDiff("h", datStart, pDateAsof) / 24
                        End If
                    Case 2  'weeks
                        dtEnd(i) = DateAdd("ww", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            ' Weeks are whole days divided by the shared Week constant.
                            dDatDiff = DateDiff("d", datStart, datEnd) / BQHRBenefitAccruedConstants.Week
                        Else
                            dDatDiff = DateDiff("d", datStart, pDateAsof) / BQHRBenefitAccruedConstants.Week
                        End If
                    Case 3 ' Months
                        dtEnd(i) = DateAdd("m", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            ' Months come from myDateDiff, which returns fractional months.
                            dDatDiff = myDateDiff(datStart, datEnd)
                        Else
                            dDatDiff = myDateDiff(datStart, pDateAsof)
                        End If

                    Case Else ' Years
                        dtEnd(i) = DateAdd("yyyy", CDbl(myRow(0)("Period" & i)), datStart)
                        ' Any PeriodUnits other than 0 to 3 lands here. Unlike the other cases, it
                        ' compares with >= against the end date's day without time, so a tier
                        ' finishing on that day counts as passing it.
                        If dtEnd(i) >= datEnd.Date Then
                            ' Years are the fractional months from myDateDiff divided by 12.
                            dDatDiff = myDateDiff(datStart, datEnd) / 12
                        Else
                            dDatDiff = myDateDiff(datStart, pDateAsof) / 12
                        End If
                End Select
                ' Have we calculated more units than expected
                If dtEnd(i) >= pDateAsof Or dtEnd(i) > datEnd Or i < 6 AndAlso myRow(0)("EarnRate" & (i + 1)) = 0 AndAlso myRow(0)("EarnRate" & (i + 1)) = 0 Then
                    ' Yes
                    ' Flush out parts accrued
                    dBenefitAccrued = dBenefitAccrued + (myRow(0)("EarnRate" & i) * dDatDiff)
                    dtEnd(i) = pDateAsof
                    Exit For
                Else
                    'No
                    ' Accumulate amount accrued.
                    dBenefitAccrued = dBenefitAccrued + (myRow(0)("EarnRate" & i) * myRow(0)("Period" & i))
                    ' set a new starting date
                    datStart = dtEnd(i)

                End If
            Next
            ' EarnUnits only picks the unit word; the number is not converted. Values other than 0
            ' to 3 are labelled years.
            Select Case CType(myRow(0)("EarnUnits"), Integer)
                Case 0 'hours
                    sResults = FormatNumber(dBenefitAccrued, 2) & " hours"
                Case 1 'Days
                    sResults = FormatNumber(dBenefitAccrued, 2) & " days"
                Case 2 'weeks
                    sResults = FormatNumber(dBenefitAccrued, 2) & " weeks"
                Case 3 'months
                    sResults = FormatNumber(dBenefitAccrued, 2) & " months"
                Case Else
                    sResults = FormatNumber(dBenefitAccrued, 2) & " years"
            End Select
        Else
            sResults = "NA"
        End If
        Return sResults
    End Function
    ''' <summary>
    ''' Counts the month boundaries crossed between the dates, then turns partial first and last
    ''' months into fractions of their own month lengths. Example: from the 15th of a 30-day month
    ''' to the 10th of a 31-day month two months later gives 2 − 15/30 + 10/31, about 1.82. A day of
    ''' 1 makes no adjustment, and an end day of 31 adds a whole month. An exception is swallowed
    ''' and the function then returns 0, the Double default.
    ''' </summary>
    Private Function myDateDiff(ByVal StartDate As Date, ByVal EndDate As Date) As Double
        ' Purpose : Calculate the date difference and adjust for truncations at the begining and end
        Dim dHrs As Double
        Try
            dHrs = DateDiff(DateInterval.Month, StartDate, EndDate)
            ' Adjust for truncations
            If StartDate.Day <> 1 Then
                ' We have a start date that is in the middle of the month. We need to adjust for days between start and end
                ' of first month.
                dHrs = dHrs - (StartDate.Day / System.DateTime.DaysInMonth(StartDate.Year, StartDate.Month))
            End If
            If EndDate.Day <> 1 Then
                ' We have a end date that is in the middle of the month. We need to adjust for days between start and end
                ' of last month.
                If EndDate.Day = 31 Then
                    ' Need to make the difference one.
                    dHrs = dHrs + 1
                Else
                    dHrs = dHrs + (EndDate.Day / System.DateTime.DaysInMonth(EndDate.Year, EndDate.Month))
                End If
            End If
            Return dHrs
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Runs the same tier walk as calcBenifitCurrentValue but returns hours, giving 0 wherever that
    ''' function gives "NA". Here years are chosen only by PeriodUnits 4.
    ''' </summary>
    Private Function calcBenifitCurrentValueHrs(ByVal pBenefitTypeID As Integer, ByVal pEmployeeID As String, ByVal pDateAsOf As Date) As Double
        ' Purpose : Return the benefit accrued in hours based on input parameters.
        Dim iBenefitUnits As Integer
        Dim dDatDiff As Double
        Dim dBenefitAccrued As Double
        Dim datStart As Date
        Dim datEnd As Date
        Dim dtEnd(6) As Date
        Dim sResults As Double
        Dim myRow() As DataRow
        myRow = Tables("BenfitList").Select("BenefitTypeID=" & pBenefitTypeID)
        If myRow.Length > 0 Then
            ' first lets find when we start computing units
            iBenefitUnits = CType(myRow(0)("PeriodUnits"), Integer)
            ' Find the starting date of benefit
            Dim EmpBenfitsRows() As DataRow
            EmpBenfitsRows = Tables("MyEmpBenfits").Select("BenefitTypeID = " & pBenefitTypeID & " AND EmployeeID = '" & Replace(pEmployeeID, "'", "''") & "'")
            If EmpBenfitsRows.Length > 0 Then
                ' We can only continue if we have a start date.
                If EmpBenfitsRows(0)("StartDate") IsNot DBNull.Value Then
                    datStart = CType(EmpBenfitsRows(0)("StartDate"), Date)
                Else
                    Return 0
                End If
                ' get the end date if there is any
                If EmpBenfitsRows(0)("EndDate") IsNot DBNull.Value Then
                    datEnd = CType(EmpBenfitsRows(0)("EndDate"), Date)
                Else
                    datEnd = pDateAsOf
                End If

            Else
                Return 0
            End If
            For i As Integer = 1 To 6
                Select Case iBenefitUnits
                    Case 0  'hours
                        dtEnd(i) = DateAdd("h", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            dDatDiff = DateDiff("n", datStart, datEnd) / 60
                        Else
                            dDatDiff = DateDiff("n", datStart, pDateAsOf) / 60
                        End If

                    Case 1  'days
                        dtEnd(i) = DateAdd("d", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            dDatDiff = DateDiff("h", datStart, datEnd) / 24
                        Else
                            dDatDiff = DateDiff("h", datStart, pDateAsOf) / 24
                        End If
                    Case 2  'weeks
                        dtEnd(i) = DateAdd("ww", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            dDatDiff = DateDiff("d", datStart, datEnd) / BQHRBenefitAccruedConstants.Week
                        Else
                            dDatDiff = DateDiff("d", datStart, pDateAsOf) / BQHRBenefitAccruedConstants.Week
                        End If
                    Case 3 ' Months
                        dtEnd(i) = DateAdd("m", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            dDatDiff = myDateDiff(datStart, datEnd)
                        Else
                            dDatDiff = myDateDiff(datStart, pDateAsOf)
                        End If

                    Case 4 ' Years
                        dtEnd(i) = DateAdd("yyyy", CDbl(myRow(0)("Period" & i)), datStart)
                        If dtEnd(i) > datEnd Then
                            dDatDiff = myDateDiff(datStart, datEnd) / 12
                        Else
                            dDatDiff = myDateDiff(datStart, pDateAsOf) / 12
                        End If
                End Select
                ' Have we calculated more units than expected
                If dtEnd(i) >= pDateAsOf Or dtEnd(i) > datEnd Or i < 6 AndAlso myRow(0)("EarnRate" & (i + 1)) = 0 AndAlso myRow(0)("EarnRate" & (i + 1)) = 0 Then
                    ' Yes
                    ' Flush out parts accrued
                    dBenefitAccrued = dBenefitAccrued + (myRow(0)("EarnRate" & i) * dDatDiff)
                    dtEnd(i) = pDateAsOf
                    Exit For
                Else
                    'No
                    ' Accumulate amount accrued.
                    dBenefitAccrued = dBenefitAccrued + (myRow(0)("EarnRate" & i) * myRow(0)("Period" & i))
                    ' set a new starting date
                    datStart = dtEnd(i)

                End If
            Next
            ' The shared Day constant holds this employee's standard day hours during the
            ' conversion and is set back to 8 afterwards. Code reading it in between sees this
            ' employee's value.
            BQHRBenefitAccruedConstants.Day = GetStndrdHrsPerDay(pEmployeeID)
            Select Case CType(myRow(0)("EarnUnits"), Integer)
                Case 0 'hours
                    ' Each earn unit is turned into hours by chaining the shared constants, for
                    ' example days × Hours × Day. Formatting to two decimals and converting back
                    ' rounds the result. An EarnUnits value outside 0 to 4 leaves the result at 0.
                    sResults = CType(FormatNumber(dBenefitAccrued * BQHRBenefitAccruedConstants.Hours, 2), Double)
                Case 1 'Days
                    sResults = CType(FormatNumber(dBenefitAccrued * BQHRBenefitAccruedConstants.Hours * BQHRBenefitAccruedConstants.Day, 2), Double)
                Case 2 'weeks
                    sResults = CType(FormatNumber(dBenefitAccrued * BQHRBenefitAccruedConstants.Hours * BQHRBenefitAccruedConstants.Day * BQHRBenefitAccruedConstants.Week, 2), Double)
                Case 3 'months
                    sResults = CType(FormatNumber(dBenefitAccrued * BQHRBenefitAccruedConstants.Hours * BQHRBenefitAccruedConstants.Day * BQHRBenefitAccruedConstants.Month, 2), Double)
                Case 4 'years
                    sResults = CType(FormatNumber(dBenefitAccrued * BQHRBenefitAccruedConstants.Hours * BQHRBenefitAccruedConstants.Day * BQHRBenefitAccruedConstants.Year, 2), Double)
            End Select
            BQHRBenefitAccruedConstants.Day = 8
        Else
            Return 0
        End If
        Return sResults
    End Function
    ''' <summary>
    ''' A pDateAsOf left at its default means today. The loads must come before
    ''' fp_getBenefitAccruedDetails, which needs MyEmpBenfits for its new columns and BenfitList for
    ''' the tiers. The connection is stored unopened here.
    ''' </summary>
    Public Sub New(ByVal Connection As OleDbConnection, Optional ByVal pDateAsOf As Date = #1/1/2099#)
        MyBase.New()
        myConn = Connection
        If pDateAsOf = #1/1/2099# Then
            pDateAsOf = System.DateTime.Today
        End If
        fp_getEmpBenifits()
        fp_GetBenefitList()
        fp_getEmp()
        fp_getBenefitAccruedDetails(pDateAsOf)
    End Sub
    Private Sub fp_getEmpBenifits()
        ' Get List of benefits employee is enlisted in
        Dim sSQLStr As String
        Dim daOleDbDataAdapter As OleDbDataAdapter
        ' The inner join keeps only enrolments whose BenefitTypeID exists in BenefitList, for
        ' every employee, and adds the benefit name.
        sSQLStr = "SELECT BenefitList.BenefitName, EmpBenefits.EmployeeID, EmpBenefits.StartDate, EmpBenefits.EndDate,EmpBenefits.BenefitTypeID" & _
        " FROM  BenefitList INNER JOIN EmpBenefits" & _
        " ON BenefitList.BenefitTypeID = EmpBenefits.BenefitTypeID;"

        daOleDbDataAdapter = New OleDbDataAdapter(sSQLStr, myConn)
        daOleDbDataAdapter.Fill(Me, "MyEmpBenfits")

    End Sub
    ''' <summary>
    ''' Adds the result columns with defaults "NA", 0 and 0, then overwrites them for every
    ''' enrolment row. It can run only once per DataSet, since adding a column name that already
    ''' exists throws.
    ''' </summary>
    Private Sub fp_getBenefitAccruedDetails(ByVal pDateAsOf As Date)
        ' Purpose : Iterate thru list of enlisted benefits and calculate accrued to date
        Dim dcDataColumn As DataColumn = New DataColumn
        dcDataColumn.DataType = Type.GetType("System.String")
        dcDataColumn.ColumnName = "BenefitAccrued"
        dcDataColumn.DefaultValue = "NA"

        Dim dcDataColumn2 As DataColumn = New DataColumn
        dcDataColumn2.DataType = Type.GetType("System.Double")
        dcDataColumn2.ColumnName = "BenefitHrsAccrued"
        dcDataColumn2.DefaultValue = 0


        Dim dcDataColumn3 As DataColumn = New DataColumn
        dcDataColumn3.DataType = Type.GetType("System.Double")
        dcDataColumn3.ColumnName = "BenefitUsedHrs"
        dcDataColumn3.DefaultValue = 0


        Tables("MyEmpBenfits").Columns.Add(dcDataColumn)
        Tables("MyEmpBenfits").Columns.Add(dcDataColumn2)
        Tables("MyEmpBenfits").Columns.Add(dcDataColumn3)
        ' Now lets iterate the benefits table 
        Dim drRow As DataRow
        For Each drRow In Tables("MyEmpBenfits").Rows
            ' Each row gets three separate calculations: text with units, the same total in hours,
            ' and hours used, so the last two share a unit.
            drRow("BenefitAccrued") = calcBenifitCurrentValue(CType(drRow("BenefitTypeID"), Integer), CStr(drRow("EmployeeID")), pDateAsOf)
            drRow("BenefitHrsAccrued") = calcBenifitCurrentValueHrs(CType(drRow("BenefitTypeID"), Integer), CStr(drRow("EmployeeID")), pDateAsOf)
            drRow("BenefitUsedHrs") = CalcBenifitUsed(CType(drRow("BenefitTypeID"), Integer), CStr(drRow("EmployeeID")), pDateAsOf)
        Next
    End Sub

    ''' <summary>
    ''' Sums TotalDaysOff over this employee's usage rows for the benefit that start on or before
    ''' the as-of date, then multiplies by standard day hours. Example: 3 days at StandardDayHours
    ''' 7.5 returns 22.5. No rows, a null or zero sum, or a query error all give 0.
    ''' </summary>
    Private Function CalcBenifitUsed(ByVal pBenefitTypeID As Integer, ByVal pEmployeeID As String, ByVal pDateAsOf As Date) As Double
        Dim sSQLStr As String
        Dim oObject As Object
        Dim dUsed As Double
        sSQLStr = "Select sum(TotalDaysOff) from EmpBenefitUsage where EmployeeID=? " & _
        "AND BenefitTypeID=" & pBenefitTypeID.ToString & " AND "
        ' Date literal syntax depends on the provider: Access takes the date between # signs, SQL
        ' Server a quoted string. MakeUSDATE supplies the date text.
        If BQHRConnectionObject.sBQHRProvider.ToUpper = "JET" Then
            ' For Access
            sSQLStr = sSQLStr & " StartDate <= #" & MakeUSDATE(pDateAsOf) & "#;"
        ElseIf BQHRConnectionObject.sBQHRProvider.ToUpper = "SQL" Then
            ' SQL Server
            sSQLStr = sSQLStr & " StartDate <= '" & MakeUSDATE(pDateAsOf) & "';"
        End If
        Try
            Dim ocmm As New OleDbCommand
            ocmm.CommandText = sSQLStr
            ocmm.Connection = myConn
            ' The positional ? placeholder is bound to the employee ID, with Nothing sent as an
            ' empty string.
            ocmm.Parameters.AddWithValue("?", If(pEmployeeID, String.Empty))
            oObject = ocmm.ExecuteScalar()
            If oObject Is Nothing Or oObject Is DBNull.Value Then
                dUsed = 0
            Else
                If oObject = 0 Then
                    dUsed = 0
                Else
                    dUsed = CType(oObject, Double)
                End If
            End If
        Catch ex As Exception
        End Try
        Return dUsed * GetStndrdHrsPerDay(pEmployeeID)
    End Function

    Private Sub fp_GetBenefitList()
        ' Purpose : Loads the list of benefits.
        Dim strSQL As String
        Dim daOleDbDataAdapter As OleDbDataAdapter
        ' All columns are loaded, including PeriodUnits, EarnUnits and the Period and EarnRate
        ' columns 1 to 6 that the tier calculations read.
        strSQL = "SELECT * FROM BenefitList"
        daOleDbDataAdapter = New OleDbDataAdapter(strSQL, myConn)
        daOleDbDataAdapter.Fill(Me, "BenfitList")
    End Sub
    Private Sub fp_getEmp()
        ' Purpose : Loads the list of employees.
        Dim strSQL As String
        Dim daOleDbDataAdapter As OleDbDataAdapter
        strSQL = "Select * from EMP"
        daOleDbDataAdapter = New OleDbDataAdapter(strSQL, myConn)
        daOleDbDataAdapter.Fill(Me, "Emp")
    End Sub
    ''' <summary>
    ''' Returns the employee's StandardDayHours, falling back to 8 for no row, a null or zero value,
    ''' or a failed query. On failure the error text is also shown in a message box that blocks
    ''' until dismissed.
    ''' </summary>
    Private Function GetStndrdHrsPerDay(ByVal sEmpID As String) As Double
        Dim sSQLStr As String
        Dim oObject As Object
        sSQLStr = "SELECT EmpPayroll.StandardDayHours " & _
                    "FROM EmpPayroll where EmployeeID=?"
        Try
            Dim ocmm As New OleDbCommand
            ocmm.CommandText = sSQLStr
            ocmm.Connection = myConn
            ocmm.Parameters.AddWithValue("?", If(sEmpID, String.Empty))
            oObject = ocmm.ExecuteScalar()
            If oObject Is Nothing Or oObject Is DBNull.Value Then
                Return 8
            Else
                If oObject = 0 Then
                    Return 8
                Else
                    Return CType(oObject, Double)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return 8
        End Try
    End Function
    ''' <summary>
    ''' Returns StandardWeekHours, or 7 when no row is found or the query fails.
    ''' </summary>
    Private Function GetStndrdHrsPerWeek(ByVal sEmpID As String) As Double
        Dim sSQLStr As String
        Dim oObject As Object
        sSQLStr = "SELECT EmpPayroll.StandardWeekHours " & _
                    "FROM EmpPayroll where EmployeeID=?"
        Try
            Dim ocmm As New OleDbCommand
            ocmm.CommandText = sSQLStr
            ocmm.Connection = myConn
            ocmm.Parameters.AddWithValue("?", If(sEmpID, String.Empty))
            oObject = ocmm.ExecuteScalar()
            If oObject Is Nothing Then
                Return 7
            Else
                Return CType(oObject, Double)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return 7
        End Try
    End Function
    ''' <summary>
    ''' Returns the enrolled benefit type whose BenefitType text equals the SICK enum name, taking
    ''' the first row if several match, and 2 if none does. It has no error handling, so query
    ''' failures reach the caller.
    ''' </summary>
    Public Function GetSickBenefitTypeID(ByVal sEmpID As String) As Integer
        Dim sSQLStr As String
        Dim oObject As Object
        sSQLStr = "Select  EmpBenefits.BenefitTypeID" & _
        " FROM BenefitList INNER JOIN EmpBenefits" & _
        " ON BenefitList.BenefitTypeID = EmpBenefits.BenefitTypeID" & _
        " WHERE (((EmpBenefits.EmployeeID)=?) AND ((BenefitList.BenefitType)='" & BenefitType.SICK.ToString & "'));"

        Dim ocmm As New OleDbCommand
        ocmm.CommandText = sSQLStr
        ocmm.Connection = myConn
        ocmm.Parameters.AddWithValue("?", If(sEmpID, String.Empty))
        oObject = ocmm.ExecuteScalar()
        If oObject Is Nothing Or oObject Is DBNull.Value Then
            Return 2 ' This is the default id for sick.
        Else
            Return CType(oObject, Integer)
        End If
    End Function
    ''' <summary>
    ''' Same lookup for the VAC enum name, falling back to 1, and likewise passing query failures to
    ''' the caller.
    ''' </summary>
    Public Function GetVacBenefitTypeID(ByVal sEmpID As String) As Integer
        Dim sSQLStr As String
        Dim oObject As Object
        sSQLStr = "Select  EmpBenefits.BenefitTypeID" & _
        " FROM BenefitList INNER JOIN EmpBenefits" & _
        " ON BenefitList.BenefitTypeID = EmpBenefits.BenefitTypeID" & _
        " WHERE (((EmpBenefits.EmployeeID)=?) AND ((BenefitList.BenefitType)='" & BenefitType.VAC.ToString & "'));"

        Dim ocmm As New OleDbCommand
        ocmm.CommandText = sSQLStr
        ocmm.Connection = myConn
        ocmm.Parameters.AddWithValue("?", If(sEmpID, String.Empty))
        oObject = ocmm.ExecuteScalar()
        If oObject Is Nothing Or oObject Is DBNull.Value Then
            Return 1 ' this is the default id for vacation.
        Else
            Return CType(oObject, Integer)
        End If
    End Function
End Class
