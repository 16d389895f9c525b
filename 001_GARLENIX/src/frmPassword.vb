Option Strict Off
Option Explicit On
Imports Microsoft.Win32

Friend Class frmPassword
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Registry helper built in Load with this form as its owner; it reads and writes the
	''' "LastUserID" and "chkRemember" settings.
	''' </summary>
	Dim mYRegSetting As clsBQHRRegistry
	
    ''' <summary>
    ''' Backing flag for IsValidLogon. Load and Cancel reset it to False; it becomes True only after
    ''' a successful OK or when the sample data file is the open database.
    ''' </summary>
    Private _passed As Boolean
	Public Property IsValidLogon() As Boolean
		Get
			Return _passed
		End Get
		Set(ByVal Value As Boolean)
			_passed = Value
		End Set
	End Property
    Private ForceClose_ As Boolean = False
    Public WriteOnly Property ForceClose() As Boolean
        Set(ByVal Value As Boolean)
            ForceClose_ = Value
        End Set
    End Property

    Dim myConn As New OleDb.OleDbConnection

    ''' <summary>
    ''' A closed connection is opened before it is stored, so myConn holds an open connection
    ''' afterwards.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property

    ''' <summary>
    ''' If the current database name, trimmed, exactly matches the sample data file in the startup
    ''' folder, logon is marked valid and the form closes before its controls are built. The
    ''' comparison is case-sensitive.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Dim sSampleDBPath As String = System.Windows.Forms.Application.StartupPath & "\VelroVioHR_SampleDatafile_2008.mdb"

        If (BQHRConnectionObject.BQHRDBName.Trim = sSampleDBPath) Then
            IsValidLogon = True
            Me.Close()
        Else

            'This call is required by the Windows Form Designer.
            InitializeComponent()

        End If
    End Sub

    Private Sub frmPassword_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CalledFromFile Then
            Exit Sub
        End If
    End Sub

    Private Sub frmPassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sSampleDBPath As String = System.Windows.Forms.Application.StartupPath & "\VelroVioHR_SampleDatafile_2008.mdb"

        ' This repeats the constructor's sample-file check, so registry reads and field setup are
        ' skipped for that database.
        If BQHRConnectionObject.BQHRDBName.Trim = sSampleDBPath Then
            IsValidLogon = True
            Me.Close()
            Exit Sub

        End If
        mYRegSetting = New clsBQHRRegistry(Me)
        Dim sLastUser As String
        _passed = False
        ' The shared time-lock object is created from the current connection only when it does not
        ' exist yet. It supplies the company name shown above the database path.
        If BQHRTimeLock Is Nothing Then
            BQHRTimeLock = New clsTimeLockCheck(BQHRConnectionObject.BQHRConnection)
        End If
        lblDataFile.Text = BQHRTimeLock.gs_CoName & vbNewLine & BQHRConnectionObject.sBQHRDBPath
        sLastUser = mYRegSetting.gf_GetRegSetting("LastUserID", "")
        If Not sLastUser = "" Then sLastUser = sLastUser.ToUpper()

        txtID.Text = sLastUser
        ' The saved "1" or "0" string is converted implicitly to a CheckState. The default "1"
        ' leaves the box checked when nothing has been saved.
        chkRemember.CheckState = mYRegSetting.gf_GetRegSetting("chkRemember", "1")

    End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		_passed = False
        If CalledFromFile = False Then
            BQHRConnectionObject.fp_DisplayDBOption()
        End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim bValidLogin As Boolean
		Dim dsUserAuthentication As clsBQHRDataset
		Dim iInnerAuthentication As Integer
		Dim sSQL As String
		
		dsUserAuthentication = New clsBQHRDataset
		' Single quotes are doubled so the quoted ID stays one SQL literal.
		sSQL = "SELECT COUNT (EmployeeID) FROM BQHRSecurity WHERE EmployeeID='" & txtID.Text.Trim().ToUpper().Replace("'", "''") & "'"
		
		iInnerAuthentication = dsUserAuthentication.gf_ExecuteQueryScalarDBL(sSQL)
		
		' Trimmed text is passed in; gf_validateLogin upper-cases the ID itself.
		bValidLogin = gf_validateLogin(txtID.Text.Trim(), Me.txtPW.Text.Trim())
		If (bValidLogin) Then
			IsValidLogon = True
			gsCurrentLoggedUser = String.Empty
			gsCurrentLoggedUser = txtID.Text.Trim().ToUpper()
            ' When checked, the ID is stored trimmed but not upper-cased; Load upper-cases it
            ' again. When unchecked, the stored ID is cleared.
            If chkRemember.CheckState = System.Windows.Forms.CheckState.Checked Then
                mYRegSetting.gf_SaveRegSetting("LastUserID", txtID.Text.Trim(), "")
                'lets save the check status too
                mYRegSetting.gf_SaveRegSetting("chkRemember", "1", "")
            Else
                mYRegSetting.gf_SaveRegSetting("LastUserID", "", "")
                'lets save the check status too
                mYRegSetting.gf_SaveRegSetting("chkRemember", "0", "")
            End If

			' Sets the shared flag that FormClosed and Cancel test, so Cancel no longer calls
			' fp_DisplayDBOption.
			CalledFromFile = True

			Me.Close()

            Exit Sub

        Else
            MessageBox.Show("Invalid UserID or Password ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtID.Focus()
        End If
    End Sub
	
	Private Sub txtID_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtID.GotFocus
		txtID.SelectAll()
	End Sub
	
	Private Sub txtPW_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPW.GotFocus
		txtPW.SelectAll()
	End Sub
	
    Private Sub frmPassword_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Me.BringToFront()
        ' If an ID is already filled in, focus goes to the password box.
        If Not Trim(txtID.Text) = "" Then
            txtPW.Focus()
        Else
            txtID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the module-0 security row for the upper-cased ID and decrypts its first field as
    ''' the password. With no row, only ID "SUPERVISOR" plus password "SUPERVISOR", in any case,
    ''' passes. Any runtime error returns False.
    ''' </summary>
    Public Function gf_validateLogin(ByVal pUserID As String, ByVal pPass As String) As Boolean

        On Error GoTo ErrHandler
        Dim sSQL As String
        Dim sPass As String
        Dim sDBUserID As String

        sSQL = "SELECT * FROM BQHRSecurity where EmployeeID='" & UCase(Trim(pUserID)).Replace("'", "''") & "' AND ModuleID=0;"
        Dim vRet As String() = gp_GetSecurity(sSQL)

        If vRet Is Nothing Then
            If Trim(UCase(pUserID)) = "SUPERVISOR" Then
                If Trim(UCase(pPass)) = "SUPERVISOR" Then
                    gf_validateLogin = True
                Else
                    gf_validateLogin = False
                End If
            Else
                gf_validateLogin = False
            End If
        Else

            sPass = DoDecrypt((vRet(0)))
            ' A stored password of SUPERVISOR, in any case, accepts the entered password
            ' case-insensitively. Other stored passwords must match exactly: stored "abc" rejects
            ' entered "ABC".
            If UCase(sPass) = "SUPERVISOR" And Trim(UCase(pPass)) = "SUPERVISOR" Then
                sDBUserID = pPass
                gf_validateLogin = True
                Exit Function
            End If

            If sPass = pPass Then
                gf_validateLogin = True
            Else
                gf_validateLogin = False
            End If
        End If

        Exit Function
ErrHandler:
        gf_validateLogin = False
    End Function

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        BQHRHelp(Me)
    End Sub
End Class
