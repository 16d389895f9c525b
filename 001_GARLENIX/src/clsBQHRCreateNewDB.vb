Option Strict Off
Option Explicit On
Imports System.Data.OleDb
''' <summary>
''' Creates or opens the company datafile for a provider: "JET" works on an Access file through
''' clsBQHRCreateNewAccessDB, "SQL" hands over to frmSSDB (and clsBQHRCreateNewSQLDB). Each way
''' ends with the choice in the registry and BQHRConnectionObject reconnecting to it.
''' </summary>
Public Class clsBQHRCreateNewDB
    Private _sProvider As String

    Public Sub New(ByVal sProvider As String)
        _sProvider = sProvider.Trim.ToUpper
    End Sub

    ''' <summary>
    ''' Without a path the user names the new file; a path (the upgrade) is created as it is.
    ''' </summary>
    Public Function CreateBQHRDB(Optional ByVal sPath As String = "") As Integer
        If _sProvider = "SQL" Then
            Dim frmSQL As New frmSSDB
            frmSQL.fromOpen = False
            frmSQL.Type = _sProvider
            frmSQL.ShowDialog()
            fp_Reconnect()
            If frmSQL.success Then
                fp_AddBenefitTypes()
                fp_RunStartupWizard()
            End If
            fp_ShowInMain()
            Return 0
        End If

        Dim bAsk As Boolean = (sPath = "")
        If bAsk Then
            Dim fd As New SaveFileDialog
            fd.Title = "New VelroVio HR Datafile"
            fd.Filter = "VelroVio HR Datafile (*.mdb)|*.mdb"
            fd.DefaultExt = "mdb"
            fd.OverwritePrompt = True
            If fd.ShowDialog() <> DialogResult.OK Then
                fp_BackToOptions()
                Return -1
            End If
            sPath = fd.FileName
            ' The user agreed to replace the file; a datafile can only be created where none is.
            If IO.File.Exists(sPath) Then IO.File.Delete(sPath)
        End If

        Dim newDB As New clsBQHRCreateNewAccessDB(sPath)
        newDB.CreateAccessDB()
        fp_Reconnect()
        fp_AddBenefitTypes()
        ' The first-run interview follows a datafile the user has just made.
        If bAsk Then fp_RunStartupWizard()
        fp_ShowInMain()
        Return 0
    End Function

    Public Function OpenBQHRDB() As Integer
        If _sProvider = "SQL" Then
            Dim frmSQL As New frmSSDB
            frmSQL.fromOpen = True
            frmSQL.Type = _sProvider
            frmSQL.ShowDialog()
            fp_Reconnect()
            fp_ShowInMain()
            Return 0
        End If

        Dim fd As New OpenFileDialog
        fd.Title = "Open VelroVio HR Datafile"
        fd.Filter = "VelroVio HR Datafile (*.mdb)|*.mdb|All Files (*.*)|*.*"
        fd.CheckFileExists = True
        If fd.ShowDialog() <> DialogResult.OK Then
            fp_BackToOptions()
            Return -1
        End If

        ' Datafiles are made with the password "admin"; another one is asked for until it opens. A
        ' file that is no datafile, an empty answer or Cancel is a cancelled choice.
        Dim sPwd As String = "admin"
        Do
            Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & fd.FileName & ";Jet OLEDB:Database Password=" & sPwd)
            Try
                cn.Open()
                cn.Close()
                Exit Do
            Catch ex As OleDbException
                If ex.ErrorCode <> &H80040E4D Then
                    MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sPwd = ""
                Else
                    sPwd = InputBox(ex.Message & vbCrLf & " Please enter the correct password", "VelroVio HR")
                End If
                If sPwd = "" Then
                    fp_BackToOptions()
                    Return -1
                End If
            End Try
        Loop

        Dim VoReg As New clsBQHRRegistry
        VoReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "DataProvider", "JET")
        VoReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "Database", fd.FileName)
        VoReg.gp_WritetoReg("Software\BRINOMEX\GARLENIX", "PWD", gf_doEncrypt(sPwd))
        fp_Reconnect()
        fp_ShowInMain()
        Return 0
    End Function

    ''' <summary>
    ''' A new datafile starts with the two benefits the import of sick and vacation hours writes to
    ''' (BQToBQHRIntegration.clsGetSickVacfromBQ.BenefitType), accruing as in the sample datafile.
    ''' </summary>
    Private Sub fp_AddBenefitTypes()
        fp_AddBenefit(1, "Vacation", "VAC", 12, 1, 48, 1.5)
        fp_AddBenefit(2, "Sick Leave", "SICK", 12, 0.5)
    End Sub

    ''' <summary>
    ''' An active benefit counted in months (PeriodUnits 3) that earns days (EarnUnits 1); the tiers
    ''' are Period1, EarnRate1, Period2, ... and those not given are 0.
    ''' </summary>
    Private Sub fp_AddBenefit(ByVal iID As Integer, ByVal sName As String, ByVal sType As String, ByVal ParamArray dTiers() As Double)
        Dim cmd As New OleDbCommand("INSERT INTO BenefitList (BenefitTypeID, BenefitName, BenefitType, PeriodUnits, EarnUnits, IsInActive, Period1, EarnRate1, Period2, EarnRate2, Period3, EarnRate3, Period4, EarnRate4, Period5, EarnRate5, Period6, EarnRate6) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", BQHRConnectionObject.BQHRConnection)
        For Each v As Object In New Object() {iID, sName, sType, 3, 1, 0}
            cmd.Parameters.AddWithValue("?", v)
        Next
        For i As Integer = 0 To 11
            cmd.Parameters.AddWithValue("?", If(i < dTiers.Length, dTiers(i), 0.0))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Closing the shared connection makes its next use rebuild the string from the registry.
    ''' </summary>
    Private Sub fp_Reconnect()
        BQHRConnectionObject.sBQHRProvider = _sProvider
        BQHRConnectionObject.sBQHRConnectString = ""
        Try
            BQHRConnectionObject.BQHRConnection.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' From the File menu the main window then lists the datafile's employees and shows its company
    ''' and path, as File › Open Sample Company does.
    ''' </summary>
    Private Sub fp_ShowInMain()
        If Not CalledFromFile Then Exit Sub
        Try
            With frmMain.DefInstance
                .selEmpCmd.Connection = BQHRConnectionObject.BQHRConnection
                ds_G_Emp.Tables("Employee").Clear()
                .da_G_Emp.Fill(ds_G_Emp, "Employee")
                .sbfrmMain.Panels(1).Text = BQHRTimeLock.gs_CoName & " " & BQHRConnectionObject.sBQHRDBPath
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' At start a cancelled file choice goes back to the database options, whose Cancel ends the
    ''' program; from the File menu it changes nothing.
    ''' </summary>
    Private Sub fp_BackToOptions()
        If Not CalledFromFile Then BQHRConnectionObject.fp_DisplayDBOption()
    End Sub

    ''' <summary>
    ''' Shows the startup wizard on the new datafile, then runs the imports the user chose from
    ''' the sister payroll datafile.
    ''' </summary>
    Friend Sub fp_RunStartupWizard()
        Dim myConn As OleDbConnection = BQHRConnectionObject.BQHRConnection
        Dim wizard As New VelroVioHRStartupWizard.frmVelroVioHRStartupWizard(myConn, _sProvider, "BQHR08E")
        wizard.ShowDialog()
        If Not (wizard.GetEmployee Or wizard.GetSickAndVackHour) Then Exit Sub

        gp_getBQDBParams()
        If gs_BQConnectString Is Nothing OrElse gs_BQConnectString.Trim = "" Then
            MessageBox.Show("No VelroVio Datafile found, please run the VelroVio application!", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        Dim connBQ As New OleDbConnection(gs_BQConnectString)
        Try
            connBQ.Open()
            If wizard.GetEmployee Then
                Dim getEmployees As New BQToBQHRIntegration.clsGetBQToBQHREmployees(myConn, connBQ)
            End If
            If wizard.GetSickAndVackHour Then
                Dim getSickVac As New BQToBQHRIntegration.clsGetSickVacfromBQ(myConn, connBQ)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            connBQ.Close()
        End Try
    End Sub
End Class
