' Main application window: on Load it sizes and places itself from saved registry values or from
' the primary screen, restores docking and toolbar layout, fills the shared Employee table and
' shows the navigator as a child form. On close it first asks for confirmation, then writes the
' layout back to the registry. Toolbar and explorer-bar clicks are routed by key to helper
' routines that open forms, reports or files. The explorer-bar topics also show frmPrintForms on a
' page picked through setIndex. myReg is created only in Load and used again in FormClosed, so
' Load has to have run before the form closes.
Imports Microsoft.Win32
Imports GARLENIX.mdlBQHRGlobalProcedures
Imports GARLENIX.frmPrintForms
Imports BQToBQHRIntegration
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinExplorerBar

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents SideExpBQHR As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents DockfrmMain As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    ''' <summary>
    ''' Given the shared database connection in Load before the Employee table is filled.
    ''' </summary>
    Friend WithEvents selEmpCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents sbfrmMain As System.Windows.Forms.StatusBar
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents TabMngNavigator As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager
    ''' <summary>
    ''' Fills the Employee table of ds_G_Emp during Load.
    ''' </summary>
    Public WithEvents da_G_Emp As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Backing field for DefInstance, so that at most one live frmMain is handed out at a time.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmMain
    ''' <summary>
    ''' Set to True only while the constructor runs inside the DefInstance getter.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmMain
        Get
            ' A closed form is disposed, so a later read builds a fresh instance instead of
            ' returning the dead one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMain()
                m_InitializingDefInstance = False
            Else
                ' Every read of an existing instance also brings it to the front, so merely
                ' reading this property has a visible effect.
                m_vb6FormDefInstance.BringToFront()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmMain)
            ' Replaces the stored instance without closing or disposing the one it held.
            m_vb6FormDefInstance = value
        End Set
    End Property

    ''' <summary>
    ''' Copied from the OPTnNonMdi preference in fp_ApplyPref; when it is 1, the explorer-bar
    ''' handler shows frmPrintForms as a separate window instead of an MDI child.
    ''' </summary>
    Public nNonMdi As Integer
    Private myReg As clsBQHRRegistry

    ''' <summary>
    ''' Runs only after FormClosing has let the close go ahead; it saves toolbar and docking layout
    ''' that Load reads back next time.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '' save Toolbar Position
        myReg.SaveTBPosition(TB)
        myReg.SetReg()
        myReg.gf_SaveRegSetting("ExplorerBarWidth", SideExpBQHR.Width)
        myReg.gf_SaveRegSetting("ExplorerBarPinned", WindowDockingArea1.Pane.IsVisible)
        myReg.gf_SaveRegSetting("DockfrmMainWidth", WindowDockingArea1.Width)
        ' The reminder is shown only for the two evaluation statuses of the time-lock check; any
        ' other status closes silently.
        If TLStatus = clsTimeLockCheck.appRegStatus.IN_EVALUATION_MODE Or TLStatus = clsTimeLockCheck.appRegStatus.PRE_EVALUATION_MODE Then
            Dim ls As String
            ls = "Reminder:" & vbCrLf
            ls = ls & "You are using an evaluation copy of VelroVio HR 2008. Please" & vbCrLf
            ls = ls & "remember to purchase a valid license key prior" & vbCrLf
            ls = ls & "to the expiration of your evaluation period. To do so:" & vbCrLf & vbCrLf
            ls = ls & "1. Call 800-555-0199 (or 310-555-0142)" & vbCrLf
            ls = ls & "                             OR" & vbCrLf
            ls = ls & "2. Order via web: www.hrvendor.example" & vbCrLf & vbCrLf
            ls = ls & "Thank you for choosing VelroVio HR!" & vbCrLf
            MessageBox.Show(ls, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    ''' <summary>
    ''' Lets the user cancel the exit unless the OPTnSkipWarning preference is 1.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Exit application ?
        If Not frmPrefrences.gp_GlobalprefOptionsTab("OPTnSkipWarning") = 1 Then
            If MessageBox.Show("Do you wish to exit VelroVio HR?", _
                     "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
                     MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                ' Cancelling here keeps the form open, so FormClosed and its registry saves do not
                ' run.
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Reached only when the exit goes ahead.
        mdlCrystal.gf_LoadCrystalLibrary(False, True)
    End Sub

    ''' <summary>
    ''' The order matters: myReg must exist before any registry read, and the connection must be set
    ''' before the fill.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myReg = New clsBQHRRegistry(Me)
        setBackColor()
        SetDefaultValues()
        sbfrmMain.Panels.Item(1).Text = BQHRTimeLock.gs_CoName & " " & BQHRConnectionObject.sBQHRDBPath

        '    ' Main Form
        Try
            ' Hidden while its bounds change, then shown again once they are final.
            Me.Visible = False
            Me.TB.LockToolbars = True
            Dim canSetBiggerWidth As Boolean = False

            ' Warns when the primary screen is narrower than 750 or shorter than 600 pixels, but
            ' carries on loading either way.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right < 750 Or System.Windows.Forms.Screen.PrimaryScreen.Bounds.Bottom < 600 Then
                MessageBox.Show("VelroVio HR needs minimum 800 x 600 resolution to run properly.")
            End If

            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right > 800 And System.Windows.Forms.Screen.PrimaryScreen.Bounds.Bottom > 600 Then
                canSetBiggerWidth = True
            End If

            Dim lnMainHeight As Integer
            Dim lnMainLeft As Integer, lnMainTop As Integer, lnMainWidth As Integer
            Dim ls As String

            ' The computed default layout is used only on a screen larger than 800x600 and only
            ' while both the saved Left and Top are still "0".
            If (canSetBiggerWidth And myReg.gf_GetRegSetting("Left", "0") = "0" And myReg.gf_GetRegSetting("Top", "0") = "0") Then
                ' Example on 1280x1024: height 999 is capped to 884, width 1270 to 1168, left
                ' (1280-1168)/2 = 56, top CInt(70)-12 = 58.
                lnMainHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Bottom - 25
                lnMainWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - 10
                '' set maximum size to 884 x 1168
                If lnMainHeight > 884 Then lnMainHeight = 884
                If lnMainWidth > 1168 Then lnMainWidth = 1168
                ' The division gives a Double and the assignment rounds to even, so on 1024x768
                ' the top is CInt(12.5)-12 = 12-12 = 0.
                lnMainLeft = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - lnMainWidth) / 2
                lnMainTop = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Bottom - lnMainHeight) / 2) - 12
            Else
                ' Otherwise the four bounds variables come from this registry helper, and
                ' SetBounds below uses them as it leaves them.
                myReg.gp_GetSetFormBounds(Me, lnMainLeft, lnMainTop, lnMainHeight, lnMainWidth, 593, 790)
            End If


            ls = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileVersion

            ' "2" matches the numeric value of FormWindowState.Maximized; any other stored state
            ' gives a normal window at the computed bounds.
            If myReg.gf_GetRegSetting("State", "0") <> "2" Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                ' The bounds are placed here; Mono would centre the form again after Load.
                Me.StartPosition = FormStartPosition.Manual
                Me.SetBounds(lnMainLeft, lnMainTop, lnMainWidth, lnMainHeight)
                System.Windows.Forms.Application.DoEvents()
            Else
                Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            End If
            Me.Text = "  VelroVio HR 2008      -      Version: " & ls
            Me.Visible = True
            System.Windows.Forms.Application.DoEvents()

            TB.ShowQuickCustomizeButton = True

        Catch EX As Exception
        End Try
        ' The stored text "True" or "False" is converted to Boolean; with nothing saved the
        ' explorer bar starts pinned.
        If myReg.gf_GetRegSetting("ExplorerBarPinned", "True") Then
            DockfrmMain.PinAll()
        Else
            DockfrmMain.UnpinAll()
        End If
        ' Falls back to the current width when nothing is saved.
        WindowDockingArea1.Width = myReg.gf_GetRegSetting("DockfrmMainWidth", WindowDockingArea1.Width)
        '' open ye olde employee rs
        selEmpCmd.Connection = BQHRConnectionObject.BQHRConnection
        ' Cleared first so a second fill does not add rows on top of earlier ones.
        If ds_G_Emp.Tables.Item("Employee") Is Nothing = False Then
            ds_G_Emp.Tables.Item("Employee").Clear()
        End If

        da_G_Emp.Fill(ds_G_Emp, "Employee")
        myReg.GetTBPosition(TB)
        Try
            fp_ApplyPref()
            ' The navigator is always made an MDI child here, but shown only when OPTnNavigator is
            ' not 1.
            frmNavigator.DefInstance.MdiParent = Me
            If Not (frmPrefrences.gp_GlobalprefOptionsTab("OPTnNavigator") = 1) Then
                frmNavigator.DefInstance.Show()
            End If

        Catch ex As Exception
        End Try

        ' With a company form open, focus goes to its name box with the navigator behind it;
        ' otherwise the navigator is raised.
        If fCompany Is Nothing Then
            frmNavigator.DefInstance.SendToBack()
            frmNavigator.DefInstance.BringToFront()
        Else
            frmNavigator.DefInstance.SendToBack()
            fCompany.Focus()
            fCompany.txtCoName.Focus()
        End If
        gp_GetUpdates(True)
    End Sub

    ''' <summary>
    ''' Reads global preferences: OPTnMdi 0 disables the tabbed MDI manager, OPTnHideSideBar 1 hides
    ''' the dock area, and OPTnNonMdi is kept in nNonMdi.
    ''' </summary>
    Private Sub fp_ApplyPref()

        frmPrefrences.gp_ApplyTheme()
        If frmPrefrences.gp_GlobalprefOptionsTab("OPTnMdi") = 0 Then
            TabMngNavigator.Enabled = False
        End If
        If frmPrefrences.gp_GlobalprefOptionsTab("OPTnHideSideBar") = 1 Then
            frmMain.DefInstance.DockfrmMain.Visible = False
        End If
        nNonMdi = frmPrefrences.gp_GlobalprefOptionsTab("OPTnNonMdi")
    End Sub

    ''' <summary>
    ''' Gives the MDI client area the form's own back colour.
    ''' </summary>
    Private Sub setBackColor()
        Dim c As System.Windows.Forms.Control

        For Each c In Me.Controls
            Try
                ' The cast throws for every control that is not the MdiClient, and the empty Catch
                ' skips those controls.
                Dim mdi As System.Windows.Forms.MdiClient = CType(c, System.Windows.Forms.MdiClient)
                mdi.BackColor = Me.BackColor
            Catch ex As Exception

            End Try
        Next c
    End Sub

    ''' <summary>
    ''' Tools that belong to a known menu are dispatched by that menu's key and return at once; all
    ''' other tools go through the key switch below and then fp_openForms.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        If Not e.Tool.OwningMenu Is Nothing Then
            Select Case CType(e.Tool.OwningMenu, ToolBase).Key
                Case "mnuFile", "kFileNew", "kFileOpen", "kFileNADB", "kFileOADB", "mnuFileOpenSample"
                    fp_FileMenu(e.Tool.Key)
                    Exit Sub

                ' No action here, so this menu's tools fall through to the switch below.
                Case "mnuFileRegister"
                Case "mnuCompanyMain", "mnuEmployeeMain"
                    fp_openForms(e.Tool.Key)
                    Exit Sub

                Case "mnuRptsMain", "MnuEmployeeBenefitsRpt", "MnuEmployeeContactsRpt", "MnuEmployeeIncidentsRpt", "MnuEmployeeJournalRpt", _
                        "MnuEmployeeSalaryRpt", "MnuEmployeeRpt", "MnuEmployeeReviewRpt", "MnuReviewComparisonRpt", "MnuEmpPayrollRpt", "MnuGraphsRpt", "mnuCompanyRpt"
                    fp_openReport(e.Tool.Key)
                    Exit Sub
                Case "kRecruiting", "kHiring", "kPayrollWithholding", "&Compensation", "kEmpBenefits", "kEmpRelations", "kTermination", "kFdgPotEmployees", "kScrngApplicants", "kCplanceInformation", _
                            "kExtndEmptOffer", "kCplinceInformation", "kBftstoOffer", "kActCstEmployee", "kCompLaws", "kUrCompStructure", "kGovtMandates", "kPygUrEmployees", "kCplyngWtCompensation Laws"

                    ' These topics pass the tool's Tag, not its key, to fp_openFile.
                    fp_openFile(e.Tool.SharedProps.Tag)
                    Exit Sub
            End Select
        End If

        ' Only the About case returns early; help and navigator clicks also reach fp_openForms
        ' with their own key.
        Select Case e.Tool.Key

            Case Is = "kAboutVelroVioHR"
                Dim bx As New frmSplash
                bx.CalledAS = frmSplash.Role.About
                bx.ShowDialog()
                Exit Sub
            Case Is = "kContents", Is = "kHelp"
                BQHRHelp("kContents")
            Case Is = "kNavigator"
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                frmNavigator.DefInstance.MdiParent = Me
                frmNavigator.DefInstance.Show()

                Windows.Forms.Cursor.Current = Cursors.Default
        End Select
        fp_openForms(e.Tool.Key)
    End Sub

    ''' <summary>
    ''' fp_openForms gets every item key first; the topic keys below then also show frmPrintForms on
    ''' a given page.
    ''' </summary>
    Private Sub SideExpBQHR_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles SideExpBQHR.ItemClick
        fp_openForms(e.Item.Key)
        Select Case e.Item.Key

            Case Is = "kRecruiting"
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Page indices by key: kRecruiting 0, kHiring 1, kPayroll 2, kEmpRelations 3,
                ' kTermination 4, kCompensation 5, kEmpBenefits 6.
                setIndex = 0


                ' With nNonMdi at 1 the form is shown on its own; otherwise it becomes a child of
                ' this window.
                If Not nNonMdi = 1 Then
                    frmPrintForms.DefInstance.MdiParent = Me
                End If
                frmPrintForms.DefInstance.Show()

                Windows.Forms.Cursor.Current = Cursors.Default
            Case Is = "kHiring"
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                setIndex = 1
                If nNonMdi <> 1 Then
                    frmPrintForms.DefInstance.MdiParent = Me
                End If

                frmPrintForms.DefInstance.Show()

                Windows.Forms.Cursor.Current = Cursors.Default
            Case Is = "kPayroll"
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                setIndex = 2
                If Not nNonMdi = 1 Then
                    frmPrintForms.DefInstance.MdiParent = Me
                End If

                frmPrintForms.DefInstance.Show()

                Windows.Forms.Cursor.Current = Cursors.Default
            Case Is = "kEmpRelations"
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                setIndex = 3

                If Not nNonMdi = 1 Then
                    frmPrintForms.DefInstance.MdiParent = Me
                End If


                frmPrintForms.DefInstance.Show()

                Windows.Forms.Cursor.Current = Cursors.Default
            Case Is = "kCompensation"
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Compensation is page 5, while termination below is page 4, so the index does not
                ' follow the order of the cases.
                setIndex = 5
                If Not nNonMdi = 1 Then
                    frmPrintForms.DefInstance.MdiParent = Me
                End If
                frmPrintForms.DefInstance.Show()
                Windows.Forms.Cursor.Current = Cursors.Default

            Case Is = "kEmpBenefits"
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                setIndex = 6
                If Not nNonMdi = 1 Then
                    frmPrintForms.DefInstance.MdiParent = Me
                End If

                frmPrintForms.DefInstance.Show()


                Windows.Forms.Cursor.Current = Cursors.Default
            Case Is = "kTermination"
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                setIndex = 4
                If Not nNonMdi = 1 Then
                    frmPrintForms.DefInstance.MdiParent = Me
                End If

                frmPrintForms.DefInstance.Show()

                Windows.Forms.Cursor.Current = Cursors.Default
        End Select
    End Sub

End Class
