''' <summary>
''' Shows a tabbed activation dialog where a user can extend an evaluation with an activation key,
''' request a key by sending contact details to a web service, or register a purchased copy with
''' license and registration keys. The caller sets the public pass-in fields before showing the
''' form, and Load reads them to choose the message and which choices are enabled. Key checks go
''' through the functions imported from BQTimeLock90.dll, and this code treats a return of 1 from
''' them as rejecting the key. The caller learns the outcome through DialogResult: Yes after an
''' evaluation key is accepted, OK after registration, Ignore for activating later, and Cancel from
''' any cancel control.
''' </summary>
Public Class frmActivation
    Public szBRINOMEXFaxNo As String = "555-010-0100"
    Public szBRINOMEXOutSideTelNo As String = "555-010-0200 "
    Public szBRINOMEXFreeToolTelNo As String = "(800-555-0199)"
    Public szBRINOMEXSalesEmail As String = "sales@vendor.example"
    Public szBRINOMEXSupportEmail As String = "support@vendor.example"

    ''' <summary>
    ''' Days left before activation is required. Zero or less makes Load disable the activate-later
    ''' choice and show the cancel link.
    ''' </summary>
    Public nDaysLeft As Integer '** pass in
    Public szApplicationName As String '** pass in
    Public szAppCode As String '** pass in
    Public szCoName As String '** pass in
    Public szSourceTag As String '** pass in 

    ''' <summary>
    ''' Extra characters passed to every key check and key write. The evaluation check in
    ''' cmdContinue_Click puts EVAL in front of them.
    ''' </summary>
    Public szAppChars As String '** pass in
    ''' <summary>
    ''' When True, Load replaces the message with the expired-evaluation text and disables both
    ''' activation choices, so only buying, registering or cancelling remain.
    ''' </summary>
    Public bRegNeed As Boolean = False

    Private lSize As Integer = 512

    Private vtDataType As String

    Private bDone As Boolean = False

    ''' <summary>
    ''' Help file and topic number used by picHelp_Click. The topic number is passed to ShowHelp as
    ''' a TopicId string.
    ''' </summary>
    Public lpszHelpFilePathName As String
    Public lnHelpMapID As Integer
    ''' <summary>
    ''' OLE DB connection string. It is passed to IsLicnseKeyOk and is also used to rewrite the
    ''' stored company name in cmdRegister_Click.
    ''' </summary>
    Public szConnection As String = ""

    ' Declare intrinsic DLL functions to call into

    ' Registration Key Verification
    Declare Function IsRegKeyOK Lib "BQTimeLock90.dll" Alias _
        "IsRegKeyOK" (ByVal strRegKey As String, ByVal strCoName As String, ByVal strProdCode As String, ByVal strAppendChars As String) As Integer

    ''' <summary>
    ''' Follows the same convention as IsRegKeyOK, with 1 treated as rejection, but it also receives
    ''' the connection string.
    ''' </summary>
    Declare Function IsLicnseKeyOk Lib "BQTimeLock90.dll" Alias _
        "IsLicnseKeyOk" (ByVal strLicKey As String, ByVal strCoName As String, ByVal strProdCode As String, ByVal strAppendChars As String, ByVal strConnection As String) As Integer

    ' Write a Registration Key to Registry
    Declare Function gf_WriteRegKey Lib "BQTimeLock90.dll" Alias _
        "gf_WriteRegKey" (ByVal strRegKey As String, ByVal strAppCode As String, ByVal strAppendChars As String) As Integer

    ' Register Eval based upon a Eval Key
    Declare Function RegisterEval Lib "BQTimeLock90.dll" Alias _
        "RegisterEval" (ByVal strEvalKey As String, ByVal strAppCode As String, ByVal strAppChars As String) As Integer

    ''' <summary>
    ''' Hides the form as it closes, so a caller that still holds the instance sees it as not
    ''' visible.
    ''' </summary>
    Private Sub frmActivation_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Visible = False
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(ControlStyles.UserPaint, True)
        ' Together with UserPaint above, double buffering and painting only in WM_PAINT reduce
        ' flicker when the hover handlers swap background images.
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub


    ''' <summary>
    ''' Builds the banner text from nDaysLeft and bRegNeed. It also copies the passed-in company
    ''' name into all three company-name boxes, so each tab opens with the known name filled in.
    ''' </summary>
    Private Sub frmActivation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim szMsg As String

        If nDaysLeft <= 0 Then
            szMsg = "To continue evaluating "
            ' Drops the edition suffix, so an application name "X Enterprise" is shown as "X".
            szMsg = szMsg & szApplicationName.Replace(" Enterprise", "")
            szMsg = szMsg & ", activation is required. Once activated, "
            szMsg = szMsg & "you can continue your free evaluation "
            szMsg = szMsg & "for additional 30 days. "
            szMsg = szMsg & "For more information, call (555) 010-0200 or visit www.vendor.example."
            lblActivateLater.Enabled = False
            lblActivateLater.BackgroundImage = My.Resources.ActivateLater_Grey
            lnkCancel.Visible = True
        Else
            szMsg = "Your copy of "
            szMsg = szMsg & szApplicationName.Replace(" Enterprise", "")
            szMsg = szMsg & " needs to be activated. You have "
            szMsg = szMsg & nDaysLeft.ToString
            szMsg = szMsg & " days left to activate this product. "
            szMsg = szMsg & "After Activation, you will have 30 additional days to "
            szMsg = szMsg & "evaluate the product. "
            szMsg = szMsg & "For more information click the Help(?) button."
        End If

        lblPreActivation.Text = szMsg
        txtCoName.Text = szCoName
        txtCoNameEval.Text = szCoName
        txtCoNameRegister.Text = szCoName

        ' This runs after the days-left branch, so an expired evaluation overrides both that
        ' branch's message and its button state.
        If bRegNeed = True Then
            lblActivate.Enabled = False
            lblActivateLater.Enabled = False
            lnkCancel.Visible = True
            szMsg = "Your evaluation copy of "
            szMsg += szApplicationName.Replace(" Enterprise", "")
            szMsg += " has expired. If you have not purchased "
            szMsg += szApplicationName.Replace(" Enterprise", "")
            szMsg += " yet, please click on the ""I am Ready to Buy"" link below."
            lblActivate.BackgroundImage = My.Resources.ActivationNow_Grey
            lblActivateLater.BackgroundImage = My.Resources.ActivateLater_Grey
            lblActivate.Enabled = False
            lblActivateLater.Enabled = False
            lnkCancel.Visible = True
            lblPreActivation.Text = szMsg
        End If

    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        UltraTabMain.SelectedTab = UltraTabMain.Tabs("TabActivation")
    End Sub

    ''' <summary>
    ''' Checks the contact fields in a fixed order and stops at the first failure with a single
    ''' message. It then sends the fields to the key web service and moves to the key-entry tab.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        If txtCoName.Text = "" Then
            MessageBox.Show("Company name and all other fields are required", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If txtEmail.Text = "" Then
            MessageBox.Show("Email address and all other fields are required", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The only requirement is an @, so any text containing one passes.
        If txtEmail.Text.Contains("@") = False Then
            MessageBox.Show("Wrong Email Address! Please check it", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Length is counted before trimming. For example, "555 01" has 6 characters and is
        ' rejected.
        If txtPhone.Text.Length < 7 Then
            MessageBox.Show("Incorrect Phone Number! Please check it", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If txtStreet.Text.Trim = "" Then
            MessageBox.Show("Street name and all other fields are required", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If txtCity.Text.Trim = "" Then
            MessageBox.Show("City name and all other fields are required", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If txtState.Text.Trim = "" Then
            MessageBox.Show("State name and all other fields are required", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If txtZip.Text.Trim = "" Then
            MessageBox.Show("Zip code and all other fields are required", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim socket(999) As Byte
        Dim request As System.Net.WebRequest
        Dim response As System.Net.WebResponse

        Dim szData As String

        ' When the caller supplied a company name, it is sent first as dbCompany_name, so the
        ' service receives both the stored name and the typed name. Otherwise only the typed name
        ' is sent.
        If szCoName <> "" Then
            szData = "dbCompany_name=" & EncodeQueryValue(szCoName) & _
                        "&Company_name=" & EncodeQueryValue(txtCoName.Text.Trim) & _
                        "&Email=" & EncodeQueryValue(txtEmail.Text.Trim) & _
                "&ddProductID=" & EncodeQueryValue(szAppCode) & "&" & _
                "Street=" & EncodeQueryValue(txtStreet.Text.Trim) & "&" & _
                "City=" & EncodeQueryValue(txtCity.Text.Trim) & "&" & _
                "State=" & EncodeQueryValue(txtState.Text.Trim) & "&" & _
                "Zip=" & EncodeQueryValue(txtZip.Text.Trim) & _
                "&Phone=" & EncodeQueryValue(txtPhone.Text.Trim) & _
                "&SourceTag=" & EncodeQueryValue(szSourceTag)
        Else
            szData = "Company_name=" & EncodeQueryValue(txtCoName.Text.Trim) & _
                        "&Email=" & EncodeQueryValue(txtEmail.Text.Trim) & _
                "&ddProductID=" & EncodeQueryValue(szAppCode) & "&" & _
                "Street=" & EncodeQueryValue(txtStreet.Text.Trim) & "&" & _
                "City=" & EncodeQueryValue(txtCity.Text.Trim) & "&" & _
                "State=" & EncodeQueryValue(txtState.Text.Trim) & "&" & _
                "Zip=" & EncodeQueryValue(txtZip.Text.Trim) & _
                "&Phone=" & EncodeQueryValue(txtPhone.Text.Trim) & _
                "&SourceTag=" & EncodeQueryValue(szSourceTag)
        End If

        ' Every value is escaped by EncodeQueryValue before it is joined into the URL, so an
        ' ampersand typed in a field cannot split a parameter.
        request = System.Net.WebRequest.Create("http://www.vendor.example/userservice/SendLicKey2008.asp?" & szData)
        request.Method = "GET"
        ' The timeout is 10,000 ms. If GetResponse throws, the method exits before the tab switch
        ' below, and the user stays on the contact tab.
        request.Timeout = 10000
        response = request.GetResponse
        Beep()

        UltraTabMain.SelectedTab = UltraTabMain.Tabs("TabEnterKey")
        ' Fills the key-entry boxes with the stored company name when there is one, because the
        ' key checks test against that name first.
        If szCoName <> "" Then
            txtCoNameRegister.Text = szCoName
            txtCoNameEval.Text = szCoName
        Else
            txtCoNameRegister.Text = txtCoName.Text.Trim
            txtCoNameEval.Text = txtCoName.Text.Trim
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        UltraTabMain.SelectedTab = UltraTabMain.Tabs("TabEnterKey")
    End Sub

    Private Sub cmdBack1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack1.Click
        UltraTabMain.SelectedTab = UltraTabMain.Tabs("TabSendEmail")
    End Sub

    ''' <summary>
    ''' Every cancel control closes the dialog with DialogResult.Cancel, the same result lnkCancel
    ''' gives.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
    End Sub

    Private Sub cmdCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdCancelReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelReg.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdBackReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackReg.Click
        UltraTabMain.SelectedTab = UltraTabMain.Tabs("TabActivation")
    End Sub

    ''' <summary>
    ''' Validates the optional license key and the required registration key. If a key matches only
    ''' the newly typed company name, it offers to rewrite the name in the data file, then writes
    ''' the registration key and closes with OK.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click

        If txtCoNameRegister.Text.Trim = "" Then
            MessageBox.Show("Company name is required field", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If txtRegistrationKey.Text.Trim = "" Then
            MessageBox.Show("Please provide registration key", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' VERIFY REGISTRATION KEY
        Dim lRet As Integer

        Dim bTrialReg As Boolean
        Dim szKey As String
        Dim szMsg As String
        szKey = txtLicKey.Text.Trim
        bTrialReg = False
        ' The license key is optional. When given, it is checked against the stored company name
        ' and, if rejected, against the typed name.
        If txtLicKey.Text.Trim <> "" Then
            lRet = IsLicnseKeyOk(szKey, szCoName, szAppCode, szAppChars, szConnection)
            If lRet = 1 Then
                lRet = IsLicnseKeyOk(szKey, txtCoNameRegister.Text.Trim, szAppCode, szAppChars, szConnection)
                If lRet = 1 Then
                    MessageBox.Show("License key is invalid", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' The key was accepted only under the typed name, which means the stored name
                    ' differs. This flag triggers the rename prompt below.
                    bTrialReg = True
                End If

            End If
        End If

        ' From here szKey holds the registration key, and that is the value later passed to
        ' gf_WriteRegKey.
        szKey = txtRegistrationKey.Text.Trim
        ' Uses the same two-step check as the license key. If stored name A is rejected and typed
        ' name B is accepted, the flag is set. If both are rejected, the method stops here.
        lRet = IsRegKeyOK(szKey, szCoName, szAppCode, szAppChars)
        If lRet = 1 Then
            lRet = IsRegKeyOK(szKey, txtCoNameRegister.Text.Trim, szAppCode, szAppChars)
            If lRet = 1 Then
                MessageBox.Show("Registration key is invalid", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                bTrialReg = True
            End If
        End If

        If bTrialReg = True Then
            szMsg = "The company name in the data file does not match the " & vbCrLf
            szMsg += "company name you provided." & vbCrLf & vbCrLf
            szMsg += "Company Name in Data File:" & vbCrLf
            szMsg += "     " + szCoName & vbCrLf & vbCrLf
            szMsg += "Company Name Provided:" & vbCrLf
            szMsg += "     " & txtCoNameRegister.Text.Trim & vbCrLf & vbCrLf
            szMsg += "Would you like to update the company name in the data file?"
            If MessageBox.Show(szMsg, "VelroVio", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim szSQL As String
                ' The statement has no WHERE clause, so it sets CoName on every row of the Company
                ' table. The single ? is filled by position from the parameter added below.
                szSQL = "UPDATE Company SET CoName = ?;"
                Dim cnMain As New System.Data.OleDb.OleDbConnection
                Dim cmdMain As System.Data.OleDb.OleDbCommand
                ' Any failure while opening or updating the data file is discarded, and
                ' registration continues.
                Try
                    With cnMain
                        .ConnectionString = szConnection
                        .Open()
                    End With
                    cmdMain = New System.Data.OleDb.OleDbCommand
                    With cmdMain
                        .CommandText = szSQL
                        .Parameters.AddWithValue("?", txtCoNameRegister.Text.Trim)
                        .Connection = cnMain
                        .ExecuteNonQuery()
                    End With
                    cmdMain.Connection = Nothing
                    cnMain.Close()
                Catch ex As Exception
                End Try

            End If
        End If

        ' Runs whether or not the user agreed to the rename. Its return value is not examined
        ' before the dialog closes with OK.
        lRet = gf_WriteRegKey(szKey, szAppCode, szAppChars)

        Me.DialogResult = Windows.Forms.DialogResult.OK 'ok
        Me.Close()

    End Sub

    ''' <summary>
    ''' Accepts an activation key that grants a further evaluation period and closes with
    ''' DialogResult.Yes.
    ''' </summary>
    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click

        If txtKey.Text.Trim = "" Then
            MessageBox.Show("Please provide activation key", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' VERIFY AUTHENTICATION KEY
        Dim lRet As Integer
        ' The check uses EVAL in front of szAppChars, but RegisterEval below receives szAppChars
        ' unchanged.
        lRet = IsRegKeyOK(txtKey.Text.Trim, szCoName, szAppCode, "EVAL" & szAppChars)
        If lRet = 1 Then
            MessageBox.Show("Activation key is invalid", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' REGISTER EVAL
        lRet = RegisterEval(txtKey.Text.Trim, szAppCode, szAppChars)

        ' The result of RegisterEval is not examined. Any key that passed the check above closes
        ' the dialog with Yes.
        Me.DialogResult = Windows.Forms.DialogResult.Yes 'ok
        Me.Close()
    End Sub

    Private Sub lblActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblActivate.Click
        UltraTabMain.SelectedTab = UltraTabMain.Tabs("TabSendEmail")
    End Sub

    ''' <summary>
    ''' Ignore tells the caller the user postponed activation. Load disables this label when no days
    ''' remain or registration is needed.
    ''' </summary>
    Private Sub lblActivateLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblActivateLater.Click
        Me.DialogResult = Windows.Forms.DialogResult.Ignore 'ok
        Me.Close()
    End Sub

    Private Sub lblRegisterNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRegisterNow.Click
        UltraTabMain.SelectedTab = UltraTabMain.Tabs("TabRegister")
    End Sub

    Private Sub lblBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyNow.Click
        Dim socket As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo("http://www.vendor.example/ReadyToBuy.asp")
        System.Diagnostics.Process.Start(socket)
    End Sub

    ''' <summary>
    ''' Late binding on sender chooses the glow image by the control's Name. A control whose name is
    ''' not one of the four cases only gets the hand cursor.
    ''' </summary>
    Private Sub lblActivateLater_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblActivateLater.MouseEnter, lblBuyNow.MouseEnter, lblActivate.MouseEnter, lblRegisterNow.MouseEnter
        sender.Cursor = Cursors.Hand
        Select Case sender.name
            Case "lblActivate"
                sender.BackgroundImage = My.Resources.ActivateNow2Glow
            Case "lblActivateLater"
                sender.BackgroundImage = My.Resources.ActivateLater2Glow
            Case "lblBuyNow"
                sender.BackgroundImage = My.Resources.Readytobuy2Glow
            Case "lblRegisterNow"
                sender.BackgroundImage = My.Resources.AlreadyPurchased2Glow
        End Select
    End Sub


    ''' <summary>
    ''' Restores the normal images. Disabled labels raise no mouse events, so the grey images that
    ''' Load sets stay in place.
    ''' </summary>
    Private Sub lblActivateLater_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblActivateLater.MouseLeave, lblBuyNow.MouseLeave, lblActivate.MouseLeave, lblRegisterNow.MouseLeave
        sender.Cursor = Cursors.Default
        Select Case sender.name
            Case "lblActivate"
                sender.BackgroundImage = My.Resources.ActivateNow2
            Case "lblActivateLater"
                sender.BackgroundImage = My.Resources.ActivateLater2
            Case "lblBuyNow"
                sender.BackgroundImage = My.Resources.Readytobuy2
            Case "lblRegisterNow"
                sender.BackgroundImage = My.Resources.AlreadyPurchased2
        End Select
    End Sub

    ''' <summary>
    ''' Every input box turns ivory while it has focus. The Leave handler below must list the same
    ''' boxes, or a box keeps its highlight after focus moves on.
    ''' </summary>
    Private Sub txtCoName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoName.Enter, txtZip.Enter, txtStreet.Enter, txtState.Enter, txtPhone.Enter, txtLicKey.Enter, txtKey.Enter, txtEmail.Enter, txtCoNameRegister.Enter, txtCoNameEval.Enter, txtCity.Enter, txtRegistrationKey.Enter
        sender.BackColor = Color.Ivory
    End Sub

    Private Sub txtCoName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZip.Leave, txtStreet.Leave, txtState.Leave, txtPhone.Leave, txtLicKey.Leave, txtKey.Leave, txtEmail.Leave, txtCoNameRegister.Leave, txtCoNameEval.Leave, txtCoName.Leave, txtCity.Leave, txtRegistrationKey.Leave
        sender.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Opens the sign-up page in the default browser. Unlike the link handlers, it has no Try block
    ''' around Process.Start.
    ''' </summary>
    Private Sub pnlSignUpButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSignupButton.Click
        Dim socket As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo("http://www.vendor.example/walkthru.aspx")
        System.Diagnostics.Process.Start(socket)
    End Sub


    Private Sub pnlSignUpButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSignupButton.MouseEnter
        sender.BackgroundImage = My.Resources.SignupGlow
    End Sub

    Private Sub pnlSignUpButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSignupButton.MouseLeave
        sender.BackgroundImage = My.Resources.signupbuttonwithtext
    End Sub


    ''' <summary>
    ''' All four help icons open the same topic. Any exception from ShowHelp is discarded, so a bad
    ''' path or topic makes the click do nothing.
    ''' </summary>
    Private Sub picHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.Click, picHelp2.Click, picHelp3.Click, picHelp4.Click
        Try
            System.Windows.Forms.Help.ShowHelp(Me.ActiveControl, Me.lpszHelpFilePathName, System.Windows.Forms.HelpNavigator.TopicId, Me.lnHelpMapID.ToString())
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the label hover handlers, this changes the form's cursor rather than the icon's own
    ''' cursor.
    ''' </summary>
    Private Sub picHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.MouseEnter, picHelp2.MouseEnter, picHelp3.MouseEnter, picHelp4.MouseEnter
        sender.BackgroundImage = My.Resources.HelpGlow
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub picHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.MouseLeave, picHelp2.MouseLeave, picHelp3.MouseLeave, picHelp4.MouseLeave
        sender.BackgroundImage = My.Resources.Help
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lnkCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancel.LinkClicked
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the evaluation-key request page in the default browser, with the stored company name
    ''' and source tag escaped. Failures to launch are ignored.
    ''' </summary>
    Private Sub lnkWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWeb.LinkClicked
        Try
            Dim socket As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo("http://www.vendor.example/userservice/GetEvalKey2008.asp?dbCompany_name=" & EncodeQueryValue(szCoName) & "&SourceTag=" & EncodeQueryValue(szSourceTag))
            System.Diagnostics.Process.Start(socket)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string, and any other value is percent-escaped. For example,
    ''' "A&amp;B Co" becomes "A%26B%20Co".
    ''' </summary>
    Private Function EncodeQueryValue(ByVal szValue As String) As String
        If szValue Is Nothing Then Return ""
        Return System.Uri.EscapeDataString(szValue)
    End Function

    ''' <summary>
    ''' Doubles every single quote, as quoted SQL literals require, so "it's" becomes "it''s". The
    ''' result starts as Nothing, so an empty input returns Nothing. The Short counter overflows on
    ''' input longer than 32,767 characters.
    ''' </summary>
    Private Function gf_CleanString(ByVal sInput As String) As String

        Dim i As Short
        Dim szOutput As String

        For i = 1 To Len(sInput)
            If Mid(sInput, i, 1) = "'" Then
                szOutput = szOutput & "''"
            Else
                szOutput = szOutput & Mid(sInput, i, 1)
            End If
        Next
        gf_CleanString = szOutput

    End Function

    ''' <summary>
    ''' Opens the privacy page in the default browser. Failures to launch are ignored, as in
    ''' lnkWeb_LinkClicked.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim socket As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo("http://www.vendor.example/PrivacyPolicy.htm")
            System.Diagnostics.Process.Start(socket)
        Catch ex As Exception

        End Try
    End Sub
End Class
