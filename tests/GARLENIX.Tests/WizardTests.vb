Imports System.Data.OleDb
Imports GARLENIX
Imports VelroVioHRStartupWizard
Imports BQToBQHRIntegration

''' <summary>Part 003: the startup wizard that follows the creation of a company datafile.</summary>
Public Class WizardTests

    ''' <summary>Once a form of this kind (the wizard) is up (modal), runs the user's steps on it from a timer tick.</summary>
    Friend Shared Sub WhenShown(Of T As Form)(ByVal steps As Action(Of T))
        ' A Windows Forms timer ticks through the UI message loop, so it keeps firing while the
        ' modal wizard's own loop runs; each tick waits for a visible form of type T.
        Dim tick As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  Dim w As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                  If w Is Nothing OrElse Not w.Visible Then Return
                                  ' Stopped before the steps run, because steps can open modal
                                  ' dialogs that pump messages and would otherwise be re-entered
                                  ' by later ticks.
                                  tick.Stop()
                                  steps(w)
                              End Sub
        tick.Start()
    End Sub

    ''' <summary>Clicks the toolbar button of the tool with this key.</summary>
    Private Shared Function Tool(ByVal parent As Control, ByVal key As String) As Boolean
        For Each c As Control In parent.Controls
            ' Controls that are not ToolStrips yield an empty collection; items match when their
            ' Tag is a ToolBase whose Key equals the requested key.
            For Each item As ToolStripItem In If(TryCast(c, ToolStrip)?.Items, New ToolStripItemCollection(New ToolStrip, {}))
                If TypeOf item.Tag Is Infragistics.Win.UltraWinToolbars.ToolBase AndAlso CType(item.Tag, Infragistics.Win.UltraWinToolbars.ToolBase).Key = key Then item.PerformClick() : Return True
            Next
            ' The search recurses depth-first into child controls, and the first match is clicked
            ' and ends it.
            If Tool(c, key) Then Return True
        Next
        Return False
    End Function

    <Fact>
    Public Sub WizardSavesTheCompanyAndSettingsThenImportsTheChosenEmployees()
        NewDatafile()
        ' The sister datafile is kept until the wizard returns so the employee import has a
        ' source.
        Using bq As OleDbConnection = IntegrationTests.NewSisterDatafile()
            ' Registered before the call below, because fp_RunStartupWizard does not return until
            ' the wizard closes.
            WhenShown(Sub(w As frmVelroVioHRStartupWizard)
                          ' The steps leave the first panel, fill the company name, pass the
                          ' licence panel with no key, choose to import employees, then finish.
                          Tool(w, "kNext")
                          w.txtCompanyName.Text = "Acme Widgets"
                          Tool(w, "kNext")
                          Tool(w, "kNext")
                          w.optGetEmployesYes.Checked = True
                          Tool(w, "kNext")
                          Tool(w, "kFinish")
                      End Sub)
            Call New clsBQHRCreateNewDB("JET").fp_RunStartupWizard()
        End Using
        Assert.Equal("Acme Widgets", Scalar("SELECT CoName FROM BQHRCompany"))
        ' Settings left untouched keep the wizard's saved defaults, no licence row is written
        ' because no key was typed, and three employees come over from the sister datafile.
        Assert.Equal("True", Scalar("SELECT ParamValue FROM BQHRSettings WHERE ParamName = 'REMINDER_WEEKLY'"))
        Assert.Equal("100", Scalar("SELECT ParamValue FROM BQHRSettings WHERE ParamName = 'MISC_AUTO_RUNS'"))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BQLicense")))
        Assert.Equal(3, CInt(Scalar("SELECT COUNT(*) FROM Emp")))
    End Sub

    <Fact>
    Public Sub ANewDatafileTakesTheImportedEmployeesSickAndVacationHours()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "hr" & Guid.NewGuid().ToString("N") & ".mdb")
        Using bq As OleDbConnection = IntegrationTests.NewSisterDatafile()
            ' The import form's default instance is preset with the March to April 2008 range and
            ' optBoth before the new datafile is created.
            frmGetFromBQ.DefInstance.dtStart.Value = #3/1/2008#
            frmGetFromBQ.DefInstance.dtEnd.Value = #4/30/2008#
            frmGetFromBQ.DefInstance.optBoth.Checked = True
            ' The wizard is closed once both imports are chosen, then the hours' dialog takes its OK.
            Using answers As New DialogAnswers("type:" & path, "optGetEmployesYes", "optGetVacAndSickYes", "wizard", "OK")
                Call New clsBQHRCreateNewDB("JET").CreateBQHRDB()
            End Using
        End Using
        Assert.Equal(path, BQHRConnectionObject.BQHRConnection.DataSource)
        ' Usage within the chosen range: 1.5 vacation days for E100, 2.0 sick days for E200, and
        ' four usage rows in all.
        Assert.Equal(1.5, CDbl(Scalar("SELECT u.TotalDaysOff FROM EmpBenefitUsage u INNER JOIN BenefitList b ON u.BenefitTypeID = b.BenefitTypeID WHERE u.EmployeeID = 'E100' AND b.BenefitType = 'VAC'")))
        Assert.Equal(2.0, CDbl(Scalar("SELECT u.TotalDaysOff FROM EmpBenefitUsage u INNER JOIN BenefitList b ON u.BenefitTypeID = b.BenefitTypeID WHERE u.EmployeeID = 'E200' AND b.BenefitType = 'SICK'")))
        Assert.Equal(4, CInt(Scalar("SELECT COUNT(*) FROM EmpBenefitUsage")))
    End Sub

    <Fact>
    Public Sub ATypedLicenceKeyIsRefusedAndTheUserStaysOnItsPanel()
        NewDatafile()
        ' Both are filled inside the timer callback and asserted only after the modal wizard has
        ' returned.
        Dim shown As New List(Of String), panel As String = ""
        WhenShown(Sub(w As frmVelroVioHRStartupWizard)
                      Tool(w, "kNext")
                      w.txtCompanyName.Text = "Acme Widgets"
                      Tool(w, "kNext")
                      ' This key must be refused; the DialogAnswers scope records only the
                      ' messages raised by this one Next click.
                      w.mtxtLicenceKey.Text = "ABCD1234EFGH5678"
                      Using answers As New DialogAnswers("OK")
                          Tool(w, "kNext")
                          shown.AddRange(answers.Shown)
                      End Using
                      ' The selected tab is read right after the refusal to show the wizard stayed
                      ' on the licence panel.
                      panel = w.utcVelroVioHRStartUpWizard.SelectedTab.Key
                      ' Clearing the key lets the same run go on and finish, so the company is
                      ' still saved and no licence row is written.
                      w.mtxtLicenceKey.Text = ""
                      Tool(w, "kNext")
                      Tool(w, "kNext")
                      Tool(w, "kFinish")
                  End Sub)
        Call New clsBQHRCreateNewDB("JET").fp_RunStartupWizard()
        Assert.Contains(shown, Function(s) s.Contains("Invalid License Key"))
        Assert.Equal("tpLicensingAndRegistration", panel)
        Assert.Equal("Acme Widgets", Scalar("SELECT CoName FROM BQHRCompany"))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BQLicense")))
    End Sub

    <Fact>
    Public Sub ChosenImportsWithoutASisterDatafileAreReported()
        NewDatafile()
        ' Clearing both the environment variable and the global connect string leaves the wizard
        ' no sister datafile to find.
        Environment.SetEnvironmentVariable("BQ90_DATAFILE", Nothing)
        gs_BQConnectString = Nothing
        ' Created inside the callback just before Finish, so only dialogs from Finish onward are
        ' recorded; it is disposed after the wizard returns and its Shown list is checked then.
        Dim answers As DialogAnswers = Nothing
        WhenShown(Sub(w As frmVelroVioHRStartupWizard)
                      Tool(w, "kNext")
                      w.txtCompanyName.Text = "Acme Widgets"
                      Tool(w, "kNext")
                      Tool(w, "kNext")
                      w.optGetVacAndSickYes.Checked = True
                      Tool(w, "kNext")
                      answers = New DialogAnswers("OK")
                      Tool(w, "kFinish")
                  End Sub)
        Call New clsBQHRCreateNewDB("JET").fp_RunStartupWizard()
        answers.Dispose()
        Assert.Contains(answers.Shown, Function(s) s.Contains("No VelroVio Datafile found"))
        ' The company name is saved even though the chosen import could not run.
        Assert.Equal("Acme Widgets", Scalar("SELECT CoName FROM BQHRCompany"))
    End Sub

End Class
