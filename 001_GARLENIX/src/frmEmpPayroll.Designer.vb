Partial Class frmEmpPayroll
#Region "Windows Form Designer generated code "
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents frmEmpPayroll_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmEmpPayroll_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpPayroll_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpPayroll_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpPayroll_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtRouting As System.Windows.Forms.TextBox
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents txtPenPerc As System.Windows.Forms.TextBox
    Friend WithEvents txtMedPerc As System.Windows.Forms.TextBox
    Friend WithEvents txtDentPerc As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc2Amt As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc1Amt As System.Windows.Forms.TextBox
    Friend WithEvents txtCafAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtVisAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtDentAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtMedAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtPenAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblMisc2 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents lblMisc1 As System.Windows.Forms.Label
    Friend WithEvents lblVision As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents lblDental As System.Windows.Forms.Label
    Friend WithEvents lblMedical As System.Windows.Forms.Label
    Friend WithEvents lblPension As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtCafPerc As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtDefPymtPerc As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc1Perc As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc2Perc As System.Windows.Forms.TextBox
    Friend WithEvents txtVisPerc As System.Windows.Forms.TextBox
    Friend WithEvents txtDefPymtAmt As System.Windows.Forms.TextBox
    Friend WithEvents cmbStateUnemploy As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStateDisability As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFedStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtFedWithholding As System.Windows.Forms.TextBox
    Friend WithEvents chkSS As System.Windows.Forms.CheckBox
    Friend WithEvents chkPension As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedicare As System.Windows.Forms.CheckBox
    Friend WithEvents chkFedTax As System.Windows.Forms.CheckBox
    Friend WithEvents chkFUTA As System.Windows.Forms.CheckBox
    Friend WithEvents chkDeferred As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtStateAllow As System.Windows.Forms.TextBox
    Friend WithEvents txtPIStateWithholding As System.Windows.Forms.TextBox
    Friend WithEvents txtEPStateMisc As System.Windows.Forms.TextBox
    Friend WithEvents txtLocalAllowances As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents txtPIStateUI As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtPIStateDI As System.Windows.Forms.TextBox
    Friend WithEvents lblStateUnEmpIns As System.Windows.Forms.Label
    Friend WithEvents txtFedAllow As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lab As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents cmbStateStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStateWithhold As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents cmbLocalW2ID As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLocalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtStanHrsDaily As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkAutoOT As System.Windows.Forms.CheckBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents cmbPayPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents mskSalary As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents ssDateLastRaise As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmpID As System.Windows.Forms.TextBox
    Friend WithEvents lblEmpID As System.Windows.Forms.Label
    Friend WithEvents TabTax As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabAllowance As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TBPayRoll As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents TBGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents lblLogofiller As System.Windows.Forms.Label
    Friend WithEvents picEmployee As System.Windows.Forms.PictureBox
    Friend WithEvents txtStateExtraWithholding As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutoDep As System.Windows.Forms.CheckBox
    Friend WithEvents grdEmp As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents daPayroll As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents txtStanHrsWeekly As System.Windows.Forms.TextBox
    Friend WithEvents selCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents insCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents updCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmbStateW2ID As System.Windows.Forms.ComboBox
    Friend WithEvents dockempPayroll As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmEmpPayrollUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmpPayrollUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmpPayrollUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmpPayrollUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmpPayrollAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents lblDeptt As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label

#End Region

#Region "Upgrade Support "

    Private Shared m_vb6FormDefInstance As frmEmpPayroll
    Private Shared m_InitializingDefInstance As Boolean

#End Region

    Private dsPayroll As New DataSet
    Private PayrollCrcyMannager As CurrencyManager
    Private dtEmp As New DataTable
    Private fb_hasChngdEvent As Boolean = False
    Private drEmpPayrollTable() As DataRow
    Private myReg As clsBQHRRegistry
    Private fb_cmbStateW2ID As Boolean = False
    Private fb_cmbStateUnemploy As Boolean = False
    Private fb_cmbStateDisability As Boolean = False
    Private fb_cmbStateWithhold As Boolean = False
    Private Const CurrencyMaxValue As Double = 922337203685477.5

    Private myConn As New OleDb.OleDbConnection
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ' To avoid overwriting the database in VelroVio HR 2008.
    ' This variable is for reading (component of) few methods of this class, so that saving, modifying the payroll table is not desired.
    Private Shared fbAllowRead As Boolean = True
End Class
