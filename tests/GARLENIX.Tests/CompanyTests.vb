Imports System.Reflection
Imports GARLENIX
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid

''' <summary>The Company menu screens, through their own toolbar handlers on a temporary datafile.</summary>
Public Class CompanyTests

    ''' <summary>A click on a toolbar tool, as the user makes it (a disabled tool does nothing).</summary>
    Private Shared Sub Click(tb As UltraToolbarsManager, key As String)
        ' ClickTool is given the toolbar's host container rather than the manager. DoEvents then
        ' processes queued messages, so anything the click posted has run before the caller checks
        ' the datafile.
        ClickTool(tb.DockWithinContainer, key)
        Application.DoEvents()
    End Sub

    ''' <summary>Typing into a field: it has the focus when a tool is clicked.</summary>
    Private Shared Sub Type(box As Control, text As String)
        ' The box is made the active control before its text changes, as it would be while a user
        ' types. A tool clicked afterwards therefore finds this field focused.
        box.FindForm().ActiveControl = box
        box.Text = text
    End Sub

    ''' <summary>A value entered in the active row's cell (its editor closed first).</summary>
    Private Shared Sub Enter(grid As UltraGrid, column As String, value As String)
        ' Leaving edit mode first commits any cell still being edited, so that edit cannot later
        ' overwrite the value set below. The grid must have an active row.
        grid.PerformAction(UltraGridAction.ExitEditMode)
        grid.ActiveRow.Cells(column).Value = value
    End Sub

    Private Shared Sub SelectRow(grid As UltraGrid, column As String, value As String)
        ' Every row whose cell equals value becomes selected, and the last such row ends up as the
        ' active row. With no match the selection stays empty and the active row is left
        ' unchanged.
        grid.Selected.Rows.Clear()
        For i As Integer = 0 To grid.Rows.Count - 1
            If CStr(grid.Rows(i).Cells(column).Value) = value Then grid.ActiveRow = grid.Rows(i) : grid.Rows(i).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Reads column 0 of each row through the shared connection and joins the values with commas in
    ''' the order the query returns them. Tests that expect several names therefore add ORDER BY.
    ''' </summary>
    Private Shared Function Names(sql As String) As String
        Dim cmd As New OleDb.OleDbCommand(sql, BQHRConnectionObject.BQHRConnection)
        Dim list As New List(Of String)
        Using r = cmd.ExecuteReader()
            While r.Read()
                list.Add(CStr(r(0)))
            End While
        End Using
        Return String.Join(",", list)
    End Function

    <Fact>
    Public Sub CompanyProfileIsSavedWithItsStamp()
        NewDatafile()
        ' A company saved before has its fiscal year.
        gf_ExecuteQuery("INSERT INTO BQHRCompany (CoName, CoFYBeginDate, CoFYEndDate) VALUES ('Acme', #1/1/2026#, #12/31/2026#)", BQHRConnectionObject.BQHRConnection)
        Dim f = frmCompany.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        Type(f.txtCoCity, "Springfield")
        Using New DialogAnswers()
            Click(f.TB, "kSave")
        End Using
        f.Dispose()
        ' The row inserted above now holds the typed city, so Save wrote to the existing company.
        ' LastUpdated coming back as a Date shows the save also stamped it.
        Assert.Equal("Springfield", Scalar("SELECT CoCity FROM BQHRCompany WHERE CoName = 'Acme'"))
        Assert.IsType(Of Date)(Scalar("SELECT LastUpdated FROM BQHRCompany"))
    End Sub

    <Fact>
    Public Sub CompanyClosedUntouchedAsksNothingAndChangesNothing()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO BQHRCompany (CoName, CoZip, CoPhone, CoFYBeginDate, CoFYEndDate) VALUES ('Acme', '90001', '(555) 555-0100', #1/1/2026#, #12/31/2026#)", BQHRConnectionObject.BQHRConnection)
        BQHRTimeLock = New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        ' nNonMdi is set to 1 before fp_openForms opens the screen through the main window. The
        ' grid colour test does the same before opening kBenefits.
        frmMain.DefInstance.nNonMdi = 1
        Using answers As New DialogAnswers("No")
            frmMain.DefInstance.fp_openForms("kCompany")
            Dim f = frmCompany.DefInstance
            ' ds_BQHRCompany is private, so reflection reads it. The check is that merely opening
            ' and closing the screen left the DataSet with no pending changes.
            Dim ds = CType(GetType(frmCompany).GetField("ds_BQHRCompany", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataSet)
            ' Queued messages are processed so that Close runs only after the screen has finished
            ' showing.
            Application.DoEvents()
            f.Close()
            Assert.False(ds.HasChanges())
            ' Neither the save question nor, the name being unchanged, the licence check.
            Assert.Empty(answers.Shown)
        End Using
        frmMain.DefInstance.Dispose()
    End Sub

    <Fact>
    Public Sub LicenceKeyIsRefusedAndTheScreenSaysSo()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO BQHRCompany (CoName) VALUES ('Acme')", BQHRConnectionObject.BQHRConnection)
        gf_ExecuteQuery("INSERT INTO BQLicense (ProductCode) VALUES ('BQHR08E')", BQHRConnectionObject.BQHRConnection)
        BQHRTimeLock = New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        Dim f = frmCompany.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        f.txtLickKey.Text = "ABCD-EFGH-IJKL-MNOP"
        Using answers As New DialogAnswers("OK")
            ' cmdValidate_Click is private and returns a value, so it is invoked by reflection.
            ' Its result must be False for the refused key, and a message containing "cannot
            ' validate" must have been shown.
            Assert.False(CBool(GetType(frmCompany).GetMethod("cmdValidate_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)))
            Assert.Contains(answers.Shown, Function(s) s.Contains("cannot validate"))
        End Using
        f.Dispose()
        ' LicKey is still DBNull, so the refused key was never written to the licence row.
        Assert.IsType(Of DBNull)(Scalar("SELECT LicKey FROM BQLicense"))
    End Sub

    <Fact>
    Public Sub ReviewSectionsAreAddedAndDeleted()
        NewDatafile()
        Dim f = frmReview.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        Type(f.txtSecName, "Attendance")
        Click(f.TB, "kSave")
        Click(f.TB, "kNew")
        Type(f.txtSecName, "Teamwork")
        Click(f.TB, "kSave")
        ' Only Teamwork is selected before Delete, and "Yes" is supplied for the confirmation.
        ' Attendance must be the single name left, so Names needs no ORDER BY.
        SelectRow(f.grdReviewSecList, "SectionName", "Teamwork")
        Using New DialogAnswers("Yes")
            Click(f.TB, "kDelete")
        End Using
        f.Dispose()
        Assert.Equal("Attendance", Names("SELECT SectionName FROM ReviewSectionList"))
    End Sub

    <Fact>
    Public Sub ReviewSectionEditIsSavedWithANewSection()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO ReviewSectionList (SectionName) VALUES ('Attendance')", BQHRConnectionObject.BQHRConnection)
        Dim f = frmReview.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        ' The description goes into the Attendance section the screen opens on, and New is clicked
        ' without saving it. The final check shows that pending edit was saved together with the
        ' new Teamwork row rather than dropped.
        Type(f.txtSecDesc, "Comes on time")
        Click(f.TB, "kNew")
        Type(f.txtSecName, "Teamwork")
        Click(f.TB, "kSave")
        f.Dispose()
        Assert.Equal("Attendance,Teamwork", Names("SELECT SectionName FROM ReviewSectionList ORDER BY SectionName"))
        Assert.Equal("Comes on time", Scalar("SELECT SectionDetailedDesc FROM ReviewSectionList WHERE SectionName = 'Attendance'"))
    End Sub

    <Fact>
    Public Sub RestoreDefaultsStoresTheBlueTheme()
        NewDatafile()
        Dim f As New frmPrefrences
        f.Show()
        ' Black is saved first so that Restore has a non-default theme to replace. The stored
        ' theme is read back after each of the two clicks.
        f.cmbTheme.Text = "Black"
        Using New DialogAnswers("OK")
            Click(f.TB, "kSave")
        End Using
        Assert.Equal("Black", f.gp_GlobalprefOptionsTab("OPTstheme"))
        Using New DialogAnswers("OK")
            Click(f.TB, "kRestore")
        End Using
        f.Dispose()
        Assert.Equal("Blue", f.gp_GlobalprefOptionsTab("OPTstheme"))
    End Sub

    <Fact>
    Public Sub BenefitsAreAddedAndDeleted()
        NewDatafile()
        Dim f = frmBenifitList.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        Type(f.txtbenefitname, "Jury Duty")
        Click(f.TB, "kSave")
        Click(f.TB, "kNew")
        Type(f.txtbenefitname, "Bereavement")
        Click(f.TB, "kSave")
        SelectRow(f.grdbenifitlst, "BenefitName", "Bereavement")
        Using New DialogAnswers("Yes")
            Click(f.TB, "kDelete")
        End Using
        f.Dispose()
        ' After Bereavement is deleted, Jury Duty is the only row, so the unfiltered IsInActive
        ' query below reads exactly that benefit.
        Assert.Equal("Jury Duty", Names("SELECT BenefitName FROM BenefitList"))
        ' A new benefit starts as Active.
        Assert.Equal("0", Scalar("SELECT IsInActive FROM BenefitList").ToString())
    End Sub

    <Fact>
    Public Sub DuplicateBenefitNameIsRefused()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO BenefitList (BenefitName, PeriodUnits) VALUES ('Jury Duty', 0)", BQHRConnectionObject.BQHRConnection)
        Dim f = frmBenifitList.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        Click(f.TB, "kNew")
        ' The typed name differs from the seeded one only in letter case. The refusal shows the
        ' duplicate check ignores case, and only the original spelling remains stored.
        Type(f.txtbenefitname, "jury duty")
        Using answers As New DialogAnswers("OK")
            Click(f.TB, "kSave")
            Assert.Contains(answers.Shown, Function(s) s.Contains("Duplicate Benefit Name"))
        End Using
        f.Dispose()
        Assert.Equal("Jury Duty", Names("SELECT BenefitName FROM BenefitList"))
    End Sub

    <Fact>
    Public Sub JournalStatusesAreAddedAndDeleted()
        NewDatafile()
        Dim f = frmJournalStatus.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        Enter(f.grdJournalStatus, "StatusName", "Open")
        Click(f.TB, "kSave")
        Click(f.TB, "kNew")
        Enter(f.grdJournalStatus, "StatusName", "Pending")
        Click(f.TB, "kSave")
        SelectRow(f.grdJournalStatus, "StatusName", "Pending")
        Using New DialogAnswers("Yes")
            Click(f.TB, "kDelete")
        End Using
        f.Dispose()
        ' Pending was selected alone before Delete, so Open must be the only status left.
        Assert.Equal("Open", Names("SELECT StatusName FROM JournalStatusList"))
        ' The first status, typed into the row the empty screen starts with, is active too.
        Assert.Equal("0", Scalar("SELECT IsInActive FROM JournalStatusList").ToString())
    End Sub

    <Fact>
    Public Sub BenefitEditedAndABenefitNamedWithALeadingSpaceAreSavedTogether()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO BenefitList (BenefitName, PeriodUnits, Period1) VALUES ('Jury Duty', 0, 0)", BQHRConnectionObject.BQHRConnection)
        Dim f = frmBenifitList.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        ' Period1 of the seeded Jury Duty is edited, then New is clicked and a name with a leading
        ' space is typed. A single Save must keep both. The ordered result shows the space was not
        ' trimmed: " Bereavement" sorts before "Jury Duty" because a space comes before letters.
        Type(f.txtperiod1, "5")
        Click(f.TB, "kNew")
        Type(f.txtbenefitname, " Bereavement")
        Click(f.TB, "kSave")
        f.Dispose()
        Assert.Equal(" Bereavement,Jury Duty", Names("SELECT BenefitName FROM BenefitList ORDER BY BenefitName"))
        Assert.Equal("5", Scalar("SELECT Period1 FROM BenefitList WHERE BenefitName = 'Jury Duty'").ToString())
    End Sub

    <Fact>
    Public Sub JournalStatusRenamedBeforeSavingANewOneIsKeptAndTheNewOneStamped()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO JournalStatusList (StatusName, IsInActive) VALUES ('Open', 0), ('Pending', 0)", BQHRConnectionObject.BQHRConnection)
        Dim f = frmJournalStatus.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        ' A status typed into the add row, then another one renamed, then one Save.
        Using answers As New DialogAnswers()
            ' AddNew on band 0 opens a fresh add row, which Enter fills with Closed. Pending is
            ' then renamed to Waiting. One Save must write both without any message. The sorted
            ' names "Closed,Open,Waiting" confirm the rename, and the new Closed row gets a
            ' LastUpdated stamp.
            f.grdJournalStatus.DisplayLayout.Bands(0).AddNew()
            Enter(f.grdJournalStatus, "StatusName", "Closed")
            SelectRow(f.grdJournalStatus, "StatusName", "Pending")
            Enter(f.grdJournalStatus, "StatusName", "Waiting")
            Click(f.TB, "kSave")
            Assert.Empty(answers.Shown)
        End Using
        f.Dispose()
        Assert.Equal("Closed,Open,Waiting", Names("SELECT StatusName FROM JournalStatusList ORDER BY StatusName"))
        Assert.IsType(Of Date)(Scalar("SELECT LastUpdated FROM JournalStatusList WHERE StatusName = 'Closed'"))
    End Sub

    <Fact>
    Public Sub OpenStatusIsKeptWhenSelectedForDeletionAfterAnother()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO JournalStatusList (StatusName, IsInActive) VALUES ('Closed', 0), ('Open', 0)", BQHRConnectionObject.BQHRConnection)
        Dim f = frmJournalStatus.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        ' Both statuses are selected, "Open" last, and deleted.
        f.grdJournalStatus.Selected.Rows.Clear()
        For i As Integer = 0 To f.grdJournalStatus.Rows.Count - 1
            f.grdJournalStatus.Rows(i).Selected = True
        Next
        ' "Yes" and "OK" are supplied, and the message that Open is required must appear. The
        ' final check shows that neither status was deleted, Closed included.
        Using answers As New DialogAnswers("Yes", "OK")
            Click(f.TB, "kDelete")
            Assert.Contains(answers.Shown, Function(s) s.Contains("Status name :Open is required."))
        End Using
        f.Dispose()
        Assert.Equal("Closed,Open", Names("SELECT StatusName FROM JournalStatusList ORDER BY StatusName"))
    End Sub

    <Fact>
    Public Sub BlankJournalStatusIsSkippedWhenSaved()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO JournalStatusList (StatusName) VALUES ('Open')", BQHRConnectionObject.BQHRConnection)
        Dim f = frmJournalStatus.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        ' The blank row is added directly to the DataTable behind the grid, bypassing the grid's
        ' own editing. Its name is a single space, which Save treats as empty: the message appears
        ' and only Open stays stored.
        Dim table = CType(f.grdJournalStatus.DataSource, DataTable)
        Dim blank = table.NewRow()
        blank("StatusName") = " "
        table.Rows.Add(blank)
        Using answers As New DialogAnswers("OK")
            Click(f.TB, "kSave")
            Assert.Contains(answers.Shown, Function(s) s.Contains("Status Name cannot be Null"))
        End Using
        f.Dispose()
        Assert.Equal("Open", Names("SELECT StatusName FROM JournalStatusList"))
    End Sub

    <Fact>
    Public Sub JournalEntryTypesAreAddedAndDeleted()
        NewDatafile()
        Dim f = frmJournalEntryTypes.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        Enter(f.grdjrnlentrytype, "EntryName", "Praise")
        Click(f.TB, "kSave")
        ' New clicked right after a successful save must raise no message.
        Using answers As New DialogAnswers()
            Click(f.TB, "kNew")
            Assert.Empty(answers.Shown)
        End Using
        Enter(f.grdjrnlentrytype, "EntryName", "Warning")
        Click(f.TB, "kSave")
        ' The Delete key in a cell being edited erases text, not the selected row.
        SelectRow(f.grdjrnlentrytype, "EntryName", "Praise")
        ' The cell is put into edit mode before the KeyDown handler is called directly with
        ' Delete. No confirmation may appear, and Praise must survive to the final check.
        f.grdjrnlentrytype.ActiveCell = f.grdjrnlentrytype.ActiveRow.Cells("EntryName")
        f.grdjrnlentrytype.PerformAction(UltraGridAction.EnterEditMode)
        Using answers As New DialogAnswers("Yes")
            f.grdjrnlentrytype_KeyDown(f.grdjrnlentrytype, New KeyEventArgs(Keys.Delete))
            Assert.Empty(answers.Shown)
        End Using
        ' Edit mode is left before Warning is selected, so the toolbar Delete acts on rows and not
        ' on cell text.
        f.grdjrnlentrytype.PerformAction(UltraGridAction.ExitEditMode)
        SelectRow(f.grdjrnlentrytype, "EntryName", "Warning")
        Using New DialogAnswers("Yes")
            Click(f.TB, "kDelete")
        End Using
        f.Dispose()
        Assert.Equal("Praise", Names("SELECT EntryName FROM JournalEntryTypes"))
    End Sub

    <Fact>
    Public Sub JournalEntryTypeSaveThatFailsSaysSo()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO JournalEntryTypes (EntryName) VALUES ('Praise')", BQHRConnectionObject.BQHRConnection)
        Dim f = frmJournalEntryTypes.DefInstance
        f.setConnection = BQHRConnectionObject.BQHRConnection
        f.Show()
        ' Another user deletes the entry while it is renamed here.
        gf_ExecuteQuery("DELETE FROM JournalEntryTypes", BQHRConnectionObject.BQHRConnection)
        SelectRow(f.grdjrnlentrytype, "EntryName", "Praise")
        Enter(f.grdjrnlentrytype, "EntryName", "Praised")
        Using answers As New DialogAnswers()
            Click(f.TB, "kSave")
            Assert.Contains(answers.Shown, Function(s) s.Contains("Concurrency violation"))
        End Using
        f.Dispose()
    End Sub

    <Fact>
    Public Sub FormTemplateIsListedAndPointedAtAnotherFile()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO Forms (FormID, CategoryID, FormName, FilePath) VALUES (66, 5, 'Exit Interview', 'Exit Interview.rtf')", BQHRConnectionObject.BQHRConnection)
        Dim f = frmPrintForms.DefInstance
        Using New DialogAnswers("OK")
            f.Show()
        End Using
        ' The seeded form's name appears on lblTerFrms0. The button's Tag, converted to Integer,
        ' is handed to the path dialog as LabelTag, and the last check shows the save reached the
        ' row with FormID 66.
        Assert.Equal("Exit Interview", f.lblTerFrms0.Text)
        Dim dialog As New frmNewPath
        dialog.LabelTag = CInt(f.BtnTer0.Tag)
        dialog.Show()
        Type(dialog.TxtFilePath, "/tmp/Exit Interview v2.rtf")
        Using New DialogAnswers("OK", "OK")
            Click(dialog.TB, "kSave")
        End Using
        f.Dispose()
        Assert.Equal("/tmp/Exit Interview v2.rtf", Scalar("SELECT FilePath FROM Forms WHERE FormID = 66"))
    End Sub

    <Fact>
    Public Sub PreferencesAreSavedAndReadBack()
        NewDatafile()
        Dim f As New frmPrefrences
        f.Show()
        f.ChkNavOnOff.Checked = True
        Using New DialogAnswers("OK")
            Click(f.TB, "kSave")
        End Using
        f.Dispose()
        ' Turning the navigator on stores 1. The untouched non-MDI option and theme keep their
        ' defaults, 0 and Blue.
        Assert.Equal(1, CInt(f.gp_GlobalprefOptionsTab("OPTnNavigator")))
        Assert.Equal(0, CInt(f.gp_GlobalprefOptionsTab("OPTnNonMdi")))
        Assert.Equal("Blue", f.gp_GlobalprefOptionsTab("OPTstheme"))
    End Sub

    <Fact>
    Public Sub GridColourPreferenceShowsOnTheScreensGrid()
        frmMain.DefInstance.Dispose()
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO BenefitList (BenefitName, PeriodUnits) VALUES ('Jury Duty', 0), ('Vacation', 0)", BQHRConnectionObject.BQHRConnection)
        ' Preferences opens inside the main window, which has the focus.
        Dim main As New Form With {.IsMdiContainer = True}
        main.Show() : main.Activate()
        Dim f As New frmPrefrences With {.MdiParent = main}
        f.Show()
        ' The first screen's settings are shown: the defaults, as the table is empty.
        Assert.Equal("Lucida", f.lblFontName.Text)
        ' Benifit Lists, even rows: yellow picked in the colour dialog.
        f.TreeUP.Nodes(0).Nodes(1).Selected = True
        ' The colour dialog's Color is set before cmdBG is clicked, so that click takes yellow
        ' without any user choice. Save then stores it.
        f.CDPref.Color = Drawing.Color.Yellow
        Using New DialogAnswers("OK", "OK")
            ClickControl(f.cmdBG)
            Click(f.TB, "kSave")
        End Using
        ' The preferences window goes away with its MDI parent. The Benefits screen is then opened
        ' as a separate window through the real main window.
        main.Dispose()
        frmMain.DefInstance.nNonMdi = 1
        frmMain.DefInstance.fp_openForms("kBenefits")
        Application.DoEvents()
        Dim rows = CType(frmBenifitList.DefInstance.grdbenifitlst, DataGridView).Rows
        ' InheritedStyle gives the colour actually in effect on a cell, row styles included. Row
        ' 0, even in zero-based counting, must be yellow, and row 1 must stay white. Colours are
        ' compared with ToArgb because Color equality also compares names.
        Assert.Equal(Drawing.Color.Yellow.ToArgb(), rows(0).Cells(0).InheritedStyle.BackColor.ToArgb())
        Assert.Equal(Drawing.Color.White.ToArgb(), rows(1).Cells(0).InheritedStyle.BackColor.ToArgb())
        frmBenifitList.DefInstance.Dispose()
        frmMain.DefInstance.Dispose()
    End Sub

End Class
