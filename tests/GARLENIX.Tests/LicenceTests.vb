Imports GARLENIX
Imports BQTimeLock90Net

''' <summary>The licence check at start, the activation dialog and the key entries: every key is refused.</summary>
Public Class LicenceTests
    Implements IDisposable
    ''' <summary>
    ''' Captured when the test instance is created and put back in Dispose, since CompanyDatafile
    ''' points HOME elsewhere.
    ''' </summary>
    Private ReadOnly home As String = Environment.GetEnvironmentVariable("HOME")

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("HOME", home)
    End Sub

    ''' <summary>A company datafile, with the licence engine's first check on the given day.</summary>
    Private Function CompanyDatafile(ByVal firstCheck As Date) As clsTimeLockCheck
        NewDatafile()
        gf_ExecuteQuery("INSERT INTO BQHRCompany (CoName) VALUES ('Acme Widgets')", BQHRConnectionObject.BQHRConnection)
        Dim engineHome As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(engineHome)
        ' The engine's state file under the new HOME holds the first-check day as yyyy-MM-dd,
        ' ending with LF.
        IO.File.WriteAllText(IO.Path.Combine(engineHome, ".BQTimeLock90"), firstCheck.ToString("yyyy-MM-dd") & vbLf)
        Environment.SetEnvironmentVariable("HOME", engineHome)
        Return New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
    End Function

    <Fact>
    Public Sub EvaluationCopyGoesOnWhenActivatedLater()
        ' Three days into evaluation. Choosing to activate later keeps it running, with 5 users
        ' allowed.
        Dim lock As clsTimeLockCheck = CompanyDatafile(Today.AddDays(-3))
        Using answers As New DialogAnswers("lblActivateLater")
            Assert.Equal(clsTimeLockCheck.appRegStatus.PRE_EVALUATION_MODE, lock.gf_LicKeyCheckRA())
        End Using
        Assert.Equal(5, lock.gi_TotNumOfUsers)
    End Sub

    <Fact>
    Public Sub ExpiredCopyOnlyCancels()
        ' 31 days after the first check the copy is EXPIRED, and cancel is the only choice
        ' answered.
        Dim lock As clsTimeLockCheck = CompanyDatafile(Today.AddDays(-31))
        Using answers As New DialogAnswers("lnkCancel")
            Assert.Equal(clsTimeLockCheck.appRegStatus.EXPIRED, lock.gf_LicKeyCheckRA())
        End Using
    End Sub

    <Fact>
    Public Sub ActivationDialogRefusesEveryKey()
        Dim dlg As New frmActivation With {.nDaysLeft = 20, .szCoName = "Acme Widgets", .szAppCode = "BQHR08E", .szAppChars = "2008V200", .szApplicationName = "VelroVio HR"}
        dlg.Show()
        ClickControl(dlg.lblActivate)
        Assert.Equal("TabSendEmail", dlg.UltraTabMain.SelectedTab.Key)
        Using answers As New DialogAnswers()
            ' With the fields empty, Next shows the required-fields message and stays on the tab.
            ClickControl(dlg.cmdNext)
            Assert.Contains("Email address and all other fields are required", answers.Shown(0))
        End Using
        For Each box As TextBox In {dlg.txtStreet, dlg.txtCity, dlg.txtState, dlg.txtZip}
            box.Text = "x"
        Next
        dlg.txtEmail.Text = "a@b.example"
        dlg.txtPhone.Text = "5550100123"
        ' The vendor's server can't be reached: the request fails and the dialog stays.
        Assert.Throws(Of Net.WebException)(Sub() ClickControl(dlg.cmdNext))
        Assert.Equal("TabSendEmail", dlg.UltraTabMain.SelectedTab.Key)

        Using answers As New DialogAnswers()
            ClickControl(dlg.LinkLabel2)
            dlg.txtKey.Text = "ABCD-EFGH-IJKL-MNOP"
            ' Each attempt below leaves one message, in this order: Continue refuses the
            ' activation key, the first Register refuses the licence key, and the Register with
            ' the licence key cleared refuses the registration key.
            ClickControl(dlg.cmdContinue)
            ClickControl(dlg.cmdBack1)
            ClickControl(dlg.cmdBack)
            ClickControl(dlg.lblRegisterNow)
            dlg.txtLicKey.Text = "ABCD-EFGH-IJKL-MNOP"
            dlg.txtRegistrationKey.Text = "ABCD-EFGH-IJKL-MNOP"
            ClickControl(dlg.cmdRegister)
            dlg.txtLicKey.Text = ""
            ClickControl(dlg.cmdRegister)
            Assert.Equal({"Message: Activation key is invalid", "Message: License key is invalid", "Message: Registration key is invalid"}, answers.Shown.ToArray())
        End Using
        ' No key was accepted, so the dialog is still open.
        Assert.True(dlg.Visible)
        dlg.Close()
    End Sub

    <Fact>
    Public Sub RegisterMenuChecksAndRefusesTheKey()
        ' The menu handler uses the global lock, so it is replaced with one on this datafile.
        BQHRTimeLock = CompanyDatafile(Today)
        Using answers As New DialogAnswers()
            ClickTool(frmMain.DefInstance, "kFileRegister", "mnuFile")
            Assert.Equal("VelroVio HR: Please enter License key before registration key", answers.Shown(0))
        End Using
        gf_ExecuteQuery("INSERT INTO BQLicense (ProductCode, LicKey) VALUES ('BQHR08E', 'LLLL-LLLL-LLLL-LLLL')", BQHRConnectionObject.BQHRConnection)
        ' Rebuilt so the new licence key is read.
        BQHRTimeLock = New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        ' The two "text:" answers fill the key prompts and the OKs close the messages. The second
        ' and fourth entries of Shown hold the refusal of the short key and the failed
        ' registration.
        Using answers As New DialogAnswers("text:ABCD-EFGH", "OK", "text:ABCD-EFGH-IJKL-MNOP", "OK")
            ClickTool(frmMain.DefInstance, "kFileRegister", "mnuFile")
            ClickTool(frmMain.DefInstance, "kFileRegister", "mnuFile")
            Assert.Equal("VelroVio HR: Invalid Registration Key.", answers.Shown(1))
            Assert.StartsWith("VelroVio HR: VelroVio HR was unable to register.", answers.Shown(3))
        End Using
    End Sub

End Class
