' A tabbed setup wizard form takes the user through welcome, company name, license and
' registration keys and import choices, and on Finish saves the company name, license key and
' reminder settings through OleDb. Both constructors store the connection string, provider and
' product code, open the connection held in oleConnection (which every query method shares), then
' preload the company name and license key. Toolbar clicks go through utmMainToolBar_ToolClick to
' the Next/Previous/Finish handlers, each of which switches on the selected tab's key. Callers
' read GetEmployee and GetSickAndVackHour after the form closes. Each database method swallows its
' own exceptions.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data.OleDb

Public Class frmVelroVioHRStartupWizard
#Region "Module Level Variables/Class instance variables"
   ''' <summary>
   ''' Every query method uses this connection; fp_OpenDatabaseConnection replaces it with a new one
   ''' when the connection string is not empty.
   ''' </summary>
   Dim oleConnection As New System.Data.OleDb.OleDbConnection
   ''' <summary>
   ''' When this is empty, fp_OpenDatabaseConnection shows a message and opens nothing.
   ''' </summary>
   Dim strDBConnectionString As String = ""
   ''' <summary>
   ''' Trimmed and upper-cased, "JET" or "SQL" chooses the upper-case function in the company
   ''' duplicate query; any other value leaves that command without text.
   ''' </summary>
   Dim strDBProvider As String = ""
   ''' <summary>
   ''' Filters the BQLicense lookup, is passed to both key validations and is returned by
   ''' gs_ProdCode.
   ''' </summary>
   Dim strVelroVioHRProductCode As String = ""
   ''' <summary>
   ''' The same instance validates the keys and supplies the paid-user count that
   ''' fp_SaveCompanyInformation writes with the license key.
   ''' </summary>
   Dim objLicense As New clsLicense
#End Region

#Region "frmVelroVioHRStartupWizard() - Constructor"
   ''' <summary>
   ''' Class constructor
   ''' </summary>
   ''' <param name="strConnection">Connection String</param>
   ''' <param name="strProvider">Database Provider</param>
   ''' <remarks></remarks>
   Sub New(ByVal strConnection As String, ByVal strProvider As String, ByVal strProductCode As String)
      ' This call is required by the Windows Form Designer.
      InitializeComponent()
      ' These fields must be set before fp_OpenDatabaseConnection, which reads the connection
      ' string, and fp_FillData, which filters by product code.
      strDBConnectionString = strConnection
      strDBProvider = strProvider
      strVelroVioHRProductCode = strProductCode
      ' Passing False to fp_FillData loads the company name as well as the license key.
      fp_OpenDatabaseConnection()
      fp_FillData(False)
   End Sub

   ''' <summary>
   ''' Class constructor
   ''' </summary>
   ''' <param name="Connection">Ole Db Connection object</param>
   ''' <param name="strProvider">Database provider</param>
   ''' <remarks></remarks>
   Sub New(ByVal Connection As OleDb.OleDbConnection, ByVal strProvider As String, ByVal strProductCode As String)
      ' This call is required by the Windows Form Designer.
      InitializeComponent()
      ' The caller's connection is kept only if its connection string is empty; otherwise
      ' fp_OpenDatabaseConnection builds and opens a new connection from that string, and the form
      ' queries through that one.
      oleConnection = Connection
      strDBConnectionString = Connection.ConnectionString
      strDBProvider = strProvider
      strVelroVioHRProductCode = strProductCode
      fp_OpenDatabaseConnection()
      fp_FillData(False)
   End Sub
#End Region

#Region "GetEmployee - Property"
   ''' <summary>
   ''' Get Employee or Not
   ''' </summary>
   ''' <value>Boolean</value>
   ''' <returns>Boolean</returns>
   ''' <remarks></remarks>
   Public ReadOnly Property GetEmployee() As Boolean
      Get
         ' Only the Yes option gives True; Cancel checks No before closing, so a cancelled wizard
         ' reports False here.
         If optGetEmployesYes.Checked Then
            Return True
         Else
            Return False
         End If
      End Get
   End Property
#End Region

#Region "GetSickAndVackHour - Property"
   ''' <summary>
   ''' Get Sick And Vackation Hours or Not
   ''' </summary>
   ''' <value>Boolean</value>
   ''' <returns>Boolean</returns>
   ''' <remarks></remarks>
   Public ReadOnly Property GetSickAndVackHour() As Boolean
      Get
         ' As with GetEmployee, Cancel forces the No option, so this reads False after a cancel.
         If optGetVacAndSickYes.Checked Then
            Return True
         Else
            Return False
         End If
      End Get
   End Property
#End Region

#Region " Form Event - Navigation "

   ''' <summary>
   ''' Sets navigation button that is clicked
   ''' </summary>
   ''' <param name="sender">Tool Click Event</param>
   ''' <param name="e">ToolClickEventArgs</param>
   ''' <remarks></remarks>
   Private Sub utmMainToolBar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles utmMainToolBar.ToolClick
      ' Dispatches on the toolbar tool's Key string; keys not listed here are ignored.
      Select Case e.Tool.Key
         Case "kHelp"
            btnHelp_Click()

         Case "kCancel"
            btnCancel_Click()

         Case "kNext"
            btnNext_Click()

         Case "kPrevious"
            btnPrevious_Click()

         Case "kFinish"
            btnFinish_Click()
      End Select
   End Sub

   ''' <summary>
   ''' Help
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub btnHelp_Click()
      Dim strHelpFile As String
      Try
         ' The help file is expected in the executable's folder; any exception from showing it is
         ' reported only as a message box.
         strHelpFile = Application.StartupPath & "\BQHR.chm"
         Call Help.ShowHelp(Me, strHelpFile, HelpNavigator.TopicId, CStr(102))
      Catch objException As Exception
         MessageBox.Show(objException.Message)
      End Try
   End Sub

   ''' <summary>
   ''' cancel and quit
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub btnCancel_Click()
      ' Button2 makes No the default answer. On Yes, both No options are checked before closing so
      ' the two public properties read False.
      If MessageBox.Show("Are you sure you want to Exit ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
         Me.optGetEmployesNo.Checked = True
         Me.optGetVacAndSickNo.Checked = True
         Me.Close()
      End If
   End Sub


   ''' <summary>
   ''' Move forward one panel, 
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub btnNext_Click()
      ' Next goes from tpLicensingAndRegistration straight to tpImportVelroVioData.
      ' tpDatabaseMaintenance and tpAutomaticBackup are hidden and have no steps of their own.
      Select Case utcVelroVioHRStartUpWizard.SelectedTab.Key
         ' Each case moves forward from the current tab. The label of the step being left gets
         ' regular 8.25pt and the label of the step reached gets bold 8.5pt, which
         ' btnPrevious_Click reverses case by case.
         Case "tpWelcome"
            ' Show the company name panel

            'Set the selected tab
            Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpCompanyName")

            'Enable the Previous button
            utmMainToolBar.Tools("kPrevious").SharedProps.Enabled = True

            'Set progress image
            B.Visible = True

            'Set progress label
            lblWelcome.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            lblCompanyName.Font = New Font("Arial", 8.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

            ' Set focus to company name text box
            Me.txtCompanyName.Focus()

         Case "tpCompanyName"
            ' A name made only of spaces counts as empty; the tab does not change and focus
            ' returns to the text box.
            If Me.txtCompanyName.Text.Trim() = "" Then
               MessageBox.Show("Company name is a required field", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)
               Me.txtCompanyName.Focus()
            Else
               ' Show the license panel
               Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpLicensingAndRegistration")

               'Set progress image
               C.Visible = True

               'Set progress label
               lblCompanyName.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
               lblLicensingandRegistration.Font = New Font("Arial", 8.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

               ' True skips the company query, so the name just typed is kept; the license box is
               ' overwritten with the stored key when a row exists for the product code.
               fp_FillData(True)
            End If

         Case "tpLicensingAndRegistration"

            ' The license key is checked before the registration key, and either failure keeps the
            ' license tab selected. A blank key passes its check, so both keys may be left empty.
            If Not fp_CheckLicense() Then
               ' Tab control events are turned off while the tab is reselected, so the reselection
               ' raises no tab events, then turned back on.
               Me.utcVelroVioHRStartUpWizard.EventManager.AllEventsEnabled = False
               Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpLicensingAndRegistration")
               Me.utcVelroVioHRStartUpWizard.EventManager.AllEventsEnabled = True

            ElseIf Not fp_CheckRegistration() Then
               Me.utcVelroVioHRStartUpWizard.EventManager.AllEventsEnabled = False
               Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpLicensingAndRegistration")
               Me.utcVelroVioHRStartUpWizard.EventManager.AllEventsEnabled = True
            Else
               Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpImportVelroVioData")

               'Set progress image
               F.Visible = True

               'Set progress label
               lblLicensingandRegistration.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
               lblImportDataFromVelroVio.Font = New Font("Arial", 8.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

            End If
         ' Next never selects these tabs, so these empty cases only apply if a tab is chosen some
         ' other way.
         Case "tpDatabaseMaintenance"

         Case "tpAutomaticBackup"

         ' This is the last forward step, so Next is disabled and Finish enabled; Previous from
         ' tpFinish swaps them back.
         Case "tpImportVelroVioData"

            'Set the selected tab
            Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpFinish")

            ' Disable Next Button, enable Finish button
            utmMainToolBar.Tools("kNext").SharedProps.Enabled = False
            utmMainToolBar.Tools("kFinish").SharedProps.Enabled = True

            'Set progress image
            G.Visible = True

            'Set progress label
            lblImportDataFromVelroVio.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            lblFinish.Font = New Font("Arial", 8.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
         Case Else

      End Select
   End Sub

   ''' <summary>
   ''' Move back one panel
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub btnPrevious_Click()
      ' Each case reverses the matching Next step: it bolds the earlier step's label, undoes the
      ' visibility Next set and selects the earlier tab.
      Select Case utcVelroVioHRStartUpWizard.SelectedTab.Key
         Case "tpCompanyName"
            lblWelcome.Font = New Font("Arial", 8.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            lblCompanyName.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            'Hide progress image
            B.Visible = False

            ' Disable the Back button
            utmMainToolBar.Tools("kPrevious").SharedProps.Enabled = False

            ' Show the welcome panel
            Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpWelcome")

         ' Going back from the license tab does not check the keys again.
         Case "tpLicensingAndRegistration"
            'Set progress label
            lblCompanyName.Font = New Font("Arial", 8.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            lblLicensingandRegistration.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            'Hide progress image
            C.Visible = False

            'Show the company name panel
            Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpCompanyName")
         Case "tpDatabaseMaintenance"

         Case "tpAutomaticBackup"

         ' Going back skips the hidden tabs and returns straight to the license tab.
         Case "tpImportVelroVioData"
            'Set progress label
            lblLicensingandRegistration.Font = New Font("Arial", 8.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            lblImportDataFromVelroVio.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            'Hide progress image
            F.Visible = False

            Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpLicensingAndRegistration")
         ' Leaving the finish tab re-enables Next and disables Finish.
         Case "tpFinish"
            'Set progress label
            lblImportDataFromVelroVio.Font = New Font("Arial", 8.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            lblFinish.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            'Hide progress image
            G.Visible = False

            ' Disable Finish button, enable Next button
            utmMainToolBar.Tools("kFinish").SharedProps.Enabled = False
            utmMainToolBar.Tools("kNext").SharedProps.Enabled = True

            Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpImportVelroVioData")


         Case Else

      End Select
   End Sub

   ''' <summary>
   ''' Finish the wizard
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub btnFinish_Click()
      ' The company and license are saved before the settings. Both methods swallow their errors,
      ' so the form closes even when a save fails, and no key check runs at this point.
      fp_SaveCompanyInformation()
      fp_SaveData()
      Me.Close()
   End Sub

#End Region

#Region " Form Event -"

   ''' <summary>
   ''' Leaving the license box validates the key at once; on failure the license tab is reselected
   ''' with tab events suppressed, and every invalid exit shows the message again.
   ''' </summary>
   Private Sub mtxtLicenceKey_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtxtLicenceKey.Leave
      If Not fp_CheckLicense() Then
         Me.utcVelroVioHRStartUpWizard.EventManager.AllEventsEnabled = False
         Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpLicensingAndRegistration")
         Me.utcVelroVioHRStartUpWizard.EventManager.AllEventsEnabled = True
      End If
   End Sub

   ''' <summary>
   ''' Same pattern as the license box, for the registration key.
   ''' </summary>
   Private Sub mtxtRegistrationKey_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtxtRegistrationKey.Leave
      If Not fp_CheckRegistration() Then
         Me.utcVelroVioHRStartUpWizard.EventManager.AllEventsEnabled = False
         Me.utcVelroVioHRStartUpWizard.SelectedTab = Me.utcVelroVioHRStartUpWizard.Tabs("tpLicensingAndRegistration")
         Me.utcVelroVioHRStartUpWizard.EventManager.AllEventsEnabled = True
      End If
   End Sub
#End Region

#Region " Properties"

   ''' <summary>
   ''' Get Product Code
   ''' </summary>
   ''' <value>String</value>
   ''' <returns>String</returns>
   ''' <remarks></remarks>
   Public ReadOnly Property gs_ProdCode() As String
      Get
         Return strVelroVioHRProductCode
      End Get
   End Property
#End Region

#Region " Form Functions"

   ''' <summary>
   ''' Check license
   ''' </summary>
   ''' <returns>Boolean</returns>
   ''' <remarks>Return false if error are encountered</remarks>
   Private Function fp_CheckLicense() As Boolean
      ' Any exception ends in the empty Catch, so the function returns False, the Boolean default,
      ' without showing a message.
      Try
         ' With prompts and literals excluded, a masked box holding only its prompt characters and
         ' separators reads as empty. The format is then set back to include them, so validation
         ' receives the key as shown in the box.
         mtxtLicenceKey.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
         If mtxtLicenceKey.Text.Trim() <> "" Then
            mtxtLicenceKey.TextMaskFormat = MaskFormat.IncludePromptAndLiterals
            ' The key is validated against the trimmed company name and the product code, so
            ' changing the company name afterwards can turn a key that passed into one that fails.
            If Not objLicense.gf_ValidateLicenseKey(txtCompanyName.Text.Trim(), strVelroVioHRProductCode, "VelroVio HR", "2008V200", mtxtLicenceKey.Text.Trim()) Then
               MessageBox.Show("Invalid License Key", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
               Return False
            Else
               Return True
            End If
         Else
            mtxtLicenceKey.TextMaskFormat = MaskFormat.IncludePromptAndLiterals
            ' A blank key is accepted, and the format is restored on this path too.
            Return True
         End If
      Catch excError As Exception

      End Try
   End Function

   ''' <summary>
   ''' Check registration key
   ''' </summary>
   ''' <returns>Boolean</returns>
   ''' <remarks>Returns false if encountered an error</remarks>
   Private Function fp_CheckRegistration() As Boolean
      ' An exception here also returns False silently.
      Try
         mtxtRegistrationKey.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
         If mtxtRegistrationKey.Text.Trim() <> "" Then
            mtxtRegistrationKey.TextMaskFormat = MaskFormat.IncludePromptAndLiterals
            ' Only a result of -1 is treated as invalid; every other return value accepts the key.
            If objLicense.gf_ValidateAndSaveRegKey(mtxtRegistrationKey.Text.Trim(), txtCompanyName.Text.Trim(), strVelroVioHRProductCode, "2008V200") = -1 Then
               MessageBox.Show("Invalid Registration Key", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
               Return False
            Else
               Return True
            End If
         Else
            mtxtRegistrationKey.TextMaskFormat = MaskFormat.IncludePromptAndLiterals
            Return True
         End If
      Catch excError As Exception

      End Try

   End Function

   ''' <summary>
   ''' Open a database based on the configuration file setting
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub fp_OpenDatabaseConnection()
      ' With an empty string the connection is left as it was: an unopened default from the first
      ' constructor, or the caller's object from the second.
      If strDBConnectionString = "" Then
         MessageBox.Show("Connection String is missing.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
      Else
         Try
            ' Failures to open are swallowed; later queries then fail inside their own Try blocks
            ' and leave the controls and tables unchanged.
            oleConnection = New System.Data.OleDb.OleDbConnection(strDBConnectionString)
            oleConnection.Open()
         Catch ex As Exception
         End Try
      End If
   End Sub

   ''' <summary>
   ''' Fills Form Controls with data
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub fp_FillData(ByVal blnLicenseOnly As Boolean)
      Try
         Dim cmdTemp As New System.Data.OleDb.OleDbCommand
         Dim oleReader As OleDbDataReader
         ' One command is reused for both queries; the first has no parameters, and the
         ' product-code parameter is added only before the second.
         cmdTemp.Connection = Me.oleConnection

         If Not blnLicenseOnly Then
            cmdTemp.CommandText = "SELECT CoName FROM BQHRCompany"
            oleReader = cmdTemp.ExecuteReader
            ' Only the first row is read, so when BQHRCompany holds several names the first one
            ' returned is shown.
            If oleReader.Read Then
               ' A NULL CoName becomes an empty string before the conversion.
               txtCompanyName.Text = CStr(IIf(oleReader.Item("CoName") Is DBNull.Value, "", oleReader.Item("CoName")))
            End If
            oleReader.Close()
         End If

         ' OleDb binds "?" placeholders by position, so the parameter name does not match anything
         ' in the SQL.
         cmdTemp.CommandText = "SELECT LicKey FROM BQLicense WHERE ProductCode = ?"
         cmdTemp.Parameters.AddWithValue("@ProductCode", Me.strVelroVioHRProductCode)
         oleReader = cmdTemp.ExecuteReader
         If oleReader.Read Then
            mtxtLicenceKey.Text = CStr(IIf(oleReader.Item("LicKey") Is DBNull.Value, "", oleReader.Item("LicKey")))
         End If
         ' Each reader is closed before the command runs again on the same connection.
         oleReader.Close()

      Catch exError As Exception

      End Try

   End Sub

   ''' <summary>
   ''' Save all setting
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub fp_SaveData()
      Try
         ' The Boolean is implicitly converted to the String parameter, so each reminder option is
         ' stored as its own row holding "True" or "False".
         fp_SaveSettings("REMINDER_EXIT", optOnExit.Checked)
         fp_SaveSettings("REMINDER_DAILY", optDaily.Checked)
         fp_SaveSettings("REMINDER_WEEKLY", optWeekly.Checked)
         fp_SaveSettings("REMINDER_MONTHLY", optMonthlyOnDay.Checked)
         fp_SaveSettings("REMINDER_NEVER", optNever.Checked)
         ' The combo and numeric box are saved by their displayed text; an empty text is stored as
         ' NULL.
         fp_SaveSettings("REMINDER_WEEKLYON", cmbWeeklyOn.Text)
         fp_SaveSettings("REMINDER_DAYON", nudDayOn.Text)

         ' A blank auto-run text skips the call, so an existing MISC_AUTO_RUNS row keeps its old
         ' value instead of becoming NULL.
         If Me.txtAutoRunUtilities.Text.Trim() <> "" Then
            fp_SaveSettings("MISC_AUTO_RUNS", Me.txtAutoRunUtilities.Text.Trim)
         End If
      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Save setting
   ''' </summary>
   ''' <param name="strParameter">Setting Parameter</param>
   ''' <param name="strValue">Setting value</param>
   ''' <remarks></remarks>
   Private Sub fp_SaveSettings(ByVal strParameter As String, ByVal strValue As String)
      Try
         Dim cmdTemp As New System.Data.OleDb.OleDbCommand
         cmdTemp.Connection = Me.oleConnection

         ' Update-or-insert by name: a count above zero updates the row, otherwise a row is
         ' inserted; an empty value becomes NULL. For example, "REMINDER_DAILY" with False and no
         ' existing row inserts ("REMINDER_DAILY", "False").
         cmdTemp.CommandText = "SELECT Count(ParamName) FROM BQHRSettings WHERE ParamName = ?"
         cmdTemp.Parameters.AddWithValue("@ParamName", strParameter)
         If cmdTemp.ExecuteScalar > 0 Then
            ' Parameters are cleared because placeholders bind by position; otherwise the name
            ' from the count query would bind to the first "?" of the UPDATE.
            cmdTemp.Parameters.Clear()
            If strValue <> "" Then
               cmdTemp.CommandText = "UPDATE BQHRSettings SET ParamValue = ? WHERE ParamName = ?"
               cmdTemp.Parameters.AddWithValue("@ParamValue", strValue)
               cmdTemp.Parameters.AddWithValue("@ParamName", strParameter)
            Else
               cmdTemp.CommandText = "UPDATE BQHRSettings SET ParamValue = NULL WHERE ParamName = ?"
               cmdTemp.Parameters.AddWithValue("@ParamName", strParameter)
            End If
         Else
            cmdTemp.Parameters.Clear()
            If strValue <> "" Then
               ' The parameters are added in column order to match the two placeholders.
               cmdTemp.CommandText = "INSERT INTO BQHRSettings (ParamName, ParamValue) VALUES (?, ?)"
               cmdTemp.Parameters.AddWithValue("@ParamName", strParameter)
               cmdTemp.Parameters.AddWithValue("@ParamValue", strValue)
            Else
               cmdTemp.CommandText = "INSERT INTO BQHRSettings (ParamName, ParamValue) VALUES (?, NULL)"
               cmdTemp.Parameters.AddWithValue("@ParamName", strParameter)
            End If
         End If
         ' Runs whichever of the four statements was chosen; a failure leaves that setting
         ' unchanged, and the remaining settings are still attempted.
         cmdTemp.ExecuteNonQuery()
      Catch ex As Exception

      End Try
   End Sub
#End Region

   ''' <summary>
   ''' Save company information
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub fp_SaveCompanyInformation()
      Try
         Dim cmdTemp As New System.Data.OleDb.OleDbCommand
         cmdTemp.Connection = Me.oleConnection
         ' The duplicate check compares upper-cased text on both sides: Jet uses UCASE, SQL uses
         ' UPPER, and the parameter is upper-cased too. For example, typing "abc" when "ABC" is
         ' stored gives a count of 1 and nothing is inserted.
         If strDBProvider.Trim().ToUpper() = "JET" Then
            cmdTemp.CommandText = "SELECT Count(CoName) FROM BQHRCompany WHERE UCASE(CoName) = ?"
         ElseIf strDBProvider.Trim().ToUpper() = "SQL" Then
            cmdTemp.CommandText = "SELECT Count(CoName) FROM BQHRCompany WHERE UPPER(CoName) = ?"
         End If
         cmdTemp.Parameters.AddWithValue("@CoName", txtCompanyName.Text.Trim.ToUpper)

         ' A new row is inserted only when no match exists; existing company names are never
         ' changed or removed.
         If cmdTemp.ExecuteScalar = 0 Then
            cmdTemp.Parameters.Clear()
            cmdTemp.CommandText = "INSERT INTO BQHRCompany (CoName) VALUES (?)"
            cmdTemp.Parameters.AddWithValue("@CoName", Me.txtCompanyName.Text.Trim)
            cmdTemp.ExecuteNonQuery()
         End If

         'save license key
         mtxtLicenceKey.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
         ' The same excluded-literals test as fp_CheckLicense; a blank key leaves BQLicense
         ' untouched.
         If mtxtLicenceKey.Text <> "" Then
            mtxtLicenceKey.TextMaskFormat = MaskFormat.IncludePromptAndLiterals
            cmdTemp.Parameters.Clear()
            ' The UPDATE has no WHERE clause, so it sets every row in BQLicense, not only the row
            ' for this product code; with no rows in the table nothing is written.
            cmdTemp.CommandText = "UPDATE BQLicense SET LicKey=?, NumofUsers=?"
            cmdTemp.Parameters.AddWithValue("@LicKey", mtxtLicenceKey.Text.Trim)
            ' The paid-user count is read from objLicense and passed as its string form.
            cmdTemp.Parameters.AddWithValue("@NumofUsers", objLicense.gvi_NumOfPaidUsers.ToString)
            cmdTemp.ExecuteNonQuery()
         End If
         ' The format is set back to include prompts and literals on both paths, so later reads of
         ' Text see the full key.
         mtxtLicenceKey.TextMaskFormat = MaskFormat.IncludePromptAndLiterals
      Catch ex As Exception

      End Try
   End Sub

    ''' <summary>
    ''' Changes font style of label
    ''' </summary>
    ''' <param name="intIndex">index</param>
    ''' <remarks></remarks>
    Private Sub SetFonts(ByVal intIndex As String)
    End Sub
End Class
