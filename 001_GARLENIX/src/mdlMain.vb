' Starts the program and holds a few shared startup helpers. main checks the screen size and
' whether another copy is running, then shows the splash. It repeats the data file upgrade until
' the registry check passes or the upgrade gives up, chooses the connection, and runs the
' time-lock license check and user-count reset. It then asks for a password, offers a downloaded
' update and the help file, and runs the main form until it closes. fnBrowseForFolder wraps the
' shell folder picker through the declared Win32 functions and the BrowseInfo structure.
' fp_openReport fills the report filter form for a report key and shows it inside the main form.
#Region "Imports Directives"
Imports System.Windows.Forms
Imports System.IO
Imports GARLENIX.clsTimeLockCheck
Imports System.Environment
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
#End Region
''' <summary>
''' Members of this module are shared program-wide; main is the startup routine, and AppPath,
''' fSplash and fPass are filled during it, so code that reads them depends on main having reached
''' those steps.
''' </summary>
Module mdlMain

    ''' <summary>
    ''' Metric index for GetSystemMetrics; a non-zero result means the process runs in a Remote
    ''' Desktop session, which PrevInstance uses to let each session run its own copy.
    ''' </summary>
    Public Const SM_REMOTESESSION As Long = &H1000
    ''' <summary>
    ''' Only PrevInstance calls this, passing SM_REMOTESESSION; the Long constant is narrowed to the
    ''' Integer parameter, which holds its value without loss.
    ''' </summary>
    Public Declare Function GetSystemMetrics Lib "User32" (ByVal metric As Integer) As Integer
    ''' <summary>
    ''' Folder of the running executable with no trailing separator. main fills it before the splash
    ''' appears, and PreviewReport and the update launch append paths that start with a backslash.
    ''' Until that step it is Nothing.
    ''' </summary>
    Public AppPath As String 'stores the application path -- added for update checker
    ''' <summary>
    ''' Created in main only if still Nothing, shown during the upgrade loop and the progress
    ''' animation, and disposed once the password step is over, so after startup it refers to a
    ''' disposed form.
    ''' </summary>
    Public fSplash As frmSplash ' splash screen variable to handle splashscreen
    ''' <summary>
    ''' Created only when the open database is not the bundled sample file; otherwise it stays
    ''' Nothing and no password dialog is shown.
    ''' </summary>
    Public fPass As frmPassword ' Password screen variable
    Public fCompany As frmCompany  ' Company Screen variable

    '''''''''''''''''''''''''''''''''''''
    '   ADDED FOR DESTINATION FOLDER SELECTION IN BACKUP/IMPORT/EXPORT
    '''''''''''''''''''''''''''''''''''''
    Public Structure BrowseInfo
        ''' <summary>
        ''' Fields follow the order of the Win32 BROWSEINFO structure and are marshalled in that
        ''' order, so they must not be reordered or retyped; every handle and pointer is held as a
        ''' 32-bit Integer.
        ''' </summary>
        Public hWndOwner As Integer
        ''' <summary>
        ''' Left at 0 by fnBrowseForFolder, so the picker starts from the desktop root.
        ''' </summary>
        Public pIDLRoot As Integer
        Public pszDisplayName As Integer
        ''' <summary>
        ''' Holds the address of the ANSI prompt text, which fnBrowseForFolder copies into unmanaged
        ''' memory before the call.
        ''' </summary>
        Public lpszTitle As Integer
        ''' <summary>
        ''' BIF_ flag bits; fnBrowseForFolder sets only BIF_RETURNONLYFSDIRS.
        ''' </summary>
        Public ulFlags As Integer
        ''' <summary>
        ''' Left at 0, so no callback runs and lParam is not read.
        ''' </summary>
        Public lpfnCallback As Integer
        Public lParam As Integer
        Public iImage As Integer
    End Structure
    ''' <summary>
    ''' Restricts the picker to file-system folders, so a confirmed choice can be turned into a path
    ''' by SHGetPathFromIDList.
    ''' </summary>
    Public Const BIF_RETURNONLYFSDIRS = 1
    ''' <summary>
    ''' Standard Windows path length limit; the buffer in fnBrowseForFolder is 512 characters,
    ''' larger than this.
    ''' </summary>
    Public Const MAX_PATH = 260
    ''' <summary>
    ''' Shows the picker modally and returns the ID list of the chosen folder as an Integer, or 0
    ''' when the user cancels.
    ''' </summary>
    Public Declare Function SHBrowseForFolder Lib "shell32" (ByRef lpbi As BrowseInfo) As Integer
    ''' <summary>
    ''' Writes the path of an ID list into lpBuffer and returns non-zero on success; the caller has
    ''' to hand in a string already long enough to take the path.
    ''' </summary>
    Public Declare Function SHGetPathFromIDList Lib "shell32" (ByVal pidList As Integer, ByVal lpBuffer As String) As Integer
    ''' <summary>
    ''' lstrcat returns the address of its first argument after appending.
    ''' </summary>
    Public Declare Function lstrcat Lib "kernel32" Alias "lstrcatA" (ByVal lpString1 As String, ByVal lpString2 As String) As Integer

    '''''''''''''''''''''''''''''''''''''
    'Added for the desitination folder selection in backup/import/export
    '''''''''''''''''''''''''''''''''''''

    Public Sub main()
        ' Any exception that escapes the startup steps lands in the outer Catch, which shows only
        ' its message and lets main return, so the program ends without reaching the main form.
        Try
            Dim iCounter As Integer
            ' Registry helper used near the end of startup to read and reset the RunUpdate flag;
            ' its constructor gets a string of 255 spaces.
            Dim BRINOMEXReg As New clsBQHRRegistry(Space(255))

            ' Called first, before any form is created, so the splash and every later form draw
            ' with visual styles.
            Application.EnableVisualStyles()
            ' .NET answers an exception that a handler lets escape with this dialog, and the user
            ' can go on; Mono would end the program instead.
            AddHandler Application.ThreadException, Sub(sender As Object, e As Threading.ThreadExceptionEventArgs) _
                If New ThreadExceptionDialog(e.Exception).ShowDialog() = DialogResult.Abort Then Application.Exit()

            ' The primary screen's bounds start at 0,0, so Right and Bottom are its width and
            ' height: 1024x768 and exactly 800x600 pass, while 640x480 shows the message and main
            ' returns before anything else runs.
            If Screen.PrimaryScreen.Bounds.Right < 800 Or _
                Screen.PrimaryScreen.Bounds.Bottom < 600 Then
                MessageBox.Show("VelroVio HR v2.0 needs minimum 800 x 600 resolution to run.", _
                     "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Cuts the executable path at its last separator: a path of C:\Apps\HR\app.exe gives
            ' C:\Apps\HR, with no trailing separator.
            AppPath = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar)) 'added for update checker

            ' When another copy is found main just returns; nothing is shown and the other copy is
            ' not brought forward.
            If PrevInstance() Then Exit Sub 'Check if previous instance of application is running

            If fSplash Is Nothing Then
                fSplash = New frmSplash
            End If
            ' Shown before the upgrade loop so something is on screen while data file work runs;
            ' it is hidden for the license steps and shown again for the progress animation.
            fSplash.Show()

            'checks wheather the data file exists in registry
            While BQHRConnectionObject.clsP_chkRegistry() = False

                'Upgrades the earlier data file to latest version. Checks wheather it one of 5.1, 6.0, 7.0, 8.0
                Dim oUpgradeDataFile As New clsUpgradeDataFile(2008, "2.00")
                ' The loop runs again only for FILEINUSE, whose Continue While re-checks the
                ' registry and retries the upgrade after the user closes the other program. Every
                ' other result, including the cases with empty bodies and Case Else, reaches an
                ' Exit While, so otherwise there is exactly one attempt.
                Dim iUpgradeCheck As clsUpgradeDataFile.ImportErrors = oUpgradeDataFile.UpgradeToNewDataFile()

                Select Case iUpgradeCheck
                    ' RegistryError and PreviousVersionNotFound leave the loop without a message,
                    ' so startup goes on to the connection step as if no upgrade were needed.
                    Case clsUpgradeDataFile.ImportErrors.RegistryError
                        Exit While

                    Case clsUpgradeDataFile.ImportErrors.BackUpError
                        ' BackUpError, BackUpFileDoesNotExist, FileDoesNotExist, NewDataFileError,
                        ' ImportTableError and ImportProcessError all show this same message and
                        ' then leave the loop; startup still continues afterwards.
                        MessageBox.Show("The file you want to upgrade could not be upgraded.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit While

                    Case clsUpgradeDataFile.ImportErrors.PreviousVersionNotFound
                        Exit While

                    Case clsUpgradeDataFile.ImportErrors.BackUpFileDoesNotExist
                        MessageBox.Show("The file you want to upgrade could not be upgraded.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit While

                    Case clsUpgradeDataFile.ImportErrors.FileDoesNotExist
                        MessageBox.Show("The file you want to upgrade could not be upgraded.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit While

                    Case clsUpgradeDataFile.ImportErrors.NewDataFileError
                        MessageBox.Show("The file you want to upgrade could not be upgraded.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit While

                    ' This case and the next two show nothing and fall through to the Exit While
                    ' after End Select.
                    Case clsUpgradeDataFile.ImportErrors.InvalidDataFilePassword

                    Case clsUpgradeDataFile.ImportErrors.OpenExistingDataFileError

                    Case clsUpgradeDataFile.ImportErrors.OpenNewDataFileError

                    Case clsUpgradeDataFile.ImportErrors.ImportTableError
                        MessageBox.Show("The file you want to upgrade could not be upgraded.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit While

                    Case clsUpgradeDataFile.ImportErrors.ImportProcessError
                        MessageBox.Show("The file you want to upgrade could not be upgraded.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit While

                    Case clsUpgradeDataFile.ImportErrors.FILEINUSE
                        ' Only an OK button is offered, so the user cannot cancel; the prompt
                        ' repeats for as long as the upgrade keeps reporting the file in use.
                        MessageBox.Show("The file you want to upgrade is currently in use." & vbCrLf & "Please close the application which is using this file and press ok.", "VelroVio HR", MessageBoxButtons.OK)
                        Continue While

                    Case Else

                End Select
                ' Reached by every case that did not already leave or continue inside the Select,
                ' which limits the loop to one pass for those results.
                Exit While
            End While

            'fetches wheather to use SQL or Access connection
            If BQHRConnectionObject.gf_getConnectionString = False Then
                ' Returning here ends the program because no message loop has started yet; the
                ' splash is still on screen at that moment.
                Exit Sub
            End If
            ' Hidden while the time-lock object is built and the user count is checked; it is made
            ' visible again before the progress bar runs.
            fSplash.Visible = False
            '*** Check TimeLock
            Try
                ' Any exception while building the time-lock object on the open connection ends
                ' startup with no message.
                BQHRTimeLock = New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
            Catch ex As Exception
                Application.Exit()
                ' Application.Exit does not leave main by itself, so Exit Sub is needed to skip
                ' the remaining startup steps; the EXPIRED case below uses the same pair.
                Exit Sub
            End Try

            ' The returned status is kept in TLStatus and decides on the next lines whether
            ' startup may continue.
            TLStatus = BQHRTimeLock.gf_LicKeyCheckRA()

            Select Case TLStatus
                ' The three evaluation modes go on with no extra step; only EXPIRED stops startup,
                ' and any status not listed also continues.
                Case clsTimeLockCheck.appRegStatus.IN_EVALUATION_MODE, clsTimeLockCheck.appRegStatus.PRE_EVALUATION_MODE, clsTimeLockCheck.appRegStatus.POST_EVALUATION_MODE
                Case clsTimeLockCheck.appRegStatus.EXPIRED
                    Application.Exit()
                    Exit Sub
            End Select

            ' The reset branch runs when gi_TotNumOfUsers is below gi_AssignedNoOfUsers: values of
            ' 5 and 7 trigger it, 7 and 7 do not. The message is shown first and the reset follows
            ' without asking the user.
            If BQHRTimeLock.gi_TotNumOfUsers < BQHRTimeLock.gi_AssignedNoOfUsers Then
                Dim strMsg As String
                strMsg = "Number of VelroVio HR users is greater than the purchased" & ControlChars.CrLf
                strMsg += "licensed users, all the VelroVio HR users will be reset." & ControlChars.CrLf
                strMsg += "If you would like to purchase additional licenses, please call " & ControlChars.Lf
                strMsg += "            BRINOMEX Software at 555-555-0100.  " & ControlChars.Lf
                MessageBox.Show(strMsg, "Maximum licenses in use", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Try
                    Dim strSQL As String
                    ' One command object is reused for both statements on the shared connection;
                    ' only its text changes between them.
                    Dim bquser As New OleDbCommand
                    ' delete users in BQHRSecurity table
                    strSQL = "Delete from BQHRSecurity"
                    bquser.CommandText = strSQL
                    bquser.Connection = BQHRConnectionObject.BQHRConnection
                    bquser.ExecuteNonQuery()
                    ' delete  BQhr user flag in tableemp here


                    strSQL = "update Emp set BQUser=0"

                    ' Clears the BQUser flag on every Emp row so the employee records match the
                    ' emptied security table.
                    bquser.CommandText = strSQL
                    bquser.Connection = BQHRConnectionObject.BQHRConnection
                    bquser.ExecuteNonQuery()

                    ' Reached only when both statements succeed. If either throws, the empty Catch
                    ' skips this line, and a failure in the second statement leaves the security
                    ' rows deleted while the Emp flags stay set.
                    BQHRTimeLock.gi_AssignedNoOfUsers = 0

                Catch ex As Exception

                End Try
            End If

            ' The splash comes back in front for the progress animation after the license steps
            ' had it hidden.
            fSplash.Visible = True
            fSplash.BringToFront()
            ' This loop sets 0, 8, ..., 80 (11 values) and the next sets 80, 82, ..., 100 (11
            ' values), so 80 is set twice; pbLoad needs a Maximum of at least 100 or setting Value
            ' throws. Refresh repaints each step because no message loop is running yet.
            For iCounter = 0 To 80 Step 8
                fSplash.pbLoad.Value = iCounter
                fSplash.Refresh()
            Next
            For iCounter = 80 To 100 Step 2
                fSplash.pbLoad.Value = iCounter
                fSplash.Refresh()
            Next

            ' The password dialog is skipped when fPass already exists or when the trimmed
            ' database name equals the sample data file path in the startup folder; the two are
            ' compared as whole path strings.
            If fPass Is Nothing = True AndAlso BQHRConnectionObject.BQHRDBName.Trim <> Application.StartupPath & "\VelroVioHR_SampleDatafile_2008.mdb" Then
                fPass = New frmPassword
                ' The dialog gets the same connection the license steps used.
                fPass.setConnection = BQHRConnectionObject.BQHRConnection
                fSplash.Visible = False
                If fPass Is Nothing = False Then
                    Try
                        ' Exceptions from the dialog are swallowed and startup continues; the
                        ' dialog's result is not read here.
                        fPass.ShowDialog()
                    Catch ex As Exception
                    End Try
                Else
                    fPass = New frmPassword
                    fPass.ShowDialog()

                End If
            End If
            ' Disposed after the password step; fSplash is not cleared, so it still refers to the
            ' disposed form.
            fSplash.Dispose()


            ' Not applies to the whole comparison, so this branch runs when the OPTnAutoUpdate
            ' value is anything other than 1.
            If (Not frmPrefrences.gp_GlobalprefOptionsTab("OPTnAutoUpdate") = 1) Then 'Option is checked.
                ' The registry value is compared with the string "1"; any other returned value
                ' skips the update prompt.
                If BRINOMEXReg.gf_GetfromReg("Software\BRINOMEX\GARLENIX\", "RunUpdate") = "1" Then 'Check if project is downloaded.
                    If MsgBox("Would you like to install the recently downloaded update?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
                        ' Wait is False, so the updater starts minimized and startup goes on at
                        ' once; the flag is set to "0" right after, so the same download is not
                        ' offered again on the next start.
                        Shell(AppPath & "\HRUpdate.exe", AppWinStyle.MinimizedFocus, False) 'opens the update checker.
                        BRINOMEXReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX\", "RunUpdate", "0")    'puts 0 in registry.

                    End If
                End If
            End If

            '' Show Help window in Starting.

            If frmPrefrences.gp_GlobalprefOptionsTab("OPTnLoadHelp") = 1 Then 'Check if Help file is to be seen.
                ' The help file is expected beside the executable in the startup folder; ShowHelp
                ' opens topic ID 1 with no parent control, before the main form exists.
                gsHelpFilePath = Application.StartupPath & "\BQHR.chm"
                Call Help.ShowHelp(Nothing, gsHelpFilePath, HelpNavigator.TopicId, CStr(1))

            End If
            ' If DefInstance gives Nothing, startup ends; otherwise Application.Run blocks here
            ' until the main form closes.
            If frmMain.DefInstance Is Nothing Then
                Application.Exit()
                Exit Sub
            Else
                Application.Run(frmMain.DefInstance)
            End If
            ' Reached after the main form closes, and ends any windows that are still open.
            Application.Exit()

        Catch ex As Exception
            ' Only the message text is shown; main then returns and the program ends.
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
        End Try
    End Sub


    'added for the destination folder selection in backup/import/export
    Public Function fnBrowseForFolder(ByVal hWndOwner As Integer, ByVal sPrompt As String) As String

        ' Returns the chosen folder path, or an empty string when the user cancels or the choice
        ' has no file-system path, so callers test for an empty result. hWndOwner is the window
        ' that owns the dialog while it is open.
        Dim BrowseInfo1 As BrowseInfo
        Dim iNull As Integer
        Dim lpIDList As Integer
        Dim lResult As Integer
        Dim sPath As String

        BrowseInfo1.hWndOwner = hWndOwner
        ' The prompt is copied into unmanaged memory that stays valid until the dialog closes;
        ' its address goes into lpszTitle.
        Dim pTitle As IntPtr = System.Runtime.InteropServices.Marshal.StringToHGlobalAnsi(sPrompt)
        ' ToInt32 requires the address to fit in 32 bits, matching the Integer fields of
        ' BrowseInfo.
        BrowseInfo1.lpszTitle = pTitle.ToInt32()
        ' Only file-system folders can be confirmed in the dialog.
        BrowseInfo1.ulFlags = BIF_RETURNONLYFSDIRS

        ' Blocks until the dialog closes; the title memory is read during that time and is freed
        ' right after the call returns.
        lpIDList = SHBrowseForFolder(BrowseInfo1)
        System.Runtime.InteropServices.Marshal.FreeHGlobal(pTitle)
        ' A 512-character buffer of spaces that SHGetPathFromIDList overwrites with a
        ' null-terminated path.
        sPath = Space$(512)

        ' A zero ID list means the dialog was cancelled, and the result is an empty string.
        If lpIDList <> 0 Then
            lResult = SHGetPathFromIDList(lpIDList, sPath)
            If lResult <> 0 Then
                ' Cuts at the first null character: for C:\Backup the null sits at position 10 and
                ' Left keeps 9 characters. If no null is found, InStr gives 0 and Math.Max turns
                ' -1 into 0, which yields an empty string.
                iNull = InStr(sPath, vbNullChar)
                sPath = Left$(sPath, Math.Max(iNull - 1, 0))
            Else
                sPath = ""
            End If

        Else
            sPath = ""
        End If

        ' The result is assigned through the function name, and every path above ends with sPath
        ' set.
        fnBrowseForFolder = sPath

    End Function

    Public Function fnReminderBackup() As Boolean
    End Function

    Private Sub PreviewReport(ByVal sReportName As String)

        ' Opens a report from the Reports folder under AppPath in "PV" mode with an empty formula
        ' and one-element print arrays. The wait cursor is restored on both the success and the
        ' error path.
        Try

            Dim xFormula As String
            Dim xReportDir As String
            ' Never assigned, so False is passed to gp_PrintReport.
            Dim xCrystal As Boolean
            xFormula = ""
            Cursor.Current = Cursors.WaitCursor
            ' sReportName must include the file name and extension: Company Information.rpt gives
            ' the Reports folder under AppPath followed by that file name.
            xReportDir = AppPath & "\Reports\" & sReportName
            Dim xPrintArray(0) As String
            Dim xPrintText(0) As String
            gp_PrintReport("PV", xReportDir, xFormula, 0, xPrintArray, xPrintText, "", xCrystal, "")
            Cursor.Current = Cursors.Default

        Catch Ex As Exception
            ' The error is shown as information and the report is not opened; the cursor is reset
            ' just after.
            MessageBox.Show(CStr(Ex.Message), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Cursor.Current = Cursors.Default
        End Try

    End Sub

    'In case of multiple instances of application, active it.
    Public Function PrevInstance() As Boolean
        ' Counts the processes with this process's name; a count above 1 means another copy is
        ' running. No other copy, or any exception, leaves the function with the Boolean default
        ' False, so startup goes on.
        Try
            Dim osVer As OperatingSystem = System.Environment.OSVersion
            ' On the Win32Windows platform with minor version 0, 10 or 90, the remote-session test
            ' is skipped and the process count alone decides.
            If osVer.Platform = PlatformID.Win32Windows AndAlso (osVer.Version.Minor = 0 OrElse osVer.Version.Minor = 10 OrElse osVer.Version.Minor = 90) Then
                If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                    Return True
                Else
                    Return False
                End If
            End If
            osVer = Nothing
            ' Inside a Remote Desktop session this returns False before counting, so several
            ' copies may run side by side.
            If GetSystemMetrics(SM_REMOTESESSION) <> 0 Then
                Return False
            End If
            ' The name match covers every process on the machine with the same executable name, so
            ' outside a remote session a copy started by another user also counts.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                Return True
            End If
        Catch ex As Exception

        End Try
    End Function

End Module
#Region " fp_openreport "
Partial Module mdlMain


    ''' <summary>
    ''' Fills the report filter form for the report key skEy and shows it inside the main form. Each
    ''' case sets the report file, which of three filter panels and two date panels show, each
    ''' panel's caption, its table-qualified filter column, the query that fills its list, and the
    ''' list layouts. Keys must match exactly, letter case and trailing space included. Properties a
    ''' case leaves unset keep whatever value the form already holds, and an unknown key shows the
    ''' form with no new settings.
    ''' </summary>
    Public Sub fp_openReport(ByVal skEy As String)
        Dim cmdSQL As String
        With frmRptFilter.DefInstance
            ' The connection and the parent are set on every call, before any case runs.
            frmRptFilter.DefInstance.setConnection = BQHRConnectionObject.BQHRConnection
            ' Set before Show so the filter form opens as a child window of the main form.
            frmRptFilter.DefInstance.MdiParent = frmMain.DefInstance
            ' Reset on every call so each case can append its report file name; the company
            ' information case overwrites it with a full file path.
            gs_ReportDir = Application.StartupPath & "\Reports"

            Select Case skEy
                Case "kCompanyInformationRpt"
                    ' This report is printed straight away through gp_PrintReport in "PV" mode,
                    ' and the case leaves before the form is shown, so none of the filter settings
                    ' apply.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Company Information.rpt"
                    Dim vPrintArray(0) As String
                    Dim vPrintText(0) As String
                    ' From here gs_ReportDir holds a file path rather than the folder, until the
                    ' next call resets it.
                    gs_ReportDir = Application.StartupPath & "\Reports\Company Information.rpt"
                    Dim xReportName As String = Application.StartupPath & "\Reports\Company Information.rpt"
                    gp_PrintReport("PV", xReportName, "", 0, vPrintArray, vPrintText, "", False, "")
                    ' Leaves before Show, so the filter form is not displayed for this key.
                    Exit Sub

                Case "KEmpMasterFileRpt"
                    ' The employee master file uses only panel 1, listing all Emp rows by
                    ' EmployeeID, with EMPLOYEE layouts for both panel 1 lists.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Master File.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .comboField1 = "EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    ' This same Emp query, ordered by EmployeeID, fills every employee list in
                    ' this method.
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    ' Restores the cursor before the form is shown; cases without this line leave
                    ' Cursor.Current at WaitCursor when the form appears.
                    Cursor.Current = Cursors.Default
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE


                Case "KEmpMasterFile(Detail)Rpt"
                    ' Same settings as the master file case, except that ChkActiveClients is also
                    ' made visible on the form.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Master File (Detail).rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .comboField1 = "EmployeeID"
                    .filterVisible2 = False
                    .ChkActiveClients.Visible = True
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    'changed the property names to rsSQL1, rsSQL2 and rsSQL3
                    .rsSQL1 = cmdSQL
                    Cursor.Current = Cursors.Default

                Case "kTerminatedEmployeesList(Detail)"
                    ' The list query has no WHERE clause, so panel 1 lists every Emp row; only the
                    ' caption reads Terminated Employees.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Terminated Employees List (Detail).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "Terminated Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .comboField1 = "EmployeeID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    Cursor.Current = Cursors.Default
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE


                Case "KTerminatedEmpListRpt"
                    ' Same filter settings as the detail version, with the list report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Terminated Employees List.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "Terminated Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .comboField1 = "EmployeeID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False

                    Cursor.Current = Cursors.Default
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                Case "KEmpListByHireDateRpt"
                    ' Date panel 1 filters on Emp.EmpDateHired; dateCaption2 is set but date panel
                    ' 2 stays hidden, as in every case that sets dateVisible2.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee List By Hire Date.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterField1 = "Emp.EmployeeID"
                    .filterCaption1 = "All Employees"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "Emp.EmpDateHired"
                    .dateCaption2 = "All Dates"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    Cursor.Current = Cursors.Default
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                Case "KEmpListByBirthDateRpt"
                    ' Same as the hire-date case, with Emp.EmpBirthDate as the date column.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee List By Birth Date.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterField1 = "Emp.EmployeeID"
                    .filterCaption1 = "All Employees"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "Emp.EmpBirthDate"
                    .dateCaption2 = "All Dates"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    Cursor.Current = Cursors.Default
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "kEmployeeProfileRpt"
                    ' Sets no date flags and no comboField1, so those keep the values already on
                    ' the form.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Profile.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .filterVisible1 = True
                    .filterField1 = "Emp.EmployeeID"
                    .filterCaption1 = "All Employees"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    Cursor.Current = Cursors.Default
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "kEmployeeMasterFileByBillRateRpt"
                    ' Same panel settings as the profile case; the date flags and comboField1
                    ' again keep their current values.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Master File By Bill Rate.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .filterVisible1 = True
                    .filterField1 = "Emp.EmployeeID"
                    .filterCaption1 = "All Employees"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    Cursor.Current = Cursors.Default
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE


                Case "kEmployeeMasterFileByPayRateRpt"
                    ' Identical to the bill-rate case apart from the report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Master File By Pay Rate.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .filterVisible1 = True
                    .filterField1 = "Emp.EmployeeID"
                    .filterCaption1 = "All Employees"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    Cursor.Current = Cursors.Default
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpContactListRpt"
                    ' No Cursors.Default line here, so the wait cursor is still set when the form
                    ' is shown.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Contact List.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .comboField1 = "EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpContact(Detail)Rpt"
                    ' Same settings as the contact list, with the detail report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Contacts (Detail).rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .comboField1 = "EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpEmergencyContactListRpt"
                    ' Same settings as the contact list, with the emergency contact report file;
                    ' the cursor is also left as WaitCursor.
                    Cursor.Current = Cursors.WaitCursor
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Emergency Contact List.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .comboField1 = "EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KCompanyBenefitsListRpt"
                    ' Benefit reports switch panel 1 to BenefitList names with BENEFIT layouts,
                    ' and show blnProjectsVisible rather than blnClientsVisible.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Company Benefits List.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = True
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Benefits"
                    .filterField1 = "BenefitList.BenefitName"
                    .comboField1 = "Benefit Name"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    ' Lists benefit names only, in name order; filterField1 points at the same
                    ' column.
                    cmdSQL = "SELECT BenefitName FROM BenefitList ORDER BY BenefitName;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.BENEFIT
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.BENEFIT

                Case "KCompanyBenefitsList(Detail)Rpt"
                    ' Same settings as the benefits list, with the detail report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Company Benefits List (Detail).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = True
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Benefits"
                    .filterField1 = "BenefitList.BenefitName"
                    .comboField1 = "Benefit Name"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT BenefitName FROM BenefitList ORDER BY BenefitName;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.BENEFIT
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.BENEFIT

                Case "KEmpBenefitsListRpt"
                    ' Adds panel 2 for employees, filtering on EmpBenefits.EmployeeID with the Emp
                    ' query and EMPLOYEE layouts. Panel 2 is first set hidden and then shown; the
                    ' later value is the one that stays.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Benefits List.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = True
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Benefits"
                    .filterField1 = "BenefitList.BenefitName"
                    .comboField1 = "Benefit Name"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT BenefitName FROM BenefitList ORDER BY BenefitName;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = True
                    .filterCaption2 = "All Employees"
                    .filterField2 = "EmpBenefits.EmployeeID"
                    .comboField2 = "Employee ID "
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.BENEFIT
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.BENEFIT
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                ' The key ends with a space, which callers must pass as well.
                Case "KEmployeeBenefitUsageAsOf "
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Benefit Usage (As_Of).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = True
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    ' The AsOF tab is selected and date panel 1 is shown, but no dateField1 is set
                    ' in this case, so it keeps its current value.
                    .ShowWhichTab = frmRptFilter.ShowTab.AsOF
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Benefits"
                    .filterField1 = "BenefitList.BenefitName"
                    .comboField1 = "Benefit Name"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT BenefitName FROM BenefitList ORDER BY BenefitName;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = True
                    .filterCaption2 = "All Employees"
                    .filterField2 = "EmpBenefits.EmployeeID"
                    .comboField2 = "Employee ID "
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.BENEFIT
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.BENEFIT
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpBenefitUsageRpt"
                    ' Sets only the report file; every other filter property keeps its current
                    ' value.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Benefit Usage.rpt"

                Case "KReviewListRpt"
                    ' Panel 1 lists ReviewSectionList section names with SECTION layouts; no date
                    ' panel shows.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Review Section List.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = " All Section Names"
                    .filterField1 = "ReviewSectionList.SectionName"
                    .comboField1 = "Section Name"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT SectionName FROM ReviewSectionList ORDER BY SectionName;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.SECTION
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.SECTION

                Case "KEmpReviewListRpt"
                    ' Review reports filter panel 1 on EmpReview.EmployeeID and panel 3 on
                    ' EmpReview.ReviewerID, both listing Emp rows. Panel 2 takes its list from
                    ' fp_ReviewTypeFillTable rather than an rsSQL2 query and uses REVIEW layouts.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review List.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    ' NextReview is given as the second date column while date panel 2 stays
                    ' hidden.
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .fp_ReviewTypeFillTable()
                    .filterVisible2 = True
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .filterVisible3 = True
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    ' Reviewers are picked from the same Emp list as employees.
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpReviewHistoryRpt"
                    ' Same three panels as the review list; panels 2 and 3 are hidden first and
                    ' shown later in the case, and the later values stand.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review History.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = True
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = True
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpReviewHistory(Detail)Rpt"
                    ' Detail version of the review history with identical filter settings.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review History (Detail).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = True
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = True
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpReviewComparisonByTypeRpt"
                    ' Panel 3 gets a reviewer caption, field and query but stays hidden, so only
                    ' the employee and review type filters show.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review Comparison By Type.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = True
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = False
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpReviewComparisonByTitleRpt"
                    ' Panels 2 and 3 stay hidden. Panel 3 filters on Emp.EmployeeTitle and lists
                    ' EmpTitle values, while its layouts are set to EMPLOYEE.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review Comparison By Title.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = False
                    .filterCaption3 = " All Titles"
                    .filterField3 = "Emp.EmployeeTitle"
                    .comboField3 = "Employee Title"
                    cmdSQL = "SELECT EmpTitle FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpReviewComparisonByDepttRpt"
                    ' Settings match the title comparison case, with the department report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review Comparison By Department.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = False
                    .filterCaption3 = " All Titles"
                    .filterField3 = "Emp.EmployeeTitle"
                    .comboField3 = "Employee Title"
                    cmdSQL = "SELECT EmpTitle FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE


                Case "KEmpReviewComparisonGradeByTypeRpt"
                    ' Panel 2 for review types shows; panel 3 is set up for reviewers but stays
                    ' hidden.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review Comparison Grade By Type.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = True
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = False
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpReviewComparisonGradeByTitleRpt"
                    ' Only panel 1 and date panel 1 show; panels 2 and 3 are filled in but hidden.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review Comparison Grade By Title.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = False
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpReviewComparisonGradeByDepttRpt"
                    ' Same settings as the grade-by-title case, with its own report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Review Comparison Grade By Deptt.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = False
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb2a = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutemb2b = frmRptFilter.INITIALIZELAYOUT.REVIEW
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpIncidents(Detail)Rpt"
                    ' Incident reports filter on EmpIncidents.EmployeeID and
                    ' EmpIncidents.IncidentDate and set blnApprovedVisible True; panels 2 and 3
                    ' get review queries but stay hidden.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Incidents (Detail).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = True
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpIncidents.IncidentDate"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpIncidents.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Review Types"
                    .filterField2 = "EmpReview.ReviewType"
                    ' rsSQL2 is a query here rather than fp_ReviewTypeFillTable; the panel is
                    ' hidden either way.
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpIncidentsByStatusRpt"
                    ' Same filter settings as the incident detail case, with the by-status report
                    ' file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Incident List By Status.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = True
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpIncidents.IncidentDate"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpIncidents.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Incident Types"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpIncidentsByTypeRpt"
                    ' Both date columns point at EmpIncidents.IncidentDate, but only date panel 1
                    ' shows; only panel 1 and its layouts are set.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Incident List By Type.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = True
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpIncidents.IncidentDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpIncidents.IncidentDate"
                    .filterVisible1 = True
                    .filterCaption1 = "All  Employees"
                    .filterField1 = "EmpIncidents.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KJournalEntryTypesListRpt"
                    ' Panel 1 lists JournalEntryTypes names with JOURNAL layouts; both date panels
                    ' are hidden although review date columns are still assigned.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Journal Entry Types List.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = "All Entries"
                    .filterField1 = "JournalEntryTypes.EntryName"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Incident Types"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = " All Reviewers"
                    .filterField3 = "EmpReview.ReviewerID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.JOURNAL
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.JOURNAL

                Case "KEmpJournalRpt"
                    ' Panel 1 lists employees and panel 3 lists journal entry names with JOURNAL
                    ' layouts; panel 2 stays hidden after fp_ReviewTypeFillTable runs.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Journal (Detail).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Entries"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = True
                    .filterCaption3 = "All Entries"
                    .filterField3 = "JournalEntryTypes.EntryName"
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.JOURNAL
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.JOURNAL

                Case "KEmpJournalDetails(WithNotes)Rpt"
                    ' Same settings as the journal detail report, with the report file that
                    ' includes notes.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Journal Details (With Notes).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Entries"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    .fp_ReviewTypeFillTable()
                    .filterVisible3 = True
                    .filterCaption3 = "All Entries"
                    .filterField3 = "JournalEntryTypes.EntryName"
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutcmb3a = frmRptFilter.INITIALIZELAYOUT.JOURNAL
                    .setinitializelayoutemb3b = frmRptFilter.INITIALIZELAYOUT.JOURNAL

                Case "KEmpSalaryHistory(Monthly)ByDepttRpt"
                    ' Salary reports filter date panel 1 on EmpSalaryHistory.EffectiveDate and
                    ' panel 1 on Emp.EmployeeID; panels 2 and 3 are given queries but stay hidden.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Salary By Department (Monthly).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpSalaryHistory.EffectiveDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Entries"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = "All Entries"
                    .filterField3 = "JournalEntryTypes.EntryName"
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpSalaryHistory(Monthly)Rpt"
                    ' Same settings as the monthly department case, with the monthly history
                    ' report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Salary History (Monthly).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpSalaryHistory.EffectiveDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Entries"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = "All Entries"
                    .filterField3 = "JournalEntryTypes.EntryName"
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpSalaryHistory(Yearly)Rpt"
                    ' Same settings again, with the yearly history report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Salary History (Yearly).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpSalaryHistory.EffectiveDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Entries"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = "All Entries"
                    .filterField3 = "JournalEntryTypes.EntryName"
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpSalaryHistory(Yearly)ByDepttRpt"
                    ' Same settings again, with the yearly department report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Salary By Department (Yearly).rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpSalaryHistory.EffectiveDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Entries"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = "All Entries"
                    .filterField3 = "JournalEntryTypes.EntryName"
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "kEmpPayrollRpt"
                    ' Payroll sets only panel 1; the date flags and the bln visibility options
                    ' keep their current values.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Payroll.rpt"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KEmpWithholdingRpt"
                    ' Same limited settings as the payroll case, with the withholding report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Withholding.rpt"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KGraph-EmpReviewComparisonByDepttRpt"
                    ' Graph reports filter date panel 1 on EmpReview.ReviewDate and panel 1 on
                    ' Emp.EmployeeID; the hidden panels still get queries.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Graph Employee Review Comparison By Department.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Entries"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = "All Entries"
                    .filterField3 = "JournalEntryTypes.EntryName"
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KGraph-EmpReviewComparisonByTitleRpt"
                    ' Same settings as the department graph, with the title graph report file.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Graph Employee Review Comparison By Title.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "Emp.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterCaption2 = "All Entries"
                    .filterField2 = "EmpIncident.EmpReview.ReviewType"
                    cmdSQL = "Select ReviewType From EmpReview ORDER BY ReviewType; "
                    .rsSQL2 = cmdSQL
                    .filterVisible3 = False
                    .filterCaption3 = "All Entries"
                    .filterField3 = "JournalEntryTypes.EntryName"
                    cmdSQL = "SELECT EntryName FROM JournalEntryTypes ORDER BY EntryName;"
                    .rsSQL3 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "KGraph-EmpReviewComparisonByTypeRpt"
                    ' Unlike the other two graph cases, panel 1 filters on EmpReview.EmployeeID,
                    ' and panels 2 and 3 are only set hidden, with no query.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Graph Employee Review Comparison By Type.rpt"
                    .blnClientsVisible = False
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = True
                    .dateVisible2 = False
                    .dateCaption1 = "All Dates"
                    .dateField1 = "EmpReview.ReviewDate"
                    .dateCaption2 = "All Dates"
                    .dateField2 = "EmpReview.NextReview"
                    .filterVisible1 = True
                    .filterCaption1 = " All Employees"
                    .filterField1 = "EmpReview.EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

                Case "kEmployeeBenefitUsageRpt"
                    ' This key starts with a lowercase k and is distinct from KEmpBenefitUsageRpt
                    ' above; it sets full filter settings, with panel 1 on EmpBenefits.EmployeeID.
                    Cursor.Current = Cursors.WaitCursor
                    .fs_ReportName = gs_ReportDir & "\Employee Benefit Usage.rpt"
                    .blnClientsVisible = True
                    .blnProjectsVisible = False
                    .blnBillableVisible = False
                    .blnBilledVisible = False
                    .blnApprovedVisible = False
                    .dateVisible1 = False
                    .dateVisible2 = False
                    .filterVisible1 = True
                    .filterCaption1 = "All Employees"
                    .filterField1 = "EmpBenefits.EmployeeID"
                    .comboField1 = "EmployeeID"
                    .filterVisible2 = False
                    .filterVisible3 = False
                    cmdSQL = "SELECT EmployeeID, EmpFName, EmpLname FROM Emp ORDER BY EmployeeID;"
                    .rsSQL1 = cmdSQL
                    .filterVisible2 = False
                    .filterVisible3 = False
                    .setinitializelayoutcmb1a = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE
                    .setinitializelayoutemb1b = frmRptFilter.INITIALIZELAYOUT.EMPLOYEE

            End Select

            ' Show comes first, and fp_formActivate then runs with all of this call's settings in
            ' place; BringToFront raises the form above the other child windows of the main form.
            .Show()
            .fp_formActivate()
            .BringToFront()
        End With
    End Sub

End Module
#End Region
