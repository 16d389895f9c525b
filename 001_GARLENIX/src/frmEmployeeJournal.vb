' Holds the form's state: separate datasets for journal rows, entry types and statuses, a currency
' manager with a cancel flag, an OLE DB connection, and a constructor that builds the designer's
' controls.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Object
Imports Microsoft.Win32
Imports Infragistics.Win


Partial Public Class frmEmployeeJournal


    Private ds_EmpJournal As New DataSet
    Private ds_JournalEntryType As New DataSet
    Private ds_JournalStatus As New DataSet
    Dim EmployeeJournalCrcyMgr As CurrencyManager
    Dim fb_CancelCrcyMgr As Boolean = False
    Private myReg As clsBQHRRegistry

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Shared m_vb6FormDefInstance As frmEmployeeJournal
    Private Shared m_InitializingDefInstance As Boolean

    Private myConn As New OleDbConnection
    Private dtEmp, dtJournalEntryType As DataTable
    ''' <summary>
    ''' Shared, so every instance of the form sees one value, which starts True.
    ''' </summary>
    Private Shared fbAllowRead As Boolean = True


#End Region

End Class
