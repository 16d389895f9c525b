' Holds the program's shared constants, enums and global state, and opens the compiled help file
' at a topic chosen for the caller. Each help overload turns its input (a form, or a menu key)
' into a topic ID, builds the help path from the startup folder and hands the ID to ShowHelp as
' number text. Module-level fields such as the connection object, time-lock status and employee
' DataSet are created or assigned once and read by the rest of the program.
Imports GARLENIX.mdlBQHRConstants.BQHRHelpID
Module mdlBQHRConstants

    ''' <summary>
    ''' Values start at 1, so a variable of this type left at its default of 0 matches no named
    ''' member.
    ''' </summary>
    Public Enum BenefitType
        VAC = 1
        SICK = 2
        OTHER = 3
    End Enum

    ''' <summary>
    ''' The Shared fields exist once for the whole program, while Connection belongs to each
    ''' separate instance of the structure.
    ''' </summary>
    Public Structure [Global]
        Friend Connection As System.Data.OleDb.OleDbConnection
        Friend Shared DecimalPlaces As Byte
        Friend Shared NumberFormat As String
        Friend Shared CurrencyFormat As String
    End Structure

    ''' <summary>
    ''' Topic IDs for the help file. They are passed to ShowHelp as number text, so Company goes in
    ''' as "6". No member is 0, which lets the form overload treat 0 as "no match".
    ''' </summary>
    Public Enum BQHRHelpID
        '///--Provided for the Menu and commands
        '//WELCOME  System
        Welcome = 1
        System_Requirements = 2
        Installation = 3
        Registration = 4
        Contact_BRINOMEX = 5
        '//Company
        Company = 6			' // "Company"    /Everything about Company
        Employee = 85       '/Everything about Employee
        Benefits = 86
        ReviewList = 82 '/Everything about Reviews
        '//Tutorial
        'Tutorial contain only samples& tips no specfic help topic
        '//Printing
        Printing_Help = 36

        Accessing_the_help = 34
        Finding_Info = 35
        Printing = 33
        'ID of the MODULE LEVEL
        '/COMPANY MODULE
        Contacts = 23    ' Employee contact information
        Payroll = 24 '/Employee payroll information
        Reviews = 25 '/Review history
        Incidents = 26 '/Incident history
        Journal = 27 '/Employee journal entries
        SalaryHistory = 28 '/Salary history
        BenefitsUsage = 29 '/Benefits Usage
        Tutorial = 31
        Getting_Help = 17
        Basic_Features = 37
        Backing_Up = 39
        Sales = 40
        Tech_Support = 41
        'ID of the Wizard/Tutorial/License/Toolbars/Status BAR/Menu lvel
        Starting_BQHR = 42
        Upsize_to_SQL_Server = 43
        File_Menu = 44
        Login = 45
        Company_Menu = 47
        Employee_Menu = 48
        Reports_Menu = 49
        Journal_Status = 83
        Assign_Benefits = 51
        Journal_Entry_Types = 81
        Forms = 53      ' Printing Forms
        VelroVio_HR_Navigation = 54
        Create_New_Company_DataBase = 56
        Change_Company_Name_User_Count = 57
        Activate_VelroVio_HR = 58
        Set_Up_VelroVio_HR_Users = 59
        Graphs = 69 '/company graph
        Overview = 70 '/employee overview
        ''' <summary>
        ''' Same value as Contacts (23), so both open one topic. Turning 23 back into a name can
        ''' give either member.
        ''' </summary>
        Employee_Contacts = 23
        Employee_Salary = 72
        Employee_Incidents = 73
        Employee_Journal = 74
        Employee_Payroll = 75
        Employee_Review = 76
        Employee_Benefits = 77
        License_Agreement = 8
        Licensing_and_Registration = 10
        Integrating_With_VelroVio = 11
        How_Benefits_Work = 12
        How_Journals_work = 13
        Startup_Inteview = 14
        Employee_Termination = 16
        How_Reviews_Work = 15
        CHANGE_PASSWORD = 19
        Report_Filters = 98
        Preferences = 104
        NewPath = 103

    End Enum

    ''' <summary>
    ''' The five Shared fields hold one value program-wide, but member is stored per instance.
    ''' </summary>
    Public Structure BQHRBenefitAccruedConstants
        '/Accured By Pay prd or timeLock Event
        Friend Shared Hours As Double
        Friend Shared Day As Double
        Friend Shared Week As Double
        Friend Shared Month As Double
        Friend Shared Year As Double

        Friend member As Double
    End Structure
    Public Const gs_AppName As String = "VelroVio HR"
    Public Const gs_AppCode As String = "GARLENIX"
    Public Const gs_BQHRKeyName As String = "Software\BRINOMEX\GARLENIX"
    ''' <summary>
    ''' Flag for sndPlaySound that makes it return at once while the sound keeps playing.
    ''' </summary>
    Public Const SND_ASYNC As Short = 1
    Public Declare Function sndPlaySound Lib "WINMM.DLL" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    ''' <summary>
    ''' In VB.NET a single As clause applies to both names, so both are String. Each BQHRHelp call
    ''' overwrites gsHelpFilePath.
    ''' </summary>
    Public gsHelpFilePath, gsCurrentLoggedUser As String
    Public gi_ResizeProblem As Integer
    Public TLStatus As clsTimeLockCheck.appRegStatus

    Public BQHRTimeLock As clsTimeLockCheck
    ''' <summary>
    ''' As New builds the connection object when the module is first used, so callers never see
    ''' Nothing here.
    ''' </summary>
    Public BQHRConnectionObject As New clsConnectionClass

    Public ds_G_Emp As New DataSet

''' <summary>
''' Compares the upper-cased form name with upper-cased literals, so case is ignored. For example,
''' "FrmEmp" becomes "FRMEMP", maps to Employee and opens topic "85". Names not listed leave IntID
''' at 0, so the user gets a message box instead of help.
''' </summary>
Public Sub BQHRHelp(ByVal frm As Form)

        Dim IntID As BQHRHelpID
        Dim Exp As Exception

        Select Case frm.Name.ToString.ToUpper
            '//Master
            '//Utility

            Case "frmAssignBenefits".ToUpper
                IntID = BQHRHelpID.Assign_Benefits
            Case "frmBenifitList".ToUpper
                IntID = BQHRHelpID.Benefits
            Case "frmCompany".ToUpper
                IntID = BQHRHelpID.Company
            Case "frmEmp".ToUpper
                IntID = BQHRHelpID.Employee
            Case "frmEmpBenefitUsage".ToUpper
                IntID = BQHRHelpID.BenefitsUsage
            Case "frmEmpContacts".ToUpper
                IntID = BQHRHelpID.Contacts
            Case "frmIncident".ToUpper
                IntID = BQHRHelpID.Incidents
            Case "frmEmployeeJournal".ToUpper
                IntID = BQHRHelpID.Journal
            Case "frmEmployeeReview".ToUpper
                IntID = BQHRHelpID.Reviews
            Case "frmEmpPayroll".ToUpper
                IntID = BQHRHelpID.Payroll
            Case "frmEmpSalaryHistory".ToUpper
                IntID = BQHRHelpID.SalaryHistory
            Case "frmJournalEntryTypes".ToUpper
                IntID = BQHRHelpID.Journal_Entry_Types
            Case "frmJournalStatus".ToUpper
                IntID = BQHRHelpID.Journal_Status
            Case "frmPassword".ToUpper
                IntID = BQHRHelpID.Login
            Case "frmPrintForms".ToUpper
                IntID = BQHRHelpID.Forms
            Case "frmReview".ToUpper
                IntID = BQHRHelpID.ReviewList
            ' An empty Case does not fall through in VB. frmSSDB (and frmUpdate below) keep IntID
            ' at 0 and get the message box.
            Case "frmSSDB".ToUpper
            Case "FRMDBOPTIONDIALOG"
                IntID = BQHRHelpID.Welcome
            Case "FRMEMPTERMINATION"
                IntID = BQHRHelpID.Employee_Termination
            Case "frmChangePwd".ToUpper
                IntID = BQHRHelpID.CHANGE_PASSWORD
            Case "frmRptFilter".ToUpper
                IntID = BQHRHelpID.Report_Filters
            Case "frmUpdate".ToUpper
            Case "frmPrefrences".ToUpper
                IntID = BQHRHelpID.Preferences
            Case "frmNewPath".ToUpper
                IntID = BQHRHelpID.NewPath
        End Select

        Try
            ' Nothing for an enum means 0. Because no member is 0, this catches every form that no
            ' Case set.
            If IntID = Nothing Then
                MessageBox.Show("Help MAP ID yet to be implemented for this Screen")
                Exit Sub
            End If

            ' The path is rebuilt on every call from the executable's folder, so the help file
            ' must sit next to it.
            gsHelpFilePath = Application.StartupPath & "\BQHR.chm"

            ' Any failure while opening the help file, such as a missing file, is caught and its
            ' text is shown to the user instead of being raised.
            Help.ShowHelp(frm, gsHelpFilePath, HelpNavigator.TopicId, CStr(IntID))
        Catch Exp
            MessageBox.Show(Exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' "Contents" and "kContents" open Welcome and "Sample" opens Tutorial. Any other key leaves
    ''' IntID at 0, and with no zero check here, "0" goes straight to ShowHelp.
    ''' </summary>
    Public Sub BQHRHelp(ByVal sKey As String)
        Dim IntID As BQHRHelpID
        Dim Exp As Exception

        Select Case sKey
            Case "Contents", "kContents"
                IntID = BQHRHelpID.Welcome
            Case "Sample"
                IntID = BQHRHelpID.Tutorial
        End Select

        Try
            gsHelpFilePath = Application.StartupPath & "\BQHR.chm"
            ' Nothing is passed as the parent, so the help window is not tied to any form.
            Help.ShowHelp(Nothing, gsHelpFilePath, HelpNavigator.TopicId, CStr(IntID))
        Catch Exp
            MessageBox.Show(Exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Calls the ANSI ChooseColorA dialog. The structure is passed ByRef so the dialog can write
    ''' the chosen colour back into it.
    ''' </summary>
    Public Declare Function CHOOSECOLOR_Renamed Lib "comdlg32.dll" Alias "ChooseColorA" (ByRef pChoosecolor As mdlGeneralFunctions.CHOOSECOLOR) As Integer

    ''' <summary>
    ''' These sums give 0+64=64 here, 4+32=36 for msgQYN, 0+16=16 for msgCOK and 4+16=20 for msgCYN,
    ''' matching the MsgBoxStyle bit values.
    ''' </summary>
    Public Const msgInfoOK As Integer = MsgBoxStyle.OkOnly + MsgBoxStyle.Information
    Public Const msgQYN As Integer = MsgBoxStyle.YesNo + MsgBoxStyle.Question
    Public Const msgCOK As Integer = MsgBoxStyle.OkOnly + MsgBoxStyle.Critical
    Public Const msgCYN As Integer = MsgBoxStyle.YesNo + MsgBoxStyle.Critical

    Public CalledFromFile As Boolean = False

    Public Const UPDATE_FILE_NAME As String = "BQHRUpdates2008.txt"
    Public Const HELP_CONTEXT As Integer = 1
End Module
