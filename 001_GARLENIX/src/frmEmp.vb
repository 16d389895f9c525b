' Holds the controls, data objects and shared flags of a partial Windows Forms form, builds its
' controls in the constructor through InitializeComponent, and releases the component container
' when the form is disposed.
Imports System.Data.OleDb

Partial Public Class frmEmp
    Inherits System.Windows.Forms.Form

    Dim myReg As clsBQHRRegistry
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmEmp_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picEmployee As System.Windows.Forms.PictureBox
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtLName As System.Windows.Forms.TextBox
    Friend WithEvents lblLName As System.Windows.Forms.Label
    Friend WithEvents txtMI As System.Windows.Forms.TextBox
    Friend WithEvents lblMI As System.Windows.Forms.Label
    Friend WithEvents txtFName As System.Windows.Forms.TextBox
    Friend WithEvents lblFName As System.Windows.Forms.Label
    Friend WithEvents lblSlt As System.Windows.Forms.Label
    Friend WithEvents lblEmpID As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblDepartment As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents dtDateHired As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblDateHired As System.Windows.Forms.Label
    Friend WithEvents lblManager As System.Windows.Forms.Label
    Friend WithEvents lblDateReleased As System.Windows.Forms.Label
    Friend WithEvents dtDateReleased As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents chkUser As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Created together with each form instance, so the data set exists before any code fills it;
    ''' WithEvents lets handlers elsewhere in the class receive its events.
    ''' </summary>
    Private WithEvents dsEmp As New DataSet
    Private empCrcyMannager As CurrencyManager
    ''' <summary>
    ''' Shared fields hold one value for every instance of the form, unlike the per-instance fields
    ''' above.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmEmp
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Made with no connection string, so it starts closed and must be given one before opening.
    ''' </summary>
    Private myConn As New OleDbConnection
    ''' <summary>
    ''' Starts True and keeps its value across all form instances until code changes it.
    ''' </summary>
    Private Shared fbAllowRead As Boolean = True
    Private Shared _frmShowThisForm As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, because every control field stays Nothing until it has.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so managed objects such as the
        ' container are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
