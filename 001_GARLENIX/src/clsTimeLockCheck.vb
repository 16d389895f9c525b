' Decides the application's licensing and time-lock status from what is stored in the database.
' The constructor loads the stored license key, the company name and the count of assigned users.
' gf_LicKeyCheckRA then works out the licensed user count with gf_CheckLicensing and asks the
' time-lock component for the evaluation state. It maps that answer onto appRegStatus and keeps it
' in a Shared field. Because the key, the company name and the status are Shared, every instance
' reads and overwrites the same values.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.globalization
Imports Infragistics.Win


Public Class clsTimeLockCheck

    Private _ProdCode As String
    Public gs_ProdFlavor As String
    Public gs_ProdName As String = "VelroVio HR"
    Public gs_ProdAppendChars As String
    Private _ProdFlavor As String
    Private _ProdName As String
    Private _ProdAppendChars As String
    Private _iTotNumOfUsers As Integer
    ''' <summary>
    ''' Shared, so the key loaded by the most recent constructor is the one all instances validate.
    ''' </summary>
    Private Shared _sLickKey As String
    Private myConn As New OleDb.OleDbConnection
    Private Shared _coName As String
    Private Shared _InEvalMode As appRegStatus
    Private _iAssignedNoOfUsers As Integer

    ''' <summary>
    ''' Ansi declarations marshal the strings as ANSI; callers here treat a return of 0 as success.
    ''' </summary>
    Public Declare Ansi Function gf_WriteRegKey Lib "BQTimeLock90.dll" (ByVal strRegKey As String, ByVal strProdCode As String, ByVal strAppendChars As String) As Integer
    Public Declare Ansi Function IsRegKeyOK Lib "BQTimeLock90.dll" (ByVal strRegKey As String, ByVal strCoName As String, ByVal strProdCode As String, ByVal strAppendChars As String) As Integer
    Public Declare Ansi Function IsLicKeyOk Lib "BQTimeLock90.dll" (ByVal strLicKey As String, ByVal strNUsers As String, ByVal strCoName As String, ByVal strProdCode As String, ByVal strAppendChars As String) As Integer


    ' Return values for Time lock check----
    Public Enum appRegStatus
        PRE_EVALUATION_MODE = 1000
        IN_EVALUATION_MODE = 999
        POST_EVALUATION_MODE = 0
        EXPIRED = 1
    End Enum
    '------------------------------------------------------------------

    Public ReadOnly Property gs_ProdCode() As String
        Get
            Return _ProdCode
        End Get
    End Property

    Public ReadOnly Property gi_TotNumOfUsers() As Integer
        Get
            Return _iTotNumOfUsers
        End Get
    End Property


    Public ReadOnly Property gs__ProdFlavor() As String
        Get
            Return _ProdFlavor
        End Get
    End Property
    Public Shared Property gs_LicKey() As String
        Get
            Return _sLickKey
        End Get
        Set(ByVal sLicKey As String)
            _sLickKey = sLicKey
        End Set
    End Property
    ''' <summary>
    ''' Each read runs fp_getCompanyName first, so the getter issues a query every time and
    ''' refreshes the Shared _coName through the setter.
    ''' </summary>
    Public Property gs_CoName() As String
        Get
            fp_getCompanyName()
            Return _coName
        End Get
        Set(ByVal sCoName As String)
            _coName = sCoName
        End Set
    End Property


    Public Property gi_AssignedNoOfUsers() As Integer
        Get
            Return _iAssignedNoOfUsers
        End Get
        Set(ByVal iNumOfUsers As Integer)
            _iAssignedNoOfUsers = iNumOfUsers
        End Set
    End Property

    ''' <summary>
    ''' Holds the last status computed by gf_LicKeyCheckRA, which is also that method's return
    ''' value.
    ''' </summary>
    Public Shared Property gb_InEvalMode() As appRegStatus
        Get
            Return _InEvalMode
        End Get
        Set(ByVal value As appRegStatus)
            _InEvalMode = value
        End Set
    End Property

    Private Function gf_CheckTimeLock(ByVal pls_CoName As String, ByVal pls_ProdCode As String, ByVal pls_ProdName As String, ByVal pls_ProdAppendChar As String) As Integer
        Dim lCheckTimeLock As Integer

        lCheckTimeLock = -1
        ' The help file path is rebuilt from the startup folder on every call and passed to
        ' CheckTimeLock along with the connection string.
        Dim l_TimeLock As New BQTimeLock90Net.BQTimeLock
        gsHelpFilePath = Application.StartupPath & "\" & "BQHR.chm"

        '//Time Lock Checking
        lCheckTimeLock = l_TimeLock.CheckTimeLock(pls_CoName, pls_ProdCode, pls_ProdAppendChar, pls_ProdName, gsHelpFilePath, 58, 0, "", BQHRConnectionObject.sBQHRConnectString)

        Return lCheckTimeLock

    End Function
    ''' <summary>
    ''' Returns 0 when the stored key validates for some user count, and 1 otherwise after resetting
    ''' the total users to 0.
    ''' </summary>
    Private Function gf_CheckLicensing(ByVal pls_CoName As String, ByVal pls_PrimaryProdCode As String, ByVal pls_PrimaryProdName As String, ByVal pls_ProdAppendChar As String) As Integer

        Dim lCheckLicKey, liNumOfLickKey As Short

        gs_ProdAppendChars = pls_ProdAppendChar

        lCheckLicKey = 999
        liNumOfLickKey = 0

        ' With Option Strict Off, a key of Nothing compares equal to "", so a missing key skips
        ' the search.
        If Not gs_LicKey = "" Then
            '//Prim No of User
            For liNumOfLickKey = 1 To 500
                lCheckLicKey = IsLicKeyOk(gs_LicKey, liNumOfLickKey, pls_CoName, pls_PrimaryProdCode, gs_ProdAppendChars)
                If lCheckLicKey = 0 Then
                    'Setting the values of Username Increased des please do the needfull for change
                    _iTotNumOfUsers = liNumOfLickKey
                    _ProdCode = pls_PrimaryProdCode
                    _ProdName = pls_PrimaryProdName

                    Return 0
                End If
            Next liNumOfLickKey
        End If

        ' Reached when no count matched or the key is empty; in the empty case lCheckLicKey is
        ' still 999.
        If Not lCheckLicKey = 0 Then
            _iTotNumOfUsers = 0
            _ProdFlavor = "ENT"
            _ProdCode = pls_PrimaryProdCode
            _ProdName = pls_PrimaryProdName
            Return 1
        End If

        Return 0

    End Function
    ''' <summary>
    ''' Returns 0 when the key is accepted and written, 1 when it is accepted but the write fails,
    ''' and -1 when it is rejected.
    ''' </summary>
    Public Function gf_ValidateAndSaveRegKey(ByVal pls_RegistrationKeys As String, ByVal pls_CoName As String, ByVal pls_ProdCode As String, ByVal pls_ProdAppendChar As String) As Integer

        Dim lIsRegKey, lWriteOutput As Integer

        Dim pls_PrimaryProdCode As String

        pls_PrimaryProdCode = "BQHR08E"

        lIsRegKey = IsRegKeyOK(pls_RegistrationKeys, pls_CoName, pls_PrimaryProdCode, pls_ProdAppendChar)
        If lIsRegKey = 0 Then
            pls_PrimaryProdCode = "BQHR08E"
            lWriteOutput = gf_WriteRegKey(pls_RegistrationKeys, pls_PrimaryProdCode, pls_ProdAppendChar)
            If lWriteOutput = 0 Then
                Return 0
            Else
                Return 1
            End If
        End If
        Return -1

    End Function
    Public Function gf_ValidateLicenseKey(ByVal pls_CoName As String, ByVal pls_ProdCode As String, ByVal pls_ProdName As String, ByVal pls_ProdAppendChar As String, ByVal pls_LicenseKey As String) As Boolean

        Dim liNumOfLickKey As Short
        Dim lCheckLicKey As Integer

        If Not gs_LicKey = "" Then
            ' Same search as gf_CheckLicensing, but starting at 0 and using the stored Shared key
            ' with fixed product and append values; the first count that validates becomes the
            ' total.
            For liNumOfLickKey = 0 To 500

                lCheckLicKey = IsLicKeyOk(_sLickKey, liNumOfLickKey, pls_CoName, "BQHR08E", "2008V200")
                If lCheckLicKey = 0 Then
                    'Setting the values of Username Increased des please do the needfull for change
                    _iTotNumOfUsers = liNumOfLickKey
                    _ProdCode = "BQHR08E"
                    _ProdName = pls_ProdName

                    Return True
                End If
            Next liNumOfLickKey
        End If
        Return False

    End Function
    Private Sub fp_getLickKey()


        Dim objLickKey As Object
        Dim strSql As String
        Dim cmdDB As OleDb.OleDbCommand

        strSql = "SELECT BQLicense.LicKey FROM BQLicense  where ProductCode='BQHR08E';"

        cmdDB = New OleDb.OleDbCommand
        cmdDB.CommandText = strSql
        cmdDB.Connection = myConn
        objLickKey = cmdDB.ExecuteScalar

        ' ExecuteScalar gives Nothing when no row matches and DBNull when LicKey is null; both
        ' leave an empty key.
        If objLickKey Is Nothing Or objLickKey Is DBNull.Value Then
            gs_LicKey = ""
        Else
            gs_LicKey = CStr(objLickKey)
        End If

    End Sub
    Private Sub fp_getCompanyName()


        Dim objCoName As Object

        Dim strSql As String
        Dim cmdDB As OleDb.OleDbCommand


        strSql = "SELECT BQHRCompany.CoName FROM BQHRCompany"

        cmdDB = New OleDb.OleDbCommand

        ' A closed connection is replaced with the shared application connection before querying.
        If (myConn.State = ConnectionState.Closed) Then
            myConn = BQHRConnectionObject.BQHRConnection
        End If

        cmdDB.CommandText = strSql
        cmdDB.Connection = myConn

        ' ExecuteScalar returns the first column of the first row, so only the first company row
        ' is used.
        objCoName = cmdDB.ExecuteScalar

        If IsNothing(objCoName) Then
            gs_CoName = ""
        Else
            gs_CoName = objCoName
        End If


    End Sub

    ' Function gf_LicKeyCheckRA validates and returns the appropriate reg status value
    Public Function gf_LicKeyCheckRA() As clsTimeLockCheck.appRegStatus

        Dim liCheckLicened, liCheckTimeLock As Integer

        Dim lLicKeyCheckRA As Integer


        'Validating NULL or BLANK companyname
        If gs_CoName <> "" Then
            liCheckLicened = gf_CheckLicensing(gs_CoName.Trim, "BQHR08E", "VelroVio HR", "2008V200")
            liCheckTimeLock = gf_CheckTimeLock(gs_CoName.Trim, "BQHR08E", gs_ProdName, "2008V200")
        Else
            gb_InEvalMode = -1

            lLicKeyCheckRA = 0
        End If


        ' The time-lock result picks the status: 0 is post-evaluation, 999 in-evaluation, 1000
        ' pre-evaluation, and any other value is treated as expired.
        Select Case liCheckTimeLock
            Case 0 'POST_EVALUATION_MODE for expired version only
                ' Licensing is checked again here with the untrimmed company name.
                liCheckLicened = gf_CheckLicensing(gs_CoName, "BQHR08E", "VelroVio HR", "2008V200")
                gb_InEvalMode = 0
                lLicKeyCheckRA = 0

            Case 999 'The application is in IN_EVALUATION_MODE for time lock
                ' While evaluating, a user count of 0 (no license match) is raised to 5.
                If _iTotNumOfUsers = 0 Then
                    _iTotNumOfUsers = 5
                End If
                gs_ProdFlavor = "ENT"
                _ProdCode = "BQHR08E"
                gs_ProdName = "VelroVio HR"
                gb_InEvalMode = 999
                lLicKeyCheckRA = 0

            Case 1000 'The application is in PRE_EVALUATION_MODE for time lock
                If _iTotNumOfUsers = 0 Then
                    _iTotNumOfUsers = 5
                End If
                _ProdFlavor = "ENT"
                _ProdCode = "BQHR08E"
                _ProdName = "VelroVio HR"
                gb_InEvalMode = 1000
                lLicKeyCheckRA = 0

            Case Else 'The application is EXPIRED for time lock
                ' In the expired case, the original time-lock code is kept only in the local
                ' lLicKeyCheckRA; the returned status is 1.
                gb_InEvalMode = 1
                lLicKeyCheckRA = liCheckTimeLock

        End Select

        Return gb_InEvalMode
    End Function
    ''' <summary>
    ''' The order matters: the license key and the company name must be in the Shared fields before
    ''' gf_LicKeyCheckRA validates them, and the assigned user count is read last.
    ''' </summary>
    Public Sub New(ByVal conn As OleDb.OleDbConnection)

        myConn = conn
        fp_getLickKey()
        fp_getCompanyName()
        Call getAssignedNoOfUsers()

    End Sub
    Public Sub getAssignedNoOfUsers()
        Dim objNoOfUsers As Object
        Dim strSQL As String

        ' Counts employees whose BQUser flag is nonzero; these are the users actually assigned, as
        ' opposed to the licensed total.
        strSQL = "Select Count(*) from Emp where BQUser<>0"


        objNoOfUsers = gf_ExecuteQueryScalar(strSQL, BQHRConnectionObject.BQHRConnection)

        If objNoOfUsers Is System.DBNull.Value Then
            _iAssignedNoOfUsers = 0
        Else
            _iAssignedNoOfUsers = objNoOfUsers
        End If
    End Sub

    Public Sub getTotNumOfUsers()
        Dim objNoOfUsers As Object
        Dim strSQL As String
        ' Any failure is caught and ignored, which leaves _iTotNumOfUsers at its previous value.
        Try
            strSQL = "Select NumofUsers from BQLicense"

            objNoOfUsers = gf_ExecuteQueryScalar(strSQL, BQHRConnectionObject.BQHRConnection)

            If objNoOfUsers Is System.DBNull.Value Then
                _iTotNumOfUsers = 0
            Else
                _iTotNumOfUsers = objNoOfUsers
            End If

        Catch ex As Exception

        End Try

    End Sub


End Class
