' Declares a Windows Forms form for recording an employee's benefit usage. It holds the shared
' state: a DataSet, a CurrencyManager for moving through bound rows, an OleDb connection, and
' adapters and commands for reading and writing data. Infragistics grids, combos, date editors and
' toolbars make up the user interface. The constructor has to run before any control is used, and
' Dispose releases the component container before the base form cleans up.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win


Partial Public Class frmEmpBenefitUsage
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Created with each form instance, so it exists and is empty before any adapter fills it.
    ''' </summary>
    Private ds_BenefitUsage As New DataSet
    ''' <summary>
    ''' Not assigned here, so it stays Nothing until code binds it to a list; reading Position
    ''' before then would fail.
    ''' </summary>
    Dim BenefitUsageCrcyMgr As CurrencyManager
    Dim myReg As clsBQHRRegistry
    Dim dsEmpBenfitAccrued As clsCalcBenifitsAccrued
    Friend WithEvents lblLogofiller As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnGetFromVelroVio As System.Windows.Forms.Button

    ''' <summary>
    ''' Starts False for every new instance of the form.
    ''' </summary>
    Dim fb_CancelCrcyMgr As Boolean = False

    'Required by the Windows Form Designer

    Private components As System.ComponentModel.IContainer
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmEmpBenefitUsage_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmEmpBenefitUsage_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpBenefitUsage_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpBenefitUsage_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents picEmployee As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grdEmp As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents da_BenefitList As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents cmbApprovedBy As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents txtTotalTimeOff As System.Windows.Forms.TextBox
    Friend WithEvents cmbEndDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cmbStartDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmbBenefitName As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents TBBenefitUsage As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents Sel_Cmd_BenefitList As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' OleDbDataAdapter.Fill runs the adapter's SelectCommand. Update sends added, changed and
    ''' deleted DataSet rows through its Insert, Update and Delete commands. The four commands below
    ''' are declared next to this adapter.
    ''' </summary>
    Friend WithEvents da_BenefitUsage As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents selcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents Inscmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents updcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents delcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents grdBenefitUsage As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dockBenifitUsage As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmEmpBenefitUsageUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmpBenefitUsageUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmpBenefitUsageUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Shared fields belong to the class, not to one form, so every instance of frmEmpBenefitUsage
    ''' sees the same value.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmEmpBenefitUsage
    Private Shared m_InitializingDefInstance As Boolean
#End Region

    ''' <summary>
    ''' Created with no connection string. One must be assigned before Open or any adapter call that
    ''' needs the connection.
    ''' </summary>
    Dim myConn As New OleDbConnection

    Dim dtEmp As New DataTable
    ''' <summary>
    ''' Shared and initialised to True, so a change made through one form instance affects every
    ''' other instance.
    ''' </summary>
    Private Shared fbAllowRead As Boolean = True

    ''' <summary>
    ''' The WithEvents control fields are Nothing until assigned, so any code that touches them must
    ''' run after InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are released only when disposing is True, meaning Dispose was called
        ' directly. On the finalizer path they are skipped, because they may already have been
        ' collected.
        If disposing Then
            ' The container is Nothing if no components were ever added to it, so this check
            ' avoids a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the base form's own cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

End Class
