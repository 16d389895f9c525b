' Routes toolbar and menu keys of the main MDI window to the child forms and file actions they
' stand for. fp_openForms and fp_FileMenu each switch on a key string, and nearly every case
' accepts two aliases for the same action. Child forms are reached through their DefInstance and
' receive the shared BQHRConnectionObject connection, and often the Employee table of ds_G_Emp,
' before Show. Forms that work on employees first go through fp_openEmpFormFirstTime, which
' diverts to the employee form when that table is empty. The global nNonMdi decides whether a
' child is parented to this window or shown on its own.
Imports Infragistics
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Microsoft
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports GARLENIX.clsTimeLockCheck

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True in TB_AfterToolDropdown when the reports dropdown has just opened, and cleared
    ''' before every dropdown by TB_BeforeToolDropdown.
    ''' </summary>
    Dim fb_showReports As Boolean
    ''' <summary>
    ''' Same pattern as fb_showReports, but for the tool keyed "kPrintFrms".
    ''' </summary>
    Dim fb_showForms As Boolean

#Region "Form Calls"

    ''' <summary>
    ''' sKey is a toolbar or menu key, and each Case lists the two or three spellings that lead to
    ''' the same form. Keys that match no Case do nothing. Most cases follow one shape: wait cursor,
    ''' connection handed to the form, optional employee table, MDI parent unless nNonMdi is 1,
    ''' Show, then the default cursor again.
    ''' </summary>
    Public Sub fp_openForms(ByVal sKey As String)

        Select Case sKey
            Case "KBenefit Usage", "kBenefitUsage"

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' A True result means the employee table was empty and the employee form was
                ' opened in place of this one, so the requested form is skipped.
                If fp_openEmpFormFirstTime(sKey) = False Then
                    With frmEmpBenefitUsage.DefInstance
                        ' The connection is set before Show so the form can load its data from it
                        ' as soon as it appears.
                        .setConnection = BQHRConnectionObject.BQHRConnection
                        .setEmpTable = ds_G_Emp.Tables("Employee")
                        ' When nNonMdi is 1 the MdiParent is left unset, so the form opens as a
                        ' separate top-level window instead of inside this one.
                        If nNonMdi = 1 Then
                        Else
                            .MdiParent = Me
                        End If

                        .Show()
                    End With
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case "KEmployee Incidents", "kIncidents"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                If fp_openEmpFormFirstTime(sKey) = False Then
                    With frmIncident.DefInstance
                        .setConnection = BQHRConnectionObject.BQHRConnection
                        .setEmpTable = ds_G_Emp.Tables("Employee")
                        If nNonMdi = 1 Then
                        Else
                            .MdiParent = Me
                        End If

                        .Show()

                    End With
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' Review, benefit list, journal status, company, employee and journal entry type forms
            ' do not depend on existing employees, so they skip the empty-table check and get no
            ' employee table.
            Case "kReviewList", "kReviewLst"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                With frmReview.DefInstance
                    .setConnection = BQHRConnectionObject.BQHRConnection
                    If nNonMdi = 1 Then
                    Else
                        .MdiParent = Me
                    End If

                    .Show()

                End With
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case "KSalaryHistory", "kSlryHistory"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                If fp_openEmpFormFirstTime(sKey) = False Then
                    With frmEmpSalaryHistory.DefInstance
                        .setConnection = BQHRConnectionObject.BQHRConnection
                        .setEmpTable = ds_G_Emp.Tables("Employee")
                        If nNonMdi = 1 Then
                        Else
                            .MdiParent = Me
                        End If
                        .Show()

                    End With
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case "kBenefits", "kBenefitList"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                With frmBenifitList.DefInstance
                    .setConnection = BQHRConnectionObject.BQHRConnection
                    If nNonMdi = 1 Then
                    Else
                        .MdiParent = Me
                    End If
                    .Show()
                End With
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case "kJournalStatus", "kJournalStatusList"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                With frmJournalStatus.DefInstance
                    .setConnection = BQHRConnectionObject.BQHRConnection
                    If nNonMdi = 1 Then
                    Else
                        .MdiParent = Me
                    End If
                    .Show()
                End With
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case "kEmpReviews", "kEmployeeReview"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                If fp_openEmpFormFirstTime(sKey) = False Then
                    ' Reached only when employees exist. A second check then decides whether the
                    ' review form can open or another form is shown first.
                    If fp_openEmpFormFirstTimeWithoutReview(sKey) = False Then
                        With frmEmployeeReview.DefInstance
                            .setConnection = BQHRConnectionObject.BQHRConnection
                            .setEmpTable = ds_G_Emp.Tables("Employee")
                            If nNonMdi = 1 Then
                            Else
                                .MdiParent = Me
                            End If

                            .Show()
                        End With
                    End If
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Case "mnuSettingsCompany", "kCompany"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                With frmCompany.DefInstance
                    .setConnection = BQHRConnectionObject.BQHRConnection
                    If nNonMdi = 1 Then
                    Else
                        .MdiParent = Me
                    End If
                    .Show()
                End With
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case "kEmployee", "kEmployeeMI"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                With frmEmp.DefInstance
                    .setConnection = BQHRConnectionObject.BQHRConnection
                    If nNonMdi = 1 Then
                    Else
                        .MdiParent = Me
                    End If
                    .Show()

                End With
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case "kPayrollForm", "kEmployeePayroll", "kEmpPayroll"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                If fp_openEmpFormFirstTime(sKey) = False Then
                    With frmEmpPayroll.DefInstance
                        .setConnection = BQHRConnectionObject.BQHRConnection
                        .setEmpTable = ds_G_Emp.Tables("Employee")
                        If nNonMdi = 1 Then
                        Else
                            .MdiParent = Me
                        End If

                        .Show()
                    End With
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case "kJournalEntryType", "kJournalEntryTypes"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                With frmJournalEntryTypes.DefInstance
                    .setConnection = BQHRConnectionObject.BQHRConnection
                    If nNonMdi = 1 Then
                    Else
                        .MdiParent = Me
                    End If

                    .Show()
                End With
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Case "kEmployeeJournal", "kJournal"
                ' The checks run in order: with zero employees the employee form opens, and with
                ' zero journal entry types the entry types form opens. The journal form itself
                ' opens only when both counts are above zero.
                If fp_openEmpFormFirstTime(sKey) = False Then
                    If fp_openEmpFormFirstTimeWithoutJournalEntryTpe(sKey) = False Then
                        ' Unlike the other cases, the wait cursor is set only after both checks
                        ' pass, so a redirect runs with whatever cursor the check helpers set.
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        With frmEmployeeJournal.DefInstance
                            .setConnection = BQHRConnectionObject.BQHRConnection
                            .setEmpTable = ds_G_Emp.Tables("Employee")
                            If nNonMdi = 1 Then
                            Else
                                .MdiParent = Me
                            End If

                            .Show()
                        End With
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    End If
                End If
            Case "KAssignBenefits", "kAssignBen"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                If fp_openEmpFormFirstTime(sKey) = False Then
                    With frmAssignBenefits.DefInstance
                        .setConnection = BQHRConnectionObject.BQHRConnection
                        .setEmpTable = ds_G_Emp.Tables("Employee")
                        If nNonMdi = 1 Then
                        Else
                            .MdiParent = Me
                        End If

                        .Show()
                    End With
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Case "kPrintForms", "kForms"
                ' The connection is assigned on frmPrintForms directly rather than through
                ' DefInstance, and this case sets no wait cursor and runs no employee check.
                frmPrintForms.setConnection = BQHRConnectionObject.BQHRConnection
                If nNonMdi = 1 Then
                Else
                    frmPrintForms.DefInstance.MdiParent = Me
                End If

                frmPrintForms.DefInstance.Show()
            Case "kContacts", "kEmployeeContacts" 'EmpContacts
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                If fp_openEmpFormFirstTime(sKey) = False Then
                    With frmEmpContacts.DefInstance
                        .setConnection = BQHRConnectionObject.BQHRConnection
                        .setEmpTable = ds_G_Emp.Tables("Employee")
                        If nNonMdi = 1 Then
                        Else
                            .MdiParent = Me
                        End If

                        .Show()
                    End With
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Case "kEmpTermination", "kEmployeeTermination"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                If fp_openEmpFormFirstTime(sKey) = False Then
                    With frmEmpTermination.DefInstance
                        .setConnection = BQHRConnectionObject.BQHRConnection
                        .setEmpTable = ds_G_Emp.Tables("Employee")
                        If nNonMdi = 1 Then
                        Else
                            .MdiParent = Me
                        End If

                        .Show()
                    End With
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Case "kPreferences"
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' Preferences get no connection and no employee table. Only the parenting rule and
                ' Show apply.
                With frmPrefrences

                    If nNonMdi = 1 Then
                    Else
                        .MdiParent = Me
                    End If
                    .Show()

                End With
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Select

    End Sub

#End Region

#Region "Form Events"
    ''' <summary>
    ''' Closing is raised before the form closes, so the registry write in SetReg runs while the
    ''' application state is still in place. The event is never cancelled here.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        myReg.SetReg()
    End Sub

    ''' <summary>
    ''' Fills process-wide defaults: decimal places for amounts, the fixed values on a new
    ''' BQHRBenefitAccruedConstants object, and the help file path.
    ''' </summary>
    Private Sub SetDefaultValues()

        [Global].DecimalPlaces = 2
        With New BQHRBenefitAccruedConstants
            .Hours = 1
            .Day = 8
            .Month = 30
            .Week = 7
            .Year = 365
        End With
        ' The compiled help file is expected beside the executable, because the path is built from
        ' Application.StartupPath.
        gsHelpFilePath = Application.StartupPath & "\BQHR.chm"

    End Sub
#End Region

#Region "Toolbars"

    ''' <summary>
    ''' Marks which dropdown just opened by comparing the tool key. Keys other than the two checked
    ''' leave both flags False.
    ''' </summary>
    Private Sub TB_AfterToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolDropdownEventArgs) Handles TB.AfterToolDropdown
        If e.Tool.Key = "mnuRptsMain" Then
            fb_showReports = True
        End If

        If e.Tool.Key = "kPrintFrms" Then
            fb_showForms = True
        End If
    End Sub

    ''' <summary>
    ''' Clears both flags before any dropdown opens, so only the dropdown that opens next can set
    ''' its own flag back to True.
    ''' </summary>
    Private Sub TB_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles TB.BeforeToolDropdown
        fb_showReports = False
        fb_showForms = False
    End Sub

#End Region

    ''' <summary>
    ''' Handles File and view menu keys. The database cases close all child windows first, then
    ''' build the create/open helper for the provider named by the key.
    ''' </summary>
    Private Sub fp_FileMenu(ByVal sKey As String)

        Select Case sKey
            Case "kFileNADB"
                ' CalledFromFile is set before the windows close so that code run during the close
                ' and the database switch can tell the request came from the File menu.
                CalledFromFile = True
                fp_CloseWindows()
                ' "JET" and "SQL" select the data provider. Keys starting with kFileN create a
                ' database and keys starting with kFileO open one.
                Dim clsObj As New clsBQHRCreateNewDB("JET")
                clsObj.CreateBQHRDB()

            Case "kFileNSSDB"
                CalledFromFile = True
                fp_CloseWindows()
                Dim clsObj As New clsBQHRCreateNewDB("SQL")
                clsObj.CreateBQHRDB()

            Case "kFileNSSDB"
                CalledFromFile = True
                fp_CloseWindows()

                Dim clsObj As New clsBQHRCreateNewDB("SQL")
                clsObj.CreateBQHRDB()

            Case "kFileOADB"

                CalledFromFile = True
                fp_CloseWindows()
                Dim clsObj As New clsBQHRCreateNewDB("JET")
                clsObj.OpenBQHRDB()

            Case "kFileOSSDB"

                CalledFromFile = True
                fp_CloseWindows()
                Dim clsObj As New clsBQHRCreateNewDB("SQL")
                clsObj.OpenBQHRDB()

            Case "kFileOSSDB"

                CalledFromFile = True
                fp_CloseWindows()

                Dim clsObj As New clsBQHRCreateNewDB("SQL")
                clsObj.OpenBQHRDB()

            ' Switches to the sample datafile in the startup folder. It writes the path, provider
            ' and encrypted password to the registry, then reloads the employee list from that
            ' file.
            Case "kFileOSDB"
                CalledFromFile = True
                fp_CloseWindows()
                Dim regObj As New clsBQHRRegistry
                Dim sFile As String = Application.StartupPath & "\VelroVioHR_SampleDatafile_2008.mdb"
                With BQHRConnectionObject
                    .sBQHRDBPath = sFile
                End With
                regObj.gf_SaveRegSetting("Database", sFile, "")
                regObj.gf_SaveRegSetting("DataProvider", "JET", "")
                regObj.gf_SaveRegSetting("PWD", gf_doEncrypt("admin"), "")

                ' The connection is closed and rebound to the employee select command so the
                ' refill below uses the new database path.
                BQHRConnectionObject.BQHRConnection.Close()
                DefInstance.selEmpCmd.Connection = BQHRConnectionObject.BQHRConnection
                BQHRHelp("Sample")

                Try
                    ' Clear runs before Fill so rows from the previous datafile do not stay in the
                    ' shared Employee table next to the new ones.
                    If ds_G_Emp.Tables("Employee") Is Nothing = False Then
                        ds_G_Emp.Tables("Employee").Clear()
                    End If
                    DefInstance.da_G_Emp.Fill(ds_G_Emp, "Employee")
                    ' Status bar panel 1 shows the company name and the active datafile path after
                    ' a successful reload. Any failure in the refill is shown as a message box.
                    DefInstance.sbfrmMain.Panels(1).Text = BQHRTimeLock.gs_CoName & " " & BQHRConnectionObject.sBQHRDBPath
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try


            ' Re-login closes open forms first. While the sample datafile is active it returns
            ' without asking for a password.
            Case "kFileLogin"
                fp_CloseOpenForms()
                CalledFromFile = True
                Dim sFile As String = Application.StartupPath & "\VelroVioHR_SampleDatafile_2008.mdb"
                If BQHRConnectionObject.BQHRDBName.Trim = sFile Then
                    Exit Sub
                End If
                Dim frmPass As New frmPassword
                ' ShowDialog blocks until the password form is dismissed. IsValidLogon is read
                ' only after that form has been hidden and closed.
                frmPass.ShowDialog()
                frmPass.Visible = False
                frmPass.Close()
                Cursor.Current = Cursors.Default

                ' The form is disposed on both paths, after its result has been read.
                If frmPass.IsValidLogon = False Then
                    frmPass.Dispose()
                    Exit Sub
                End If
                frmPass.Dispose()

            Case "kGetUpdates"
                ' The tool is disabled while gp_GetUpdates runs so it cannot be triggered again
                ' during the check, and it is re-enabled afterwards.
                TB.Tools("kGetUpdates").SharedProps.Enabled = False
                gp_GetUpdates(False)
                TB.Tools("kGetUpdates").SharedProps.Enabled = True

            Case "kFileRegister"
                RegKeyDisplaySave()

            Case "kFilePrinterSetup"
                fp_FilePrintSetup()

            Case "kFileExit"
                Me.Close()

            Case "kNavigator"
                Cursor.Current = Cursors.WaitCursor
                ' The navigator is always parented to this window, whatever nNonMdi is set to.
                frmNavigator.DefInstance.MdiParent = Me
                frmNavigator.DefInstance.Show()
                Cursor.Current = Cursors.Default

            ' Toggles the docked explorer panes according to whether SideExpBQHR is visible. Any
            ' exception from the dock manager is swallowed, so the toggle simply has no effect.
            Case "kExplorerBar"

                Try
                    If SideExpBQHR.Visible = True Then
                        DockfrmMain.HideAll()
                    Else
                        DockfrmMain.ShowAll()
                        ' After showing the panes, UnpinAll makes them auto-hide rather than stay
                        ' pinned open.
                        DockfrmMain.UnpinAll()
                    End If
                Catch ex As Exception

                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Closes every MDI child and then reopens the navigator, leaving a single navigator window
    ''' after a database switch. It does nothing when DefInstance is Nothing.
    ''' </summary>
    Private Sub fp_CloseWindows()

        If DefInstance Is Nothing = False Then
            Cursor.Current = Cursors.WaitCursor

            ' Closing the active child makes another child active, so the loop repeats until
            ' ActiveMdiChild returns Nothing.
            While DefInstance.ActiveMdiChild Is Nothing = False
                DefInstance.ActiveMdiChild.Close()
            End While

            Cursor.Current = Cursors.WaitCursor

            ' The navigator is shown again straight away, so the main window is not left empty.
            frmNavigator.DefInstance.MdiParent = Me
            frmNavigator.DefInstance.Show()

            Cursor.Current = Cursors.Default

        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prompts for a registration key, but only when a license key is already held in gs_LicKey.
    ''' The key is checked for length and then passed on for validation and storage.
    ''' </summary>
    Private Sub RegKeyDisplaySave()


        If gs_LicKey.Trim <> "" Then
            Dim keyBq As String
            ' InputBox returns an empty string when the user cancels, and the blank check below
            ' turns that into doing nothing.
            keyBq = InputBox("Please enter VelroVio HR Registration key", "VelroVio HR")

            If keyBq.Trim <> "" Then
                keyBq = keyBq.Trim
                ' The key is trimmed first, so for example "  ABCD  " counts as 4 characters and
                ' is rejected for being shorter than 16.
                If keyBq.Length < 16 Then
                    MessageBox.Show("Invalid Registration Key.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                Dim EffMod As String
                Dim Version As String
                Dim Validate As Integer

                EffMod = "BQHR08E"
                Version = "2008V200"

                ' The key, company name, and two fixed module and version strings go to the
                ' time-lock validator, which saves the key when it accepts it.
                Validate = BQHRTimeLock.gf_ValidateAndSaveRegKey(keyBq, BQHRTimeLock.gs_CoName, EffMod, Version)

                ' A result of 0 means success. Any other value shows the message listing possible
                ' reasons.
                If Validate = 0 Then
                    MessageBox.Show("VelroVio HR registered successfully!", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else

                    Dim sNth As String = "VelroVio HR was unable to register. Possible reasons:" & vbCrLf & vbCrLf
                    sNth += " 1. The registration key is incorrect." & vbCrLf
                    sNth += " 2. The key you provided is an evaluation key. An evaluation" & vbCrLf
                    sNth += "     key should be entered when you start GARLENIX, not through " & vbCrLf
                    sNth += "     the registration menu." & vbCrLf
                    sNth += " 3. You have not entered your License key in the Company Screen yet." & vbCrLf & vbCrLf
                    sNth += "If none of these reasons fit your situation, please visit the knowledgebase on" & vbCrLf
                    sNth += "on our website (www.hr-support.example) or call our technical support at:" & vbCrLf
                    sNth += " 555-010-0100" + vbCrLf
                    MessageBox.Show(sNth, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            MessageBox.Show("Please enter License key before registration key", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Passes the two known help keys straight to BQHRHelp. Other keys are ignored.
    ''' </summary>
    Private Sub fp_HelpMenu(ByVal sKey As String)

        Select Case sKey
            Case "kContents"
                BQHRHelp("kContents")
            Case "kFAQ"
                BQHRHelp("kFAQ")
        End Select

    End Sub


    ''' <summary>
    ''' Guard used before opening forms that need an existing employee. It returns True after
    ''' redirecting to the employee form and False when at least one employee row is loaded.
    ''' </summary>
    Private Function fp_openEmpFormFirstTime(ByVal frmCalled As String) As Boolean
        ' The count comes from the in-memory Employee table, not from the database, so it reflects
        ' whatever was last filled into ds_G_Emp.
        If ds_G_Emp.Tables("Employee").Rows.Count <= 0 Then
            Dim strMsg As String
            strMsg = "VelroVio HR has found there is no Employee" + vbCrLf
            strMsg = strMsg + " in this Datafile. Please add an Employee first."
            MessageBox.Show(strMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                            MessageBoxDefaultButton.Button1)

            Cursor.Current = Cursors.WaitCursor
            With frmEmp.DefInstance
                .setConnection = BQHRConnectionObject.BQHRConnection
                .MdiParent = Me
                ' _showThisForm receives the original key so the employee form knows which form
                ' the user was trying to open. This form is always parented to the main window,
                ' whatever nNonMdi is set to.
                ._showThisForm = frmCalled
                .Show()
            End With
            Cursor.Current = Cursors.Default
            ' True tells the caller it must not open its own form.
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Same guard pattern as fp_openEmpFormFirstTime, but it counts rows in JournalEntryTypes with
    ''' a scalar query against the database.
    ''' </summary>
    Private Function fp_openEmpFormFirstTimeWithoutJournalEntryTpe(ByVal frmCalled As String) As Boolean
        Dim strQuery As String = "SELECT count(*)FROM JournalEntryTypes;"
        Dim dataC As New clsBQHRDataset
        Dim aa As Object = dataC.gf_ExecuteQueryScalarDBL(strQuery)

        ' aa holds the count as an Object, and the comparison is late-bound. For example, a count
        ' of 0 makes aa > 0 False, so the prompt opens, while a count of 3 returns False and the
        ' caller continues.
        If Not aa > 0 Then
            Dim strMsg As String
            strMsg = "VelroVio HR has found there is no Journal Entry Types " + vbCrLf
            strMsg = strMsg + " detail in this Datafile. Please add at least one detail."
            MessageBox.Show(strMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                            MessageBoxDefaultButton.Button1)

            Cursor.Current = Cursors.WaitCursor
            With frmJournalEntryTypes.DefInstance
                .setConnection = BQHRConnectionObject.BQHRConnection
                ' _showThisForm is set before MdiParent and Show, so the entry types form gets the
                ' original key before it appears.
                ._showThisForm = frmCalled
                .MdiParent = Me
                .Show()
            End With
            Cursor.Current = Cursors.Default
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same scalar-count guard applied to JournalStatusList. When no status rows exist it redirects
    ''' to the journal status form.
    ''' </summary>
    Private Function fp_openEmpFormFirstTimeWithoutJournalStatusList(ByVal frmCalled As String) As Boolean
        Dim strQuery As String = "SELECT count(*)FROM JournalStatusList;"
        Dim dataC As New clsBQHRDataset
        Dim aa As Object = dataC.gf_ExecuteQueryScalarDBL(strQuery)

        If Not aa > 0 Then
            Dim strMsg As String
            strMsg = "VelroVio HR has found there is no Journal Status List " + vbCrLf
            strMsg = strMsg + " detail in this Datafile. Please add at least one detail."
            MessageBox.Show(strMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                            MessageBoxDefaultButton.Button1)

            Cursor.Current = Cursors.WaitCursor
            With frmJournalStatus.DefInstance
                .setConnection = BQHRConnectionObject.BQHRConnection
                ._showThisForm = frmCalled
                .MdiParent = Me
                .Show()
            End With
            Cursor.Current = Cursors.Default
            Return True
        End If
        Return False
    End Function

End Class
