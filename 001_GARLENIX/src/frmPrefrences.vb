' Edits and stores display preferences for the HR screens: per-screen grid and dropdown colors and
' fonts, seven 0/1 option flags, two folder paths and a theme, all kept as ParamName/ParamValue
' rows of the Prefrences table. On load every row is read into ArrGrid, ArrCombo, the OPT fields
' and the check boxes, while dt_pref holds an editable copy of the table behind da_prefrences.
' Each edit first changes the in-memory entry or field, then sets the shared sParamName and Value
' fields and calls fp_DatasetUpdation to insert or overwrite the matching dt_pref row. Nothing
' reaches the database until fp_save runs from Save, Restore or a Yes in the closing prompt.
' fp_ApplyPref and gp_ApplyTheme then read the stored values back to reconfigure the main window
' and the theme. Other screens use the public gp_globprefGridCombo overloads and
' gp_GlobalprefOptionsTab to read the same rows.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data
Imports Infragistics.Win.AppStyling
Public Class frmPrefrences
    ''' <summary>
    ''' Only the member names are used: ToString supplies the screen prefix of each stored name, as
    ''' in EmployeeContacts_FONT_Grid. The enum order differs from the tree order (BenifitUsage is
    ''' last here but third in both trees), so tree positions are mapped to names by the explicit
    ''' Select Case blocks, never by the enum value.
    ''' </summary>
    Public Enum FormNames As Integer
        AssignBenifits
        BenifitLists
        EEmployee
        EmployeeContacts
        EmployeeIncident
        EmployeeJounral
        EmployeeReview
        EmployeePayroll
        EmployeeSaralyHistory
        EmployeeTermination
        JounralEntryTypes
        JounralStatus
        Review
        ReportsFilter
        ChangePassword
        BenifitUsage
    End Enum
    ''' <summary>
    ''' Appearance of one screen's grid or dropdown. Colors are kept separately for even and odd
    ''' rows, while font name, size and style are shared by both row kinds, so font rows are stored
    ''' without an ODD or EVEN part. fntSIZE is a String, and numeric values are converted to and
    ''' from it implicitly under Option Strict Off.
    ''' </summary>
    Public Structure FormVarables
        Dim BackGroundODD As System.Drawing.Color
        Dim ForeGroundODD As System.Drawing.Color
        Dim BackGroundEVEN As System.Drawing.Color
        Dim ForeGroundEVEN As System.Drawing.Color
        Dim FONT As String
        Dim fntSIZE As String
        Dim FONTStyle As String

    End Structure
    ''' <summary>
    ''' Indexed by child position under TreeUP root 0: 14 grid screens, 0 to 13, in the order of
    ''' nFirstNode and fp_FormNameGrid.
    ''' </summary>
    Private ArrGrid(13) As FormVarables
    ''' <summary>
    ''' Indexed by child position under TreeUP root 1: 12 dropdown screens, 0 to 11, in the order of
    ''' nSecondNode and fp_FormNameCombo.
    ''' </summary>
    Private ArrCombo(11) As FormVarables
    ''' <summary>
    ''' nSelectedNode is the active child position, and fp_structElements and fp_structElementsCombo
    ''' read this field rather than their arguments. nNumOfForms and nloopforelements are the
    ''' Restore loop counters, read the same way by the fp_Restore name builders.
    ''' </summary>
    Private nSelectedNode As Integer, nNumOfForms As Integer, nloopforelements As Integer
    ''' <summary>
    ''' Hand-off pair: a caller or name builder sets both, then fp_DatasetUpdation writes them into
    ''' dt_pref. Any call in between that assigns either one changes what is written;
    ''' gp_globprefGridCombo, for instance, assigns sParamName.
    ''' </summary>
    Private sParamName As String, Value As Object
    Private myConn As System.Data.OleDb.OleDbConnection
    Private myReg As clsBQHRRegistry
    ''' <summary>
    ''' True while dt_pref may hold edits that fp_save has not sent; FormClosing asks about saving
    ''' only when it is set.
    ''' </summary>
    Private bSaveChanges As Boolean = False
    ''' <summary>
    ''' Each holds 1 or 0 to mirror its check box and is written to dt_pref under the same name as
    ''' an OPT row.
    ''' </summary>
    Private OPTnSkipWarning, OPTnLoadHelp, OPTnNavigator, OPTnAutoUpdate, OPTnHideSideBar, OPTnNonMdi, OPTnMdi As Integer
    ''' <summary>
    ''' The two folder paths come from FBD_pref. fp_SetVars does not reset them, so Restore keeps
    ''' the current paths.
    ''' </summary>
    Private OPTsLocReportsDesigner As String
    Private OPTsLocForms As String
    ''' <summary>
    ''' Theme name; cmbTheme and gp_ApplyTheme recognise Blue, Black and Silver.
    ''' </summary>
    Private OPTstheme As String
    Public Forms As FormNames
    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            ' A closed connection is opened before it is stored. fp_dataset and fp_GetValues
            ' assign myConn from BQHRConnectionObject.BQHRConnection, replacing this value.
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property
    ''' <summary>
    ''' Resets memory to defaults: every grid and dropdown entry gets Lucida, size 8, Regular, white
    ''' backgrounds and black text, every flag becomes 0 except tabbed MDI 1, and the theme becomes
    ''' Blue. Each check box assignment below raises ChkAutoUpd_CheckStateChanged, which rewrites
    ''' the seven option rows in dt_pref from the boxes.
    ''' </summary>
    Private Sub fp_SetVars()
        Dim J As Integer, K As Integer
        For J = 0 To ArrGrid.GetUpperBound(0)
            ArrGrid(J).FONT = "Lucida"
            ' The integer 8 is stored as the text "8"; fp_setPropertyOfLabels converts it back to
            ' a number for SizeInPoints.
            ArrGrid(J).fntSIZE = 8
            ArrGrid(J).FONTStyle = "Regular"
            ArrGrid(J).BackGroundEVEN = Color.White
            ArrGrid(J).BackGroundODD = Color.White
            ArrGrid(J).ForeGroundODD = Color.Black
            ArrGrid(J).ForeGroundEVEN = Color.Black

        Next J
        For K = 0 To ArrCombo.GetUpperBound(0)
            ArrCombo(K).FONT = "Lucida"
            ArrCombo(K).fntSIZE = 8
            ArrCombo(K).FONTStyle = "Regular"
            ArrCombo(K).BackGroundEVEN = Color.White
            ArrCombo(K).BackGroundODD = Color.White
            ArrCombo(K).ForeGroundODD = Color.Black
            ArrCombo(K).ForeGroundEVEN = Color.Black
        Next K

        OPTnSkipWarning = 0
        chkSkipExitWarn.Checked = False
        OPTnLoadHelp = 0
        chkStartReminder.Checked = False
        OPTnNavigator = 0
        ChkNavOnOff.Checked = False
        OPTnAutoUpdate = 0
        ChkAutoUpd.Checked = False
        OPTnHideSideBar = 0
        ChkHideExpBar.Checked = False
        OPTnNonMdi = 0
        ChkNONMDI.Checked = False
        OPTnMdi = 1
        chkTabbedMdi.Checked = True
        ' Cleared last because the check box assignments above have just set it to True through
        ' the shared CheckedChanged handler.
        bSaveChanges = False
        OPTstheme = "Blue"
        cmbTheme.Text = OPTstheme

    End Sub
    ''' <summary>
    ''' In-memory copy of the Prefrences table. It gets its columns and rows from fp_dataset, its
    ''' edits from fp_DatasetUpdation, and is written back by fp_save.
    ''' </summary>
    Private dt_pref As New DataTable
    Dim da_prefrences As System.Data.OleDb.OleDbDataAdapter
    Private Sub fp_dataset()
        ' Any failure here is reported. That leaves dt_pref empty or partly filled and
        ' da_prefrences possibly unset, and fp_save then fails as well.
        Try
            myConn = BQHRConnectionObject.BQHRConnection
            ' The command builder attaches itself to this adapter and derives the INSERT and
            ' UPDATE commands that fp_save's Update needs from this SELECT, so the local variable
            ' need not be kept.
            da_prefrences = New OleDb.OleDbDataAdapter("SELECT * FROM Prefrences", myConn)
            Dim custCB As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da_prefrences)
            ' Fill opens the connection itself when it is closed and closes it again afterwards.
            da_prefrences.Fill(dt_pref)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The order matters. fp_dataset comes first so that dt_pref has its columns before
    ''' fp_GetValues changes check boxes, whose shared handler writes rows into dt_pref. fp_AddItems
    ''' sets up the sample grid that the label code reads. The second fp_dataset rebuilds
    ''' da_prefrences and its command builder on the connection object that is current after
    ''' fp_GetValues.
    ''' </summary>
    Private Sub fp_FormLoad()
        TabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        fp_dataset()
        fp_AddItems()
        fp_GetValues()
        fp_dataset()
        ' Starting on the first grid screen gives the editing handlers an active child node, whose
        ' Parent they read without a check.
        TreeUP.Nodes(0).Nodes(0).Selected = True
    End Sub
    ''' <summary>
    ''' myReg is created here and used without a check in FormClosed, so Load must have run before
    ''' the form closes.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.GetTBPosition(TB)
    End Sub
    Private Sub fp_AddItems()

        Dim J As Integer
        ' Labels for the 14 grid children, in the same order as the cases of fp_FormNameGrid. A
        ' tree with more children than entries would raise IndexOutOfRangeException in the loop
        ' below.
        Dim nFirstNode As String() = New String() {"Assign Benifits", "Benifit Lists", "Benifit Usage", "Employee", "Employee Contacts", _
                                                   "Employee Incident", "Employee Jounral", "Employee Review", "Employee Payroll", _
                                                   "Employee SaralyHistory", "Employee Termination", "Jounral EntryTypes", "Jounral Status", _
                                                   "Review"}
        ' Labels for the 12 dropdown children, matching the cases of fp_FormNameCombo: position 3
        ' is ChangePassword and position 11 is ReportsFilter.
        Dim nSecondNode As String() = New String() {"Assign Benifits", " Benifit Lists", " Benifit Usage", "ChangePassword", "Employee", "Employee Contacts", "Employee Incident", _
                                                   "Employee Jounral", "Employee Review", "Employee Payroll" _
                                                   , "Employee Termination", "ReportsFilter"}
        ' These two captions become the sample grid's rows. They are compared verbatim in
        ' fp_setPropertyOfLabels, the fp_ChangeVars methods and both fp_structElements functions,
        ' so editing one here means editing every comparison.
        Dim ComboCaptions As String() = New String() {"EVEN ROW (Row 0, 2, 4, 6...)", "ODD ROW (Row 1, 3, 5, 7....)"}

        gridSample.DataSource = ComboCaptions
        ' Row 0 starts active, so ActiveRow is set before the label and color code reads its
        ' caption.
        gridSample.ActiveRow = gridSample.Rows(0)
        For J = 0 To TreeUP.Nodes(0).Nodes.Count - 1
            TreeUP.Nodes(0).Nodes(J).Text = nFirstNode(J)
        Next


        For J = 0 To TreeUP.Nodes(1).Nodes.Count - 1
            TreeUP.Nodes(1).Nodes(J).Text = nSecondNode(J)
        Next

    End Sub
    ''' <summary>
    ''' Runs after FormClosing has finished; stores the registry and toolbar state through the myReg
    ''' created in fp_GetReg and releases it.
    ''' </summary>
    Private Sub frmPrefrences_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myReg.SetReg()
        myReg.SaveTBPosition(TB)
        myReg = Nothing
    End Sub
    ''' <summary>
    ''' Handles the unsaved-edit prompt and then reapplies stored settings to the main window,
    ''' whatever the answer.
    ''' </summary>
    Private Sub frmPrefrences_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If bSaveChanges = True Then
            Dim unsavedchanges As DialogResult
            ' Button2 (No) is the default, so Enter discards the edits. The close goes ahead with
            ' either answer.
            unsavedchanges = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
            If unsavedchanges = Windows.Forms.DialogResult.Yes Then
                ' fp_save must come before fp_ApplyPref, which reads the options back from the
                ' database rather than from this form's fields.
                fp_save()
                fp_ApplyPref()
            End If
        End If

        ' Both a missing row and a failed query give 2, so in either case the navigator stays as
        ' it is.
        If gp_GlobalprefOptionsTab("OPTnNavigator") = 1 Then
            frmNavigator.DefInstance.Hide()
        End If

        ' Reloads the stored theme, which undoes any unsaved preview made through cmbTheme.
        gp_ApplyTheme()

    End Sub
    Private Sub frmPrefrences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fp_FormLoad()
        fp_GetReg()
    End Sub

    ''' <summary>
    ''' The keys rnGrid and rnDD both select tab 0 and rnOptions selects tab 1. A child node uses
    ''' its parent's key, so every screen node shows the same color tab.
    ''' </summary>
    Private Sub TreeUP_AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles TreeUP.AfterSelect
        If TreeUP.ActiveNode.Parent IsNot Nothing Then
            fp_setSelectedTab(TreeUP.ActiveNode.Parent.Key)
        Else
            fp_setSelectedTab(TreeUP.ActiveNode.Key)
        End If
        ' Choosing the grid or dropdown root moves the selection to that root's first child, so
        ' the editing code always has a screen index and a parent index to work with.
        If TreeUP.ActiveNode Is TreeUP.Nodes(0) Then
            TreeUP.Nodes(0).Nodes(0).Selected = True
            ' ActiveNode is set as well as Selected because the code below and the button handlers
            ' read ActiveNode.
            TreeUP.ActiveNode = TreeUP.Nodes(0).Nodes(0)
        ElseIf TreeUP.ActiveNode Is TreeUP.Nodes(1) Then
            TreeUP.Nodes(1).Nodes(0).Selected = True
            TreeUP.ActiveNode = TreeUP.Nodes(1).Nodes(0)
        End If
        ' A root not handled above, such as the options root, has no Parent. The resulting
        ' NullReferenceException is swallowed and the text stays as it was.
        Try
            If TreeUP.ActiveNode.Parent.Index = 1 Then
                lblgridCombo.Text = "Select the Screen Name in the Dropdown. Then select the appropriate Color and Font for the selected screen. You can have different color settings for odd and even rows of each dropdown."
            ElseIf TreeUP.ActiveNode.Parent.Index = 0 Then
                lblgridCombo.Text = "Select the Screen Name in the Grid. Then select the appropriate Color and Font for the selected screen. You can have different color settings for odd and even rows of each Grid."
            End If
        Catch ex As Exception

        End Try
        fp_setlables()

    End Sub
    ''' <summary>
    ''' Routes the active child to its entry by position: parent 0 uses ArrGrid and parent 1 uses
    ''' ArrCombo. Example: the fifth child of root 1 has index 4, which is ArrCombo(4), the
    ''' EEmployee dropdown. Errors from a root node or an index out of range are ignored.
    ''' </summary>
    Private Sub fp_setlables()
        Try
            Dim nIndex As Integer = TreeUP.ActiveNode.Index
            Select Case TreeUP.ActiveNode.Parent.Index
                'GRID
                Case 0
                    fp_setPropertyOfLabels(ArrGrid(nIndex))

                Case 1
                    fp_setPropertyOfLabels(ArrCombo(nIndex))


            End Select
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Obj is passed by value, so the entry is only read here. The method fills the font labels,
    ''' shows the color pair for the active sample row, and restyles gridSample as a live preview of
    ''' the entry.
    ''' </summary>
    Private Sub fp_setPropertyOfLabels(ByVal Obj As FormVarables)
        lblFontName.Text = Obj.FONT
        lblFontStyle.Text = Obj.FONTStyle
        lblFontSize.Text = Obj.fntSIZE
        Dim sCheckCombo As String = gridSample.ActiveRow.Cells(0).Value
        ' Only the pair for the active caption is shown, so the same color labels and buttons edit
        ' either the even or the odd colors.
        Select Case sCheckCombo
            Case "EVEN ROW (Row 0, 2, 4, 6...)"
                lblBGColor.BackColor = Obj.BackGroundEVEN
                lblFGColor.BackColor = Obj.ForeGroundEVEN
                lblBG.Text = Obj.BackGroundEVEN.Name
                lblFG.Text = Obj.ForeGroundEVEN.Name

            Case "ODD ROW (Row 1, 3, 5, 7....)"
                lblBGColor.BackColor = Obj.BackGroundODD
                lblFGColor.BackColor = Obj.ForeGroundODD
                lblBG.Text = Obj.BackGroundODD.Name
                lblFG.Text = Obj.ForeGroundODD.Name


        End Select


        ' The first row in gridSample.Rows takes RowAppearance and the second takes
        ' RowAlternateAppearance. When a sort puts the ODD caption first, the block below swaps
        ' the pairs, so each caption row still shows its own colors: Rows(0) is then the ODD row
        ' and gets BackGroundODD.
        If gridSample.Rows(0).Cells(0).Value = "EVEN ROW (Row 0, 2, 4, 6...)" Then
            gridSample.DisplayLayout.Override.RowAppearance.ForeColor = Obj.ForeGroundEVEN
            gridSample.DisplayLayout.Override.RowAppearance.BackColor = Obj.BackGroundEVEN
            gridSample.DisplayLayout.Override.RowAlternateAppearance.BackColor = Obj.BackGroundODD
            gridSample.DisplayLayout.Override.RowAlternateAppearance.ForeColor = Obj.ForeGroundODD
            gridSample.DisplayLayout.Override.RowAlternateAppearance.BackColor2 = Obj.BackGroundODD
            gridSample.DisplayLayout.Override.RowAlternateAppearance.BackHatchStyle = 29
        End If
        If gridSample.Rows(0).Cells(0).Value = "ODD ROW (Row 1, 3, 5, 7....)" Then
            gridSample.DisplayLayout.Override.RowAppearance.ForeColor = Obj.ForeGroundODD
            gridSample.DisplayLayout.Override.RowAppearance.BackColor = Obj.BackGroundODD
            gridSample.DisplayLayout.Override.RowAlternateAppearance.BackColor = Obj.BackGroundEVEN
            gridSample.DisplayLayout.Override.RowAlternateAppearance.ForeColor = Obj.ForeGroundEVEN
            gridSample.DisplayLayout.Override.RowAlternateAppearance.BackColor2 = Obj.BackGroundEVEN
            gridSample.DisplayLayout.Override.RowAlternateAppearance.BackHatchStyle = 29
        End If


        gridSample.DisplayLayout.Appearance.FontData.Name = Obj.FONT
        ' The String size is converted here. A non-numeric value throws, and fp_setlables, the
        ' only caller, swallows the error.
        gridSample.DisplayLayout.Appearance.FontData.SizeInPoints = Obj.fntSIZE
        ' lblFontStyle was just set from Obj.FONTStyle. The four style names that cmdFont_Click
        ' writes map to the Bold and Italic flags, and any other text is treated as Regular.
        If lblFontStyle.Text = "Bold Italic" Then

            gridSample.DisplayLayout.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            gridSample.DisplayLayout.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
        ElseIf lblFontStyle.Text = "Bold" Then


            gridSample.DisplayLayout.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            gridSample.DisplayLayout.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.False

        ElseIf lblFontStyle.Text = "Italic" Then


            gridSample.DisplayLayout.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            gridSample.DisplayLayout.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False

        Else
            gridSample.DisplayLayout.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            gridSample.DisplayLayout.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.False

        End If
    End Sub
    ''' <summary>
    ''' Any other key leaves the selected tab unchanged.
    ''' </summary>
    Private Sub fp_setSelectedTab(ByVal sTab As String)
        Select Case sTab

            Case "rnGrid"
                TabControl1.SelectedTab = TabControl1.Tabs(0)
            Case "rnDD"
                TabControl1.SelectedTab = TabControl1.Tabs(0)
            Case "rnOptions"
                TabControl1.SelectedTab = TabControl1.Tabs(1)
        End Select
    End Sub
    ''' <summary>
    ''' The order matters. The labels are set from the dialog first, then fp_ChangeVarsFont copies
    ''' the labels into the entry, and only then are the three rows built from that entry. Example:
    ''' Arial, Bold, size 10 on grid index 3 writes EEmployee_FONT_Grid = Arial,
    ''' EEmployee_FONTStyle_Grid = Bold and EEmployee_fntSIZE_Grid = 10.
    ''' </summary>
    Private Sub cmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFont.Click
        If FDPref.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            bSaveChanges = True
            TreeUP.Select()
            lblFontName.Text = FDPref.Font.Name.ToString
            lblFontSize.Text = FDPref.Font.Size.ToString
            ' Bold and Italic together must be tested first, because each single test would also
            ' be true for that font.
            If FDPref.Font.Bold And FDPref.Font.Italic Then
                lblFontStyle.Text = "Bold Italic"
            ElseIf FDPref.Font.Bold Then
                lblFontStyle.Text = "Bold"
            ElseIf FDPref.Font.Italic Then
                lblFontStyle.Text = "Italic"
            Else : lblFontStyle.Text = "Regular"
            End If


            ' Must be set before the save calls, because fp_structElements reads this field and
            ' not the argument.
            nSelectedNode = TreeUP.ActiveNode.Index
            Select Case TreeUP.ActiveNode.Parent.Index

                Case 0
                    fp_ChangeVarsFont(ArrGrid(nSelectedNode))
                    fp_ArrGridSave("cmdFont")
                    fp_ArrGridSave("cmdFontstyle")
                    fp_ArrGridSave("cmdFontSize")
                    fp_setlables()
                Case 1
                    fp_ChangeVarsFont(ArrCombo(nSelectedNode))
                    fp_ArrComboSave("cmdFont")
                    fp_ArrComboSave("cmdFontstyle")
                    fp_ArrComboSave("cmdFontSize")

                    fp_setlables()
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Switching between the EVEN and ODD sample rows shows the color labels for that row kind.
    ''' </summary>
    Private Sub gridSample_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSample.AfterRowActivate
        TreeUP.Select()
        fp_setlables()
    End Sub
    ''' <summary>
    ''' A sort can change which caption is first in gridSample.Rows, so the preview is redrawn and
    ''' the swap in fp_setPropertyOfLabels is applied again.
    ''' </summary>
    Private Sub gridSample_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles gridSample.AfterSortChange
        fp_setlables()
    End Sub
    Private Sub gridSample_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSample.Click
        TreeUP.Select()
    End Sub
    ''' <summary>
    ''' Makes the sample grid read-only with a fixed column. Row 0 is activated here too, so
    ''' ActiveRow stays set whenever the layout is rebuilt.
    ''' </summary>
    Private Sub gridSample_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridSample.InitializeLayout
        gp_SetColorScheme(sender, True, True, True, True, 10, 0)

        e.Layout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        e.Layout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        e.Layout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        e.Layout.Bands(0).Columns(0).Width = 180
        e.Layout.Bands(0).Columns(0).Header.Caption = "Sample Grid Colors"
        gridSample.ActiveRow = gridSample.Rows(0)
        gridSample.ActiveRow.Selected = True
    End Sub
    ''' <summary>
    ''' lblBGColor carries the choice: fp_ChangeVarsbackColor copies its BackColor into the even or
    ''' odd slot, so it must be set first. One row is written, for example
    ''' BenifitLists_BackGroundODD_Grid with the color's OLE value.
    ''' </summary>
    Private Sub cmdBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBG.Click

        If CDPref.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TreeUP.Select()
            bSaveChanges = True
            lblBG.Text = CDPref.Color.Name.ToString
            lblBGColor.BackColor = CDPref.Color


            nSelectedNode = TreeUP.ActiveNode.Index
            Select Case TreeUP.ActiveNode.Parent.Index

                Case 0
                    fp_ChangeVarsbackColor(ArrGrid(nSelectedNode))
                    fp_ArrGridSave("cmdBG")
                Case 1
                    fp_ChangeVarsbackColor(ArrCombo(nSelectedNode))
                    fp_ArrComboSave("cmdBG")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Same flow as cmdBG_Click for the text color, with lblFGColor as the carrier and a ForeGround
    ''' row written.
    ''' </summary>
    Private Sub cmdFG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFG.Click
        If CDPref.ShowDialog() = Windows.Forms.DialogResult.OK Then

            bSaveChanges = True
            TreeUP.Select()
            lblFG.Text = CDPref.Color.Name.ToString
            lblFGColor.BackColor = CDPref.Color

            nSelectedNode = TreeUP.ActiveNode.Index
            Select Case TreeUP.ActiveNode.Parent.Index

                Case 0
                    fp_ChangeVarsforeColor(ArrGrid(nSelectedNode))
                    fp_ArrGridSave("cmdFG")
                Case 1
                    fp_ChangeVarsforeColor(ArrCombo(nSelectedNode))
                    fp_ArrComboSave("cmdFG")
            End Select

        End If
    End Sub

    ''' <summary>
    ''' ByRef on an array element of a Structure edits ArrGrid or ArrCombo in place. With ByVal only
    ''' a copy would change, and the save that follows would write the old values.
    ''' </summary>
    Private Sub fp_ChangeVarsFont(ByRef Obj As FormVarables)
        Obj.FONT = lblFontName.Text
        Obj.FONTStyle = lblFontStyle.Text
        Obj.fntSIZE = lblFontSize.Text
    End Sub
    ''' <summary>
    ''' The slot is chosen by the active sample row's caption; any other caption leaves the entry
    ''' unchanged.
    ''' </summary>
    Private Sub fp_ChangeVarsbackColor(ByRef Obj As FormVarables)
        Dim sCheckCombo As String = gridSample.ActiveRow.Cells(0).Value
        Select Case sCheckCombo
            Case "EVEN ROW (Row 0, 2, 4, 6...)"
                Obj.BackGroundEVEN = lblBGColor.BackColor
            Case "ODD ROW (Row 1, 3, 5, 7....)"
                Obj.BackGroundODD = lblBGColor.BackColor

        End Select

    End Sub
    Private Sub fp_ChangeVarsforeColor(ByRef Obj As FormVarables)
        Dim sCheckCombo As String = gridSample.ActiveRow.Cells(0).Value
        Select Case sCheckCombo
            Case "EVEN ROW (Row 0, 2, 4, 6...)"
                Obj.ForeGroundEVEN = lblFGColor.BackColor
            Case "ODD ROW (Row 1, 3, 5, 7....)"
                Obj.ForeGroundODD = lblFGColor.BackColor

        End Select
    End Sub
    ''' <summary>
    ''' Save and Restore are the only paths here that call fp_save; Close and Cancel both go through
    ''' FormClosing, which asks about saving when edits are pending.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kClose"
                Me.Close()

            Case "kSave"
                ' Cleared before saving so that fp_save can set it again if Update fails.
                bSaveChanges = False
                ' Only the theme is added to dt_pref here. Colors, fonts, options and paths were
                ' put into dt_pref when they were edited.
                sParamName = "OPTstheme"
                Value = cmbTheme.Text
                fp_DatasetUpdation()
                fp_save()
                ' fp_ApplyPref and gp_ApplyTheme read from the database, so they must follow
                ' fp_save.
                fp_ApplyPref()
                gp_ApplyTheme()

            Case "kCancel"
                Me.Close()

            ' Memory is reset to defaults and every stored row is rewritten: 14×7 = 98 grid rows,
            ' 12×7 = 84 dropdown rows, up to 9 option rows, and the theme row. Then everything is
            ' saved.
            Case "kRestore"
                ' fp_SetVars runs first so that the Restore loops read the default values from
                ' memory and the reset check boxes.
                fp_SetVars()
                fp_RestoreArrGridSave()
                fp_RestoreArrComboSave()
                fp_RestoreSaveOptions()
                sParamName = "OPTstheme"
                Value = OPTstheme
                fp_DatasetUpdation()
                fp_save()
                fp_setlables()
                fp_ApplyPref()
                bSaveChanges = False

            Case "kHelp"
                Call BQHRHelp(Me)

        End Select
    End Sub
    ''' <summary>
    ''' Inserts or overwrites one row keyed by sParamName with the current Value: the first row
    ''' whose ParamName equals the name is overwritten, and otherwise a new row is added. Only
    ''' dt_pref changes. Every name built in this form is made of letters and underscores, so it
    ''' fits inside the quoted filter.
    ''' </summary>
    Private Sub fp_DatasetUpdation()

        Dim drCurr() As DataRow = dt_pref.Select("ParamName='" & sParamName & "'")
        If drCurr.Length > 0 Then
            ' When several rows share the name, only the first one found is changed.
            drCurr(0)("ParamValue") = Value
        Else
            Dim dr As DataRow
            dr = dt_pref.NewRow
            dr("ParamName") = sParamName
            dr("ParamValue") = Value
            dt_pref.Rows.Add(dr)
        End If

    End Sub

    ''' <summary>
    ''' Evaluating fp_FormNameGrid also sets Value, through fp_structElements, so the pair is
    ''' complete before fp_DatasetUpdation runs. Example: index 0 with cmdFG on the EVEN row gives
    ''' AssignBenifits_ForeGroundEVEN_Grid.
    ''' </summary>
    Private Sub fp_ArrGridSave(ByVal buttonClicked As String)
        sParamName = fp_FormNameGrid(nSelectedNode, buttonClicked) & "_" & "Grid"
        fp_DatasetUpdation()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Same as fp_ArrGridSave but with the dropdown entry and a _Combo suffix. Example: index 11
    ''' with cmdBG on the ODD row gives ReportsFilter_BackGroundODD_Combo.
    ''' </summary>
    Private Sub fp_ArrComboSave(ByVal buttonClicked As String)
        sParamName = fp_FormNameCombo(nSelectedNode, buttonClicked) & "_" & "Combo"
        fp_DatasetUpdation()
        Exit Sub

    End Sub
    'THIS FUNCTION IS RELATED TO TREEVIEW NODES'
    Private Function fp_FormNameGrid(ByVal nSelectedNode As Integer, ByVal buttonClicked As String)
        ' Maps grid positions 0 to 13 to screen names and appends the element part. Because the
        ' function has no As clause it returns Object, and a position outside the range returns
        ' Nothing.
        Dim sFormName As String
        Select Case nSelectedNode
            Case 0
                sFormName = FormNames.AssignBenifits.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 1
                sFormName = FormNames.BenifitLists.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 2
                sFormName = FormNames.BenifitUsage.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 3
                sFormName = FormNames.EEmployee.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 4
                sFormName = FormNames.EmployeeContacts.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 5
                sFormName = FormNames.EmployeeIncident.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 6
                sFormName = FormNames.EmployeeJounral.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 7
                sFormName = FormNames.EmployeeReview.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 8
                sFormName = FormNames.EmployeePayroll.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 9
                sFormName = FormNames.EmployeeSaralyHistory.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 10
                sFormName = FormNames.EmployeeTermination.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 11
                sFormName = FormNames.JounralEntryTypes.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 12
                sFormName = FormNames.JounralStatus.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName
            Case 13
                sFormName = FormNames.Review.ToString & "_" & fp_structElements(buttonClicked)
                Return sFormName

        End Select
    End Function

    ''' <summary>
    ''' Same mapping for the 12 dropdown positions. ChangePassword and ReportsFilter appear only
    ''' here, and JounralEntryTypes, JounralStatus, Review and EmployeeSaralyHistory appear only in
    ''' the grid list.
    ''' </summary>
    Private Function fp_FormNameCombo(ByVal nFormNumber As Integer, ByVal buttonClicked As String)
        Dim sFormName As String
        Select Case nFormNumber
            Case 0
                sFormName = FormNames.AssignBenifits.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 1
                sFormName = FormNames.BenifitLists.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 2
                sFormName = FormNames.BenifitUsage.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 3
                sFormName = FormNames.ChangePassword.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 4
                sFormName = FormNames.EEmployee.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 5
                sFormName = FormNames.EmployeeContacts.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName

            Case 6
                sFormName = FormNames.EmployeeIncident.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 7
                sFormName = FormNames.EmployeeJounral.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 8
                sFormName = FormNames.EmployeeReview.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 9
                sFormName = FormNames.EmployeePayroll.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 10
                sFormName = FormNames.EmployeeTermination.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName
            Case 11
                sFormName = FormNames.ReportsFilter.ToString & "_" & fp_structElementsCombo(buttonClicked)
                Return sFormName

        End Select
    End Function
    ''' <summary>
    ''' Returns the element part of the name and, as a side effect, sets Value to that element's
    ''' stored form: colors through ColorTranslator.ToOle (Color.White gives 16777215 and
    ''' Color.Black gives 0) and fonts as text. Font elements are the same for both captions. If the
    ''' caption or button key matches nothing, Value is left unchanged and Nothing is returned.
    ''' </summary>
    Private Function fp_structElements(ByVal buttonClicked As String) As String
        Dim sCheckCombo As String = gridSample.ActiveRow.Cells(0).Value
        If sCheckCombo = "ODD ROW (Row 1, 3, 5, 7....)" Then
            Select Case buttonClicked
                Case "cmdBG"
                    Value = ColorTranslator.ToOle(ArrGrid(nSelectedNode).BackGroundODD)
                    Return "BackGroundODD"
                Case "cmdFG"
                    Value = ColorTranslator.ToOle(ArrGrid(nSelectedNode).ForeGroundODD)
                    Return "ForeGroundODD"
                Case "cmdFont"
                    Value = ArrGrid(nSelectedNode).FONT
                    Return "FONT"
                Case "cmdFontstyle"
                    Value = ArrGrid(nSelectedNode).FONTStyle
                    Return "FONTStyle"
                Case "cmdFontSize"
                    Value = ArrGrid(nSelectedNode).fntSIZE
                    Return "fntSIZE"
            End Select
        ElseIf sCheckCombo = "EVEN ROW (Row 0, 2, 4, 6...)" Then
            Select Case buttonClicked
                Case "cmdBG"
                    Value = ColorTranslator.ToOle(ArrGrid(nSelectedNode).BackGroundEVEN)
                    Return "BackGroundEVEN"
                Case "cmdFG"
                    Value = ColorTranslator.ToOle(ArrGrid(nSelectedNode).ForeGroundEVEN)
                    Return "ForeGroundEVEN"
                Case "cmdFont"
                    Value = ArrGrid(nSelectedNode).FONT
                    Return "FONT"
                Case "cmdFontstyle"
                    Value = ArrGrid(nSelectedNode).FONTStyle
                    Return "FONTStyle"
                Case "cmdFontSize"
                    Value = ArrGrid(nSelectedNode).fntSIZE
                    Return "fntSIZE"
            End Select
        End If
    End Function
    ''' <summary>
    ''' Same rules as fp_structElements, but it reads ArrCombo at nSelectedNode.
    ''' </summary>
    Private Function fp_structElementsCombo(ByVal buttonClicked As String) As String
        Dim sCheckCombo As String = gridSample.ActiveRow.Cells(0).Value
        If sCheckCombo = "ODD ROW (Row 1, 3, 5, 7....)" Then
            Select Case buttonClicked
                Case "cmdBG"
                    Value = ColorTranslator.ToOle(ArrCombo(nSelectedNode).BackGroundODD)
                    Return "BackGroundODD"
                Case "cmdFG"
                    Value = ColorTranslator.ToOle(ArrCombo(nSelectedNode).ForeGroundODD)
                    Return "ForeGroundODD"
                Case "cmdFont"
                    Value = ArrCombo(nSelectedNode).FONT
                    Return "FONT"
                Case "cmdFontstyle"
                    Value = ArrCombo(nSelectedNode).FONTStyle
                    Return "FONTStyle"
                Case "cmdFontSize"
                    Value = ArrCombo(nSelectedNode).fntSIZE
                    Return "fntSIZE"
            End Select
        ElseIf sCheckCombo = "EVEN ROW (Row 0, 2, 4, 6...)" Then
            Select Case buttonClicked
                Case "cmdBG"
                    Value = ColorTranslator.ToOle(ArrCombo(nSelectedNode).BackGroundEVEN)
                    Return "BackGroundEVEN"
                Case "cmdFG"
                    Value = ColorTranslator.ToOle(ArrCombo(nSelectedNode).ForeGroundEVEN)
                    Return "ForeGroundEVEN"
                Case "cmdFont"
                    Value = ArrCombo(nSelectedNode).FONT
                    Return "FONT"
                Case "cmdFontstyle"
                    Value = ArrCombo(nSelectedNode).FONTStyle
                    Return "FONTStyle"
                Case "cmdFontSize"
                    Value = ArrCombo(nSelectedNode).fntSIZE
                    Return "fntSIZE"
            End Select
        End If
    End Function
    ''' <summary>
    ''' Errors are reported and mark the changes as unsaved again, since kSave has already cleared
    ''' bSaveChanges before this runs.
    ''' </summary>
    Private Sub fp_save()
        Try
            ' Update sends every added or modified dt_pref row through the commands generated by
            ' the builder from fp_dataset, and on success it marks those rows unchanged.
            da_prefrences.Update(dt_pref)
        Catch ex As Exception
            MsgBox(ex.Message)
            bSaveChanges = True
        End Try
    End Sub
    ''' <summary>
    ''' The fields nNumOfForms and nloopforelements serve as loop variables because
    ''' fp_RestoreFormNameGrid and fp_RestorestructElements read them. Example: 2 and 4 give
    ''' BenifitUsage_FONT_Grid with Value Lucida after fp_SetVars.
    ''' </summary>
    Private Sub fp_RestoreArrGridSave()
        For nNumOfForms = 0 To ArrGrid.GetUpperBound(0)
            For nloopforelements = 0 To 6
                sParamName = fp_RestoreFormNameGrid(nNumOfForms) & "_" & "Grid"
                fp_DatasetUpdation()
            Next
        Next
    End Sub
    ''' <summary>
    ''' Same loops for the dropdown entries. Example: 3 and 0 give
    ''' ChangePassword_BackGroundODD_Combo with Value 16777215, the OLE value of white.
    ''' </summary>
    Private Sub fp_RestoreArrComboSave()
        For nNumOfForms = 0 To ArrCombo.GetUpperBound(0)
            For nloopforelements = 0 To 6
                sParamName = fp_RestoreFormNameCombo(nNumOfForms) & "_" & "Combo"
                fp_DatasetUpdation()
            Next
        Next
    End Sub
    Private Function fp_RestoreFormNameGrid(ByVal nFormNumber As Integer)
        Dim sFormName As String
        ' Same screen order as fp_FormNameGrid, but the element comes from nloopforelements
        ' instead of a button key.
        Select Case nFormNumber
            Case 0
                sFormName = FormNames.AssignBenifits.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 1
                sFormName = FormNames.BenifitLists.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 2
                sFormName = FormNames.BenifitUsage.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 3
                sFormName = FormNames.EEmployee.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 4
                sFormName = FormNames.EmployeeContacts.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 5
                sFormName = FormNames.EmployeeIncident.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 6
                sFormName = FormNames.EmployeeJounral.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 7
                sFormName = FormNames.EmployeeReview.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 8
                sFormName = FormNames.EmployeePayroll.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 9
                sFormName = FormNames.EmployeeSaralyHistory.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 10
                sFormName = FormNames.EmployeeTermination.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 11
                sFormName = FormNames.JounralEntryTypes.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 12
                sFormName = FormNames.JounralStatus.ToString & "_" & fp_RestorestructElements()
                Return sFormName
            Case 13
                sFormName = FormNames.Review.ToString & "_" & fp_RestorestructElements()
                Return sFormName

        End Select
    End Function
    Private Function fp_RestoreFormNameCombo(ByVal nFormNumber As Integer)
        Dim sFormName As String
        Select Case nFormNumber
            Case 0
                sFormName = FormNames.AssignBenifits.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 1
                sFormName = FormNames.BenifitLists.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 2
                sFormName = FormNames.BenifitUsage.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 3
                sFormName = FormNames.ChangePassword.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 4
                sFormName = FormNames.EEmployee.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 5
                sFormName = FormNames.EmployeeContacts.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 6
                sFormName = FormNames.EmployeeIncident.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 7
                sFormName = FormNames.EmployeeJounral.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 8
                sFormName = FormNames.EmployeeReview.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 9
                sFormName = FormNames.EmployeePayroll.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 10
                sFormName = FormNames.EmployeeTermination.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName
            Case 11
                sFormName = FormNames.ReportsFilter.ToString & "_" & fp_RestorestructElementsCombo()
                Return sFormName

        End Select
    End Function
    ''' <summary>
    ''' Element order 0 to 6 is the four colors, then font, style and size. All seven are written
    ''' for each screen, so both row kinds are reset whatever the sample caption shows.
    ''' </summary>
    Private Function fp_RestorestructElements() As String
        Select Case nloopforelements
            Case 0
                Value = ColorTranslator.ToOle(ArrGrid(nNumOfForms).BackGroundODD)
                Return "BackGroundODD"
            Case 1
                Value = ColorTranslator.ToOle(ArrGrid(nNumOfForms).ForeGroundODD)
                Return "ForeGroundODD"
            Case 2
                Value = ColorTranslator.ToOle(ArrGrid(nNumOfForms).BackGroundEVEN)
                Return "BackGroundEVEN"
            Case 3
                Value = ColorTranslator.ToOle(ArrGrid(nNumOfForms).ForeGroundEVEN)
                Return "ForeGroundEVEN"
            Case 4
                Value = ArrGrid(nNumOfForms).FONT
                Return "FONT"
            Case 5
                Value = ArrGrid(nNumOfForms).FONTStyle
                Return "FONTStyle"
            Case 6
                Value = ArrGrid(nNumOfForms).fntSIZE
                Return "fntSIZE"

        End Select
    End Function
    ''' <summary>
    ''' Same element order for ArrCombo at nNumOfForms.
    ''' </summary>
    Private Function fp_RestorestructElementsCombo() As String
        Select Case nloopforelements
            Case 0
                Value = ColorTranslator.ToOle(ArrCombo(nNumOfForms).BackGroundODD)
                Return "BackGroundODD"
            Case 1
                Value = ColorTranslator.ToOle(ArrCombo(nNumOfForms).ForeGroundODD)
                Return "ForeGroundODD"
            Case 2
                Value = ColorTranslator.ToOle(ArrCombo(nNumOfForms).BackGroundEVEN)
                Return "BackGroundEVEN"
            Case 3
                Value = ColorTranslator.ToOle(ArrCombo(nNumOfForms).ForeGroundEVEN)
                Return "ForeGroundEVEN"
            Case 4
                Value = ArrCombo(nNumOfForms).FONT
                Return "FONT"
            Case 5
                Value = ArrCombo(nNumOfForms).FONTStyle
                Return "FONTStyle"
            Case 6
                Value = ArrCombo(nNumOfForms).fntSIZE
                Return "fntSIZE"

        End Select
    End Function
    ''' <summary>
    ''' Writes the seven flags from the fields that fp_SetVars has just reset. Each path row is
    ''' written only when its box has text, and then with the unchanged OPTsLoc value, so Restore
    ''' keeps the current paths.
    ''' </summary>
    Private Sub fp_RestoreSaveOptions()
        For nloopforelements = 0 To 8
            Select Case nloopforelements
                Case 0
                    sParamName = "OPTnNavigator"
                    Value = OPTnNavigator
                    fp_DatasetUpdation()

                Case 1
                    sParamName = "OPTnHideSideBar"
                    Value = OPTnHideSideBar
                    fp_DatasetUpdation()
                Case 2
                    sParamName = "OPTnLoadHelp"
                    Value = OPTnLoadHelp
                    fp_DatasetUpdation()
                Case 3
                    sParamName = "OPTnMdi"
                    Value = OPTnMdi
                    fp_DatasetUpdation()
                Case 4
                    sParamName = "OPTnSkipWarning"
                    Value = OPTnSkipWarning
                    fp_DatasetUpdation()
                Case 5
                    sParamName = "OPTnAutoUpdate"
                    Value = OPTnAutoUpdate
                    fp_DatasetUpdation()
                Case 6
                    sParamName = "OPTnNonMdi"
                    Value = OPTnNonMdi
                    fp_DatasetUpdation()
                Case 7
                    If txtLocRptDesign.Text.Trim <> "" Then
                        sParamName = "OPTsLocReportsDesigner"
                        Value = OPTsLocReportsDesigner
                        fp_DatasetUpdation()
                    End If
                Case 8
                    If txtForm.Text.Trim <> "" Then
                        sParamName = "OPTsLocForms"
                        Value = OPTsLocForms
                        fp_DatasetUpdation()
                    End If

            End Select

        Next

    End Sub
    ''' <summary>
    ''' Loads every stored row into memory and the controls. It starts from the fp_SetVars defaults,
    ''' so screens and options without a row keep the defaults.
    ''' </summary>
    Private Sub fp_GetValues()
        Try
            myConn = BQHRConnectionObject.BQHRConnection
            Dim sSQL As String = "SELECT Count(ParamName) from Prefrences"
            Dim objcmd As OleDb.OleDbCommand
            Dim rscount As Object
            If myConn.State = ConnectionState.Closed Then
                myConn.Open()
            End If
            fp_SetVars()
            objcmd = New OleDb.OleDbCommand(sSQL, myConn)
            rscount = objcmd.ExecuteScalar
            ' With no rows at all, only the defaults remain. rscount is converted implicitly for
            ' the comparison under Option Strict Off.
            If rscount > 0 Then
                sSQL = "SELECT * from Prefrences"
                objcmd = New OleDb.OleDbCommand(sSQL, myConn)
                Dim rsDataReader As OleDb.OleDbDataReader
                rsDataReader = objcmd.ExecuteReader
                While rsDataReader.Read
                    ' Columns are read by position, so the table's first column must be the name
                    ' and the second the value.
                    sParamName = rsDataReader(0)
                    Value = rsDataReader(1)


                    ' A name containing Grid goes to ArrGrid, one containing Combo to ArrCombo,
                    ' and one containing OPT to the options. No screen or element name contains
                    ' these words, so each row reaches one branch at most.
                    If sParamName.Contains("Grid") Then
                        fp_RetrivalOfFormNumberForGrid(sParamName)
                    ElseIf sParamName.Contains("Combo") Then
                        fp_RetrivalOfFormNumberForCombo(sParamName)
                    ElseIf sParamName.Contains("OPT") Then
                        fp_setOptionsTab(sParamName)
                    End If
                End While
                myConn.Close()
                rsDataReader.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            ' On any failure the arrays and flags loaded so far are replaced by defaults.
            fp_SetVars()
        End Try


    End Sub
    ''' <summary>
    ''' Matching is by substring, so the order matters: EmployeeReview must be tested before Review,
    ''' or EmployeeReview_FONT_Grid would be filed under index 13. The element is then read from the
    ''' field sParamName, which fp_GetValues set to the same text as this parameter.
    ''' </summary>
    Private Sub fp_RetrivalOfFormNumberForGrid(ByVal sParamName As String)
        If sParamName.Contains(FormNames.AssignBenifits.ToString) Then
            fp_RetrivalStructElementsGrid(0)
        ElseIf sParamName.Contains(FormNames.BenifitLists.ToString) Then
            fp_RetrivalStructElementsGrid(1)
        ElseIf sParamName.Contains(FormNames.BenifitUsage.ToString) Then
            fp_RetrivalStructElementsGrid(2)
        ElseIf sParamName.Contains(FormNames.EmployeeContacts.ToString) Then
            fp_RetrivalStructElementsGrid(4)
        ElseIf sParamName.Contains(FormNames.EmployeeIncident.ToString) Then
            fp_RetrivalStructElementsGrid(5)
        ElseIf sParamName.Contains(FormNames.EmployeeJounral.ToString) Then
            fp_RetrivalStructElementsGrid(6)
        ElseIf sParamName.Contains(FormNames.EmployeeReview.ToString) Then
            fp_RetrivalStructElementsGrid(7)
        ElseIf sParamName.Contains(FormNames.EmployeePayroll.ToString) Then
            fp_RetrivalStructElementsGrid(8)
        ElseIf sParamName.Contains(FormNames.EmployeeSaralyHistory.ToString) Then
            fp_RetrivalStructElementsGrid(9)
        ElseIf sParamName.Contains(FormNames.EmployeeTermination.ToString) Then
            fp_RetrivalStructElementsGrid(10)
        ElseIf sParamName.Contains(FormNames.EEmployee.ToString) Then
            fp_RetrivalStructElementsGrid(3)
        ElseIf sParamName.Contains(FormNames.JounralEntryTypes.ToString) Then
            fp_RetrivalStructElementsGrid(11)
        ElseIf sParamName.Contains(FormNames.JounralStatus.ToString) Then
            fp_RetrivalStructElementsGrid(12)
        ElseIf sParamName.Contains(FormNames.Review.ToString) Then
            fp_RetrivalStructElementsGrid(13)
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' FONTStyle is tested before FONT because the first contains the second. fntSIZE differs in
    ''' case and Contains is case-sensitive, so FONT never matches it. Example:
    ''' EEmployee_BackGroundODD_Grid with a stored 255 sets ArrGrid(3).BackGroundODD to
    ''' FromOle(255), which is red (R 255, G 0, B 0).
    ''' </summary>
    Private Sub fp_RetrivalStructElementsGrid(ByVal nFormNumber As Integer)
        If sParamName.Contains("BackGroundODD") Then
            ArrGrid(nFormNumber).BackGroundODD = ColorTranslator.FromOle(Value)
            Exit Sub
        ElseIf sParamName.Contains("ForeGroundODD") Then
            ArrGrid(nFormNumber).ForeGroundODD = ColorTranslator.FromOle(Value)
            Exit Sub
        ElseIf sParamName.Contains("BackGroundEVEN") Then
            ArrGrid(nFormNumber).BackGroundEVEN = ColorTranslator.FromOle(Value)
            Exit Sub
        ElseIf sParamName.Contains("ForeGroundEVEN") Then
            ArrGrid(nFormNumber).ForeGroundEVEN = ColorTranslator.FromOle(Value)
            Exit Sub
        ElseIf sParamName.Contains("FONTStyle") Then
            ArrGrid(nFormNumber).FONTStyle = Value
            Exit Sub
        ElseIf sParamName.Contains("FONT") Then
            ArrGrid(nFormNumber).FONT = Value
            Exit Sub
        ElseIf sParamName.Contains("fntSIZE") Then
            ArrGrid(nFormNumber).fntSIZE = Value
            Exit Sub

        End If
    End Sub
    ''' <summary>
    ''' Same ordering rule for the dropdown names; ChangePassword maps to 3 and ReportsFilter to 11.
    ''' </summary>
    Private Sub fp_RetrivalOfFormNumberForCombo(ByVal sParamName As String)
        If sParamName.Contains(FormNames.AssignBenifits.ToString) Then
            fp_RetrivalstructElementsCombo(0)

        ElseIf sParamName.Contains(FormNames.BenifitLists.ToString) Then
            fp_RetrivalstructElementsCombo(1)

        ElseIf sParamName.Contains(FormNames.BenifitUsage.ToString) Then
            fp_RetrivalstructElementsCombo(2)

        ElseIf sParamName.Contains(FormNames.ChangePassword.ToString) Then
            fp_RetrivalstructElementsCombo(3)

        ElseIf sParamName.Contains(FormNames.EmployeeContacts.ToString) Then
            fp_RetrivalstructElementsCombo(5)

        ElseIf sParamName.Contains(FormNames.EmployeeIncident.ToString) Then
            fp_RetrivalstructElementsCombo(6)

        ElseIf sParamName.Contains(FormNames.EmployeeJounral.ToString) Then
            fp_RetrivalstructElementsCombo(7)

        ElseIf sParamName.Contains(FormNames.EmployeeReview.ToString) Then
            fp_RetrivalstructElementsCombo(8)
        ElseIf sParamName.Contains(FormNames.EmployeePayroll.ToString) Then
            fp_RetrivalstructElementsCombo(9)
        ElseIf sParamName.Contains(FormNames.EmployeeTermination.ToString) Then
            fp_RetrivalstructElementsCombo(10)
        ElseIf sParamName.Contains(FormNames.EEmployee.ToString) Then
            fp_RetrivalstructElementsCombo(4)

        ElseIf sParamName.Contains(FormNames.ReportsFilter.ToString) Then
            fp_RetrivalstructElementsCombo(11)
        End If
    End Sub

    ''' <summary>
    ''' Same element rules as the grid version, without early exits; the ElseIf chain still stops at
    ''' the first match.
    ''' </summary>
    Private Sub fp_RetrivalstructElementsCombo(ByVal nFormNumber As Integer)
        If sParamName.Contains("BackGroundODD") Then
            ArrCombo(nFormNumber).BackGroundODD = ColorTranslator.FromOle(Value)

        ElseIf sParamName.Contains("ForeGroundODD") Then
            ArrCombo(nFormNumber).ForeGroundODD = ColorTranslator.FromOle(Value)

        ElseIf sParamName.Contains("BackGroundEVEN") Then
            ArrCombo(nFormNumber).BackGroundEVEN = ColorTranslator.FromOle(Value)

        ElseIf sParamName.Contains("ForeGroundEVEN") Then
            ArrCombo(nFormNumber).ForeGroundEVEN = ColorTranslator.FromOle(Value)

        ElseIf sParamName.Contains("FONTStyle") Then
            ArrCombo(nFormNumber).FONTStyle = Value

        ElseIf sParamName.Contains("FONT") Then
            ArrCombo(nFormNumber).FONT = Value

        ElseIf sParamName.Contains("fntSIZE") Then
            ArrCombo(nFormNumber).fntSIZE = Value


        End If
    End Sub
    ''' <summary>
    ''' Only the value 1 checks a box; any other value stores 0. Each Checked change raises
    ''' ChkAutoUpd_CheckStateChanged, which rewrites the option rows in dt_pref and sets
    ''' bSaveChanges, so the flag is cleared at the end.
    ''' </summary>
    Private Sub fp_setOptionsTab(ByVal sParamName As String)
        Select Case sParamName
            Case "OPTnNavigator"
                ' Under Option Strict Off a stored text "1" also converts for this comparison.
                If Value = 1 Then
                    ChkNavOnOff.Checked = True

                    OPTnNavigator = 1
                Else
                    ChkNavOnOff.Checked = False

                    OPTnNavigator = 0
                End If
            Case "OPTnHideSideBar"
                If Value = 1 Then
                    ChkHideExpBar.Checked = True
                    OPTnHideSideBar = 1
                Else
                    ChkHideExpBar.Checked = False
                    OPTnHideSideBar = 0
                End If

            Case "OPTnLoadHelp"
                If Value = 1 Then
                    chkStartReminder.Checked = True
                    OPTnLoadHelp = 1
                Else
                    chkStartReminder.Checked = False
                    OPTnLoadHelp = 0
                End If

            Case "OPTnMdi"
                If Value = 1 Then
                    chkTabbedMdi.Checked = True
                    OPTnMdi = 1
                Else
                    chkTabbedMdi.Checked = False
                    OPTnMdi = 0
                End If

            Case "OPTnSkipWarning"
                If Value = 1 Then
                    chkSkipExitWarn.Checked = True
                    OPTnSkipWarning = 1
                Else
                    chkSkipExitWarn.Checked = False
                    OPTnSkipWarning = 0
                End If

            Case "OPTnAutoUpdate"
                If Value = 1 Then
                    ChkAutoUpd.Checked = True
                    OPTnAutoUpdate = 1
                Else
                    ChkAutoUpd.Checked = False
                    OPTnAutoUpdate = 0
                End If

            Case "OPTnNonMdi"
                If Value = 1 Then
                    ChkNONMDI.Checked = True

                    OPTnNonMdi = 1
                Else
                    ChkNONMDI.Checked = False

                    OPTnNonMdi = 0
                End If

            Case "OPTsLocReportsDesigner"


                ' Paths and theme are taken as stored text without any check.
                OPTsLocReportsDesigner = Value
                txtLocRptDesign.Text = Value

            Case "OPTsLocForms"


                OPTsLocForms = Value
                txtForm.Text = Value

            Case "OPTstheme"
                cmbTheme.Text = Value
                OPTstheme = Value

        End Select
        bSaveChanges = False
    End Sub
    ''' <summary>
    ''' Maps a check box name to its OPT row and writes the matching field, which must already hold
    ''' the new value. An unknown name writes nothing.
    ''' </summary>
    Private Sub fp_SaveOptions(ByVal CheckBoxName As String)

        Select Case CheckBoxName

            Case "ChkNavOnOff"
                sParamName = "OPTnNavigator"
                Value = OPTnNavigator
                fp_DatasetUpdation()

            Case "ChkHideExpBar"
                sParamName = "OPTnHideSideBar"

                Value = OPTnHideSideBar
                fp_DatasetUpdation()

            Case "chkStartReminder"
                sParamName = "OPTnLoadHelp"

                Value = OPTnLoadHelp
                fp_DatasetUpdation()

            Case "chkTabbedMdi"
                sParamName = "OPTnMdi"

                Value = OPTnMdi
                fp_DatasetUpdation()

            Case "chkSkipExitWarn"
                sParamName = "OPTnSkipWarning"

                Value = OPTnSkipWarning
                fp_DatasetUpdation()

            Case "ChkAutoUpd"
                sParamName = "OPTnAutoUpdate"

                Value = OPTnAutoUpdate
                fp_DatasetUpdation()

            Case "ChkNONMDI"
                sParamName = "OPTnNonMdi"

                Value = OPTnNonMdi
                fp_DatasetUpdation()


            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Applies one screen's stored grid rows to a grid on another form. The filter is a prefix
    ''' match plus a Grid suffix: EmployeeReview matches EmployeeReview_FONT_Grid, but Review does
    ''' not, unlike the substring test used on load. Rows are applied in reader order, failures are
    ''' ignored, and the field sParamName is overwritten.
    ''' </summary>
    Public Sub gp_globprefGridCombo(ByVal FormName As String, ByRef GridName As Infragistics.Win.UltraWinGrid.UltraGrid)
        Try

            Dim myConn As OleDb.OleDbConnection
            myConn = BQHRConnectionObject.BQHRConnection
            Dim sSQL As String = "SELECT COUNT(ParamName) FROM Prefrences"
            If myConn.State = ConnectionState.Closed Then
                myConn.Open()
            End If

            Dim objCommand As OleDb.OleDbCommand
            objCommand = New OleDb.OleDbCommand(sSQL, myConn)

            Dim rsCount As Object = objCommand.ExecuteScalar
            Dim objValue As Object
            Dim rsDataReader As OleDb.OleDbDataReader

            ' The count only decides whether the second query runs; an empty table applies
            ' nothing.
            If rsCount > 0 Then
                sSQL = "SELECT ParamName, ParamValue FROM Prefrences WHERE ParamName LIKE ? AND  ParamName LIKE '%Grid'"
                If myConn.State = ConnectionState.Closed Then
                    myConn.Open()
                End If
                objCommand = New OleDb.OleDbCommand(sSQL, myConn)
                ' OLE DB binds parameters by position, so the name given here is not used and the
                ' value fills the single placeholder.
                objCommand.Parameters.AddWithValue("@FormName", FormName & "%")
                rsDataReader = objCommand.ExecuteReader
                While rsDataReader.Read

                    sParamName = rsDataReader(0)
                    objValue = rsDataReader(1)

                    fp_setgridsCombos(sParamName, GridName, objValue)

                End While

                rsDataReader.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' GridCombo is an Object, so late binding under Option Strict Off lets one routine style both
    ''' UltraGrid and UltraCombo. Odd rows map to RowAlternateAppearance and even rows to
    ''' RowAppearance, as in the preview. An odd background that compares equal to white is skipped.
    ''' Regular sets no flag, and Bold or Italic alone set one flag without clearing the other.
    ''' </summary>
    Private Sub fp_setgridsCombos(ByVal sParamName As String, ByRef GridCombo As Object, ByVal value As Object)
        Try

            If sParamName.Contains("BackGroundODD") Then
                If ColorTranslator.FromOle(value) <> Color.White Then

                    GridCombo.DisplayLayout.Override.RowAlternateAppearance.BackColor = ColorTranslator.FromOle(value)
                    GridCombo.DisplayLayout.Override.RowAlternateAppearance.BackColor2 = ColorTranslator.FromOle(value)
                    GridCombo.DisplayLayout.Override.RowAlternateAppearance.BackHatchStyle = 29
                Else
                    Exit Sub
                End If
            ElseIf sParamName.Contains("ForeGroundODD") Then

                GridCombo.DisplayLayout.Override.RowAlternateAppearance.ForeColor = ColorTranslator.FromOle(value)
            ElseIf sParamName.Contains("BackGroundEVEN") Then

                GridCombo.DisplayLayout.Override.RowAppearance.BackColor = ColorTranslator.FromOle(value)
            ElseIf sParamName.Contains("ForeGroundEVEN") Then

                GridCombo.DisplayLayout.Override.RowAppearance.ForeColor = ColorTranslator.FromOle(value)

            ElseIf sParamName.Contains("FONTStyle") Then
                ' Bold Italic must be checked before Bold and Italic, since it contains both.
                If value.ToString.Contains("Bold Italic") Then
                    GridCombo.DisplayLayout.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                    GridCombo.DisplayLayout.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                ElseIf value.ToString.Contains("Bold") Then
                    GridCombo.DisplayLayout.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                ElseIf value.ToString.Contains("Italic") Then
                    GridCombo.DisplayLayout.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                End If
            ElseIf sParamName.Contains("FONT") Then

                ' Reached only for font names, because FONTStyle rows were taken by the branch
                ' above.
                GridCombo.DisplayLayout.Appearance.FontData.Name = value

            ElseIf sParamName.Contains("fntSIZE") Then


                GridCombo.DisplayLayout.Appearance.FontData.SizeInPoints = value

            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' UltraCombo overload with the same flow, selecting the rows of the screen that end in Combo.
    ''' </summary>
    Public Sub gp_globprefGridCombo(ByVal FormName As String, ByRef ComboName As Infragistics.Win.UltraWinGrid.UltraCombo)
        Try

            Dim myConn As OleDb.OleDbConnection
            myConn = BQHRConnectionObject.BQHRConnection
            Dim sSQL As String = "SELECT COUNT(ParamName) FROM Prefrences"
            If myConn.State = ConnectionState.Closed Then
                myConn.Open()
            End If

            Dim objCommand As OleDb.OleDbCommand
            objCommand = New OleDb.OleDbCommand(sSQL, myConn)

            Dim rsCount As Object = objCommand.ExecuteScalar
            Dim objValue As Object
            Dim rsDataReader As OleDb.OleDbDataReader

            If rsCount > 0 Then
                sSQL = "SELECT ParamName, ParamValue FROM Prefrences WHERE ParamName LIKE ? AND  ParamName LIKE '%Combo';"
                If myConn.State = ConnectionState.Closed Then
                    myConn.Open()
                End If
                objCommand = New OleDb.OleDbCommand(sSQL, myConn)
                objCommand.Parameters.AddWithValue("@FormName", FormName & "%")
                rsDataReader = objCommand.ExecuteReader
                While rsDataReader.Read

                    sParamName = rsDataReader(0)
                    objValue = rsDataReader(1)

                    fp_setgridsCombos(sParamName, ComboName, objValue)

                End While

                rsDataReader.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns one stored ParamValue as an Object. A missing row gives Blue for OPTstheme and 2 for
    ''' any other name, and any exception gives 2. Callers test for 1, so 2 acts as off. The form's
    ''' myConn is replaced by BQHRConnection and left open.
    ''' </summary>
    Public Function gp_GlobalprefOptionsTab(ByVal OPTvaraible As String)
        Try

            Dim sSQL As String = "SELECT COUNT(ParamName) from Prefrences WHERE ParamName=?"

            myConn = BQHRConnectionObject.BQHRConnection
            If myConn.State = ConnectionState.Closed Then
                myConn.Open()
            End If
            Dim objcmd As New OleDb.OleDbCommand(sSQL, myConn)
            objcmd.Parameters.AddWithValue("@ParamName", OPTvaraible)
            Dim rsCount As Object = objcmd.ExecuteScalar

            ' When several rows share the name, the second query returns the value of the first
            ' row it reads.
            If rsCount > 0 Then
                sSQL = "SELECT ParamValue from Prefrences WHERE ParamName=?"
                If myConn.State = ConnectionState.Closed Then
                    myConn.Open()
                End If
                objcmd = New OleDb.OleDbCommand(sSQL, myConn)
                objcmd.Parameters.AddWithValue("@ParamName", OPTvaraible)
                rsCount = objcmd.ExecuteScalar
                Return rsCount
            Else
                If OPTvaraible = "OPTstheme" Then
                    Return "Blue"
                Else
                    Return 2
                End If
            End If


        Catch ex As Exception
            Return 2
        End Try
    End Function
    ''' <summary>
    ''' Handles all seven boxes: ChkAutoUpd through CheckStateChanged and the rest through
    ''' CheckedChanged. Whichever box changed, every flag is recomputed from its box and all seven
    ''' OPT rows are rewritten in dt_pref, so changes made by code also reach dt_pref and set
    ''' bSaveChanges.
    ''' </summary>
    Private Sub ChkAutoUpd_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAutoUpd.CheckStateChanged, chkStartReminder.CheckedChanged, chkSkipExitWarn.CheckedChanged, ChkNONMDI.CheckedChanged, ChkNavOnOff.CheckedChanged, ChkHideExpBar.CheckedChanged, chkTabbedMdi.CheckedChanged
        bSaveChanges = True
        If ChkNavOnOff.Checked Then
            OPTnNavigator = 1
            fp_SaveOptions("ChkNavOnOff")
        Else
            OPTnNavigator = 0
            fp_SaveOptions("ChkNavOnOff")
        End If

        If ChkHideExpBar.Checked Then
            OPTnHideSideBar = 1
            fp_SaveOptions("ChkHideExpBar")
        Else
            OPTnHideSideBar = 0
            fp_SaveOptions("ChkHideExpBar")
        End If

        If chkStartReminder.Checked Then
            OPTnLoadHelp = 1
            fp_SaveOptions("chkStartReminder")
        Else
            OPTnLoadHelp = 0
            fp_SaveOptions("chkStartReminder")
        End If
        If chkTabbedMdi.Checked Then
            OPTnMdi = 1
            fp_SaveOptions("chkTabbedMdi")

        Else
            OPTnMdi = 0
            fp_SaveOptions("chkTabbedMdi")

        End If

        If chkSkipExitWarn.Checked Then
            OPTnSkipWarning = 1
            fp_SaveOptions("chkSkipExitWarn")
        Else
            OPTnSkipWarning = 0
            fp_SaveOptions("chkSkipExitWarn")
        End If

        If ChkAutoUpd.Checked Then
            OPTnAutoUpdate = 1
            fp_SaveOptions("ChkAutoUpd")
        Else
            OPTnAutoUpdate = 0

            fp_SaveOptions("ChkAutoUpd")
        End If

        If ChkNONMDI.Checked Then
            OPTnNonMdi = 1

            fp_SaveOptions("ChkNONMDI")

        Else
            OPTnNonMdi = 0
            fp_SaveOptions("ChkNONMDI")

        End If

    End Sub

    ''' <summary>
    ''' Cancel keeps the old path. A chosen path goes into dt_pref at once and is stored by the next
    ''' fp_save.
    ''' </summary>
    Private Sub cmdRptDesigner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRptDesigner.Click
        If FBD_pref.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OPTsLocReportsDesigner = FBD_pref.SelectedPath
            txtLocRptDesign.Text = OPTsLocReportsDesigner
            bSaveChanges = True
            If txtLocRptDesign.Text.Trim <> "" Then
                sParamName = "OPTsLocReportsDesigner"
                Value = OPTsLocReportsDesigner
                fp_DatasetUpdation()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow as cmdRptDesigner_Click, for the forms folder stored as OPTsLocForms.
    ''' </summary>
    Private Sub btnCILFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCILFiles.Click
        If FBD_pref.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OPTsLocForms = FBD_pref.SelectedPath
            txtForm.Text = OPTsLocForms
            bSaveChanges = True
            If txtForm.Text.Trim <> "" Then
                sParamName = "OPTsLocForms"
                Value = OPTsLocForms
                fp_DatasetUpdation()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads the stored OPTnMdi, OPTnHideSideBar and OPTnNonMdi back through
    ''' gp_GlobalprefOptionsTab and applies them to frmMain, so edits not yet saved have no effect
    ''' here.
    ''' </summary>
    Private Sub fp_ApplyPref()

        ' Any value other than 1, including the 2 returned for a missing row, counts as off.
        If gp_GlobalprefOptionsTab("OPTnMdi") = 1 Then
            frmMain.DefInstance.TabMngNavigator.Enabled = True
        Else
            frmMain.DefInstance.TabMngNavigator.Enabled = False
        End If
        If gp_GlobalprefOptionsTab("OPTnHideSideBar") = 1 Then
            frmMain.DefInstance.DockfrmMain.Visible = False
        Else
            frmMain.DefInstance.DockfrmMain.Visible = True
        End If

        If gp_GlobalprefOptionsTab("OPTnNonMdi") = 1 Then
            frmMain.DefInstance.nNonMdi = 1

        Else

            frmMain.DefInstance.nNonMdi = 0
        End If
        ' The notice appears when this window's current mode differs from the stored setting: for
        ' example, opened as a standalone window while nNonMdi is 0, or as an MDI child while it
        ' is 1.
        If (Not Me.IsMdiChild And frmMain.DefInstance.nNonMdi = 0) Or (Me.IsMdiChild And frmMain.DefInstance.nNonMdi = 1) Then
            MessageBox.Show("Some changes will be reflected after closing this window.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If Not Me.IsMdiChild Then Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Keeps the two MDI boxes exclusive. Unchecking the other box raises the shared handler, which
    ''' rewrites all the option rows.
    ''' </summary>
    Private Sub ChkNONMDI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNONMDI.Click
        If ChkNONMDI.Checked Then
            OPTnNonMdi = 1
            chkTabbedMdi.Checked = False
            OPTnNavigator = 0

        End If
    End Sub
    ''' <summary>
    ''' The other half of the exclusion: checking tabbed MDI unchecks the non-MDI box.
    ''' </summary>
    Private Sub chkTabbedMdi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTabbedMdi.Click
        If chkTabbedMdi.Checked Then
            OPTnNavigator = 1
            ChkNONMDI.Checked = False
            OPTnNonMdi = 0

        End If
    End Sub

    ''' <summary>
    ''' Previews the chosen theme at once by loading its style library from AppPath. The choice is
    ''' stored only by Save, and FormClosing reapplies the stored theme. Any other text loads
    ''' nothing.
    ''' </summary>
    Private Sub cmbTheme_SelectedIndexChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTheme.SelectedIndexChanged
        Select Case cmbTheme.Text
            Case "Blue"
                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXBlue.isl")
            Case "Black"
                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXBlack.isl")
            Case "Silver"
                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXSilver.isl")

        End Select
    End Sub
    ''' <summary>
    ''' Loads the style library for the stored theme; a missing row gives Blue. The local OPTstheme
    ''' hides the field of the same name. Any error in the lookup or the load is swallowed.
    ''' </summary>
    Public Sub gp_ApplyTheme()
        Try
            Dim strBgImagePath As String

            Dim OPTstheme As Object = gp_GlobalprefOptionsTab("OPTstheme")
            If OPTstheme = "Blue" Then
                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXBlue.isl")
                strBgImagePath = "\Top_Pnl1.jpg"

            ElseIf OPTstheme = "Black" Then

                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXBlack.isl")
                strBgImagePath = "\Top_Pnl1_Black.jpg"
            ElseIf OPTstheme = "Silver" Then

                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXSilver.isl")
                strBgImagePath = "\Top_Pnl1_Silver.jpg"
            End If

            ' OpenForms returns Nothing when frmNavigator is not open, and the error from the call
            ' is swallowed by the Catch below.
            CType(Application.OpenForms("frmNavigator"), frmNavigator).BQHRRefresh()
        Catch ex As Exception
        End Try
    End Sub
End Class
