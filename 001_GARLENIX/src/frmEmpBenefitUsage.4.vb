' Runs the employee benefit usage screen. Activating a row in the employee grid filters the usage
' grid to that employee, shows their photo, name and department, and activates their first usage
' row. Sick and vacation hours are kept in four columns added to dtEmp: usage days from
' ds_BenefitUsage times standard hours per day give hours used, and accrued hours from
' dsEmpBenfitAccrued minus hours used give hours available. Labels bind to those columns through
' Format handlers that add the hours text and the red or blue color. fp_AddCoulumns must run
' before the calculation and the label binding, since both read those columns.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDock
Partial Public Class frmEmpBenefitUsage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps only combo rows whose IsInActive equals 0; clearing first stops repeated calls from
    ''' stacking duplicate conditions.
    ''' </summary>
    Private Sub setFilters()
        cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("IsInActive").ClearFilterConditions()
        cmbBenefitName.DisplayLayout.Bands(0).ColumnFilters("IsInActive").FilterConditions.Add(FilterComparisionOperator.Equals, 0)
    End Sub

#Region "formatting grid"
    ''' <summary>
    ''' Because DisplayMember is BenefitName and ValueMember is BenefitTypeID, the usage grid can
    ''' show names for the IDs it stores (see the ValueList below).
    ''' </summary>
    Private Sub cmbBenefitName_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbBenefitName.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("BenefitTypeID").Hidden = True
            .Columns("PeriodUnits").Hidden = True
            .Columns("EarnUnits").Hidden = True
            .Columns("EarnRate1").Hidden = True
            .Columns("EarnRate2").Hidden = True
            .Columns("EarnRate3").Hidden = True
            .Columns("EarnRate4").Hidden = True
            .Columns("EarnRate5").Hidden = True
            .Columns("EarnRate6").Hidden = True
            .Columns("Period1").Hidden = True
            .Columns("Period2").Hidden = True
            .Columns("Period3").Hidden = True
            .Columns("Period4").Hidden = True
            .Columns("Period5").Hidden = True
            .Columns("Period6").Hidden = True
            .Columns("LastUpdated").Hidden = True
            .Columns("BenefitName").Header.Caption = "Benefit Name"
            .Columns("BenefitName").Header.VisiblePosition = 0
            .Columns("BenefitName").Width = 150
            .Columns("IsInActive").Header.Caption = "Inactive"
            .Columns("IsInActive").Header.VisiblePosition = 1
            .Columns("IsInActive").Width = 70
            .Columns("IsInActive").Style = ColumnStyle.CheckBox
        End With
        With cmbBenefitName
            .DisplayMember = "BenefitName"
            .ValueMember = "BenefitTypeID"
        End With
        ' Shared styling and saved preferences run after the column setup, so any property they
        ' also set overrides the values above.
        gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitUsage.ToString, cmbBenefitName)
    End Sub
    Private Sub grdBenefitUsage_InitializeLayout_1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdBenefitUsage.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("BenefitUsageID").Hidden = True
            .Columns("TotalDaysOff").Hidden = True
            .Columns("LastUpdated").Hidden = True
            .Columns("Notes").Hidden = True
            .Columns("EmployeeID").Hidden = True

            ' The combo acts as a lookup, so cells hold the BenefitTypeID but display the matching
            ' benefit name.
            .Columns("BenefitTypeID").ValueList = cmbBenefitName
            .Columns("BenefitTypeID").Header.Caption = "Benefit Name"
            .Columns("BenefitTypeID").Header.VisiblePosition = 0
            .Columns("BenefitTypeID").Width = 120
            .Columns("BenefitTypeID").Header.ToolTipText = "Name of the benefit used by the employee"


            .Columns("ApprovedBy").Header.Caption = "Approved By"
            .Columns("ApprovedBy").Header.VisiblePosition = 1
            .Columns("ApprovedBy").Width = 100
            .Columns("ApprovedBy").Header.ToolTipText = "ID of the employee who approved the benefit usage"

            .Columns("StartDate").Header.Caption = "Start Date"
            .Columns("StartDate").Header.VisiblePosition = 2
            .Columns("StartDate").Width = 90
            .Columns("StartDate").Header.ToolTipText = "Date from when the benefit usage starts"

            .Columns("EndDate").Header.Caption = "End Date"
            .Columns("EndDate").Header.VisiblePosition = 3
            .Columns("EndDate").Width = 90
            .Columns("EndDate").Header.ToolTipText = "Date on which the benefit usage ends"

            .Columns("Description").Header.Caption = "Description"
            .Columns("Description").Header.VisiblePosition = 4
            .Columns("Description").Width = 180
            .Columns("Description").Header.ToolTipText = "Description about the benefit usage entry"
        End With
        ' The grid is read-only and selects a single whole row per click, so usage rows cannot be
        ' edited or deleted here.
        With grdBenefitUsage.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = DefaultableBoolean.False
            .AllowUpdate = DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = DefaultableBoolean.False
            .TipStyleScroll = TipStyle.Show
        End With
        gp_SetColorScheme(sender, True, False, False, False, 10, 0)


        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.BenifitUsage.ToString, grdBenefitUsage)
    End Sub
#End Region

    ''' <summary>
    ''' Refreshes the employee header panel from the active employee row, or resets it to silver
    ''' placeholder text when no row is active.
    ''' </summary>
    Private Sub pic_Binding()
        If Me.grdEmp.ActiveRow IsNot Nothing Then
            Dim imgAsByte() As Byte
            ' ListIndex is the active row's position in the grid's underlying list, and it is used
            ' as the row index into dtEmp.
            Dim iIndex As Integer = Me.grdEmp.ActiveRow.ListIndex
            ' A DBNull picture fails the cast to a byte array and invalid image bytes make
            ' FromStream throw; either case falls to the Catch, which shows the filler label in
            ' place of the photo.
            Try
                imgAsByte = dtEmp.Rows(iIndex)("EmpPicture")
                Dim myStream As IO.MemoryStream
                myStream = New IO.MemoryStream(imgAsByte)

                picEmployee.Image = Image.FromStream(myStream)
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
            lblEmp.Text = Me.grdEmp.ActiveRow.Cells("EmpSalt").Value & " " & Me.grdEmp.ActiveRow.Cells("EmpFName").Value & " " _
                & Me.grdEmp.ActiveRow.Cells("EmpMI").Value & " " & Me.grdEmp.ActiveRow.Cells("EmpLName").Value
            lblEmp.ForeColor = Color.Black
            ' Appending an empty string turns a null department into empty text for the label.
            lblDeptt.Text = Me.grdEmp.ActiveRow.Cells("EmpDepartment").Value & ""
            lblDeptt.ForeColor = Color.Black
        Else
            lblEmp.Text = "Emp Name"
            lblEmp.ForeColor = Color.Silver
            lblDeptt.Text = "Department"
            lblDeptt.ForeColor = Color.Silver
            picEmployee.Image = Nothing
            lblLogofiller.Visible = True
            lblLogofiller.BringToFront()
            picEmployee.Visible = False
            picEmployee.SendToBack()
        End If

    End Sub
    ''' <summary>
    ''' Walks the usage grid and activates and selects the first band-0 row whose EmployeeID matches
    ''' the active employee; when none matches, the grid is left with no active row. Exceptions are
    ''' swallowed, including the one raised when the employee grid has no active row.
    ''' </summary>
    Private Sub fp_setActiveChildGrid()
        Try
            Dim row As UltraGridRow
            Dim i As Integer
            For i = 0 To Me.grdBenefitUsage.Rows.Count - 1
                row = grdBenefitUsage.Rows(i)
                If row.Band.Index = 0 Then
                    If row.Cells("EmployeeID").Value = grdEmp.ActiveRow.Cells("EmployeeID").Value Then
                        grdBenefitUsage.ActiveRow = row
                        grdBenefitUsage.ActiveRow.Selected = True
                        Return
                    End If

                End If
            Next
            Me.grdBenefitUsage.ActiveRow = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: the usage grid is filtered to the employee first, then the header panel is
    ''' refreshed, the first matching usage row is activated, and fp_CalcTotalEarned and fp_reInit
    ''' run for that employee. With no active employee row, reading the ID throws and the error text
    ''' is shown.
    ''' </summary>
    Private Sub setFirstSelectedRow()
        Try
            Dim sEmpID As String

            sEmpID = grdEmp.ActiveRow.Cells("EmployeeID").Value

            grdBenefitUsage.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
            ' Filtering on equality with the employee's ID hides every other employee's usage
            ' rows.
            grdBenefitUsage.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, sEmpID)
            pic_Binding()
            Call fp_setActiveChildGrid()
            Call fp_CalcTotalEarned()
            fp_reInit(sEmpID)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub grdEmp_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmp.AfterRowActivate
        ' Each newly activated employee row reruns the whole filter, refresh and recalculation
        ' sequence.
        Call setFirstSelectedRow()
    End Sub

    Private Sub dockBenifitUsage_AfterPaneButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDock.PaneButtonEventArgs) Handles dockBenifitUsage.AfterPaneButtonClick
        ' Once the dock pane is closed, the kShowGrid toolbar tool is made visible.
        If e.Button = PaneButton.Close Then
            Me.TB.Tools.Item("kShowGrid").SharedProps.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Empty search text does nothing. Otherwise the current employee row is remembered; if
    ''' fp_FindRow reports no match, that row is reactivated and its EmployeeId is written back into
    ''' the search box, replacing the typed text.
    ''' </summary>
    Private Sub txtIDSearch_Validating()
        If CType(TB.Tools.Item("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = "" Then
            Exit Sub
        End If
        Try
            Dim row As UltraGridRow
            row = grdEmp.ActiveRow
            ' With no active employee row the search is skipped even when text was entered.
            If row Is Nothing Then Exit Sub
            row.Selected = True
            If fp_FindRow() = False Then
                MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                grdEmp.ActiveRow = row
                grdEmp.ActiveRow.Selected = True
                If row IsNot Nothing Then
                    grdEmp.ActiveRow = row
                    CType(TB.Tools.Item("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = row.Cells("EmployeeId").Text & ""
                End If
                grdEmp.ActiveRow.Selected = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False for an empty employee grid and for any exception, so the caller treats both as
    ''' a failed search; otherwise gp_FindRow searches grdEmp for the search-box text across the
    ''' listed columns.
    ''' </summary>
    Public Function fp_FindRow() As Boolean
        Try
            If grdEmp.Rows.Count < 1 Then Return False
            Return gp_FindRow(grdEmp, CType(TB.Tools.Item("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool), _
                  "EmployeeID", "EmpLName", "EmpFName", "EmpDepartment", "")

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Drops the dataset references, then saves the dock width, both grid layouts and the toolbar
    ''' position through myReg; myReg is released only after its last use.
    ''' </summary>
    Private Sub frmEmpBenefitUsage_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        dsEmpBenfitAccrued = Nothing
        dtEmp = Nothing
        myReg.SetReg()
        myReg.gf_SaveRegSetting("gridWidth", WindowDockingArea1.Width, "")
        myReg.SetGridSettings(Me.grdEmp)
        myReg.SetGridSettings(Me.grdBenefitUsage)
        myReg.SaveTBPosition(Me.TB)
        myReg = Nothing
    End Sub

    ''' <summary>
    ''' Adds four Double columns, each defaulting to 0, to hold computed hours. Adding a name that
    ''' already exists throws, so this runs once per dtEmp and must come before fp_CalcSickAndVacHrs
    ''' and fp_bindLables.
    ''' </summary>
    Private Sub fp_AddCoulumns()
        Dim col As DataColumn
        col = New DataColumn()
        col.DataType = Type.GetType("System.Double")
        col.ColumnName = "SickAvailable"
        col.DefaultValue = 0
        dtEmp.Columns.Add(col)

        col = New DataColumn()
        col.DataType = Type.GetType("System.Double")
        col.ColumnName = "VacAvailable"
        col.DefaultValue = 0
        dtEmp.Columns.Add(col)

        col = New DataColumn()
        col.DataType = Type.GetType("System.Double")
        col.ColumnName = "SickUsed"
        col.DefaultValue = 0
        dtEmp.Columns.Add(col)

        col = New DataColumn()
        col.DataType = Type.GetType("System.Double")
        col.ColumnName = "VacUsed"
        col.DefaultValue = 0
        dtEmp.Columns.Add(col)
    End Sub
    ''' <summary>
    ''' For each employee, used hours are stored first because the available-hours calls read those
    ''' stored values back from the row.
    ''' </summary>
    Private Sub fp_CalcSickAndVacHrs()
        Dim row As DataRow
        For Each row In dtEmp.Rows
            row("SickUsed") = fp_SickUsed(row("EmployeeID"))
            row("VacUsed") = fp_VacUsed(row("EmployeeID"))

            row("SickAvailable") = fp_SickAvailable(row("EmployeeID"), row("SickUsed"))
            row("VacAvailable") = fp_VacAvailable(row("EmployeeID"), row("VacUsed"))
        Next
    End Sub
    ''' <summary>
    ''' Selects the employee's usage rows for their sick benefit type and converts the total days to
    ''' hours. Single quotes in the ID are doubled so the filter expression stays valid. Example:
    ''' rows of 1.5 and 2 days at 8 hours per day give 3.5 × 8 = 28 hours; with no rows the result
    ''' is 0.
    ''' </summary>
    Private Function fp_SickUsed(ByVal sEmpID As String) As Double

        Dim rowBenefitUsage() As DataRow = ds_BenefitUsage.Tables("BenefitUsage").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "' AND BenefitTypeID=" & dsEmpBenfitAccrued.GetSickBenefitTypeID(sEmpID))
        Dim i As Integer
        Dim dTotalHrsUsed As Double = 0
        For i = 0 To rowBenefitUsage.Length - 1
            dTotalHrsUsed = dTotalHrsUsed + rowBenefitUsage(i)("TotalDaysOff")
        Next
        Return dTotalHrsUsed * GetStndrdHrsPerDay(sEmpID)
    End Function
    ''' <summary>
    ''' Same calculation as fp_SickUsed, using the employee's vacation benefit type ID.
    ''' </summary>
    Private Function fp_VacUsed(ByVal sEmpID As String) As Double

        Dim rowBenefitUsage() As DataRow = ds_BenefitUsage.Tables("BenefitUsage").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "' AND BenefitTypeID=" & dsEmpBenfitAccrued.GetVacBenefitTypeID(sEmpID))
        Dim i As Integer
        Dim dTotalHrsUsed As Double = 0
        For i = 0 To rowBenefitUsage.Length - 1
            dTotalHrsUsed = dTotalHrsUsed + rowBenefitUsage(i)("TotalDaysOff")
        Next
        Return dTotalHrsUsed * GetStndrdHrsPerDay(sEmpID)
    End Function

    ''' <summary>
    ''' Reads StandardDayHours for one employee. OleDb binds the ? placeholder by position, not by
    ''' parameter name. The result is 8 when no row is found, the value is null or zero, or the
    ''' query fails (the failure also shows a message); a stored 7.5 is returned as 7.5. The
    ''' database is queried on every call, so each employee in fp_CalcSickAndVacHrs costs two
    ''' queries.
    ''' </summary>
    Private Function GetStndrdHrsPerDay(ByVal sEmpID As String) As Double
        Dim strSql As String = "SELECT EmpPayroll.StandardDayHours FROM EmpPayroll where EmployeeID=?"
        Dim objVal As Object
        Try
            Dim myCmd As New OleDb.OleDbCommand
            myCmd.CommandText = strSql
            myCmd.Connection = myConn
            myCmd.Parameters.AddWithValue("@EmployeeID", sEmpID)

            objVal = myCmd.ExecuteScalar
            ' Both comparisons are reference checks, so evaluating both sides with Or cannot
            ' throw.
            If objVal Is Nothing Or objVal Is System.DBNull.Value Then
                Return 8
            End If
            If objVal = 0 Then
                Return 8
            End If
            Return objVal
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return 8
        End Try
    End Function

    ''' <summary>
    ''' Sums BenefitHrsAccrued across the employee's sick-type rows and subtracts hours used.
    ''' Example: accrued rows of 40 and 16 give 56, and 56 minus 28 used leaves 28. When more is
    ''' used than accrued the result is negative, which gp_subSetColor shows in red.
    ''' </summary>
    Private Function fp_SickAvailable(ByVal sEmpID As String, ByVal dblSickUsed As Double) As Double
        Dim rowVac() As DataRow = dsEmpBenfitAccrued.Tables("MyEmpBenfits").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "' AND BenefitTypeID=" & dsEmpBenfitAccrued.GetSickBenefitTypeID(sEmpID))
        Dim i As Integer
        Dim dblHrsAccrued As Double = 0
        For i = 0 To rowVac.Length - 1
            dblHrsAccrued = dblHrsAccrued + rowVac(i)("BenefitHrsAccrued")
        Next
        Return dblHrsAccrued - dblSickUsed
    End Function
    ''' <summary>
    ''' Vacation counterpart of fp_SickAvailable, using the vacation benefit type ID.
    ''' </summary>
    Private Function fp_VacAvailable(ByVal sEmpID As String, ByVal dblVacUsed As Double) As Double
        Dim rowVac() As DataRow = dsEmpBenfitAccrued.Tables("MyEmpBenfits").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "' AND BenefitTypeID=" & dsEmpBenfitAccrued.GetVacBenefitTypeID(sEmpID))
        Dim i As Integer
        Dim dblHrsAccrued As Double = 0
        For i = 0 To rowVac.Length - 1
            dblHrsAccrued = dblHrsAccrued + rowVac(i)("BenefitHrsAccrued")
        Next
        Return dblHrsAccrued - dblVacUsed
    End Function
    ''' <summary>
    ''' Binds each hours label's Text and ForeColor to the same dtEmp column, so the labels follow
    ''' dtEmp's current position. The Format handlers turn the raw number into "n hrs" text and a
    ''' red or blue color. Exceptions are swallowed, including the one raised by binding a property
    ''' that is already bound when this runs twice.
    ''' </summary>
    Private Sub fp_bindLables()
        Try

            Dim sickAvailBinding As New Binding("Text", dtEmp, "SickAvailable")
            Dim sickUsedBinding As New Binding("Text", dtEmp, "SickUsed")
            Dim vacAvailBinding As New Binding("Text", dtEmp, "VacAvailable")
            Dim vacUsedBinding As New Binding("Text", dtEmp, "VacUsed")

            Dim sickAvailForeColor As New Binding("ForeColor", dtEmp, "SickAvailable")
            Dim sickUsedForeColor As New Binding("ForeColor", dtEmp, "SickUsed")
            Dim vacAvailForeColor As New Binding("ForeColor", dtEmp, "VacAvailable")
            Dim vacUsedForeColor As New Binding("ForeColor", dtEmp, "VacUsed")

            AddHandler sickAvailForeColor.Format, AddressOf gp_subSetColor
            AddHandler sickUsedForeColor.Format, AddressOf gp_subSetColor
            AddHandler vacAvailForeColor.Format, AddressOf gp_subSetColor
            AddHandler vacUsedForeColor.Format, AddressOf gp_subSetColor

            AddHandler sickAvailBinding.Format, AddressOf gp_subSetHours
            AddHandler sickUsedBinding.Format, AddressOf gp_subSetHours
            AddHandler vacAvailBinding.Format, AddressOf gp_subSetHours
            AddHandler vacUsedBinding.Format, AddressOf gp_subSetHours

            lblSickHrsAvailable.DataBindings.Add(sickAvailBinding)
            lblSickHrsUsed.DataBindings.Add(sickUsedBinding)
            lblVacHrsAvailable.DataBindings.Add(vacAvailBinding)
            lblVacHrsUsed.DataBindings.Add(vacUsedBinding)
            lblSickHrsAvailable.DataBindings.Add(sickAvailForeColor)
            lblSickHrsUsed.DataBindings.Add(sickUsedForeColor)
            lblVacHrsAvailable.DataBindings.Add(vacAvailForeColor)
            lblVacHrsUsed.DataBindings.Add(vacUsedForeColor)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Format handler for the ForeColor bindings: a negative value becomes red, and zero or
    ''' positive becomes blue. DBNull, and values that fail the numeric comparison, are left
    ''' unconverted.
    ''' </summary>
    Public Sub gp_subSetColor(ByVal sender As Object, ByVal cEvent As System.Windows.Forms.ConvertEventArgs)
        Try
            If Not IsDBNull(cEvent.Value) Then
                If cEvent.Value < 0 Then
                    cEvent.Value = Color.Red
                Else
                    cEvent.Value = Color.Blue
                End If
            End If
        Catch ex As InvalidCastException
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Format handler for the Text bindings: rounds to the global DecimalPlaces and appends " hrs",
    ''' so 27.456 with two places becomes "27.46 hrs". Math.Round rounds midpoints to even, so 2.5
    ''' with zero places shows "2 hrs". DBNull is left unchanged.
    ''' </summary>
    Public Sub gp_subSetHours(ByVal sender As Object, ByVal cEvent As System.Windows.Forms.ConvertEventArgs)
        Try
            If Not IsDBNull(cEvent.Value) Then
                cEvent.Value = Math.Round(cEvent.Value, mdlBQHRConstants.[Global].DecimalPlaces) & " hrs"
            End If
        Catch ex As InvalidCastException
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Every change of the as-of date triggers fp_ReCalcValues, and any error it raises is shown in
    ''' a message box.
    ''' </summary>
    Private Sub cmbDateAsOf_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDateAsOf.ValueChanged
        Try
            fp_ReCalcValues()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
