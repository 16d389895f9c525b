' Configures the column captions, order, widths and colours of six grid drop-downs on the report
' filter form, and saves the window's placement when it closes. Each drop-down's InitializeLayout
' handler reads that combo's own mode field and compares it against INITIALIZELAYOUT to decide
' which columns of band 0 to format. It then calls gp_SetColorScheme and finally applies the
' stored ReportsFilter grid preferences. fp_ReviewTypeFillTable builds one three-row table and
' binds it to cmb2a and cmb2b, supplying the "ReviewType" column that the REVIEW branches format.
' On closing, fp_SavePosition writes Top, Left and State through myReg, which fp_GetReg creates,
' and closes cnAR3 if it is open.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmRptFilter
	Inherits System.Windows.Forms.Form
#Region " InitializeLayout "
    ''' <summary>
    ''' Modes a combo can be set to; each matching Case below formats the columns that mode's data
    ''' source is expected to carry. Values start at 1, so a mode value of 0 matches no Case and
    ''' only the preference call runs.
    ''' </summary>
    Public Enum INITIALIZELAYOUT
        EMPLOYEE = 1
        BENEFIT = 2
        REVIEW = 3
        SECTION = 4
        JOURNAL = 5
    End Enum
    ''' <summary>
    ''' Two named tab indexes, 0 for the main tab and 1 for the as-of tab.
    ''' </summary>
    Public Enum ShowTab
        MAIN = 0
        AsOF = 1
    End Enum
 
    ''' <summary>
    ''' Formats cmb1a according to cmbInitilaizecmb1a; each branch names columns that must exist in
    ''' the bound source, or the Columns lookup fails.
    ''' </summary>
    Private Sub cmb1a_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
    Handles cmb1a.InitializeLayout
        Dim U1 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U2 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U3 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U4 As Infragistics.Win.UltraWinGrid.UltraGridBand

        Select Case cmbInitilaizecmb1a
            Case INITIALIZELAYOUT.EMPLOYEE
                ' Only the top band is formatted, so a flat one-level source is assumed.
                U1 = cmb1a.DisplayLayout.Bands(0)
                U1.Columns("EmployeeID").Header.Caption = "ID"
                U1.Columns("EmployeeID").Header.VisiblePosition = 0
                U1.Columns("EmployeeID").Width = 100
                U1.Columns("EmployeeID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U1.Columns("EmpLName").Header.Caption = "Last Name"
                U1.Columns("EmpLName").Header.VisiblePosition = 1
                U1.Columns("EmpLName").Width = 150
                U1.Columns("EmpLName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpFName").Header.Caption = "First Name"
                U1.Columns("EmpFName").Header.VisiblePosition = 2
                U1.Columns("EmpFName").Width = 150
                U1.Columns("EmpFName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U1 = Nothing
                ' The colour scheme is applied after the captions and positions are set; the
                ' three-column employee list passes False as the second argument where the
                ' single-column lists pass True.
                Call gp_SetColorScheme(sender, False, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.BENEFIT
                U2 = cmb1a.DisplayLayout.Bands(0)
                U2.Columns("BenefitName").Header.Caption = "Benefit Name"
                U2.Columns("BenefitName").Header.VisiblePosition = 0
                U2.Columns("BenefitName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U2 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
            ' REVIEW has no body here, so a review-mode cmb1a gets no caption or colour changes,
            ' only the trailing preference call.
            Case INITIALIZELAYOUT.REVIEW
            Case INITIALIZELAYOUT.SECTION
                U3 = cmb1a.DisplayLayout.Bands(0)
                U3.Columns("SectionName").Header.Caption = "Section Name"
                U3.Columns("SectionName").Header.VisiblePosition = 0
                U3.Columns("SectionName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U3 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.JOURNAL
                U4 = cmb1a.DisplayLayout.Bands(0)
                U4.Columns("EntryName").Header.Caption = "Name"
                U4.Columns("EntryName").Header.VisiblePosition = 0
                U4.Columns("EntryName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U4 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
        End Select
        ' Runs after whichever branch was taken, so the saved ReportsFilter preferences for this
        ' combo have the last word over the layout set above.
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.ReportsFilter.ToString, cmb1a)
    End Sub
    ''' <summary>
    ''' Formats cmb1b by cmbInitilaizecmb1b with the same branches and settings as cmb1a; the REVIEW
    ''' case is listed before BENEFIT, but Case order does not change which branch matches.
    ''' </summary>
    Private Sub cmb1b_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
    Handles cmb1b.InitializeLayout
        Dim U1 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U2 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U3 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U4 As Infragistics.Win.UltraWinGrid.UltraGridBand

        Select Case cmbInitilaizecmb1b
            Case INITIALIZELAYOUT.EMPLOYEE
                U1 = cmb1b.DisplayLayout.Bands(0)
                U1.Columns("EmployeeID").Header.Caption = "ID"
                U1.Columns("EmployeeID").Header.VisiblePosition = 0
                U1.Columns("EmployeeID").Width = 100
                U1.Columns("EmployeeID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpLName").Header.Caption = "Last Name"
                U1.Columns("EmpLName").Header.VisiblePosition = 1
                U1.Columns("EmpLName").Width = 150
                U1.Columns("EmpLName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpFName").Header.Caption = "First Name"
                U1.Columns("EmpFName").Header.VisiblePosition = 2
                U1.Columns("EmpFName").Width = 150
                U1.Columns("EmpFName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U1 = Nothing
                Call gp_SetColorScheme(sender, False, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.REVIEW
            Case INITIALIZELAYOUT.BENEFIT
                U2 = cmb1b.DisplayLayout.Bands(0)
                U2.Columns("BenefitName").Header.Caption = "Benefit Name"
                U2.Columns("BenefitName").Header.VisiblePosition = 0
                U2.Columns("BenefitName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U2 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.SECTION
                U3 = cmb1b.DisplayLayout.Bands(0)
                U3.Columns("SectionName").Header.Caption = "Section Name"
                U3.Columns("SectionName").Header.VisiblePosition = 0
                U3.Columns("SectionName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U3 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.JOURNAL
                U4 = cmb1b.DisplayLayout.Bands(0)
                U4.Columns("EntryName").Header.Caption = "Name"
                U4.Columns("EntryName").Header.VisiblePosition = 0
                U4.Columns("EntryName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U4 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
        End Select
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.ReportsFilter.ToString, cmb1b)
    End Sub
    ''' <summary>
    ''' Formats cmb2a by cmbInitializecmb2a; only EMPLOYEE and REVIEW change the layout, BENEFIT and
    ''' SECTION have no body, and JOURNAL matches no Case.
    ''' </summary>
    Private Sub cmb2a_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
    Handles cmb2a.InitializeLayout
        Dim U1 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U2 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Select Case cmbInitializecmb2a
            Case INITIALIZELAYOUT.EMPLOYEE
                U1 = cmb2a.DisplayLayout.Bands(0)
                U1.Columns("EmployeeID").Header.Caption = "ID"
                U1.Columns("EmployeeID").Header.VisiblePosition = 0
                U1.Columns("EmployeeID").Width = 100
                U1.Columns("EmployeeID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U1.Columns("EmpLName").Header.Caption = "Last Name"
                U1.Columns("EmpLName").Header.VisiblePosition = 1
                U1.Columns("EmpLName").Width = 150
                U1.Columns("EmpLName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left


                U1.Columns("EmpFName").Header.Caption = "First Name"
                U1.Columns("EmpFName").Header.VisiblePosition = 2
                U1.Columns("EmpFName").Width = 150
                U1.Columns("EmpFName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U1 = Nothing

                Call gp_SetColorScheme(sender, False, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.BENEFIT
            Case INITIALIZELAYOUT.REVIEW
                U2 = cmb2a.DisplayLayout.Bands(0)
                U2.Columns("ReviewType").Header.Caption = "Review Type"
                U2.Columns("ReviewType").Header.VisiblePosition = 0
                U2.Columns("ReviewType").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                ' Sets the single visible review column to the control's own width so the
                ' drop-down list shows it without a gap.
                U2.Columns("ReviewType").Width = cmb2a.Width
                U2 = Nothing

                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.SECTION
        End Select
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.ReportsFilter.ToString, cmb2a)
    End Sub
    ''' <summary>
    ''' Builds the fixed review-type list, binds it to both cmb2a and cmb2b, and returns it; the
    ''' rows are rebuilt from scratch on every call.
    ''' </summary>
    Public Function fp_ReviewTypeFillTable() As DataTable
        Dim NewRow As DataRow
        Dim mTable As New DataTable
        ' Columns added without a type default to String, so the key 0 is stored as "0" and
        ' ValueMember reads back "0", "1" or "2".
        mTable.Columns.Add("ReviewType")
        ' The second column holds the text the user sees, e.g. the row with key "1" shows
        ' "Performance".
        mTable.Columns.Add("Review Type")
        NewRow = mTable.NewRow
        NewRow("ReviewType") = 0
        NewRow("Review Type") = "General"
        mTable.Rows.Add(NewRow)
        NewRow = mTable.NewRow
        NewRow("ReviewType") = 1
        NewRow("Review Type") = "Performance"
        mTable.Rows.Add(NewRow)
        NewRow = mTable.NewRow
        NewRow("ReviewType") = 2
        NewRow("Review Type") = "Salary"
        mTable.Rows.Add(NewRow)

        With cmb2a
            ' The data source is cleared before rebinding, so a second call replaces the previous
            ' table instead of layering onto it.
            .DataSource = Nothing
            .DataSource = mTable
            .DisplayMember = ("Review Type")
            .ValueMember = ("ReviewType")
            ' Hides the key column so only the "Review Type" text is visible in the list while the
            ' key stays the value.
            .DisplayLayout.Bands(0).Columns("ReviewType").Hidden = True
        End With

        ' cmb2b is bound to the same DataTable object as cmb2a, so both combos show the same three
        ' rows.
        With cmb2b
            .DataSource = Nothing
            .DataSource = mTable
            .DisplayMember = ("Review Type")
            .ValueMember = ("ReviewType")
            .DisplayLayout.Bands(0).Columns("ReviewType").Hidden = True
        End With


        Return mTable
    End Function
    ''' <summary>
    ''' Formats cmb2b by cmbInitializecmb2b; as with cmb2a, only EMPLOYEE and REVIEW change the
    ''' layout, and BENEFIT and SECTION are empty cases.
    ''' </summary>
    Private Sub cmb2b_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
    Handles cmb2b.InitializeLayout
        Dim U1 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U2 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Select Case cmbInitializecmb2b
            Case INITIALIZELAYOUT.EMPLOYEE
                U1 = cmb2b.DisplayLayout.Bands(0)
                U1.Columns("EmployeeID").Header.Caption = "ID"
                U1.Columns("EmployeeID").Header.VisiblePosition = 0
                U1.Columns("EmployeeID").Width = 100
                U1.Columns("EmployeeID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpLName").Header.Caption = "Last Name"
                U1.Columns("EmpLName").Header.VisiblePosition = 1
                U1.Columns("EmpLName").Width = 150
                U1.Columns("EmpLName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpFName").Header.Caption = "First Name"
                U1.Columns("EmpFName").Header.VisiblePosition = 2
                U1.Columns("EmpFName").Width = 150
                U1.Columns("EmpFName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U1 = Nothing
                Call gp_SetColorScheme(sender, False, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.BENEFIT
            Case INITIALIZELAYOUT.REVIEW
                U2 = cmb2b.DisplayLayout.Bands(0)
                U2.Columns("ReviewType").Header.Caption = "Review Type"
                U2.Columns("ReviewType").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                ' Sizes the column at index 0, the first column in the band, to the combo's width.
                U2.Columns(0).Width = cmb2b.Width
                U2 = Nothing
                ' Unlike the other single-column review branches, this one passes False as the
                ' second argument to gp_SetColorScheme.
                Call gp_SetColorScheme(sender, False, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.SECTION
        End Select
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.ReportsFilter.ToString, cmb2b)
    End Sub
    ''' <summary>
    ''' Formats cmb3a by cmbInitializecmb3a for the EMPLOYEE, REVIEW and JOURNAL modes; BENEFIT and
    ''' SECTION match no Case and leave the default layout.
    ''' </summary>
    Private Sub cmb3a_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
    Handles cmb3a.InitializeLayout
        Dim U1 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U2 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U3 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Select Case cmbInitializecmb3a
            Case INITIALIZELAYOUT.EMPLOYEE
                U1 = cmb3a.DisplayLayout.Bands(0)
                U1.Columns("EmployeeID").Header.Caption = "ID"
                U1.Columns("EmployeeID").Header.VisiblePosition = 0
                U1.Columns("EmployeeID").Width = 100
                U1.Columns("EmployeeID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpLName").Header.Caption = "Last Name"
                U1.Columns("EmpLName").Header.VisiblePosition = 1
                U1.Columns("EmpLName").Width = 150
                U1.Columns("EmpLName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpFName").Header.Caption = "First Name"
                U1.Columns("EmpFName").Header.VisiblePosition = 2
                U1.Columns("EmpFName").Width = 150
                U1.Columns("EmpFName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U1 = Nothing
                Call gp_SetColorScheme(sender, False, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.REVIEW
                U2 = cmb3a.DisplayLayout.Bands(0)
                U2.Columns("ReviewType").Header.Caption = "Review Type"
                U2.Columns("ReviewType").Header.VisiblePosition = 0
                U2.Columns("ReviewType").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                ' Sizes the column at index 0 to the combo's width, as cmb2b does.
                U2.Columns(0).Width = cmb3a.Width
                U2 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.JOURNAL
                U3 = cmb3a.DisplayLayout.Bands(0)
                U3.Columns("EntryName").Header.Caption = "Name"
                U3.Columns("EntryName").Header.VisiblePosition = 0
                U3.Columns("EntryName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U3 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
        End Select
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.ReportsFilter.ToString, cmb3a)
    End Sub
    ''' <summary>
    ''' Formats cmb3b by cmbInitializecmb3b with the same three modes as cmb3a, except that the
    ''' review column's width is left unchanged here.
    ''' </summary>
    Private Sub cmb3b_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
    Handles cmb3b.InitializeLayout
        Dim U1 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U2 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim U3 As Infragistics.Win.UltraWinGrid.UltraGridBand
        Select Case cmbInitializecmb3b
            Case INITIALIZELAYOUT.EMPLOYEE
                U1 = cmb3b.DisplayLayout.Bands(0)
                U1.Columns("EmployeeID").Header.Caption = "ID"
                U1.Columns("EmployeeID").Header.VisiblePosition = 0
                U1.Columns("EmployeeID").Width = 100
                U1.Columns("EmployeeID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpLName").Header.Caption = "Last Name"
                U1.Columns("EmpLName").Header.VisiblePosition = 1
                U1.Columns("EmpLName").Width = 150
                U1.Columns("EmpLName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

                U1.Columns("EmpFName").Header.Caption = "First Name"
                U1.Columns("EmpFName").Header.VisiblePosition = 2
                U1.Columns("EmpFName").Width = 150
                U1.Columns("EmpFName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U1 = Nothing
                Call gp_SetColorScheme(sender, False, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.REVIEW
                U2 = cmb3b.DisplayLayout.Bands(0)
                U2.Columns("ReviewType").Header.Caption = "Review Type"
                U2.Columns("ReviewType").Header.VisiblePosition = 0
                U2.Columns("ReviewType").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U2 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
            Case INITIALIZELAYOUT.JOURNAL
                U3 = cmb3b.DisplayLayout.Bands(0)
                U3.Columns("EntryName").Header.Caption = "Name"
                U3.Columns("EntryName").Header.VisiblePosition = 0
                U3.Columns("EntryName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                U3 = Nothing
                Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)
        End Select
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.ReportsFilter.ToString, cmb3b)
    End Sub
#End Region
    ''' <summary>
    ''' Creates the registry helper for this form and loads its settings; fp_SavePosition later
    ''' writes through the same myReg instance.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
    End Sub

    ''' <summary>
    ''' Saving happens on FormClosing, while the form's bounds and WindowState still hold their
    ''' final values.
    ''' </summary>
    Private Sub frmRptFilter_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fp_SavePosition()
    End Sub

    ''' <summary>
    ''' Persists placement through myReg, so myReg must already be set, as fp_GetReg does. Normal
    ''' state saves Top, Left and State "0", maximized saves only State "2", and minimized saves
    ''' nothing.
    ''' </summary>
    Private Sub fp_SavePosition()
        Dim sKeyName As String
        Dim sKeySetting As String
        ' Both conditions together select the Normal state; the coordinates of a maximized or
        ' minimized window would not describe its restored placement.
        If Me.WindowState <> FormWindowState.Maximized And Me.WindowState <> FormWindowState.Minimized Then
            sKeyName = "Top"
            sKeySetting = CStr(Me.Top)
            myReg.gf_SaveRegSetting(sKeyName, sKeySetting, "")
            ' Writes back the value parsed from the string just saved, e.g. Top 120 becomes "120"
            ' and then 120 again, so the form does not move.
            Me.Top = CInt(sKeySetting)
            sKeyName = "Left"
            sKeySetting = CStr(Me.Left)
            myReg.gf_SaveRegSetting(sKeyName, sKeySetting, "")
            Me.Left = CInt(sKeySetting)
            sKeyName = "State"
            sKeySetting = "0"
            myReg.gf_SaveRegSetting(sKeyName, sKeySetting, "")
        ElseIf Me.WindowState = FormWindowState.Maximized Then
            sKeyName = "State"
            sKeySetting = "2"
            myReg.gf_SaveRegSetting(sKeyName, sKeySetting, "")
        End If
        ' Closes cnAR3 only when it exists and is open; if it is Nothing or already closed,
        ' nothing happens.
        If Not cnAR3 Is Nothing Then
            If cnAR3.State = ConnectionState.Open Then
                cnAR3.Close()
            End If
        End If
    End Sub
	
End Class
