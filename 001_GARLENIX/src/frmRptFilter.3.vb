' Drives a report-filter dialog: it keeps one shared form instance, stores a database connection
' and layout handlers handed in from outside, turns named periods such as "Last Quarter" into
' start and end dates, and sets up the date and filter controls before use. fp_formActivate reads
' shared fields (visibility flags, captions, the rsSQL query strings and cnGlobal), so those must
' be assigned before it runs. It fills one DataTable per filter group and binds that same table to
' both the "a" and "b" combos of the group. The "All" and "From" option buttons then switch the
' range combos off or on. Choosing "From" also preselects a default first and last row.
Option Strict Off
Option Explicit On

Imports System
Imports System.IO
Imports System.Data
Imports System.Data.DataSet
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbDataAdapter
Imports GARLENIX.Module_Main
Imports GARLENIX.Module_Reports
Imports GARLENIX.GenerateReports
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Drawing.Printing

Partial Public Class frmRptFilter
    Inherits System.Windows.Forms.Form

    ' Designer-compatible instance-creation shim:
    Public Shared Property DefInstance() As frmRptFilter
        Get
            ' A new form is built when none is cached or the cached one has been disposed. The
            ' flag is True only while that constructor call runs, so code checking it can tell the
            ' instance is being made by this getter.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmRptFilter
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmRptFilter)
            ' Assigning Nothing here makes the next Get build a fresh form.
            m_vb6FormDefInstance = Value
        End Set
    End Property


    ''' <summary>
    ''' A closed connection is opened before it is stored, and any other state is stored as given.
    ''' Passing Nothing fails at the State check. cnGlobal is the connection fp_formActivate later
    ''' hands to each OleDbDataAdapter.
    ''' </summary>
    Public WriteOnly Property setConnection() As System.Data.OleDb.OleDbConnection
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            cnGlobal = Value
        End Set
    End Property

    ''' <summary>
    ''' These write-only setters only store the layout handler in a field, and each property name
    ''' maps to the field shown, including the "emb" spellings.
    ''' </summary>
    Public WriteOnly Property setinitializelayoutcmb1a() As INITIALIZELAYOUT
        Set(ByVal Value As INITIALIZELAYOUT)
            cmbInitilaizecmb1a = Value
        End Set
    End Property

    Public WriteOnly Property setinitializelayoutemb1b() As INITIALIZELAYOUT
        Set(ByVal Value As INITIALIZELAYOUT)
            cmbInitilaizecmb1b = Value
        End Set
    End Property
    Public WriteOnly Property setinitializelayoutcmb2a() As INITIALIZELAYOUT
        Set(ByVal Value As INITIALIZELAYOUT)
            cmbInitializecmb2a = Value
        End Set
    End Property

    Public WriteOnly Property setinitializelayoutemb2b() As INITIALIZELAYOUT
        Set(ByVal Value As INITIALIZELAYOUT)
            cmbInitializecmb2b = Value
        End Set
    End Property
    Public WriteOnly Property setinitializelayoutcmb3a() As INITIALIZELAYOUT
        Set(ByVal Value As INITIALIZELAYOUT)
            cmbInitializecmb3a = Value
        End Set
    End Property

    Public WriteOnly Property setinitializelayoutemb3b() As INITIALIZELAYOUT
        Set(ByVal Value As INITIALIZELAYOUT)
            cmbInitializecmb3b = Value
        End Set
    End Property

    ''' <summary>
    ''' Backs TabOption. fp_formActivate checks it last, so ShowTab.AsOF overrides the normal
    ''' date-group setup.
    ''' </summary>
    Public Property ShowWhichTab() As ShowTab
        Get
            ShowWhichTab = TabOption
        End Get
        Set(ByVal Value As ShowTab)
            TabOption = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the range through the two ByRef dates. The period name is trimmed and matched
    ''' without regard to case, and an empty name counts as "Today's Date". FormatDateTime yields a
    ''' short-date string that Option Strict Off converts back to Date, so the results carry
    ''' midnight rather than the current time.
    ''' </summary>
    Private Sub selectStaticDate(ByVal Ps_Freq As String, _
                                            ByRef ld_StaticStartDate As Date, _
                                            ByRef ld_StaticEndDate As Date)
        'this arrays frequency and Day
        Dim lnWeekday As Integer
        ' Holds the year used to build last year's date strings.
        Dim ls_Day As String
        Dim li_Quarter As Short
        If (Ps_Freq = "") Then
            Ps_Freq = "Today's Date"
        End If
        Select Case Trim(UCase(Ps_Freq))
            Case "THIS WEEK TO DATE"
                ' Weekday counts Sunday as 1 and Saturday as 7, so going back lnWeekday - 1 days
                ' always lands on Sunday. On a Wednesday (4), for example, the start is 3 days
                ' earlier.
                lnWeekday = Weekday(Now(), FirstDayOfWeek.Sunday)
                ld_StaticEndDate = FormatDateTime(Now(), DateFormat.ShortDate)
                ld_StaticStartDate = FormatDateTime(DateAdd(DateInterval.Day, -lnWeekday + 1, ld_StaticEndDate), DateFormat.ShortDate)
            Case "THIS MONTH TO DATE"
                ' Going back Day - 1 days reaches the first of the month, so the 17th moves back
                ' 16 days to the 1st.
                ld_StaticStartDate = DateAdd(DateInterval.Day, -Today.Day + 1, Today)
                ld_StaticStartDate = FormatDateTime(ld_StaticStartDate, DateFormat.ShortDate)
                ld_StaticEndDate = FormatDateTime(Now(), DateFormat.ShortDate)
            Case "THIS QUARTER TO DATE"
                'default quarter value
                If Today.Month > 3 Then
                    ' li_Quarter is the month's position inside its quarter, 1 to 3. For May, 5
                    ' Mod 3 = 2, so the code steps back 1 month to April. For January to March the
                    ' month number is already that position.
                    li_Quarter = Today.Month Mod 3
                Else
                    li_Quarter = Today.Month
                End If
                ' June, September and December give 0 with Mod 3, which means the third month of
                ' the quarter.
                If li_Quarter = 0 Then li_Quarter = 3
                ld_StaticStartDate = DateAdd(DateInterval.Month, -li_Quarter + 1, Today)
                ' Setting day 1 only after the month shift copes with DateAdd clamping. May 31
                ' minus one month is April 30, which then becomes April 1.
                ld_StaticStartDate = DateAdd(DateInterval.Day, -ld_StaticStartDate.Day + 1, ld_StaticStartDate)
                ld_StaticStartDate = FormatDateTime(ld_StaticStartDate, DateFormat.ShortDate)
                ld_StaticEndDate = FormatDateTime(Now(), DateFormat.ShortDate)

            Case "THIS YEAR TO DATE"
                ' Going back DayOfYear - 1 days reaches January 1 of the current year.
                ld_StaticStartDate = DateAdd(DateInterval.Day, -Today.DayOfYear + 1, Today)
                ld_StaticStartDate = FormatDateTime(ld_StaticStartDate, DateFormat.ShortDate)
                ld_StaticEndDate = FormatDateTime(Now(), DateFormat.ShortDate)

            Case "LAST WEEK"
                lnWeekday = Weekday(Now(), FirstDayOfWeek.Sunday)
                ' Going back lnWeekday days from today reaches the previous Saturday, and the
                ' start is 6 days before that, a Sunday. On a Wednesday (4) the range runs from 10
                ' days ago to 4 days ago.
                ld_StaticEndDate = FormatDateTime(DateAdd(DateInterval.Day, -lnWeekday, Today), DateFormat.ShortDate)
                ld_StaticStartDate = FormatDateTime(DateAdd(DateInterval.Day, -6, ld_StaticEndDate), DateFormat.ShortDate)
            Case "LAST MONTH"
                ' Start is the first of this month, moved back one month. End is that start plus
                ' one month minus one day. On March 17 this gives February 1 to February 28 or 29.
                ld_StaticStartDate = DateAdd(DateInterval.Day, -Today.Day + 1, Today)
                ld_StaticStartDate = DateAdd(DateInterval.Month, -1, ld_StaticStartDate)
                ld_StaticEndDate = DateAdd(DateInterval.Month, 1, ld_StaticStartDate)
                ld_StaticEndDate = DateAdd(DateInterval.Day, -1, ld_StaticEndDate)
                ld_StaticStartDate = FormatDateTime(ld_StaticStartDate, DateFormat.ShortDate)

            Case "LAST QUARTER"
                ' Steps back three months and then applies the quarter-start logic. On August 10:
                ' May 10, then position 2, then April 10, then April 1. End is July 1 minus one
                ' day, June 30.
                ld_StaticStartDate = DateAdd(DateInterval.Month, -3, Today)
                If ld_StaticStartDate.Month > 3 Then
                    li_Quarter = ld_StaticStartDate.Month Mod 3
                Else
                    li_Quarter = ld_StaticStartDate.Month
                End If
                If li_Quarter = 0 Then li_Quarter = 3
                ld_StaticStartDate = DateAdd(DateInterval.Month, -li_Quarter + 1, ld_StaticStartDate)
                ld_StaticStartDate = DateAdd(DateInterval.Day, -ld_StaticStartDate.Day + 1, ld_StaticStartDate)
                ld_StaticStartDate = FormatDateTime(ld_StaticStartDate, DateFormat.ShortDate)
                ld_StaticEndDate = DateAdd(DateInterval.Quarter, 1, ld_StaticStartDate)
                ld_StaticEndDate = DateAdd(DateInterval.Day, -1, ld_StaticEndDate)

            Case "LAST YEAR"
                ' Only the year of today minus one year is kept, and the code builds January 1 and
                ' December 31 of that year from strings parsed by CDate under the current culture.
                ld_StaticStartDate = DateAdd(DateInterval.Year, -1, Today)
                ls_Day = ld_StaticStartDate.Year
                ld_StaticStartDate = CDate("1/1/" & ls_Day)
                ld_StaticStartDate = FormatDateTime(ld_StaticStartDate, DateFormat.ShortDate)
                ld_StaticEndDate = CDate("December 31 " & ls_Day)
                ld_StaticEndDate = FormatDateTime(ld_StaticEndDate, DateFormat.ShortDate)
            ' Start and end are both today at midnight.
            Case "TODAY'S DATE"
                ld_StaticStartDate = FormatDateTime(Now(), DateFormat.ShortDate)
                ld_StaticEndDate = FormatDateTime(Now(), DateFormat.ShortDate)
            Case Else
                ' Any unrecognised period name gets this wide fixed range. The strings are
                ' converted to Date under the current culture.
                ld_StaticStartDate = "01/01/1990"
                ld_StaticEndDate = "01/01/2099"
        End Select

    End Sub
    Private Sub cmdCancel_Click()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Must run after setConnection and the caption, flag and SQL fields are assigned, because it
    ''' reads them all and queries cnGlobal. The DoEvents calls let the title and bindings repaint
    ''' between the slower fills.
    ''' </summary>
    Public Sub fp_formActivate()

        Me.Text = "Report File: " & fs_ReportName
        Application.DoEvents()

        If Not dateVisible1 Then
            Opt1FromDate.Enabled = False
            Opt1AllDate.Enabled = False
            cmbDate1.Enabled = False
        Else
            Opt1FromDate.Enabled = True
            Opt1AllDate.Enabled = True
            cmbDate1.Enabled = True
            ' cmbDate1 is expected to have at least five rows (0 to 4), and each caption leaves
            ' exactly one visible. "All Dates" keeps row 1, "All Transaction Dates" row 2, "All
            ' Start Dates" row 3, and "All Time and Expense Dates" row 4. Any other caption,
            ' including an empty one, keeps row 0.
            If dateCaption1 <> "" Then
                If dateCaption1 = "All Dates" Then
                    cmbDate1.Rows(0).Hidden = True
                    cmbDate1.Rows(2).Hidden = True
                    cmbDate1.Rows(3).Hidden = True
                    cmbDate1.Rows(4).Hidden = True
                ElseIf dateCaption1 = "All Transaction Dates" Then
                    cmbDate1.Rows(0).Hidden = True
                    cmbDate1.Rows(1).Hidden = True
                    cmbDate1.Rows(3).Hidden = True
                    cmbDate1.Rows(4).Hidden = True
                ElseIf dateCaption1 = "All Start Dates" Then
                    cmbDate1.Rows(0).Hidden = True
                    cmbDate1.Rows(1).Hidden = True
                    cmbDate1.Rows(2).Hidden = True
                    cmbDate1.Rows(4).Hidden = True
                ElseIf dateCaption1 = "All Time and Expense Dates" Then
                    cmbDate1.Rows(0).Hidden = True
                    cmbDate1.Rows(1).Hidden = True
                    cmbDate1.Rows(2).Hidden = True
                    cmbDate1.Rows(3).Hidden = True
                Else
                    cmbDate1.Rows(1).Hidden = True
                    cmbDate1.Rows(2).Hidden = True
                    cmbDate1.Rows(3).Hidden = True
                    cmbDate1.Rows(4).Hidden = True
                End If
            Else
                ' Hidden is only ever set here and never cleared, so calling this again with a
                ' different caption leaves the earlier rows hidden as well.
                cmbDate1.Rows(1).Hidden = True
                cmbDate1.Rows(2).Hidden = True
                cmbDate1.Rows(3).Hidden = True
                cmbDate1.Rows(4).Hidden = True
            End If
            ' The combo text is set to the caption even when the caption is empty.
            cmbDate1.Text = dateCaption1
        End If

        ' The second date group follows the same caption-to-row rule as the first.
        If Not dateVisible2 Then
            Opt2FromDate.Enabled = False
            Opt2AllDate.Enabled = False
            cmbDate2.Enabled = False
        Else
            Opt2FromDate.Enabled = True
            Opt2AllDate.Enabled = True
            cmbDate2.Enabled = True

            If dateCaption2 <> "" Then
                If dateCaption2 = "All Dates" Then
                    cmbDate2.Rows(0).Hidden = True
                    cmbDate2.Rows(2).Hidden = True
                    cmbDate2.Rows(3).Hidden = True
                    cmbDate2.Rows(4).Hidden = True
                ElseIf dateCaption2 = "All Transaction Dates" Then
                    cmbDate2.Rows(0).Hidden = True
                    cmbDate2.Rows(1).Hidden = True
                    cmbDate2.Rows(3).Hidden = True
                    cmbDate2.Rows(4).Hidden = True
                ElseIf dateCaption2 = "All Start Dates" Then
                    cmbDate2.Rows(0).Hidden = True
                    cmbDate2.Rows(1).Hidden = True
                    cmbDate2.Rows(2).Hidden = True
                    cmbDate2.Rows(4).Hidden = True
                ElseIf dateCaption2 = "All Time and Expense Dates" Then
                    cmbDate2.Rows(0).Hidden = True
                    cmbDate2.Rows(1).Hidden = True
                    cmbDate2.Rows(2).Hidden = True
                    cmbDate2.Rows(3).Hidden = True
                Else
                    cmbDate2.Rows(1).Hidden = True
                    cmbDate2.Rows(2).Hidden = True
                    cmbDate2.Rows(3).Hidden = True
                    cmbDate2.Rows(4).Hidden = True
                End If
            Else
                cmbDate2.Rows(1).Hidden = True
                cmbDate2.Rows(2).Hidden = True
                cmbDate2.Rows(3).Hidden = True
                cmbDate2.Rows(4).Hidden = True
            End If
            cmbDate2.Text = dateCaption2
        End If

        If Not filterVisible1 Then
            opt1All.Enabled = False
            Opt1From.Enabled = False
        Else
            opt1All.Enabled = True
            Opt1From.Enabled = True
            opt1All.Text = filterCaption1
            ' A new table is filled on each call. Both combos bind the same DataTable, so the
            ' lower and upper bound lists always match. The sources are cleared and the text
            ' blanked first, so no stale selection survives the rebind.
            dt1 = Nothing
            dt1 = New System.Data.DataTable
            dAdapter = New OleDbDataAdapter(rsSQL1, cnGlobal)
            dAdapter.Fill(dt1)
            Application.DoEvents()
            cmb1a.DataSource = Nothing
            cmb1b.DataSource = Nothing
            cmb1a.Text = ""
            cmb1b.Text = ""
            cmb1a.DataSource = dt1
            cmb1b.DataSource = dt1
            dAdapter.Dispose()
        End If


        If Not filterVisible2 Then
            opt2All.Enabled = False
            Opt2From.Enabled = False
        Else
            opt2All.Enabled = True
            Opt2From.Enabled = True
            opt2All.Text = filterCaption2
            dt2 = Nothing
            dt2 = New System.Data.DataTable
            ' With an empty rsSQL2 nothing is queried, and cmb2a and cmb2b keep whatever
            ' DataSource they already had.
            If rsSQL2 <> vbNullString Then
                dAdapter = New OleDbDataAdapter(rsSQL2, cnGlobal)
                dAdapter.Fill(dt2)
                Application.DoEvents()
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dt2
                cmb2b.DataSource = dt2
            End If
            dAdapter.Dispose()
        End If

        If Not filterVisible3 Then
            opt3All.Enabled = False
            Opt3From.Enabled = False
        Else
            opt3All.Enabled = True
            Opt3From.Enabled = True
            opt3All.Text = filterCaption3
            dt3 = Nothing
            dt3 = New System.Data.DataTable
            ' The third group works like the first but leaves the combo text as it was.
            dAdapter = New OleDbDataAdapter(rsSQL3, cnGlobal)
            dAdapter.Fill(dt3)
            cmb3a.DataSource = Nothing
            cmb3b.DataSource = Nothing
            cmb3a.DataSource = dt3
            cmb3b.DataSource = dt3
            dAdapter.Dispose()
            Application.DoEvents()
        End If
        ' Each pair of active and inactive checkboxes follows its own visibility flag.
        If (blnClientsVisible) Then
            ChkActiveClients.Enabled = True
            ChkInActiveClients.Enabled = True
        Else
            ChkActiveClients.Enabled = False
            ChkInActiveClients.Enabled = False
        End If
        If (blnProjectsVisible) Then
            ChkActiveProjects.Enabled = True
            ChkInActiveProjects.Enabled = True
        Else
            ChkActiveProjects.Enabled = False
            ChkInActiveProjects.Enabled = False
        End If
        If (blnApprovedVisible) Then
            chkApproved.Enabled = True
            chkUnApproved.Enabled = True
        Else
            chkApproved.Enabled = False
            chkUnApproved.Enabled = False
        End If
        ' As-of mode turns date group 1 into a single date. Only cmbDate1a stays usable, and
        ' dateField1 becomes the "@AsofDate" name. This runs last, so it overrides the enabling
        ' done above for dateVisible1.
        If TabOption = ShowTab.AsOF Then
            Opt1FromDate.Text = "As of"
            Opt1FromDate.Enabled = True
            Me.cmbDate1a.Enabled = True
            Me.cmbDate1b.Enabled = False
            Opt1AllDate.Enabled = False
            cmbDate1.Enabled = False
            dateField1 = "@AsofDate"
        End If

    End Sub

    ''' <summary>
    ''' Acts only when this option becomes checked. The matching From handler re-enables the combos.
    ''' </summary>
    Private Sub opt1All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1All.CheckedChanged
        If sender.Checked Then
            Me.cmb1a.Enabled = False
            Me.cmb1b.Enabled = False
        End If
    End Sub

    Private Sub opt2All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt2All.CheckedChanged
        If sender.Checked Then
            Me.cmb2a.Enabled = False
            Me.cmb2b.Enabled = False
        End If
    End Sub

    Private Sub opt3All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt3All.CheckedChanged
        If sender.Checked Then
            Me.cmb3a.Enabled = False
            Me.cmb3b.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enabling the range combos is followed by preselecting a default range for group 1.
    ''' </summary>
    Private Sub Opt1From_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Opt1From.CheckedChanged
        If sender.Checked Then
            Me.cmb1a.Enabled = True
            Me.cmb1b.Enabled = True
            Call setFirstLastRecord(1)
        End If
    End Sub

    ''' <summary>
    ''' Picks the combo pair for group 1, 2 or 3 through late binding, which Option Strict Off
    ''' allows. It selects Rows(1) in the first combo and the last row in the second, only when
    ''' there is more than one row. With 10 rows, that is Rows(1) and Rows(9). Any other group
    ''' number leaves the objects Nothing, and the outer Catch absorbs the error. No value is
    ''' returned.
    ''' </summary>
    Private Function setFirstLastRecord(ByVal sender As Integer)
        Dim tmp1a As Object
        Dim tmp1b As Object
        Try
            Select Case sender
                Case 1
                    tmp1a = Me.cmb1a
                    tmp1b = Me.cmb1b
                Case 2
                    tmp1a = Me.cmb2a
                    tmp1b = Me.cmb2b
                Case 3
                    tmp1a = Me.cmb3a
                    tmp1b = Me.cmb3b
            End Select
            If tmp1a.Rows.Count > 1 Then
                tmp1a.Rows(1).Selected = True
            End If
            If tmp1b.Rows.Count > 1 Then
                Try
                    ' If selecting the last row throws, the second row is selected instead.
                    tmp1b.Rows(tmp1b.Rows.Count - 1).Selected = True
                Catch ex As Exception
                    tmp1b.Rows(1).Selected = True
                End Try

            End If
        Catch ex As Exception

        End Try
    End Function


End Class
