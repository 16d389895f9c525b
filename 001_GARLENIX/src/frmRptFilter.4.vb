' Turns the user's report filter choices into a record-selection formula in {Table.Field} syntax,
' plus optional named parameters, and passes them to gp_PrintReport for preview or print. The
' choices are up to two date ranges, three from/to value ranges and three active/inactive style
' checkbox pairs. Option-button handlers enable or disable each from/to pair. The date shortcut
' combos fill the from/to date boxes through selectStaticDate and switch the matching option
' button. Preview and print both go through PrvPrnReport, reached from the toolbar or the Enter
' key. Load binds the shortcut lists and opens cnAR3.
Imports System.Drawing.Color
Imports VB = Microsoft.VisualBasic
Imports Infragistics.Win
Partial Public Class frmRptFilter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when the button becomes checked, because CheckedChanged also fires on the button
    ''' being cleared. The pair is enabled, and setFirstLastRecord receives the filter number 2,
    ''' matching cmb2a/cmb2b.
    ''' </summary>
    Private Sub Opt2From_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt2From.CheckedChanged
        If CBool(sender.Checked) Then
            cmb2a.Enabled = True
            cmb2b.Enabled = True
            Call setFirstLastRecord(2)
        End If
    End Sub

    Private Sub Opt3From_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt3From.CheckedChanged
        If CBool(sender.Checked) Then
            cmb3a.Enabled = True
            cmb3b.Enabled = True
            Call setFirstLastRecord(3)
        End If
    End Sub

    ''' <summary>
    ''' Choosing all dates disables both date boxes and moves the shortcut list back to its first
    ''' row, which is "All Dates" after load. The Rows.Count guard avoids indexing a list that has
    ''' not been bound yet.
    ''' </summary>
    Private Sub Opt1AllDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt1AllDate.CheckedChanged
        If CBool(sender.Checked) Then
            cmbDate1a.Enabled = False
            cmbDate1b.Enabled = False
            If cmbDate1.Rows.Count > 0 Then cmbDate1.Rows(0).Selected = True

        End If
    End Sub

    Private Sub Opt2AllDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt2AllDate.CheckedChanged
        If CBool(sender.Checked) Then
            cmbDate2a.Enabled = False
            cmbDate2b.Enabled = False
            If cmbDate2.Rows.Count > 0 Then cmbDate2.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Only enables the boxes. Their values come from the user or from cmbDate1_TextChanged, which
    ''' checks this button after filling them.
    ''' </summary>
    Private Sub Opt1FromDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt1FromDate.CheckedChanged
        If CBool(sender.Checked) Then
            cmbDate1a.Enabled = True
            cmbDate1b.Enabled = True
        End If
    End Sub

    Private Sub Opt2FromDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt2FromDate.CheckedChanged
        If CBool(sender.Checked) Then
            cmbDate2a.Enabled = True
            cmbDate2b.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds strRecordSelection one clause at a time. Each block adds " AND " only when the string
    ''' is already non-empty, so the first clause that applies never starts with AND. Only date 1
    ''' can produce named parameters, held in pFieldName/pFieldValue with their count in numFields.
    ''' PrvPrn is "PV" or "PR" and is passed on upper-cased.
    ''' </summary>
    Private Sub PrvPrnReport(ByVal PrvPrn As String)

        Dim numFields As Short
        Dim FromDate, ToDate As String
        Dim var1FromDate, var1ToDate, var2FromDate, var2ToDate As String
        Dim pFieldName(), pFieldValue() As String
        Dim strRecordSelection As String = ""

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        numFields = 0

        '**DATE 1
        If dateVisible1 Then
            If Opt1FromDate.Checked = True Then

                'If no date was entered in the from field then assume it's the same as the to date
                If cmbDate1a.Value = Nothing Then cmbDate1a.Value = cmbDate1b.Value

                'if no to date was entered then assume it's the same as the from date
                If cmbDate1b.Value = Nothing Then cmbDate1b.Value = cmbDate1a.Value

                'Makes sure users enter values before proceeding
                If cmbDate1a.Value = Nothing Or cmbDate1b.Value = Nothing Then
                    System.Windows.Forms.MessageBox.Show("Please Enter Value In From/To Date Filters", "VelroVio", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' The caption of the option button decides as-of mode. A day formats as
                ' "Date(yyyy,MM,dd) ", with a four-digit year, two-digit month and day, and a
                ' trailing space.
                If (Opt1FromDate.Text = "As of") Then
                    var1FromDate = "Date(" & VB.Format(cmbDate1a.Value, "yyyy,MM,dd") & ") "
                    var1ToDate = Nothing
                    ' A Nothing var1ToDate is the marker the branches below use for as-of mode.
                    ' The as-of day is also kept in gd_DateAsOFF.
                    gd_DateAsOFF = cmbDate1a.Value
                Else
                    var1FromDate = "Date(" & VB.Format(cmbDate1a.Value, "yyyy,MM,dd") & ") "
                    var1ToDate = "Date(" & VB.Format(cmbDate1b.Value, "yyyy,MM,dd") & ") "
                End If

                ' Date 1 is the first clause, so the string is still empty here. The guard only
                ' keeps the pattern used by the later blocks.
                If strRecordSelection <> "" Then strRecordSelection = strRecordSelection & " AND "

                ' Aging selection uses only the from date, as the as-of day. It keeps rows with a
                ' non-zero invoice number that were invoiced on or before that day and have no
                ' payment date, or that have a payment dated strictly before it.
                If dateField1 = "AgingDate" Then

                    strRecordSelection = strRecordSelection & "(({TransactionTable.TransactionInvNum}<>'0') AND "
                    strRecordSelection = strRecordSelection & "({TransactionTable.InvoiceDate} <=" & var1FromDate & " AND IsNUll({Payment.PayDate})) "
                    strRecordSelection = strRecordSelection & "OR (({TransactionTable.TransactionInvNum}<>'0') AND "
                    strRecordSelection = strRecordSelection & "({Payment.PayDate} <" & var1FromDate & "))) "

                Else

                    ' Time and expense dates add no selection clause. The range goes to the report
                    ' as periodfrom/periodto parameters, and in as-of mode periodto receives
                    ' Nothing.
                    If dateField1 = "TnEDate" Then

                        ReDim pFieldName(1)
                        ReDim pFieldValue(1)

                        pFieldName(0) = "periodfrom"
                        pFieldName(1) = "periodto"

                        pFieldValue(0) = var1FromDate
                        pFieldValue(1) = var1ToDate

                        numFields = 2
                    Else

                        'use date range
                        If var1ToDate Is Nothing Then
                            'use asofdate flag to tell CR we are doing an as of date report
                            ReDim pFieldName(1)
                            ReDim pFieldValue(1)

                            pFieldName(0) = "AsofDate"
                            pFieldValue(0) = var1FromDate
                            numFields = 1

                        Else
                            'do date range
                            strRecordSelection = strRecordSelection & " ({" & dateField1 & "} IN  " & var1FromDate & " TO " & var1ToDate & ")"
                        End If
                    End If
                End If
            End If
        End If

        '**DATE 2
        If dateVisible2 Then
            ' Date 2 has no as-of branch: it always becomes an IN ... TO range on dateField2. Its
            ' Date(...) pieces carry a leading space as well as a trailing one.
            If Opt2FromDate.Checked = True Then

                'If no date was entered in the from field then assume it's the same as the to date
                If cmbDate2a.Value = Nothing Then cmbDate2a.Value = cmbDate2b.Value

                'if no to date was entered then assume it's the same as the from date
                If cmbDate2b.Value = Nothing Then cmbDate2b.Value = cmbDate2a.Value

                'Makes sure users enter values before proceeding
                If cmbDate2a.Value = Nothing Or cmbDate2b.Value = Nothing Then
                    System.Windows.Forms.MessageBox.Show("Please Enter Value In From/To Date Filters", "VelroVio", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                FromDate = " Date(" & VB.Format(cmbDate2a.Value, "yyyy,MM,dd") & ") "
                ToDate = " Date(" & VB.Format(cmbDate2b.Value, "yyyy,MM,dd") & ") "

                If strRecordSelection <> "" Then strRecordSelection = strRecordSelection & " AND "
                strRecordSelection = strRecordSelection & "({" & dateField2 & "} IN " & FromDate & " TO " & ToDate & ")"
            End If
        End If

        '**FILTER #1
        If filterVisible1 Then
            If Opt1From.Checked = True Then
                If strRecordSelection <> "" Then strRecordSelection = strRecordSelection & " AND "
                ' Both ends are single-quoted with embedded quotes doubled, so O'Neil becomes
                ' 'O''Neil'. Appending "" turns a Nothing value into an empty string instead of
                ' failing.
                strRecordSelection = strRecordSelection & "({" & filterField1 & "} IN '" & Replace(cmb1a.Value & "", "'", "''") & "' TO '" & Replace(cmb1b.Value & "", "'", "''") & "')"
            End If
        End If

        '**FILTER #2
        If filterVisible2 Then
            If Opt2From.Checked = True Then
                If strRecordSelection <> "" Then strRecordSelection = strRecordSelection & " AND "
                'if the value the text are equal then that means the user typed a new object that wasn't in the drop down list and then the value gets set to nothing
                Dim fv_cmb2avalue, fv_cmb2bValue As Object
                ' A value equal to its text is quoted as a string. Otherwise the bound Value is
                ' inserted raw and unquoted. For example, a picked row whose value is 17 but shows
                ' "Sales" adds 17, while free-typed Sales adds 'Sales'.
                If cmb2a.Value = cmb2a.Text Then fv_cmb2avalue = "'" & Replace(cmb2a.Value & "", "'", "''") & "'" Else fv_cmb2avalue = cmb2a.Value
                If cmb2b.Value = cmb2b.Text Then fv_cmb2bValue = "'" & Replace(cmb2b.Value & "", "'", "''") & "'" Else fv_cmb2bValue = cmb2b.Value
                strRecordSelection = strRecordSelection & "({" & filterField2 & "} IN " & fv_cmb2avalue & " TO " & fv_cmb2bValue & ")"
            End If
        End If

        '**FILTER #3
        If filterVisible3 Then
            If Opt3From.Checked = True Then
                If strRecordSelection <> "" Then strRecordSelection = strRecordSelection & " AND "
                strRecordSelection = strRecordSelection & "({" & filterField3 & "} IN '" & Replace(cmb3a.Value & "", "'", "''") & "' TO '" & Replace(cmb3b.Value & "", "'", "''") & "')"
            End If
        End If
        ' **CLIENTS are active checkbox is checked and the are inactive checkbox is not checked
        If blnClientsVisible Then
            ' A clause is added only when exactly one box of the pair is checked. Both checked or
            ' both unchecked means no status filter.
            If Not ((ChkActiveClients.CheckState = System.Windows.Forms.CheckState.Checked And ChkInActiveClients.CheckState = System.Windows.Forms.CheckState.Checked) Or (ChkActiveClients.CheckState = System.Windows.Forms.CheckState.Unchecked And ChkInActiveClients.CheckState = System.Windows.Forms.CheckState.Unchecked)) Then
                If strRecordSelection <> "" Then strRecordSelection = strRecordSelection & " AND "
                If ChkActiveClients.CheckState = System.Windows.Forms.CheckState.Checked Then
                    ' ucase makes the status comparison independent of how the stored value is
                    ' cased.
                    strRecordSelection = strRecordSelection & "(ucase({Emp.Status})='ACTIVE')"
                Else
                    strRecordSelection = strRecordSelection & "(ucase({Emp.Status})='INACTIVE')"
                End If
            End If
        End If

        ' **PROJECT are active checkbox is checked and the are inactive checkbox is not checked
        If blnProjectsVisible Then
            If Not ((ChkActiveProjects.CheckState = System.Windows.Forms.CheckState.Checked And ChkInActiveProjects.CheckState = System.Windows.Forms.CheckState.Checked) Or (ChkActiveProjects.CheckState = System.Windows.Forms.CheckState.Unchecked And ChkInActiveProjects.CheckState = System.Windows.Forms.CheckState.Unchecked)) Then
                If strRecordSelection <> "" Then strRecordSelection = strRecordSelection & " AND "
                If ChkActiveProjects.CheckState = System.Windows.Forms.CheckState.Checked Then
                    ' Active projects are those with IsInActive = 0, and the inactive box selects
                    ' 1.
                    strRecordSelection = strRecordSelection & "{BenefitList.IsInActive}=0"
                Else
                    strRecordSelection = strRecordSelection & "{BenefitList.IsInActive}=1"
                End If
            End If
        End If

        ' ** Approved checkbox is checked and not approved checkbox is not field
        If blnApprovedVisible Then
            If Not ((chkApproved.CheckState = System.Windows.Forms.CheckState.Checked And chkUnApproved.CheckState = System.Windows.Forms.CheckState.Checked) Or (chkApproved.CheckState = System.Windows.Forms.CheckState.Unchecked And chkUnApproved.CheckState = System.Windows.Forms.CheckState.Unchecked)) Then
                If strRecordSelection <> "" Then strRecordSelection = strRecordSelection & " AND "
                If chkApproved.CheckState = System.Windows.Forms.CheckState.Checked Then
                    ' Approved maps to IsInActive = 0. The other branch concatenates "=-" with 1,
                    ' giving the text {EmpIncidents.IsInActive}=-1.
                    strRecordSelection = strRecordSelection & "{EmpIncidents.IsInActive}=" & 0
                Else
                    strRecordSelection = strRecordSelection & "{EmpIncidents.IsInActive}=-" & 1
                End If
            End If
        End If
        Try
            ' The report name comes from fs_ReportName. When no date parameter was set, pFieldName
            ' and pFieldValue were never dimensioned and numFields stays 0. Any exception from
            ' printing is shown to the user, and Finally restores the cursor either way.
            gp_PrintReport(PrvPrn.ToUpper, fs_ReportName, strRecordSelection, numFields, pFieldName, pFieldValue, "", True, "")


        Catch MyError As System.Exception
            System.Windows.Forms.MessageBox.Show(MyError.Message, "VelroVio", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            strRecordSelection = ""

        End Try

    End Sub

    Private Sub cmdHelp_Click()
        ' BQHRHelp receives this form instance.
        BQHRHelp(Me)
    End Sub

    Private Sub initializeTab2()
        'open each of these connections once

        cnAR3 = New System.Data.OleDb.OleDbConnection(fs_connectstring2)
        ' A newly constructed OleDbConnection is always Closed, so Open always runs here and any
        ' earlier connection object in cnAR3 is replaced, not reused.
        If cnAR3.State = ConnectionState.Closed Then
            cnAR3.Open()
        End If

        Me.Tag = "Report Filters"
    End Sub

    Private Sub frmRptFilter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a failing step, such as opening the connection, is skipped
        ' and the rest of the load still runs.
        On Error Resume Next

        gp_SetTabs(TabGeneral, False)
        ' The first tab is shown whenever the form opens.
        TabGeneral.SelectedTab = TabGeneral.Tabs(0)

        ' **Color Schemes
        gp_SetColorScheme(cmb1a, False, False, True, True, 10, 0)
        gp_SetColorScheme(cmb2a, False, False, True, True, 10, 0)
        gp_SetColorScheme(cmb3a, False, False, True, True, 10, 0)
        gp_SetColorScheme(cmb1b, False, False, True, True, 10, 0)
        gp_SetColorScheme(cmb2b, False, False, True, True, 10, 0)
        gp_SetColorScheme(cmb3b, False, False, True, True, 10, 0)
        ' fp_GetReg runs after the colour setup and before the date lists are bound.
        fp_GetReg()

        ' Both date combos share this list. Its captions must match the texts tested in the
        ' TextChanged handlers and understood by selectStaticDate.
        Dim simpleDateList As String()
        simpleDateList = {
        "All Dates", "Today's Date", "This Week to Date", "This Month to Date", "This Quarter to Date", "This Year to Date",
        "Last Week", "Last Month", "Last Quarter", "Last Year"}

        With cmbDate1
            ' Clearing DataSource before assigning forces a fresh bind, so the list is rebuilt
            ' even if a source was already set.
            .DataSource = Nothing
            .DataSource = simpleDateList
            ' Selecting row 0 makes "All Dates" the starting choice.
            .Rows(0).Selected = True
        End With

        With cmbDate2
            .DataSource = Nothing
            .DataSource = simpleDateList
            .Rows(0).Selected = True
        End With

        ' Opens cnAR3 during load so the connection is ready before any later use.
        cnAR3 = New System.Data.OleDb.OleDbConnection(fs_connectstring2)
        If cnAR3.State = ConnectionState.Closed Then
            cnAR3.Open()
        End If

        Me.Tag = "Report Filters"

    End Sub


    Private Sub chkUseArchiveFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Runs fp_formActivate again.
        fp_formActivate()

    End Sub

    Private Sub cmbDate1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbDate1.InitializeLayout
        With cmbDate1.DisplayLayout.Bands(0)
            .ColHeadersVisible = False
            ' Hiding the header and sizing the single column to the control makes the grid
            ' drop-down look like a plain list.
            .Columns(0).Width = cmbDate1.Width
        End With
    End Sub

    Private Sub cmbDate2_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbDate2.InitializeLayout
        With cmbDate2.DisplayLayout.Bands(0)
            .ColHeadersVisible = False
            .Columns(0).Width = cmbDate2.Width
        End With
    End Sub
    Private Sub cmb1a_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb1a.KeyDown
        ' Every filter combo forwards its keys to gp_ddkeyup with True as the third argument.
        gp_ddkeyup(eventArgs, cmb1a, True)
    End Sub

    Private Sub cmb1b_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb1b.KeyDown
        gp_ddkeyup(eventArgs, cmb1b, True)
    End Sub

    Private Sub cmb2a_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb2a.KeyDown
        gp_ddkeyup(eventArgs, cmb2a, True)
    End Sub

    Private Sub cmb2b_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb2b.KeyDown
        gp_ddkeyup(eventArgs, cmb2b, True)
    End Sub

    Private Sub cmb3a_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb3a.KeyDown
        gp_ddkeyup(eventArgs, cmb3a, True)
    End Sub

    Private Sub cmb3b_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb3b.KeyDown
        gp_ddkeyup(eventArgs, cmb3b, True)
    End Sub

    Private Sub cmb1b_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb1b.Enter
        On Error Resume Next
        ' On entering an empty "to" box, it copies the "from" choice, so a single-value filter
        ' needs only one pick. The Value is copied only when the "from" box has text, and errors
        ' in this step are ignored.
        If cmb1b.Text = "" Then
            cmb1b.Text = cmb1a.Text
            If cmb1a.Text <> "" Then
                cmb1b.Value = cmb1a.Value
            End If
        End If
    End Sub

    Private Sub cmb2b_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb2b.Enter
        On Error Resume Next
        If cmb2b.Text = "" Then
            cmb2b.Text = cmb2a.Text
            If cmb2a.Text <> "" Then
                cmb2b.Value = cmb2a.Value
            End If
        End If
    End Sub

    Private Sub cmb3b_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb3b.Enter
        On Error Resume Next
        If cmb3b.Text = "" Then
            cmb3b.Text = cmb3a.Text
            If cmb3a.Text <> "" Then
                cmb3b.Value = cmb3a.Value
            End If
        End If
    End Sub

    Private Sub cmbDate1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate1.TextChanged
        On Error Resume Next

        Dim dateFrom, dateTo As System.DateTime
        ' selectStaticDate fills dateFrom and dateTo from the shortcut caption. Those dates are
        ' written to the boxes before the option buttons are switched below.
        selectStaticDate(cmbDate1.Text, dateFrom, dateTo)
        cmbDate1a.Value = dateFrom
        cmbDate1b.Value = dateTo

        ' Five "All ..." captions count as no date filter. They check the All option, which
        ' disables the boxes, and clear the dates just written. Any other caption checks the From
        ' option, which enables the boxes.
        If cmbDate1.Text = "All Dates" Or cmbDate1.Text = "All Invoice Dates" Or cmbDate1.Text = "All Transaction Dates" OrElse cmbDate1.Text = "All Start Dates" OrElse cmbDate1.Text = "All Time and Expense Dates" Then ' If there is a selected date, then set the option buttons button and remove the text in the from and to dates.
            Opt1AllDate.Checked = True
            cmbDate1a.Value = Nothing
            cmbDate1b.Value = Nothing
        Else
            Opt1FromDate.Checked = True
        End If
    End Sub

    Private Sub cmbDate2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate2.TextChanged
        On Error Resume Next
        Dim dateFrom, dateTo As System.DateTime
        ' Same sequence as cmbDate1_TextChanged, applied to the second date pair.
        selectStaticDate(cmbDate2.Text, dateFrom, dateTo)
        cmbDate2a.Value = dateFrom
        cmbDate2b.Value = dateTo

        If cmbDate2.Text = "All Dates" Or cmbDate2.Text = "All Invoice Dates" Or cmbDate2.Text = "All Transaction Dates" OrElse cmbDate2.Text = "All Start Dates" OrElse cmbDate2.Text = "All Time and Expense Dates" Then    ' If there is a selected date, then set the option buttons button and remove the text in the from and to dates.
            Opt2AllDate.Checked = True
            cmbDate2a.Value = Nothing
            cmbDate2b.Value = Nothing
        Else
            Opt2FromDate.Checked = True
        End If
    End Sub

    Private Sub btnPreview_Click()

        ' "PV" requests a preview, unlike the "PR" that btnPrint_Click passes.
        PrvPrnReport("PV")

    End Sub
    Private Sub btnPrint_Click()
        Dim tstrDevice As String
        Dim MyError As System.Exception

        ' Uses the shared print dialog on the main form instance.
        With frmMain.DefInstance.PrtDialog

            .AllowPrintToFile = True
            .AllowSelection = True
            .AllowSomePages = True

            ' A new PrinterSettings starts on the default printer, and its name is captured in
            ' tstrDevice to detect a change after the dialog closes.
            .PrinterSettings = New System.Drawing.Printing.PrinterSettings

            tstrDevice = .PrinterSettings.PrinterName

            With .PrinterSettings

                ' The dialog opens with a page range preselected.
                .PrintRange = System.Drawing.Printing.PrintRange.SomePages

            End With

            ' Cancelling the dialog leaves without printing.
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        End With

        ' DoEvents lets the closed dialog finish repainting before the report work starts.
        Application.DoEvents()
        ' With one copy on the default printer nothing is stored. Otherwise the chosen printer and
        ' copy count are copied to VelroVioPrinter, and gb_UserPrinter is set.
        If frmMain.DefInstance.PrtDialog.PrinterSettings.Copies = 1 And frmMain.DefInstance.PrtDialog.PrinterSettings.PrinterName = tstrDevice Then
        Else
            ' gb_UserPrinter records that the user's choice in VelroVioPrinter should be used.
            gb_UserPrinter = True
            VelroVioPrinter.PrinterSettings = frmMain.DefInstance.PrtDialog.PrinterSettings
            VelroVioPrinter.PrinterSettings.Copies = frmMain.DefInstance.PrtDialog.PrinterSettings.Copies
        End If

        ' Any exception here is discarded silently. Report errors are already shown inside
        ' PrvPrnReport.
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            PrvPrnReport("PR")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch MyError

        End Try
    End Sub
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            ' Help leaves the form open. Print, Preview and Cancel each hide the form, save its
            ' position and close it after their action.
            Case Is = "kHelp"
                cmdHelp_Click()
            Case Is = "kPrint"
                btnPrint_Click()
                ' Close
                Me.Visible = False
                fp_SavePosition()
                Me.Close()
            Case Is = "kPreview"
                btnPreview_Click()
                ' Close
                Me.Visible = False
                fp_SavePosition()
                Me.Close()
            Case Is = "kCancel"
                ' Cancel reaches the same close sequence without producing a report.
                cmdCancel_Click()
                ' Close
                Me.Visible = False
                fp_SavePosition()
                Me.Close()
        End Select
    End Sub

    Private Sub frmRptFilter_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case eventArgs.KeyChar
            ' Enter (character 13) previews the report but, unlike the toolbar, does not close the
            ' form.
            Case Chr(13)
                btnPreview_Click()
        End Select
    End Sub
    Private Sub subInitializeForm()
        ' isLoaded is set before the colour and library setup.
        isLoaded = True
        subSetColorPreferences()
        ' gf_LoadCrystalLibrary is called with True and False after the colours are set.
        gf_LoadCrystalLibrary(True, False)
    End Sub

    Private Sub subSetColorPreferences()
        ' The array order drives the loops below: indices 0–1 are the two date shortcut combos and
        ' 2–7 are the three from/to value pairs.
        Dim colorCombos() As Infragistics.Win.UltraWinGrid.UltraCombo = {cmbDate1, cmbDate2, cmb1a, cmb1b, cmb2a, cmb2b, cmb3a, cmb3b}

        ' **Date Format **
        For dateIndex As Short = 0 To 1
            gp_SetColorScheme(colorCombos(dateIndex), False, False, True, True, 10, 0)
        Next

        ' **Drop Downs **
        For dropIndex As Short = 2 To 7
            ' The value combos get False for the third and fourth arguments, unlike the True, True
            ' that load passes for the same controls.
            gp_SetColorScheme(colorCombos(dropIndex), False, False, False, False, 10, 0)
        Next

    End Sub

    Private Sub ChkInActiveProjects_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkInActiveProjects.CheckedChanged

    End Sub

    Private Sub frmRptFilter_Fill_Panel_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles frmRptFilter_Fill_Panel.Paint

    End Sub
End Class
