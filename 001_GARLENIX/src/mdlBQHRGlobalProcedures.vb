#Region "Modules used in this file"
Imports System.windows.Forms
Imports System.Math
Imports System.Object
Imports System.Data.OleDb
Imports System.Data
Imports System.Text
Imports System.Reflection


#End Region

Module mdlBQHRGlobalProcedures

#Region "Global Variables and Declarations"

    ''' <summary>
    ''' Native routine in an external DLL; gp_getBQDBParams hands it four buffers pre-filled with
    ''' 255 spaces to write into and treats a return of 0 as success.
    ''' </summary>
    Public Declare Function GetDBConnectString Lib "BQConnection90.dll" (ByVal strAppTitle As String, ByVal strAppPath As String, ByVal strConnectionString As String, ByVal strDBFilePath As String, ByVal strErrMsg As String, ByVal strRegKeySearched As String) As Integer
    ''' <summary>
    ''' Filled by gp_getBQDBParams from the DLL's file-path buffer, with null characters removed and
    ''' padding trimmed.
    ''' </summary>
    Friend gs_BQDBDir As String
    ''' <summary>
    ''' Stored exactly as the DLL left the buffer; unlike gs_BQDBDir, no null characters or padding
    ''' are removed.
    ''' </summary>
    Friend gs_BQConnectString As String
    ''' <summary>
    ''' Read from the registry by gp_getBQDBParams, falling back to "JET" when no setting is found;
    ''' only the exact value "SQL" leads to a server name being read.
    ''' </summary>
    Friend gs_BQDataProvider As String
    ''' <summary>
    ''' Set only when the provider is "SQL"; otherwise it keeps whatever value it already had.
    ''' </summary>
    Friend gs_BQServerName As String
    Friend gd_DateAsOFF As Date
    ''' <summary>
    ''' ANSI Win32 file copy. A nonzero bFailIfExists makes the copy fail when the target file
    ''' already exists, and a nonzero return means success.
    ''' </summary>
    Public Declare Function CopyFile Lib "kernel32" Alias "CopyFileA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Integer) As Integer
    Public gs_AutoUpdateFolder As String = ""

#End Region



#Region "Microsoft Help Functions"
#End Region

#Region "String and Value related functions."

    ''' <summary>
    ''' Trims the input and doubles every single quote so the value can sit inside a single-quoted
    ''' SQL literal. For example, " O'Neil " becomes "O''Neil". Nothing and whitespace-only input
    ''' both give "".
    ''' </summary>
    Public Function gf_CleanString2(ByVal strInput As String) As String
        If strInput Is Nothing Then
            strInput = ""
        End If
        If strInput.Trim = "" Then Return ""

        Try
            strInput = strInput.Trim
            'replace ' with ''
            If strInput.Contains("'") Then
                strInput = strInput.Replace("'", "''")
            End If
            Return strInput
        Catch ex As Exception
            Return strInput
        End Try

    End Function

#End Region

#Region "Form Functions"
    ''' <summary>
    ''' Encryption in gf_crypt starts from a random seed, so each call gives a different ciphertext.
    ''' This makes up to 101 attempts and returns the first one that decrypts back to the input once
    ''' null characters are stripped. If no attempt matches, the last ciphertext is returned anyway.
    ''' </summary>
    Function DoEncrypt(ByVal StringPassed As String) As String
        'This function runs the encryption algorhythmn to make sure that the string
        'is correctly encrypted.
        If StringPassed Is Nothing Then
            StringPassed = ""
        End If
        Dim EncryptedStr As String
        Dim DecryptedStr As String
        Dim ctr As Integer

        EncryptedStr = ""
        DecryptedStr = ""

        For ctr = 0 To 100
            EncryptedStr = gf_crypt("E", "BRINOMEX", StringPassed)
            ' Null characters are removed on both sides of the round trip, so the comparison with
            ' StringPassed ignores any null characters.
            EncryptedStr = EncryptedStr.Replace(ControlChars.NullChar, "")
            DecryptedStr = gf_crypt("D", "BRINOMEX", EncryptedStr)
            DecryptedStr = DecryptedStr.Replace(ControlChars.NullChar, "")
            If DecryptedStr = StringPassed Then
                Return EncryptedStr
            End If
        Next
        Return EncryptedStr
    End Function

    ''' <summary>
    ''' Decryption of the same input gives the same result on every pass, so the returned value is
    ''' always the first decryption of StringPassed with null characters removed. The loop only
    ''' re-encrypts and re-decrypts that text to decide how many passes run, up to 101.
    ''' </summary>
    Function DoDecrypt(ByVal StringPassed As String) As String
        'This function runs the encryption algorhythmn to make sure that the string
        'is correctly encrypted.
        If StringPassed Is Nothing Then
            StringPassed = ""
        End If
        Dim EncryptedStr As String
        Dim DecryptedStr As String
        Dim ctr As Integer

        EncryptedStr = ""
        DecryptedStr = ""

        For ctr = 0 To 100
            DecryptedStr = gf_crypt("D", "BRINOMEX", StringPassed)
            DecryptedStr = DecryptedStr.Replace(ControlChars.NullChar, "")
            EncryptedStr = gf_crypt("E", "BRINOMEX", DecryptedStr)
            EncryptedStr = EncryptedStr.Replace(ControlChars.NullChar, "")

            ' Unlike the earlier decryptions, this one is compared without stripping null
            ' characters.
            If Not (DecryptedStr = gf_crypt("D", "BRINOMEX", EncryptedStr)) Then Continue For

            Exit For
        Next
        Return DecryptedStr
    End Function
    ''' <summary>
    ''' Encryption writes a random seed as hex, then for each character adds the seed Mod 255, XORs
    ''' with the next key character (cycling through the key), and appends the result as hex. Each
    ''' output byte becomes the seed for the next character. For example, seed 100, character "A"
    ''' (65) and key character code 66: (65+100) Mod 255 = 165, and 165 Xor 66 = 231, written "E7".
    ''' Decryption reverses this: 231 Xor 66 = 165, and 165 - 100 = 65.
    ''' </summary>
    Function gf_crypt(ByVal Action As String, ByVal Key As String, ByVal Src As String) As Object
        ' Action is "D" for Decrypt
        ' or "E" for Encrypt
        '----------------------------------------------------
        ' Key   is the Private Key that you made up yourself.
        '       It should be between six and characters long.
        '       Really anything you please.
        '----------------------------------------------------
        ' Src    "What this is all about"
        '       String to be encrypted/decrypted.
        '       This can also be garbage, but
        '       it won't decrypt to anything useful ;-)
        '----------------------------------------------------
        ' RETURNS:
        '       Encrypted/Decrypted version of Src
        '----------------------------------------------------
        Dim Dest As String
        Dim kb As Short

        Dim sp As Short
        Dim ks As Short
        Dim tmp As Short
        Dim i As Short
        Dim ch As Short

        Dest = ""                             ' Clear the ReturnVar
        ' The key length bounds the key pointer ks, which runs 1 to kb and then wraps back to 1 so
        ' the key repeats over long input.
        kb = Key.Length                       ' Length of reference
        ks = 0                                ' Zero the Key Pointer

        If Action = "E" Then
            ' Prepare for encryption...
            Randomize()                       ' Shake those cobwebs
            ' The seed is written first, so decryption can read it back from the first two hex
            ' digits of the result.
            sp = (Rnd() * 10000) Mod 255 + 1  ' Random Start Point (1 to 255)
            Dest = Hex(sp)                    ' Stash number in return string

            For i = 1 To Len(Src)
                ' Mod 255 keeps the sum below 255 before the XOR with the key character.
                tmp = (Asc(Mid(Src, i, 1)) + sp) Mod 255
                If ks < kb Then
                    ks = ks + 1               ' Key Pointer + 1
                Else                          ' at the end of Key...
                    ks = 1                    ' so, start at beginning.
                End If

                tmp = tmp Xor Asc(Mid(Key, ks, 1))
                Dest = Dest & Hex(tmp)      ' Whew!

                ' Chaining on the encrypted byte rather than the plain character is why decryption
                ' also sets sp from tmp, the byte it just read.
                sp = tmp                    ' Seed for the next cycle
            Next i

        ElseIf Action = "D" Then
            ' Enter Mordor...Beware the Ring Wraiths...not!

            sp = Val("&H" & Left(Src, 2))     ' Initial Random Start Point stashed in first two digits of Enc. string

            ' Starts at position 3 because positions 1 and 2 hold the seed; each pass reads the
            ' next two hex digits.
            For i = 3 To Len(Src) Step 2
                tmp = Val("&H" & Trim(Mid(Src, i, 2)))
                If ks < kb Then
                    ks = ks + 1
                Else
                    ks = 1
                End If
                ch = tmp Xor Asc(Mid(Key, ks, 1))
                ' Undoes the Mod 255 addition: when the XOR result is not above the seed, the sum
                ' must have wrapped, so 255 is added back before subtracting.
                If ch <= sp Then
                    ch = 255 + ch - sp
                Else
                    ch = ch - sp
                End If

                Dest = Dest & Chr(ch)
                sp = tmp
            Next i

        End If                                    ' Action
        ' Any Action other than "E" or "D" gives an empty string.
        Return Dest
    End Function
    ''' <summary>
    ''' Like DoEncrypt, but it compares against the trimmed password without removing null
    ''' characters. Because i is incremented before the test, it makes at most 101 attempts, and it
    ''' returns the last ciphertext if none round-trips. A Nothing password raises an exception at
    ''' .Trim.
    ''' </summary>
    Function gf_doEncrypt(ByVal pPwd As String) As String
        Dim temp As String
        Dim strEncPwd As String
        Dim i As Integer

        Do
            strEncPwd = gf_crypt("E", "BRINOMEX", pPwd.Trim)
            temp = gf_crypt("D", "BRINOMEX", strEncPwd)

            i += 1
        Loop While (temp <> pPwd.Trim) AndAlso i <= 100
        Return strEncPwd
    End Function
    ''' <summary>
    ''' Shows msg in the first panel of the main form's status bar. Unless performBeep is False, it
    ''' also plays TmrReminder.wav from the application folder.
    ''' </summary>
    Sub gp_ShowConfirmMessage(ByVal msg As String, Optional ByVal performBeep As Boolean = True)
        frmMain.DefInstance.sbfrmMain.Panels.Item(0).Text = ""
        frmMain.DefInstance.sbfrmMain.Panels.Item(0).Text = msg
        If performBeep Then
            gp_playSound(AppPath & "\TmrReminder.wav")
        End If
    End Sub
    Public Sub gp_ShowChmHelp(ByVal objSender As Object, ByVal strHelpID As String)
    End Sub
    ''' <summary>
    ''' Returns the DLL's status code unchanged. The global connection settings are updated only
    ''' when that code is 0, so callers should check it before using them.
    ''' </summary>
    Public Function gp_getBQDBParams() As Integer
        Dim strApplicationTitle As String
        Dim sAppPath As String
        strApplicationTitle = "BQ90"
        sAppPath = Application.StartupPath

        Dim strErrMsg As String
        Dim strConnectionString As String
        Dim strDBFilePath As String
        Dim strDataprovider As String
        Dim lRetVal As Integer = 0
        ' Each buffer must already hold 255 characters so the native function has room to write
        ' its output string.
        strConnectionString = Space(255)
        strDBFilePath = Space(255)
        strErrMsg = Space(255)
        strDataprovider = Space(255)
        lRetVal = GetDBConnectString(strApplicationTitle, sAppPath, strConnectionString, strDBFilePath, strErrMsg, strDataprovider)
        If lRetVal = 0 Then
            gs_BQDBDir = strDBFilePath
            gs_BQDBDir = gs_BQDBDir.Replace(Chr(0), "")
            gs_BQDBDir = gs_BQDBDir.Trim
            gs_BQConnectString = strConnectionString

            ' The registry helper is built from the fourth buffer, which the DLL filled through
            ' its strRegKeySearched parameter.
            Dim clsObject As New clsBQHRRegistry(strDataprovider)
            gs_BQDataProvider = clsObject.gf_GetRegSetting("DataProvider", "JET")
            If gs_BQDataProvider = "SQL" Then
                gs_BQServerName = clsObject.gf_GetRegSetting("Datasource", "")
            End If

            clsObject = Nothing
        End If
        gp_getBQDBParams = lRetVal
    End Function
    ''' <summary>
    ''' A blank command returns -1 without touching the connection. Otherwise the text runs on pCN,
    ''' which must already be open, with a 90-second timeout, and the rows-affected count is
    ''' returned. Exceptions reach the caller.
    ''' </summary>
    Function gf_ExecuteQuery(ByVal pString As String, ByRef pCN As OleDb.OleDbConnection) As Integer
        Dim pCmd As OleDbCommand
        Dim lRecAffect As Integer = -1
        If pString.Trim = "" Then
            Return lRecAffect
        End If

        pCmd = New OleDbCommand
        With pCmd
            .Connection = pCN
            .CommandType = CommandType.Text
            .CommandTimeout = 90
            .CommandText = pString
        End With
        lRecAffect = pCmd.ExecuteNonQuery()
        pCmd = Nothing
        Return lRecAffect
    End Function
    ''' <summary>
    ''' Every error is skipped, so a failed query, a Nothing result, or a missing connection all
    ''' return "". A DBNull result also gives "" through ToString. Because pCN is ByRef, a caller
    ''' who passes a Nothing variable gets it set to the shared connection.
    ''' </summary>
    Function gf_ExecuteQueryScalar(ByVal pString As String, Optional ByRef pCN As OleDb.OleDbConnection = Nothing) As String
        Dim pCmd As OleDbCommand
        Dim pRetVal As Object
        Dim lRetVal As String = ""
        If pString.Trim = "" Then
            Return lRetVal
        End If
        On Error Resume Next

        If pCN Is Nothing Then
            pCN = BQHRConnectionObject.BQHRConnection
        End If
        pCmd = New OleDbCommand

        With pCmd
            ' Covers the case where the shared connection itself is Nothing; assigning it again
            ' still leaves the command without a connection.
            If pCN Is Nothing Then
                .Connection = BQHRConnectionObject.BQHRConnection
            Else
                .Connection = pCN
            End If
            .CommandType = CommandType.Text
            .CommandTimeout = 90
            .CommandText = pString
        End With
        ' The scalar value is converted to text, so a count of 3 comes back as "3".
        pRetVal = pCmd.ExecuteScalar()
        lRetVal = pRetVal.ToString
        pCmd = Nothing
        Return lRetVal
    End Function
    ''' <summary>
    ''' Scans the main form's MDI children. Two benefit forms get their employee table refreshed
    ''' from ds_G_Emp and the scan goes on; the first of the six other named forms found returns
    ''' True. Returns False when none are open, and also, by default, when frmMain.DefInstance is
    ''' Nothing. The wait cursor set here is not reset in this function.
    ''' </summary>
    Public Function fp_checkOpenForms() As Boolean
        If Not frmMain.DefInstance Is Nothing Then
            Cursor.Current = Cursors.WaitCursor
            For Each FormInMIDI As Form In frmMain.DefInstance.MdiChildren
                Select Case FormInMIDI.Name
                    Case "frmAssignBenefits"
                        frmAssignBenefits.DefInstance.setEmpTable = ds_G_Emp.Tables("Employee")
                    Case "frmChangePwd"
                        Return True
                    Case "frmEmpBenefitUsage"
                        frmEmpBenefitUsage.DefInstance.setEmpTable = ds_G_Emp.Tables("Employee")
                    Case "frmEmpContacts"
                        Return True
                    Case "frmIncident"
                        Return True
                    Case "frmEmployeeJournal"
                        Return True
                    Case "frmEmployeeReview"
                        Return True
                    Case "frmEmpSalaryHistory"
                        Return True
                End Select
            Next FormInMIDI
            Return False
        End If
    End Function
    ''' <summary>
    ''' Downloads the version text, splits it into lines, and compares its major.minor.build with
    ''' this assembly's file version. A newer version is either downloaded or, with MessageOnly,
    ''' described in an update form. Errors are skipped, so a missing or malformed version file
    ''' falls through to the "unable to check" path.
    ''' </summary>
    Public Sub gp_GetUpdates(Optional ByVal MessageOnly As Boolean = False)
        On Error Resume Next
        Dim pVersionInfo() As String
        Dim lVersion As String
        Dim lCurrentVersion As String
        Dim lVersionMajor As String
        Dim lVersionMinor As String
        Dim lVersionBuild As String
        Dim lWebVersionMajor As String
        Dim lWebVersionMinor As String
        Dim lWebVersionBuild As String
        Dim lWebVersionNote As String
        Dim lWebVersionFlag As String
        Dim lWebVersionMust As String
        Dim lWebVersionLink As String
        Dim lWebFullDoNote As String
        Dim lWebMinorDoNote As String
        Dim lWebBuildDoNote As String
        Dim lWebOtherNote As String
        Dim lWebMajorDoNote As String
        Dim sBuff As String = Space(255)
        Dim clsReg As New clsBQHRRegistry(sBuff)
        Dim UpdateString As String = ""
        Dim rtf As String = ""
        Dim tried As Boolean = False

        UpdateString = gf_GetWebDoc("http://updates.example/UserService/HRUpdates2008.txt")
Retry:
        ' Removing line feeds first lets a split on carriage returns alone handle both CRLF and CR
        ' line endings.
        UpdateString = UpdateString.Replace(Chr(10), "")

        pVersionInfo = UpdateString.Split(Chr(13))

        If pVersionInfo IsNot Nothing AndAlso UBound(pVersionInfo) >= 23 Then
            lWebVersionMajor = pVersionInfo(1)
            lWebVersionMinor = pVersionInfo(3)
            lWebVersionBuild = pVersionInfo(5)
            lWebVersionLink = pVersionInfo(7)
            lWebVersionFlag = pVersionInfo(9)
            lWebVersionMust = pVersionInfo(11)
            lWebFullDoNote = pVersionInfo(13)
            lWebVersionNote = pVersionInfo(15)
            lWebBuildDoNote = pVersionInfo(17)
            lWebOtherNote = pVersionInfo(19)
            lWebMinorDoNote = pVersionInfo(21)
            lWebMajorDoNote = pVersionInfo(23)
        Else
            If Not MessageOnly Then
                MsgBox("Unable to check for updates at this time.", vbExclamation, "Message")
            End If
            Exit Sub
        End If


        ' Uses the file version of the executing assembly; the integer parts become strings and
        ' are converted back with CInt for the comparison.
        lVersionMajor = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly().Location).FileMajorPart
        lVersionMinor = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly().Location).FileMinorPart
        lVersionBuild = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly().Location).FileBuildPart

        ' Compares field by field, and a later field counts only when the earlier ones are equal.
        ' For example, local 2.1.5 against web 2.2.0 is newer because minor 2 > 1, while 2.1.5
        ' against 2.1.5 is not.
        If CInt(lWebVersionMajor) > CInt(lVersionMajor) OrElse (CInt(lWebVersionMajor) = CInt(lVersionMajor) AndAlso (CInt(lWebVersionMinor) > CInt(lVersionMinor) OrElse (CInt(lWebVersionMinor) = CInt(lVersionMinor) AndAlso CInt(lWebVersionBuild) > CInt(lVersionBuild)))) Then
            'if we turn on the FlagVersion, it means don't give any update any way

            If lWebVersionFlag <> "1" Then
                UpdateString = ""
                If Not MessageOnly Then
                    ' Uses download mode, which writes the installer to disk with a progress form,
                    ' with no proxy and a 4000 ms timeout.
                    UpdateString = gf_GetWebDoc(lWebVersionLink, False, "", 0, "", "", "", True, 4000)
                Else


                    ' Now shows notes about Build


                    lVersion = lWebVersionMajor & "." & lWebVersionMinor & "." & lWebVersionBuild
                    lCurrentVersion = lVersionMajor & "." & lVersionMinor & "." & lVersionBuild ' merge it to one string to display

                    rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Arial;}{\f1\fnil Arial;}}"
                    rtf = rtf & "\viewkind4\uc1\pard\b\fs24 There is a free VelroVio update available. \b0\fs20 We recommend "
                    rtf = rtf & "that you download it now. Updates are provided to you via Internet by BRINOMEX Software Inc., "
                    rtf = rtf & "based on the most requested features and known problems.\par"
                    rtf = rtf & "\par"
                    rtf = rtf & "Your Current Version is\b\fs24  " & "\fs20 " & lCurrentVersion & "\par"
                    rtf = rtf & "\fs24 Upgrade Version available = " & lVersion & "\b0\i\f1\par"
                    rtf = rtf & "\b\i0\f0\par"
                    rtf = rtf & "\ul What is new in this Version?\par"


                    ' Note lines are inserted into the RTF as they are, so any RTF control
                    ' characters in them are interpreted as formatting.
                    rtf = rtf & "\ulnone\b0\fs20 " & lWebOtherNote & "\par"
                    rtf = rtf & "\par"

                    rtf = rtf & "\ulnone\b0\fs20 " & lWebMinorDoNote & "\par"
                    rtf = rtf & "\par"

                    rtf = rtf & "\ulnone\b0\fs20 " & lWebMajorDoNote & "\par"
                    rtf = rtf & "\par"

                    rtf = rtf & "\b For detailed list of changes, click on the log file click below.\par"
                    rtf = rtf & "\par "
                    rtf = rtf & "To download directly from our web site use this link: \par "
                    rtf = rtf & lWebVersionLink & " \par"
                    rtf = rtf & "}"

                    Dim f As New frmUpdate

                    f.txtMessage.Rtf = rtf
                    ' The build note line travels to frmUpdate through the link label's Tag.
                    f.lblLink.Tag = lWebBuildDoNote
                    f.Show()
                    f.BringToFront()
                End If
            End If
        Else
            If tried Then
                UpdateString = gf_GetWebDoc("http://updates.example/UserService/HRUpdates2008.txt")
                tried = False
                GoTo Retry
            End If
            'they already have the latest version...tell them
            If Not MessageOnly Then
                MsgBox("You are using the latest version of VelroVio HR 2008.", vbInformation, "Message")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sends a GET request, optionally through a proxy with credentials, with pTimeOut in
    ''' milliseconds. Limited to Int16, so at most 32767. In ShowProgress mode it saves the body to
    ''' HRUpdate.exe in the application folder and returns "Done"; otherwise it returns the body
    ''' read as UTF-8 text. Any exception closes the open streams and returns Nothing.
    ''' </summary>
    Public Function gf_GetWebDoc(ByVal URL As String, Optional ByVal UseProxy As Boolean = False, Optional ByVal ProxyAddress As String = "", Optional ByVal ProxyPort As Integer = 0, Optional ByVal UserName As String = "", Optional ByVal PassWord As String = "", Optional ByVal Domain As String = "", Optional ByVal ShowProgress As Boolean = False, Optional ByVal pTimeOut As Int16 = 2000) As String
        Dim FileStream As System.IO.FileStream = Nothing
        Dim MyStream As System.IO.Stream = Nothing
        Try
            ' dim variables
            Dim buffer(999) As Byte
            Dim numBytesRead As Integer
            Dim RegistrySettings As String = Space(255)
            Dim clsReg As New clsBQHRRegistry(RegistrySettings)
            Dim Returnstring As String

            ' create our request
            Dim Request As System.Net.WebRequest = System.Net.WebRequest.Create(URL)

            ' check if we should use our proxy
            If UseProxy Then
                Dim Myproxy As New System.Net.WebProxy(ProxyAddress, ProxyPort)
                ' The domain-aware credential is used only when a domain is given; otherwise the
                ' user name and password are sent alone.
                If Domain <> "" Then
                    Myproxy.Credentials = New System.Net.NetworkCredential(UserName, PassWord, Domain)
                Else
                    Myproxy.Credentials = New System.Net.NetworkCredential(UserName, PassWord)
                End If
                Request.Proxy = Myproxy
            End If

            ' set the method that we are using to transmit
            Request.Method = "GET"
            Request.Timeout = pTimeOut
            ' Get the response
            Dim Response As System.Net.WebResponse = Request.GetResponse()

            ' show progress?
            If ShowProgress = True Then
                ' RunUpdate is set to "0" before the download and to "1" only after the loop
                ' finishes, so a cancelled download leaves it at "0".
                clsReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX\", "RunUpdate", "0")
                ' create a fileStream and Stream, show a progress bar
                FileStream = New System.IO.FileStream(AppPath & "\HRUpdate.exe", System.IO.FileMode.Create)
                MyStream = Response.GetResponseStream()

                Dim objfrm As New msgForm

                objfrm.cmdCancel.Visible = True
                objfrm.MdiParent = frmMain.DefInstance
                objfrm.Text1.Visible = False
                objfrm.pbconv.Visible = False
                objfrm.Text2.Text = "Downloading Update:"
                objfrm.Show()
                ' ContentLength is -1 when the server sends no length; the bar then keeps its
                ' default maximum and the clamp below pins it full.
                If Response.ContentLength > 0 Then
                    objfrm.pbProg.Maximum = Response.ContentLength
                End If
                gb_CancelPressed = False
                Do
                    ' Reads up to 1000 bytes at a time; a read of 0 bytes marks the end of the
                    ' body and ends the loop.
                    numBytesRead = MyStream.Read(buffer, 0, 1000)

                    FileStream.Write(buffer, 0, numBytesRead)
                    ' Clamping keeps Value within Maximum, since setting it higher would raise an
                    ' exception.
                    If objfrm.pbProg.Value + numBytesRead <= objfrm.pbProg.Maximum Then
                        objfrm.pbProg.Value += numBytesRead
                    Else
                        objfrm.pbProg.Value = objfrm.pbProg.Maximum
                    End If

                    ' Shows whole kilobytes, rounded; for example, 51200 bytes of 102400 shows
                    ' "50kb of 100kb".
                    objfrm.txtProg.Text = CInt(objfrm.pbProg.Value / 1024) & "kb of " & CInt(Response.ContentLength / 1024) & "kb"
                    ' Processing pending events lets the Cancel button set gb_CancelPressed while
                    ' the loop runs.
                    Application.DoEvents()
                    If gb_CancelPressed Then
                        gb_CancelPressed = False
                        ' Cancelling jumps past the registry update and success message, leaving a
                        ' partly written file.
                        GoTo jmp
                    End If

                Loop Until numBytesRead = 0
                objfrm.pbProg.Value = objfrm.pbProg.Maximum
                clsReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX\", "RunUpdate", "1")
                objfrm.Close()
                objfrm = Nothing
                MsgBox("Download completed successfully!", MsgBoxStyle.Information, "Message")
jmp:
                MyStream.Close()
                FileStream.Close()
                ' The form is still open here only on the cancel path, because the normal path
                ' already closed it and set it to Nothing.
                If objfrm IsNot Nothing Then
                    objfrm.Close()
                End If
                objfrm = Nothing
                Returnstring = "Done"
            Else
                ' read our response
                Dim MyStreamReader As New System.IO.StreamReader(Response.GetResponseStream(), System.Text.Encoding.UTF8)

                ' set our return string
                Returnstring = MyStreamReader.ReadToEnd()

                ' close our reader
                MyStreamReader.Close()
            End If

            ' set the return value
            Return Returnstring
        Catch ex As Exception
            If MyStream IsNot Nothing Then MyStream.Close()
            If FileStream IsNot Nothing Then FileStream.Close()
        End Try
    End Function
#End Region

End Module
