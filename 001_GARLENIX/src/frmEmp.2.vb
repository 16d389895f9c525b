Partial Public Class frmEmp
    Inherits System.Windows.Forms.Form


  ''' <remarks>Required by the Windows Form Designer</remarks>
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance
        Dim kGo As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kHelp As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kClone As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kSave As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kDelete1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kNew As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kClose As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kCancel1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kSearch1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kEmployeeGrid2 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kNew3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kHelp3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kSave3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kCancel3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kDelete3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kClose3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kSetPassword As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim KEmpMasterFile_Detail_Rpt1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim KEmpListByHireDate_Rpt1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim KEmpListByBirthDate_Rpt1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim KEmpMasterFile_Detail_Rpt As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim KEmpListByHireDate_Rpt As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kSetPassword1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim KEmpListByBirthDate_Rpt As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kSave1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kCancel As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kDelete As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kNew1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kClose1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim kEmployeeGrid As Infragistics.Win.UltraWinToolbars.ButtonTool
		Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane
		Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane
		Dim ppEmp As Infragistics.Win.UltraWinToolbars.PopupMenuTool
		Dim ppEmp1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
		Dim kPrint4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
		Dim kPrint5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
		Dim resources As System.ComponentModel.ComponentResourceManager

        resources = New System.ComponentModel.ComponentResourceManager(GetType(frmEmp))
        Dim kFilters As Infragistics.Win.UltraWinToolbars.StateButtonTool
        Dim kAutofit As Infragistics.Win.UltraWinToolbars.StateButtonTool
        Dim kFilters1 As Infragistics.Win.UltraWinToolbars.StateButtonTool
        Dim kSearch2 As Infragistics.Win.UltraWinToolbars.TextBoxTool
        Dim kSearch As Infragistics.Win.UltraWinToolbars.TextBoxTool
		Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        kSearch2 = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        kGo = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        kFilters = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kFilters", "")
        kHelp3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        ppEmp = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        kSetPassword1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSetPassword")
        kSave1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        kCancel = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        kDelete = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        kNew1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        kClose1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        kEmployeeGrid = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeGrid")
        kHelp = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Appearance1 = New Infragistics.Win.Appearance
        kClone = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClone")
        Appearance2 = New Infragistics.Win.Appearance
        kSave = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Appearance3 = New Infragistics.Win.Appearance
        kDelete1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Appearance4 = New Infragistics.Win.Appearance
        kNew = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Appearance5 = New Infragistics.Win.Appearance
        kClose = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Appearance6 = New Infragistics.Win.Appearance
        kSearch = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        kAutofit = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Appearance7 = New Infragistics.Win.Appearance
        kFilters1 = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kFilters", "")
        Appearance8 = New Infragistics.Win.Appearance
        kCancel1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Appearance9 = New Infragistics.Win.Appearance
        kSearch1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Appearance10 = New Infragistics.Win.Appearance
        kEmployeeGrid2 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeGrid")
        ppEmp1 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ppEmp")
        kNew3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        kSave3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        kCancel3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        kDelete3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        kPrint4 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        kClose3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        kSetPassword = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSetPassword")
        Appearance11 = New Infragistics.Win.Appearance
        kPrint5 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Appearance12 = New Infragistics.Win.Appearance
        KEmpMasterFile_Detail_Rpt1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpMasterFile(Detail)Rpt")
        KEmpListByHireDate_Rpt1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpListByHireDateRpt")
        KEmpListByBirthDate_Rpt1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpListByBirthDateRpt")
		KEmpMasterFile_Detail_Rpt = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpMasterFile(Detail)Rpt")
		KEmpListByHireDate_Rpt = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpListByHireDateRpt")
		KEmpListByBirthDate_Rpt = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpListByBirthDateRpt")
        UltraTab1 = New Infragistics.Win.UltraWinTabControl.UltraTab
        UltraTab2 = New Infragistics.Win.UltraWinTabControl.UltraTab
        UltraTab3 = New Infragistics.Win.UltraWinTabControl.UltraTab
		UltraTab4 = New Infragistics.Win.UltraWinTabControl.UltraTab
        UltraTab5 = New Infragistics.Win.UltraWinTabControl.UltraTab
        UltraTab6 = New Infragistics.Win.UltraWinTabControl.UltraTab
        DockAreaPane1 = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("4b179b91-3b84-42d0-8d20-fbda0cf86346"))
        DockableControlPane1 = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("e757a8d8-84e6-4a6c-abbd-3a46d094bd4e"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("4b179b91-3b84-42d0-8d20-fbda0cf86346"), -1)
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblNewPicture = New System.Windows.Forms.LinkLabel
        Me.lblRemovePic = New System.Windows.Forms.LinkLabel
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtSlt = New System.Windows.Forms.ComboBox
        Me.mskssn = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.dtDOB = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.lblDOB = New System.Windows.Forms.Label
        Me.mskBillRate = New System.Windows.Forms.TextBox
        Me.lblBillRate = New System.Windows.Forms.Label
        Me.lblOTBillRate = New System.Windows.Forms.Label
        Me.mskOTBillRate = New System.Windows.Forms.TextBox
        Me.lblOTCostRate = New System.Windows.Forms.Label
        Me.mskOTCostRate = New System.Windows.Forms.TextBox
        Me.lblCostRate = New System.Windows.Forms.Label
        Me.mskCostRate = New System.Windows.Forms.TextBox
        Me.dtDateHired = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.lblDateHired = New System.Windows.Forms.Label
        Me.lblDateReleased = New System.Windows.Forms.Label
        Me.dtDateReleased = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblDepartment = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtLName = New System.Windows.Forms.TextBox
        Me.lblLName = New System.Windows.Forms.Label
        Me.txtMI = New System.Windows.Forms.TextBox
        Me.lblMI = New System.Windows.Forms.Label
        Me.txtFName = New System.Windows.Forms.TextBox
        Me.lblFName = New System.Windows.Forms.Label
        Me.lblSlt = New System.Windows.Forms.Label
        Me.lblEmpID = New System.Windows.Forms.Label
        Me.txtEmpID = New System.Windows.Forms.TextBox
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblManager = New System.Windows.Forms.Label
        Me.lblSSN = New System.Windows.Forms.Label
        Me.txtDept = New System.Windows.Forms.ComboBox
        Me.txtTitle = New System.Windows.Forms.ComboBox
        Me.lblLogofiller = New System.Windows.Forms.Label
        Me.picEmployee = New System.Windows.Forms.PictureBox
        Me.chkUser = New System.Windows.Forms.CheckBox
        Me.cmbEmpMgr = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblEmpURL = New System.Windows.Forms.Label
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.rtfMemo = New System.Windows.Forms.TextBox
        Me.mskFax = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.mskPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.mskZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblEmpMemo = New System.Windows.Forms.Label
        Me.lblZip = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtStreet2 = New System.Windows.Forms.TextBox
        Me.lblStreet = New System.Windows.Forms.Label
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.EmpPager = New System.Windows.Forms.Label
        Me.lblEmpCell = New System.Windows.Forms.Label
        Me.lblHPhone = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.mskHPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.mskCell = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.mskPager = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtState = New System.Windows.Forms.ComboBox
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grdEmpContact = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grdEmpBenifits = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grdEmpJournal = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grdEmpDocuments = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkActiveOnly = New System.Windows.Forms.CheckBox
        Me.grdEmployee = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.TBEmp = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.frmEmp_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblGetEmployees = New System.Windows.Forms.Label
        Me.lblBenefitsAsOf = New System.Windows.Forms.Label
        Me.cmbDateAsOf = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.TBEmpDetails = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.daEmp = New System.Data.OleDb.OleDbDataAdapter
        Me.delcmd = New System.Data.OleDb.OleDbCommand
        Me.Inscmd = New System.Data.OleDb.OleDbCommand
        Me.selcmd = New System.Data.OleDb.OleDbCommand
        Me.updcmd = New System.Data.OleDb.OleDbCommand
        Me.selEmpContact = New System.Data.OleDb.OleDbCommand
        Me.InsEmpContact = New System.Data.OleDb.OleDbCommand
        Me.updEmpContact = New System.Data.OleDb.OleDbCommand
        Me.delEmpContact = New System.Data.OleDb.OleDbCommand
        Me.daEmpContact = New System.Data.OleDb.OleDbDataAdapter
        Me.dockableWindow = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmEmpUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me._frmEmp_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmp_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmp_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmp_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ttEmp = New System.Windows.Forms.ToolTip(Me.components)
        Me.selEmpDocuments = New System.Data.OleDb.OleDbCommand
        Me.InsEmpDocuments = New System.Data.OleDb.OleDbCommand
        Me.updEmpDocuments = New System.Data.OleDb.OleDbCommand
        Me.delEmpDocuments = New System.Data.OleDb.OleDbCommand
        Me.daEmpDocuments = New System.Data.OleDb.OleDbDataAdapter
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.dtDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateHired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateReleased, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmpMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.grdEmpContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.grdEmpBenifits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.grdEmpJournal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.grdEmpDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBEmp.SuspendLayout()
        Me.frmEmp_Fill_Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cmbDateAsOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBEmpDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBEmpDetails.SuspendLayout()
        CType(Me.dockableWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblNewPicture)
        Me.UltraTabPageControl1.Controls.Add(Me.lblRemovePic)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmail)
        Me.UltraTabPageControl1.Controls.Add(Me.txtEmail)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSlt)
        Me.UltraTabPageControl1.Controls.Add(Me.mskssn)
        Me.UltraTabPageControl1.Controls.Add(Me.dtDOB)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDOB)
        Me.UltraTabPageControl1.Controls.Add(Me.mskBillRate)
        Me.UltraTabPageControl1.Controls.Add(Me.lblBillRate)
        Me.UltraTabPageControl1.Controls.Add(Me.lblOTBillRate)
        Me.UltraTabPageControl1.Controls.Add(Me.mskOTBillRate)
        Me.UltraTabPageControl1.Controls.Add(Me.lblOTCostRate)
        Me.UltraTabPageControl1.Controls.Add(Me.mskOTCostRate)
        Me.UltraTabPageControl1.Controls.Add(Me.lblCostRate)
        Me.UltraTabPageControl1.Controls.Add(Me.mskCostRate)
        Me.UltraTabPageControl1.Controls.Add(Me.dtDateHired)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDateHired)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDateReleased)
        Me.UltraTabPageControl1.Controls.Add(Me.dtDateReleased)
        Me.UltraTabPageControl1.Controls.Add(Me.lblTitle)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDepartment)
        Me.UltraTabPageControl1.Controls.Add(Me.txtCompany)
        Me.UltraTabPageControl1.Controls.Add(Me.lblCompany)
        Me.UltraTabPageControl1.Controls.Add(Me.txtLName)
        Me.UltraTabPageControl1.Controls.Add(Me.lblLName)
        Me.UltraTabPageControl1.Controls.Add(Me.txtMI)
        Me.UltraTabPageControl1.Controls.Add(Me.lblMI)
        Me.UltraTabPageControl1.Controls.Add(Me.txtFName)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFName)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSlt)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmpID)
        Me.UltraTabPageControl1.Controls.Add(Me.txtEmpID)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbStatus)
        Me.UltraTabPageControl1.Controls.Add(Me.lblStatus)
        Me.UltraTabPageControl1.Controls.Add(Me.lblManager)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSSN)
        Me.UltraTabPageControl1.Controls.Add(Me.txtDept)
        Me.UltraTabPageControl1.Controls.Add(Me.txtTitle)
        Me.UltraTabPageControl1.Controls.Add(Me.lblLogofiller)
        Me.UltraTabPageControl1.Controls.Add(Me.picEmployee)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUser)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbEmpMgr)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(590, 232)
        '
        'lblNewPicture
        '
        Me.lblNewPicture.BackColor = System.Drawing.Color.Transparent
        Me.lblNewPicture.Location = New System.Drawing.Point(455, 160)
        Me.lblNewPicture.Name = "lblNewPicture"
        Me.lblNewPicture.Size = New System.Drawing.Size(37, 14)
        Me.lblNewPicture.TabIndex = 13
        Me.lblNewPicture.TabStop = True
        Me.lblNewPicture.Text = "Add"
        Me.lblNewPicture.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemovePic
        '
        Me.lblRemovePic.BackColor = System.Drawing.Color.Transparent
        Me.lblRemovePic.Location = New System.Drawing.Point(523, 160)
        Me.lblRemovePic.Name = "lblRemovePic"
        Me.lblRemovePic.Size = New System.Drawing.Size(54, 14)
        Me.lblRemovePic.TabIndex = 14
        Me.lblRemovePic.TabStop = True
        Me.lblRemovePic.Text = "Remove"
        Me.lblRemovePic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmail
        '
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(22, 146)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(48, 14)
        Me.lblEmail.TabIndex = 124
        Me.lblEmail.Text = "Email:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Blue
        Me.txtEmail.Location = New System.Drawing.Point(74, 143)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(164, 20)
        Me.txtEmail.TabIndex = 11
        '
        'txtSlt
        '
        Me.txtSlt.Location = New System.Drawing.Point(74, 58)
        Me.txtSlt.Name = "txtSlt"
        Me.txtSlt.Size = New System.Drawing.Size(48, 21)
        Me.txtSlt.TabIndex = 3
        '
        'mskssn
        '
        Me.mskssn.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.mskssn.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskssn.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskssn.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.mskssn.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskssn.InputMask = "999-99-9999"
        Me.mskssn.Location = New System.Drawing.Point(313, 16)
        Me.mskssn.Name = "mskssn"
        Me.mskssn.Size = New System.Drawing.Size(125, 20)
        Me.mskssn.TabIndex = 2
        Me.mskssn.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.mskssn.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'dtDOB
        '
        Me.dtDOB.DateTime = New Date(2006, 9, 27, 0, 0, 0, 0)
        Me.dtDOB.Location = New System.Drawing.Point(313, 143)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Size = New System.Drawing.Size(125, 21)
        Me.dtDOB.TabIndex = 12
        Me.dtDOB.Value = New Date(2006, 9, 27, 0, 0, 0, 0)
        '
        'lblDOB
        '
        Me.lblDOB.BackColor = System.Drawing.Color.Transparent
        Me.lblDOB.Location = New System.Drawing.Point(249, 146)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(58, 14)
        Me.lblDOB.TabIndex = 119
        Me.lblDOB.Text = "Birth Date:"
        Me.lblDOB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskBillRate
        '
        Me.mskBillRate.Location = New System.Drawing.Point(238, 203)
        Me.mskBillRate.Name = "mskBillRate"
        Me.mskBillRate.Size = New System.Drawing.Size(56, 20)
        Me.mskBillRate.TabIndex = 19
        Me.mskBillRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBillRate
        '
        Me.lblBillRate.BackColor = System.Drawing.Color.Transparent
        Me.lblBillRate.Location = New System.Drawing.Point(175, 206)
        Me.lblBillRate.Name = "lblBillRate"
        Me.lblBillRate.Size = New System.Drawing.Size(58, 14)
        Me.lblBillRate.TabIndex = 108
        Me.lblBillRate.Text = "Bill Rate:"
        Me.lblBillRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOTBillRate
        '
        Me.lblOTBillRate.BackColor = System.Drawing.Color.Transparent
        Me.lblOTBillRate.Location = New System.Drawing.Point(306, 206)
        Me.lblOTBillRate.Name = "lblOTBillRate"
        Me.lblOTBillRate.Size = New System.Drawing.Size(30, 14)
        Me.lblOTBillRate.TabIndex = 107
        Me.lblOTBillRate.Text = "OT:"
        Me.lblOTBillRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskOTBillRate
        '
        Me.mskOTBillRate.Location = New System.Drawing.Point(340, 203)
        Me.mskOTBillRate.Name = "mskOTBillRate"
        Me.mskOTBillRate.Size = New System.Drawing.Size(56, 20)
        Me.mskOTBillRate.TabIndex = 20
        Me.mskOTBillRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOTCostRate
        '
        Me.lblOTCostRate.BackColor = System.Drawing.Color.Transparent
        Me.lblOTCostRate.Location = New System.Drawing.Point(304, 177)
        Me.lblOTCostRate.Name = "lblOTCostRate"
        Me.lblOTCostRate.Size = New System.Drawing.Size(32, 14)
        Me.lblOTCostRate.TabIndex = 109
        Me.lblOTCostRate.Text = "OT:"
        Me.lblOTCostRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskOTCostRate
        '
        Me.mskOTCostRate.Location = New System.Drawing.Point(340, 174)
        Me.mskOTCostRate.Name = "mskOTCostRate"
        Me.mskOTCostRate.Size = New System.Drawing.Size(56, 20)
        Me.mskOTCostRate.TabIndex = 18
        Me.mskOTCostRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCostRate
        '
        Me.lblCostRate.BackColor = System.Drawing.Color.Transparent
        Me.lblCostRate.Location = New System.Drawing.Point(173, 177)
        Me.lblCostRate.Name = "lblCostRate"
        Me.lblCostRate.Size = New System.Drawing.Size(58, 14)
        Me.lblCostRate.TabIndex = 110
        Me.lblCostRate.Text = "Pay Rate:"
        Me.lblCostRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskCostRate
        '
        Me.mskCostRate.Location = New System.Drawing.Point(238, 174)
        Me.mskCostRate.Name = "mskCostRate"
        Me.mskCostRate.Size = New System.Drawing.Size(56, 20)
        Me.mskCostRate.TabIndex = 17
        Me.mskCostRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtDateHired
        '
        Me.dtDateHired.DateTime = New Date(2006, 9, 27, 0, 0, 0, 0)
        Me.dtDateHired.Location = New System.Drawing.Point(74, 174)
        Me.dtDateHired.Name = "dtDateHired"
        Me.dtDateHired.Size = New System.Drawing.Size(90, 21)
        Me.dtDateHired.TabIndex = 15
        Me.dtDateHired.Value = New Date(2006, 9, 27, 0, 0, 0, 0)
        '
        'lblDateHired
        '
        Me.lblDateHired.BackColor = System.Drawing.Color.Transparent
        Me.lblDateHired.Location = New System.Drawing.Point(16, 177)
        Me.lblDateHired.Name = "lblDateHired"
        Me.lblDateHired.Size = New System.Drawing.Size(54, 14)
        Me.lblDateHired.TabIndex = 96
        Me.lblDateHired.Text = "Hired:"
        Me.lblDateHired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateReleased
        '
        Me.lblDateReleased.BackColor = System.Drawing.Color.Transparent
        Me.lblDateReleased.Location = New System.Drawing.Point(6, 206)
        Me.lblDateReleased.Name = "lblDateReleased"
        Me.lblDateReleased.Size = New System.Drawing.Size(64, 14)
        Me.lblDateReleased.TabIndex = 97
        Me.lblDateReleased.Text = "Released:"
        Me.lblDateReleased.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtDateReleased
        '
        Me.dtDateReleased.DateTime = New Date(2006, 9, 27, 0, 0, 0, 0)
        Me.dtDateReleased.Location = New System.Drawing.Point(74, 203)
        Me.dtDateReleased.Name = "dtDateReleased"
        Me.dtDateReleased.Size = New System.Drawing.Size(90, 21)
        Me.dtDateReleased.TabIndex = 16
        Me.dtDateReleased.Value = New Date(2006, 9, 27, 0, 0, 0, 0)
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(269, 93)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(38, 14)
        Me.lblTitle.TabIndex = 80
        Me.lblTitle.Text = "Title:"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDepartment
        '
        Me.lblDepartment.BackColor = System.Drawing.Color.Transparent
        Me.lblDepartment.Location = New System.Drawing.Point(2, 92)
        Me.lblDepartment.Name = "lblDepartment"
        Me.lblDepartment.Size = New System.Drawing.Size(68, 14)
        Me.lblDepartment.TabIndex = 78
        Me.lblDepartment.Text = "Department:"
        Me.lblDepartment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(74, 117)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(164, 20)
        Me.txtCompany.TabIndex = 9
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany.Location = New System.Drawing.Point(12, 120)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(58, 14)
        Me.lblCompany.TabIndex = 76
        Me.lblCompany.Text = "Company:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLName
        '
        Me.txtLName.Location = New System.Drawing.Point(313, 58)
        Me.txtLName.MaxLength = 45
        Me.txtLName.Name = "txtLName"
        Me.txtLName.Size = New System.Drawing.Size(125, 20)
        Me.txtLName.TabIndex = 6
        '
        'lblLName
        '
        Me.lblLName.BackColor = System.Drawing.Color.Transparent
        Me.lblLName.Location = New System.Drawing.Point(313, 44)
        Me.lblLName.Name = "lblLName"
        Me.lblLName.Size = New System.Drawing.Size(62, 14)
        Me.lblLName.TabIndex = 70
        Me.lblLName.Text = "Last Name:"
        Me.lblLName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMI
        '
        Me.txtMI.Location = New System.Drawing.Point(262, 58)
        Me.txtMI.Name = "txtMI"
        Me.txtMI.Size = New System.Drawing.Size(30, 20)
        Me.txtMI.TabIndex = 5
        '
        'lblMI
        '
        Me.lblMI.BackColor = System.Drawing.Color.Transparent
        Me.lblMI.Location = New System.Drawing.Point(265, 44)
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Size = New System.Drawing.Size(24, 14)
        Me.lblMI.TabIndex = 68
        Me.lblMI.Text = "MI:"
        Me.lblMI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFName
        '
        Me.txtFName.Location = New System.Drawing.Point(126, 58)
        Me.txtFName.MaxLength = 45
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Size = New System.Drawing.Size(112, 20)
        Me.txtFName.TabIndex = 4
        '
        'lblFName
        '
        Me.lblFName.BackColor = System.Drawing.Color.Transparent
        Me.lblFName.Location = New System.Drawing.Point(126, 44)
        Me.lblFName.Name = "lblFName"
        Me.lblFName.Size = New System.Drawing.Size(64, 14)
        Me.lblFName.TabIndex = 66
        Me.lblFName.Text = "First Name:"
        Me.lblFName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSlt
        '
        Me.lblSlt.BackColor = System.Drawing.Color.Transparent
        Me.lblSlt.Location = New System.Drawing.Point(32, 61)
        Me.lblSlt.Name = "lblSlt"
        Me.lblSlt.Size = New System.Drawing.Size(38, 14)
        Me.lblSlt.TabIndex = 64
        Me.lblSlt.Text = "Name:"
        Me.lblSlt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmpID
        '
        Me.lblEmpID.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpID.Location = New System.Drawing.Point(-2, 19)
        Me.lblEmpID.Name = "lblEmpID"
        Me.lblEmpID.Size = New System.Drawing.Size(72, 14)
        Me.lblEmpID.TabIndex = 62
        Me.lblEmpID.Text = "Employee ID: "
        Me.lblEmpID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmpID
        '
        Me.txtEmpID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmpID.Location = New System.Drawing.Point(74, 16)
        Me.txtEmpID.MaxLength = 65
        Me.txtEmpID.Name = "txtEmpID"
        Me.txtEmpID.Size = New System.Drawing.Size(164, 20)
        Me.txtEmpID.TabIndex = 1
        '
        'cmbStatus
        '
        Me.cmbStatus.Location = New System.Drawing.Point(485, 206)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(95, 21)
        Me.cmbStatus.TabIndex = 21
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(438, 210)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(40, 14)
        Me.lblStatus.TabIndex = 74
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblManager
        '
        Me.lblManager.BackColor = System.Drawing.Color.Transparent
        Me.lblManager.Location = New System.Drawing.Point(255, 119)
        Me.lblManager.Name = "lblManager"
        Me.lblManager.Size = New System.Drawing.Size(52, 14)
        Me.lblManager.TabIndex = 98
        Me.lblManager.Text = "Manager:"
        Me.lblManager.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSN
        '
        Me.lblSSN.Location = New System.Drawing.Point(272, 19)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(36, 14)
        Me.lblSSN.TabIndex = 72
        Me.lblSSN.Text = "SSN:"
        Me.lblSSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDept
        '
        Me.txtDept.Location = New System.Drawing.Point(74, 89)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(170, 21)
        Me.txtDept.TabIndex = 7
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(313, 89)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(125, 21)
        Me.txtTitle.TabIndex = 8
        '
        'lblLogofiller
        '
        Me.lblLogofiller.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblLogofiller.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogofiller.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogofiller.ForeColor = System.Drawing.Color.Transparent
        Me.lblLogofiller.Image = CType(resources.GetObject("lblLogofiller.Image"), System.Drawing.Image)
        Me.lblLogofiller.Location = New System.Drawing.Point(446, 6)
        Me.lblLogofiller.Name = "lblLogofiller"
        Me.lblLogofiller.Size = New System.Drawing.Size(138, 150)
        Me.lblLogofiller.TabIndex = 113
        Me.lblLogofiller.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picEmployee
        '
        Me.picEmployee.BackColor = System.Drawing.Color.Transparent
        Me.picEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEmployee.Location = New System.Drawing.Point(446, 6)
        Me.picEmployee.Name = "picEmployee"
        Me.picEmployee.Size = New System.Drawing.Size(138, 150)
        Me.picEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmployee.TabIndex = 17
        Me.picEmployee.TabStop = False
        '
        'chkUser
        '
        Me.chkUser.BackColor = System.Drawing.Color.Transparent
        Me.chkUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser.ForeColor = System.Drawing.Color.Blue
        Me.chkUser.Location = New System.Drawing.Point(449, 182)
        Me.chkUser.Name = "chkUser"
        Me.chkUser.Size = New System.Drawing.Size(122, 16)
        Me.chkUser.TabIndex = 22
        Me.chkUser.Text = "VelroVio HR User "
        Me.chkUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUser.UseVisualStyleBackColor = False
        '
        'cmbEmpMgr
        '
        Me.cmbEmpMgr.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbEmpMgr.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbEmpMgr.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Default
        Me.cmbEmpMgr.Location = New System.Drawing.Point(313, 117)
        Me.cmbEmpMgr.Name = "cmbEmpMgr"
        Me.cmbEmpMgr.Size = New System.Drawing.Size(125, 20)
        Me.cmbEmpMgr.TabIndex = 10
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.lblEmpURL)
        Me.UltraTabPageControl2.Controls.Add(Me.txtURL)
        Me.UltraTabPageControl2.Controls.Add(Me.rtfMemo)
        Me.UltraTabPageControl2.Controls.Add(Me.mskFax)
        Me.UltraTabPageControl2.Controls.Add(Me.mskPhone)
        Me.UltraTabPageControl2.Controls.Add(Me.mskZip)
        Me.UltraTabPageControl2.Controls.Add(Me.Label5)
        Me.UltraTabPageControl2.Controls.Add(Me.Label4)
        Me.UltraTabPageControl2.Controls.Add(Me.Label3)
        Me.UltraTabPageControl2.Controls.Add(Me.Label2)
        Me.UltraTabPageControl2.Controls.Add(Me.lblEmpMemo)
        Me.UltraTabPageControl2.Controls.Add(Me.lblZip)
        Me.UltraTabPageControl2.Controls.Add(Me.lblState)
        Me.UltraTabPageControl2.Controls.Add(Me.txtCity)
        Me.UltraTabPageControl2.Controls.Add(Me.lblCity)
        Me.UltraTabPageControl2.Controls.Add(Me.txtStreet2)
        Me.UltraTabPageControl2.Controls.Add(Me.lblStreet)
        Me.UltraTabPageControl2.Controls.Add(Me.txtStreet)
        Me.UltraTabPageControl2.Controls.Add(Me.txtCountry)
        Me.UltraTabPageControl2.Controls.Add(Me.lblCountry)
        Me.UltraTabPageControl2.Controls.Add(Me.EmpPager)
        Me.UltraTabPageControl2.Controls.Add(Me.lblEmpCell)
        Me.UltraTabPageControl2.Controls.Add(Me.lblHPhone)
        Me.UltraTabPageControl2.Controls.Add(Me.lblPhone)
        Me.UltraTabPageControl2.Controls.Add(Me.lblFax)
        Me.UltraTabPageControl2.Controls.Add(Me.mskHPhone)
        Me.UltraTabPageControl2.Controls.Add(Me.mskCell)
        Me.UltraTabPageControl2.Controls.Add(Me.mskPager)
        Me.UltraTabPageControl2.Controls.Add(Me.txtState)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(590, 232)
        '
        'lblEmpURL
        '
        Me.lblEmpURL.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpURL.Location = New System.Drawing.Point(22, 138)
        Me.lblEmpURL.Name = "lblEmpURL"
        Me.lblEmpURL.Size = New System.Drawing.Size(48, 14)
        Me.lblEmpURL.TabIndex = 125
        Me.lblEmpURL.Text = "URL:"
        Me.lblEmpURL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtURL
        '
        Me.txtURL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURL.ForeColor = System.Drawing.Color.Blue
        Me.txtURL.Location = New System.Drawing.Point(74, 134)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(274, 20)
        Me.txtURL.TabIndex = 7
        '
        'rtfMemo
        '
        Me.rtfMemo.Location = New System.Drawing.Point(74, 164)
        Me.rtfMemo.Multiline = True
        Me.rtfMemo.Name = "rtfMemo"
        Me.rtfMemo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rtfMemo.Size = New System.Drawing.Size(514, 60)
        Me.rtfMemo.TabIndex = 13
        '
        'mskFax
        '
        Me.mskFax.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFax.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFax.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.mskFax.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskFax.InputMask = "(999) 999-9999"
        Me.mskFax.Location = New System.Drawing.Point(444, 134)
        Me.mskFax.Name = "mskFax"
        Me.mskFax.Size = New System.Drawing.Size(128, 20)
        Me.mskFax.TabIndex = 12
        Me.mskFax.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.mskFax.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'mskPhone
        '
        Me.mskPhone.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPhone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPhone.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.mskPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskPhone.InputMask = "(999) 999-9999"
        Me.mskPhone.Location = New System.Drawing.Point(444, 30)
        Me.mskPhone.Name = "mskPhone"
        Me.mskPhone.SelectAllBehavior = Infragistics.Win.UltraWinMaskedEdit.MaskSelectAllBehavior.SelectEnteredCharacters
        Me.mskPhone.Size = New System.Drawing.Size(128, 20)
        Me.mskPhone.TabIndex = 8
        Me.mskPhone.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.mskPhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'mskZip
        '
        Me.mskZip.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.mskZip.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskZip.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.mskZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskZip.InputMask = "999999999"
        Me.mskZip.Location = New System.Drawing.Point(74, 109)
        Me.mskZip.Name = "mskZip"
        Me.mskZip.Size = New System.Drawing.Size(100, 20)
        Me.mskZip.TabIndex = 5
        Me.mskZip.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.mskZip.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(439, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 2)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "Label5"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(62, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(280, 2)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = "Label4"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(377, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 14)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "Contacts:"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Address:"
        '
        'lblEmpMemo
        '
        Me.lblEmpMemo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpMemo.Location = New System.Drawing.Point(18, 170)
        Me.lblEmpMemo.Name = "lblEmpMemo"
        Me.lblEmpMemo.Size = New System.Drawing.Size(52, 14)
        Me.lblEmpMemo.TabIndex = 116
        Me.lblEmpMemo.Text = "Memo:"
        Me.lblEmpMemo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZip
        '
        Me.lblZip.BackColor = System.Drawing.Color.Transparent
        Me.lblZip.Location = New System.Drawing.Point(46, 112)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(24, 14)
        Me.lblZip.TabIndex = 98
        Me.lblZip.Text = "Zip:"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(235, 85)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(44, 14)
        Me.lblState.TabIndex = 96
        Me.lblState.Text = "State:"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(74, 82)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(150, 20)
        Me.txtCity.TabIndex = 3
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.Transparent
        Me.lblCity.Location = New System.Drawing.Point(26, 85)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(44, 14)
        Me.lblCity.TabIndex = 94
        Me.lblCity.Text = "City:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStreet2
        '
        Me.txtStreet2.Location = New System.Drawing.Point(74, 56)
        Me.txtStreet2.Name = "txtStreet2"
        Me.txtStreet2.Size = New System.Drawing.Size(274, 20)
        Me.txtStreet2.TabIndex = 2
        '
        'lblStreet
        '
        Me.lblStreet.BackColor = System.Drawing.Color.Transparent
        Me.lblStreet.Location = New System.Drawing.Point(22, 33)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(48, 14)
        Me.lblStreet.TabIndex = 90
        Me.lblStreet.Text = "Street:"
        Me.lblStreet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(74, 30)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(274, 20)
        Me.txtStreet.TabIndex = 1
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(240, 109)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(108, 20)
        Me.txtCountry.TabIndex = 6
        '
        'lblCountry
        '
        Me.lblCountry.Location = New System.Drawing.Point(184, 112)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(52, 14)
        Me.lblCountry.TabIndex = 100
        Me.lblCountry.Text = "Country:"
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EmpPager
        '
        Me.EmpPager.BackColor = System.Drawing.Color.Transparent
        Me.EmpPager.Location = New System.Drawing.Point(403, 112)
        Me.EmpPager.Name = "EmpPager"
        Me.EmpPager.Size = New System.Drawing.Size(38, 14)
        Me.EmpPager.TabIndex = 104
        Me.EmpPager.Text = "Pager:"
        Me.EmpPager.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmpCell
        '
        Me.lblEmpCell.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpCell.Location = New System.Drawing.Point(393, 85)
        Me.lblEmpCell.Name = "lblEmpCell"
        Me.lblEmpCell.Size = New System.Drawing.Size(48, 14)
        Me.lblEmpCell.TabIndex = 102
        Me.lblEmpCell.Text = "Cell:"
        Me.lblEmpCell.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHPhone
        '
        Me.lblHPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblHPhone.Location = New System.Drawing.Point(367, 59)
        Me.lblHPhone.Name = "lblHPhone"
        Me.lblHPhone.Size = New System.Drawing.Size(74, 14)
        Me.lblHPhone.TabIndex = 108
        Me.lblHPhone.Text = "Home Phone:"
        Me.lblHPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPhone.Location = New System.Drawing.Point(371, 33)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(70, 14)
        Me.lblPhone.TabIndex = 111
        Me.lblPhone.Text = "Phone:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.Transparent
        Me.lblFax.Location = New System.Drawing.Point(405, 137)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(36, 14)
        Me.lblFax.TabIndex = 105
        Me.lblFax.Text = "Fax #:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskHPhone
        '
        Me.mskHPhone.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskHPhone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskHPhone.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.mskHPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskHPhone.InputMask = "(999) 999-9999"
        Me.mskHPhone.Location = New System.Drawing.Point(444, 56)
        Me.mskHPhone.Name = "mskHPhone"
        Me.mskHPhone.Size = New System.Drawing.Size(128, 20)
        Me.mskHPhone.TabIndex = 9
        Me.mskHPhone.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.mskHPhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'mskCell
        '
        Me.mskCell.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskCell.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskCell.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.mskCell.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskCell.InputMask = "(999) 999-9999"
        Me.mskCell.Location = New System.Drawing.Point(444, 82)
        Me.mskCell.Name = "mskCell"
        Me.mskCell.Size = New System.Drawing.Size(128, 20)
        Me.mskCell.TabIndex = 10
        Me.mskCell.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.mskCell.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'mskPager
        '
        Me.mskPager.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPager.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPager.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.mskPager.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskPager.InputMask = "(999) 999-9999"
        Me.mskPager.Location = New System.Drawing.Point(444, 109)
        Me.mskPager.Name = "mskPager"
        Me.mskPager.Size = New System.Drawing.Size(128, 20)
        Me.mskPager.TabIndex = 11
        Me.mskPager.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.mskPager.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(281, 82)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(68, 21)
        Me.txtState.TabIndex = 4
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.grdEmpContact)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(591, 94)
        '
        'grdEmpContact
        '
        Me.grdEmpContact.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEmpContact.Location = New System.Drawing.Point(2, 2)
        Me.grdEmpContact.Name = "grdEmpContact"
        Me.grdEmpContact.Size = New System.Drawing.Size(587, 90)
        Me.grdEmpContact.TabIndex = 2
        Me.grdEmpContact.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.grdEmpBenifits)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(591, 94)
        '
        'grdEmpBenifits
        '
        Me.grdEmpBenifits.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEmpBenifits.Location = New System.Drawing.Point(2, 2)
        Me.grdEmpBenifits.Name = "grdEmpBenifits"
        Me.grdEmpBenifits.Size = New System.Drawing.Size(627, 90)
        Me.grdEmpBenifits.TabIndex = 2
        Me.grdEmpBenifits.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.grdEmpJournal)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(591, 94)
        '
        'grdEmpJournal
        '
        Me.grdEmpJournal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEmpJournal.Location = New System.Drawing.Point(2, 2)
        Me.grdEmpJournal.Name = "grdEmpJournal"
        Me.grdEmpJournal.Size = New System.Drawing.Size(627, 90)
        Me.grdEmpJournal.TabIndex = 1
        Me.grdEmpJournal.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.grdEmpDocuments)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(591, 94)
        '
        'grdEmpDocuments
        '
        Me.grdEmpDocuments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEmpDocuments.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdEmpDocuments.Location = New System.Drawing.Point(2, 2)
        Me.grdEmpDocuments.Name = "grdEmpDocuments"
        Me.grdEmpDocuments.Size = New System.Drawing.Size(627, 90)
        Me.grdEmpDocuments.TabIndex = 2
        Me.grdEmpDocuments.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkActiveOnly)
        Me.Panel2.Controls.Add(Me.grdEmployee)
        Me.Panel2.Location = New System.Drawing.Point(0, 18)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(135, 364)
        Me.Panel2.TabIndex = 3
        '
        'chkActiveOnly
        '
        Me.chkActiveOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkActiveOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkActiveOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActiveOnly.ForeColor = System.Drawing.Color.Blue
        Me.chkActiveOnly.Location = New System.Drawing.Point(3, 342)
        Me.chkActiveOnly.Name = "chkActiveOnly"
        Me.chkActiveOnly.Size = New System.Drawing.Size(122, 16)
        Me.chkActiveOnly.TabIndex = 23
        Me.chkActiveOnly.Text = "Show Active Only"
        Me.chkActiveOnly.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActiveOnly.UseVisualStyleBackColor = False
        '
        'grdEmployee
        '
        Me.grdEmployee.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB.SetContextMenuUltra(Me.grdEmployee, "ppEmp")
        Me.grdEmployee.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdEmployee.Location = New System.Drawing.Point(3, 3)
        Me.grdEmployee.Name = "grdEmployee"
        Me.grdEmployee.Size = New System.Drawing.Size(129, 333)
        Me.grdEmployee.TabIndex = 1
        Me.grdEmployee.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        Me.grdEmployee.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        '
        'TB
        '
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(948, 32)
        kSearch2.InstanceProps.Width = 134
        kHelp3.InstanceProps.IsFirstInGroup = True
        kSave1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {kSearch2, kGo, kFilters, kHelp3, ppEmp, kSetPassword1, kSave1, kCancel, kDelete, kNew1, kClose1, kEmployeeGrid})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.False
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.Absent
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.True
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        kHelp.SharedProps.AppearancesSmall.Appearance = Appearance1
        kHelp.SharedProps.Caption = "&Help"
        kHelp.SharedProps.Category = "Buttons"
        kHelp.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        kHelp.SharedProps.ToolTipText = "Display help for Employee screen"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        kClone.SharedProps.AppearancesSmall.Appearance = Appearance2
        kClone.SharedProps.Caption = "Clon&e"
        kClone.SharedProps.Category = "Buttons"
        kClone.SharedProps.ToolTipText = "Clone selected employee"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        kSave.SharedProps.AppearancesSmall.Appearance = Appearance3
        kSave.SharedProps.Caption = "&Save"
        kSave.SharedProps.Category = "Buttons"
        kSave.SharedProps.ToolTipText = "Save data"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        kDelete1.SharedProps.AppearancesSmall.Appearance = Appearance4
        kDelete1.SharedProps.Caption = "&Delete"
        kDelete1.SharedProps.Category = "Buttons"
        kDelete1.SharedProps.ToolTipText = "Delete selected employee"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        kNew.SharedProps.AppearancesSmall.Appearance = Appearance5
        kNew.SharedProps.Caption = "&New"
        kNew.SharedProps.Category = "Buttons"
        kNew.SharedProps.ToolTipText = "Add new employee"
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        kClose.SharedProps.AppearancesSmall.Appearance = Appearance6
        kClose.SharedProps.Caption = "&Close"
        kClose.SharedProps.Category = "Buttons"
        kClose.SharedProps.ToolTipText = "Close Employee screen"
        kSearch.SharedProps.Category = "Search"
        kSearch.SharedProps.ToolTipText = "Enter search criteria"
        kSearch.Text = "Search"
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        kAutofit.SharedProps.AppearancesSmall.Appearance = Appearance7
        kAutofit.SharedProps.Caption = "A&FC"
        kAutofit.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        kAutofit.SharedProps.ToolTipText = "Auto Fit Columns"
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        kFilters1.SharedProps.AppearancesSmall.Appearance = Appearance8
        kFilters1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        kFilters1.SharedProps.ToolTipText = "Filters (On/Off)"
        kFilters1.SharedProps.Visible = False
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        kCancel1.SharedProps.AppearancesSmall.Appearance = Appearance9
        kCancel1.SharedProps.Caption = "Cance&l"
        kCancel1.SharedProps.Enabled = False
        kCancel1.SharedProps.ToolTipText = "Cancel data that is being entered"
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        kSearch1.SharedProps.AppearancesSmall.Appearance = Appearance10
        kSearch1.SharedProps.Caption = "Sea&rch"
        kSearch1.SharedProps.ToolTipText = "Search"
        kEmployeeGrid2.SharedProps.Caption = "Sho&w Grid"
        kEmployeeGrid2.SharedProps.ToolTipText = "Show employee grid"
        kEmployeeGrid2.SharedProps.Visible = False
        ppEmp1.SharedProps.Caption = "ppEmp"
        ppEmp1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {kNew3, kSave3, kCancel3, kDelete3, kPrint4, kClose3})
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        kSetPassword.SharedProps.AppearancesSmall.Appearance = Appearance11
        kSetPassword.SharedProps.Caption = "P&assword"
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        kPrint5.SharedProps.AppearancesSmall.Appearance = Appearance12
        kPrint5.SharedProps.Caption = "&Print"
        kPrint5.SharedProps.Category = "Buttons"
        kPrint5.SharedProps.ToolTipText = "View/Print Reports"
        kPrint5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KEmpMasterFile_Detail_Rpt1, KEmpListByHireDate_Rpt1, KEmpListByBirthDate_Rpt1})
        KEmpMasterFile_Detail_Rpt.SharedProps.Caption = "Employee Master File (Detail)"
        KEmpListByHireDate_Rpt.SharedProps.Caption = "Employee List by Hire Date"
        KEmpListByBirthDate_Rpt.SharedProps.Caption = "Employee List by Birth Date"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {kHelp, kClone, kSave, kDelete1, kNew, kClose, kSearch, kAutofit, kFilters1, kCancel1, kSearch1, kEmployeeGrid2, ppEmp1, kSetPassword, kPrint5, KEmpMasterFile_Detail_Rpt, KEmpListByHireDate_Rpt, KEmpListByBirthDate_Rpt})
        '
        'TBEmp
        '
        Me.TBEmp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB.SetContextMenuUltra(Me.TBEmp, "ppEmp")
        Me.TBEmp.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TBEmp.Controls.Add(Me.UltraTabPageControl1)
        Me.TBEmp.Controls.Add(Me.UltraTabPageControl2)
        Me.TBEmp.Location = New System.Drawing.Point(4, 2)
        Me.TBEmp.Name = "TBEmp"
        Me.TBEmp.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TBEmp.Size = New System.Drawing.Size(594, 258)
        Me.TBEmp.TabIndex = 45
        UltraTab1.Key = "kGeneral"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "General"
        UltraTab1.ToolTipText = "General information of selected employee"
        UltraTab2.Key = "kOther"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Details"
        UltraTab2.ToolTipText = "Address and contact information of selected employee"
        Me.TBEmp.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(590, 232)
        '
        'frmEmp_Fill_Panel
        '
        Me.frmEmp_Fill_Panel.Controls.Add(Me.Panel1)
        Me.frmEmp_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmEmp_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmEmp_Fill_Panel.Location = New System.Drawing.Point(140, 50)
        Me.frmEmp_Fill_Panel.Name = "frmEmp_Fill_Panel"
        Me.frmEmp_Fill_Panel.Size = New System.Drawing.Size(601, 382)
        Me.frmEmp_Fill_Panel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lblGetEmployees)
        Me.Panel1.Controls.Add(Me.lblBenefitsAsOf)
        Me.Panel1.Controls.Add(Me.cmbDateAsOf)
        Me.Panel1.Controls.Add(Me.TBEmpDetails)
        Me.Panel1.Controls.Add(Me.TBEmp)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(601, 382)
        Me.Panel1.TabIndex = 0
        '
        'lblGetEmployees
        '
        Me.lblGetEmployees.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGetEmployees.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGetEmployees.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGetEmployees.ForeColor = System.Drawing.Color.Blue
        Me.lblGetEmployees.Image = CType(resources.GetObject("lblGetEmployees.Image"), System.Drawing.Image)
        Me.lblGetEmployees.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGetEmployees.Location = New System.Drawing.Point(370, 4)
        Me.lblGetEmployees.Name = "lblGetEmployees"
        Me.lblGetEmployees.Size = New System.Drawing.Size(216, 14)
        Me.lblGetEmployees.TabIndex = 121
        Me.lblGetEmployees.Text = "Get Employees From VelroVio"
        Me.lblGetEmployees.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBenefitsAsOf
        '
        Me.lblBenefitsAsOf.BackColor = System.Drawing.Color.Transparent
        Me.lblBenefitsAsOf.Location = New System.Drawing.Point(330, 268)
        Me.lblBenefitsAsOf.Name = "lblBenefitsAsOf"
        Me.lblBenefitsAsOf.Size = New System.Drawing.Size(144, 14)
        Me.lblBenefitsAsOf.TabIndex = 120
        Me.lblBenefitsAsOf.Text = "Benefits Accrued As Of:"
        Me.lblBenefitsAsOf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBenefitsAsOf.Visible = False
        '
        'cmbDateAsOf
        '
        Me.cmbDateAsOf.Location = New System.Drawing.Point(480, 262)
        Me.cmbDateAsOf.Name = "cmbDateAsOf"
        Me.cmbDateAsOf.Size = New System.Drawing.Size(104, 21)
        Me.cmbDateAsOf.TabIndex = 110
        Me.cmbDateAsOf.Visible = False
        '
        'TBEmpDetails
        '
        Me.TBEmpDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBEmpDetails.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TBEmpDetails.Controls.Add(Me.UltraTabPageControl3)
        Me.TBEmpDetails.Controls.Add(Me.UltraTabPageControl4)
        Me.TBEmpDetails.Controls.Add(Me.UltraTabPageControl5)
        Me.TBEmpDetails.Controls.Add(Me.UltraTabPageControl6)
        Me.TBEmpDetails.Location = New System.Drawing.Point(3, 262)
        Me.TBEmpDetails.Name = "TBEmpDetails"
        Me.TBEmpDetails.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TBEmpDetails.Size = New System.Drawing.Size(595, 120)
        Me.TBEmpDetails.TabIndex = 109
        UltraTab3.Key = "kContacts"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Contacts"
        UltraTab3.ToolTipText = "Contacts of selected employee"
        UltraTab4.Key = "kBenefits"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Benefits"
        UltraTab4.ToolTipText = "Benefits history of selected employee"
        UltraTab5.Key = "kJournal"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Journal"
        UltraTab5.ToolTipText = "Journal entries of selected employee"
        UltraTab6.Key = "kDocuments"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Documents"
        Me.TBEmpDetails.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(591, 94)
        '
        'daEmp
        '
        Me.daEmp.DeleteCommand = Me.delcmd
        Me.daEmp.InsertCommand = Me.Inscmd
        Me.daEmp.SelectCommand = Me.selcmd
        Me.daEmp.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Emp", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BQUser", "BQUser"), New System.Data.Common.DataColumnMapping("EmpBillRate", "EmpBillRate"), New System.Data.Common.DataColumnMapping("EmpBirthDate", "EmpBirthDate"), New System.Data.Common.DataColumnMapping("EmpCellPhone", "EmpCellPhone"), New System.Data.Common.DataColumnMapping("EmpCity", "EmpCity"), New System.Data.Common.DataColumnMapping("EmpCompany", "EmpCompany"), New System.Data.Common.DataColumnMapping("EmpCostRate", "EmpCostRate"), New System.Data.Common.DataColumnMapping("EmpCountry", "EmpCountry"), New System.Data.Common.DataColumnMapping("EmpDateHired", "EmpDateHired"), New System.Data.Common.DataColumnMapping("EmpDateReleased", "EmpDateReleased"), New System.Data.Common.DataColumnMapping("EmpDepartment", "EmpDepartment"), New System.Data.Common.DataColumnMapping("EmpEmail", "EmpEmail"), New System.Data.Common.DataColumnMapping("EmpFax", "EmpFax"), New System.Data.Common.DataColumnMapping("EmpFName", "EmpFName"), New System.Data.Common.DataColumnMapping("EmpHPhone", "EmpHPhone"), New System.Data.Common.DataColumnMapping("EmpLName", "EmpLName"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("EmpManager", "EmpManager"), New System.Data.Common.DataColumnMapping("EmpMemo", "EmpMemo"), New System.Data.Common.DataColumnMapping("EmpMI", "EmpMI"), New System.Data.Common.DataColumnMapping("EmpOTBillRate", "EmpOTBillRate"), New System.Data.Common.DataColumnMapping("EmpOTCostRate", "EmpOTCostRate"), New System.Data.Common.DataColumnMapping("EmpPager", "EmpPager"), New System.Data.Common.DataColumnMapping("EmpPhone", "EmpPhone"), New System.Data.Common.DataColumnMapping("EmpPicture", "EmpPicture"), New System.Data.Common.DataColumnMapping("EmpReview1Freq", "EmpReview1Freq"), New System.Data.Common.DataColumnMapping("EmpReview2Freq", "EmpReview2Freq"), New System.Data.Common.DataColumnMapping("EmpSalt", "EmpSalt"), New System.Data.Common.DataColumnMapping("EmpSSN", "EmpSSN"), New System.Data.Common.DataColumnMapping("EmpState", "EmpState"), New System.Data.Common.DataColumnMapping("EmpStreet", "EmpStreet"), New System.Data.Common.DataColumnMapping("EmpStreet2", "EmpStreet2"), New System.Data.Common.DataColumnMapping("EmpTitle", "EmpTitle"), New System.Data.Common.DataColumnMapping("EmpURL", "EmpURL"), New System.Data.Common.DataColumnMapping("EmpZip", "EmpZip"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("Status", "Status")})})
        Me.daEmp.UpdateCommand = Me.updcmd
        '
        'delcmd
        '
        Me.delcmd.CommandText = "DELETE FROM Emp WHERE (EmployeeID = ?)"
        Me.delcmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'Inscmd
        '
        Me.Inscmd.CommandText = resources.GetString("Inscmd.CommandText")
        Me.Inscmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("BQUser", System.Data.OleDb.OleDbType.SmallInt, 0, "BQUser"), New System.Data.OleDb.OleDbParameter("EmpBillRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpBillRate"), New System.Data.OleDb.OleDbParameter("EmpBirthDate", System.Data.OleDb.OleDbType.DBDate, 0, "EmpBirthDate"), New System.Data.OleDb.OleDbParameter("EmpCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpCellPhone"), New System.Data.OleDb.OleDbParameter("EmpCity", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpCity"), New System.Data.OleDb.OleDbParameter("EmpCompany", System.Data.OleDb.OleDbType.VarWChar, 95, "EmpCompany"), New System.Data.OleDb.OleDbParameter("EmpCostRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpCostRate"), New System.Data.OleDb.OleDbParameter("EmpCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "EmpCountry"), New System.Data.OleDb.OleDbParameter("EmpDateHired", System.Data.OleDb.OleDbType.DBDate, 0, "EmpDateHired"), New System.Data.OleDb.OleDbParameter("EmpDateReleased", System.Data.OleDb.OleDbType.DBDate, 0, "EmpDateReleased"), New System.Data.OleDb.OleDbParameter("EmpDepartment", System.Data.OleDb.OleDbType.VarWChar, 50, "EmpDepartment"), New System.Data.OleDb.OleDbParameter("EmpEmail", System.Data.OleDb.OleDbType.VarWChar, 75, "EmpEmail"), New System.Data.OleDb.OleDbParameter("EmpFax", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpFax"), New System.Data.OleDb.OleDbParameter("EmpFName", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpFName"), New System.Data.OleDb.OleDbParameter("EmpHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpHPhone"), New System.Data.OleDb.OleDbParameter("EmpLName", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpLName"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EmpManager", System.Data.OleDb.OleDbType.VarWChar, 65, "EmpManager"), New System.Data.OleDb.OleDbParameter("EmpMemo", System.Data.OleDb.OleDbType.VarWChar, 0, "EmpMemo"), New System.Data.OleDb.OleDbParameter("EmpMI", System.Data.OleDb.OleDbType.VarWChar, 1, "EmpMI"), New System.Data.OleDb.OleDbParameter("EmpOTBillRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpOTBillRate"), New System.Data.OleDb.OleDbParameter("EmpOTCostRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpOTCostRate"), New System.Data.OleDb.OleDbParameter("EmpPager", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpPager"), New System.Data.OleDb.OleDbParameter("EmpPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpPhone"), New System.Data.OleDb.OleDbParameter("EmpPicture", System.Data.OleDb.OleDbType.VarBinary, 0, "EmpPicture"), New System.Data.OleDb.OleDbParameter("EmpReview1Freq", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpReview1Freq"), New System.Data.OleDb.OleDbParameter("EmpReview2Freq", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpReview2Freq"), New System.Data.OleDb.OleDbParameter("EmpSalt", System.Data.OleDb.OleDbType.VarWChar, 4, "EmpSalt"), New System.Data.OleDb.OleDbParameter("EmpSSN", System.Data.OleDb.OleDbType.VarWChar, 9, "EmpSSN"), New System.Data.OleDb.OleDbParameter("EmpState", System.Data.OleDb.OleDbType.VarWChar, 3, "EmpState"), New System.Data.OleDb.OleDbParameter("EmpStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "EmpStreet"), New System.Data.OleDb.OleDbParameter("EmpStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "EmpStreet2"), New System.Data.OleDb.OleDbParameter("EmpTitle", System.Data.OleDb.OleDbType.VarWChar, 30, "EmpTitle"), New System.Data.OleDb.OleDbParameter("EmpURL", System.Data.OleDb.OleDbType.VarWChar, 75, "EmpURL"), New System.Data.OleDb.OleDbParameter("EmpZip", System.Data.OleDb.OleDbType.VarWChar, 10, "EmpZip"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Status", System.Data.OleDb.OleDbType.VarWChar, 15, "Status")})
        '
        'selcmd
        '
        Me.selcmd.CommandText = resources.GetString("selcmd.CommandText")
        '
        'updcmd
        '
        Me.updcmd.CommandText = resources.GetString("updcmd.CommandText")
        Me.updcmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("BQUser", System.Data.OleDb.OleDbType.SmallInt, 0, "BQUser"), New System.Data.OleDb.OleDbParameter("EmpBillRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpBillRate"), New System.Data.OleDb.OleDbParameter("EmpBirthDate", System.Data.OleDb.OleDbType.DBDate, 0, "EmpBirthDate"), New System.Data.OleDb.OleDbParameter("EmpCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpCellPhone"), New System.Data.OleDb.OleDbParameter("EmpCity", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpCity"), New System.Data.OleDb.OleDbParameter("EmpCompany", System.Data.OleDb.OleDbType.VarWChar, 95, "EmpCompany"), New System.Data.OleDb.OleDbParameter("EmpCostRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpCostRate"), New System.Data.OleDb.OleDbParameter("EmpCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "EmpCountry"), New System.Data.OleDb.OleDbParameter("EmpDateHired", System.Data.OleDb.OleDbType.DBDate, 0, "EmpDateHired"), New System.Data.OleDb.OleDbParameter("EmpDateReleased", System.Data.OleDb.OleDbType.DBDate, 0, "EmpDateReleased"), New System.Data.OleDb.OleDbParameter("EmpDepartment", System.Data.OleDb.OleDbType.VarWChar, 50, "EmpDepartment"), New System.Data.OleDb.OleDbParameter("EmpEmail", System.Data.OleDb.OleDbType.VarWChar, 75, "EmpEmail"), New System.Data.OleDb.OleDbParameter("EmpFax", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpFax"), New System.Data.OleDb.OleDbParameter("EmpFName", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpFName"), New System.Data.OleDb.OleDbParameter("EmpHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpHPhone"), New System.Data.OleDb.OleDbParameter("EmpLName", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpLName"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EmpManager", System.Data.OleDb.OleDbType.VarWChar, 65, "EmpManager"), New System.Data.OleDb.OleDbParameter("EmpMemo", System.Data.OleDb.OleDbType.VarWChar, 0, "EmpMemo"), New System.Data.OleDb.OleDbParameter("EmpMI", System.Data.OleDb.OleDbType.VarWChar, 1, "EmpMI"), New System.Data.OleDb.OleDbParameter("EmpOTBillRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpOTBillRate"), New System.Data.OleDb.OleDbParameter("EmpOTCostRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpOTCostRate"), New System.Data.OleDb.OleDbParameter("EmpPager", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpPager"), New System.Data.OleDb.OleDbParameter("EmpPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpPhone"), New System.Data.OleDb.OleDbParameter("EmpPicture", System.Data.OleDb.OleDbType.VarBinary, 0, "EmpPicture"), New System.Data.OleDb.OleDbParameter("EmpReview1Freq", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpReview1Freq"), New System.Data.OleDb.OleDbParameter("EmpReview2Freq", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpReview2Freq"), New System.Data.OleDb.OleDbParameter("EmpSalt", System.Data.OleDb.OleDbType.VarWChar, 4, "EmpSalt"), New System.Data.OleDb.OleDbParameter("EmpSSN", System.Data.OleDb.OleDbType.VarWChar, 9, "EmpSSN"), New System.Data.OleDb.OleDbParameter("EmpState", System.Data.OleDb.OleDbType.VarWChar, 3, "EmpState"), New System.Data.OleDb.OleDbParameter("EmpStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "EmpStreet"), New System.Data.OleDb.OleDbParameter("EmpStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "EmpStreet2"), New System.Data.OleDb.OleDbParameter("EmpTitle", System.Data.OleDb.OleDbType.VarWChar, 30, "EmpTitle"), New System.Data.OleDb.OleDbParameter("EmpURL", System.Data.OleDb.OleDbType.VarWChar, 75, "EmpURL"), New System.Data.OleDb.OleDbParameter("EmpZip", System.Data.OleDb.OleDbType.VarWChar, 10, "EmpZip"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Status", System.Data.OleDb.OleDbType.VarWChar, 15, "Status"), New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'selEmpContact
        '
        Me.selEmpContact.CommandText = resources.GetString("selEmpContact.CommandText")
        '
        'InsEmpContact
        '
        Me.InsEmpContact.CommandText = resources.GetString("InsEmpContact.CommandText")
        Me.InsEmpContact.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactCellPhone"), New System.Data.OleDb.OleDbParameter("ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, "ContactCity"), New System.Data.OleDb.OleDbParameter("ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "ContactCountry"), New System.Data.OleDb.OleDbParameter("ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactFax"), New System.Data.OleDb.OleDbParameter("ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactHPhone"), New System.Data.OleDb.OleDbParameter("ContactID", System.Data.OleDb.OleDbType.Guid, 0, "ContactID"), New System.Data.OleDb.OleDbParameter("ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, "ContactName"), New System.Data.OleDb.OleDbParameter("ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactPhone"), New System.Data.OleDb.OleDbParameter("ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactRelation"), New System.Data.OleDb.OleDbParameter("ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, "ContactState"), New System.Data.OleDb.OleDbParameter("ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet"), New System.Data.OleDb.OleDbParameter("ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet2"), New System.Data.OleDb.OleDbParameter("ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, "ContactZip"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, "isEmergencyContact"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated")})
        '
        'updEmpContact
        '
        Me.updEmpContact.CommandText = resources.GetString("updEmpContact.CommandText")
        Me.updEmpContact.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactCellPhone"), New System.Data.OleDb.OleDbParameter("ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, "ContactCity"), New System.Data.OleDb.OleDbParameter("ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "ContactCountry"), New System.Data.OleDb.OleDbParameter("ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactFax"), New System.Data.OleDb.OleDbParameter("ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactHPhone"), New System.Data.OleDb.OleDbParameter("ContactID", System.Data.OleDb.OleDbType.Guid, 0, "ContactID"), New System.Data.OleDb.OleDbParameter("ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, "ContactName"), New System.Data.OleDb.OleDbParameter("ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactPhone"), New System.Data.OleDb.OleDbParameter("ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactRelation"), New System.Data.OleDb.OleDbParameter("ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, "ContactState"), New System.Data.OleDb.OleDbParameter("ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet"), New System.Data.OleDb.OleDbParameter("ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet2"), New System.Data.OleDb.OleDbParameter("ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, "ContactZip"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, "isEmergencyContact"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Original_ContactID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCellPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCellPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCellPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCity1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCountry", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCountry1", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCountry", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactFax", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactFax1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactFax", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactHPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactHPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactHPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactName", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactName1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactName", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactRelation", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactRelation1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactRelation", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactState", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactState1", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactState", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactStreet1", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactStreet21", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactZip1", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_EmployeeID1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "isEmergencyContact", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_isEmergencyContact1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "isEmergencyContact", System.Data.DataRowVersion.Original, Nothing)})
        '
        'delEmpContact
        '
        Me.delEmpContact.CommandText = resources.GetString("delEmpContact.CommandText")
        Me.delEmpContact.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_ContactID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCellPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCellPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCellPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCity1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCountry", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactCountry1", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCountry", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactFax", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactFax1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactFax", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactHPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactHPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactHPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactName", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactName1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactName", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactPhone", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactRelation", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactRelation1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactRelation", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactState", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactState1", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactState", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactStreet1", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactStreet21", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ContactZip1", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_EmployeeID1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "isEmergencyContact", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_isEmergencyContact1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "isEmergencyContact", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daEmpContact
        '
        Me.daEmpContact.DeleteCommand = Me.delEmpContact
        Me.daEmpContact.InsertCommand = Me.InsEmpContact
        Me.daEmpContact.SelectCommand = Me.selEmpContact
        Me.daEmpContact.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpContacts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ContactCellPhone", "ContactCellPhone"), New System.Data.Common.DataColumnMapping("ContactCity", "ContactCity"), New System.Data.Common.DataColumnMapping("ContactCountry", "ContactCountry"), New System.Data.Common.DataColumnMapping("ContactFax", "ContactFax"), New System.Data.Common.DataColumnMapping("ContactHPhone", "ContactHPhone"), New System.Data.Common.DataColumnMapping("ContactID", "ContactID"), New System.Data.Common.DataColumnMapping("ContactName", "ContactName"), New System.Data.Common.DataColumnMapping("ContactPhone", "ContactPhone"), New System.Data.Common.DataColumnMapping("ContactRelation", "ContactRelation"), New System.Data.Common.DataColumnMapping("ContactState", "ContactState"), New System.Data.Common.DataColumnMapping("ContactStreet", "ContactStreet"), New System.Data.Common.DataColumnMapping("ContactStreet2", "ContactStreet2"), New System.Data.Common.DataColumnMapping("ContactZip", "ContactZip"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("isEmergencyContact", "isEmergencyContact"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated")})})
        Me.daEmpContact.UpdateCommand = Me.updEmpContact
        '
        'dockableWindow
        '
        Me.dockableWindow.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.dockableWindow.BorderStyleUnpinnedTabArea = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.dockableWindow.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolWindowCaptionButton
        Me.dockableWindow.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Office2003
        DockableControlPane1.Control = Me.Panel2
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(289, 7, 189, 90)
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "Employee(s)"
        DockableControlPane1.TextTab = "Show Employee(s)"
        DockableControlPane1.ToolTipCaption = "Show/Hide Employee Grid"
        DockableControlPane1.ToolTipTab = "Show Employee(s)"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(135, 382)
        Me.dockableWindow.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.dockableWindow.HostControl = Me
        '
        '_frmEmpUnpinnedTabAreaLeft
        '
        Me._frmEmpUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmEmpUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpUnpinnedTabAreaLeft.Name = "_frmEmpUnpinnedTabAreaLeft"
        Me._frmEmpUnpinnedTabAreaLeft.Owner = Me.dockableWindow
        Me._frmEmpUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpUnpinnedTabAreaLeft.TabIndex = 5
        '
        '_frmEmpUnpinnedTabAreaRight
        '
        Me._frmEmpUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmEmpUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpUnpinnedTabAreaRight.Location = New System.Drawing.Point(741, 50)
        Me._frmEmpUnpinnedTabAreaRight.Name = "_frmEmpUnpinnedTabAreaRight"
        Me._frmEmpUnpinnedTabAreaRight.Owner = Me.dockableWindow
        Me._frmEmpUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpUnpinnedTabAreaRight.TabIndex = 6
        '
        '_frmEmpUnpinnedTabAreaTop
        '
        Me._frmEmpUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmEmpUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpUnpinnedTabAreaTop.Name = "_frmEmpUnpinnedTabAreaTop"
        Me._frmEmpUnpinnedTabAreaTop.Owner = Me.dockableWindow
        Me._frmEmpUnpinnedTabAreaTop.Size = New System.Drawing.Size(741, 0)
        Me._frmEmpUnpinnedTabAreaTop.TabIndex = 7
        '
        '_frmEmpUnpinnedTabAreaBottom
        '
        Me._frmEmpUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmEmpUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 432)
        Me._frmEmpUnpinnedTabAreaBottom.Name = "_frmEmpUnpinnedTabAreaBottom"
        Me._frmEmpUnpinnedTabAreaBottom.Owner = Me.dockableWindow
        Me._frmEmpUnpinnedTabAreaBottom.Size = New System.Drawing.Size(741, 0)
        Me._frmEmpUnpinnedTabAreaBottom.TabIndex = 8
        '
        '_frmEmpAutoHideControl
        '
        Me._frmEmpAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmEmpAutoHideControl.Name = "_frmEmpAutoHideControl"
        Me._frmEmpAutoHideControl.Owner = Me.dockableWindow
        Me._frmEmpAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmEmpAutoHideControl.TabIndex = 9
        '
        '_frmEmp_Toolbars_Dock_Area_Left
        '
        Me._frmEmp_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmp_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmp_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmEmp_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmp_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmEmp_Toolbars_Dock_Area_Left.Name = "_frmEmp_Toolbars_Dock_Area_Left"
        Me._frmEmp_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 382)
        Me._frmEmp_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmEmp_Toolbars_Dock_Area_Right
        '
        Me._frmEmp_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmp_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmp_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmEmp_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmp_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(741, 50)
        Me._frmEmp_Toolbars_Dock_Area_Right.Name = "_frmEmp_Toolbars_Dock_Area_Right"
        Me._frmEmp_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 382)
        Me._frmEmp_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmEmp_Toolbars_Dock_Area_Top
        '
        Me._frmEmp_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmp_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmp_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmEmp_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmp_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmEmp_Toolbars_Dock_Area_Top.Name = "_frmEmp_Toolbars_Dock_Area_Top"
        Me._frmEmp_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(741, 50)
        Me._frmEmp_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmEmp_Toolbars_Dock_Area_Bottom
        '
        Me._frmEmp_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmp_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmp_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmEmp_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmp_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 432)
        Me._frmEmp_Toolbars_Dock_Area_Bottom.Name = "_frmEmp_Toolbars_Dock_Area_Bottom"
        Me._frmEmp_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(741, 0)
        Me._frmEmp_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'selEmpDocuments
        '
        Me.selEmpDocuments.CommandText = "SELECT FileID, EmployeeID, FilePath, LastModified, DocumentType FROM EmpDocument" & _
            "s"
        '
        'InsEmpDocuments
        '
        Me.InsEmpDocuments.CommandText = "INSERT INTO EmpDocuments (FileID, EmployeeID, FilePath, LastModified, DocumentTyp" & _
            "e) VALUES (?, ?, ?, ?, ?)"
        Me.InsEmpDocuments.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("FileID", System.Data.OleDb.OleDbType.Guid, 0, "FileID"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 0, "EmployeeID"), New System.Data.OleDb.OleDbParameter("FilePath", System.Data.OleDb.OleDbType.LongVarWChar, 0, "FilePath"), New System.Data.OleDb.OleDbParameter("LastModified", System.Data.OleDb.OleDbType.[Date], 0, "LastModified"), New System.Data.OleDb.OleDbParameter("DocumentType", System.Data.OleDb.OleDbType.VarWChar, 0, "DocumentType")})
        '
        'updEmpDocuments
        '
        Me.updEmpDocuments.CommandText = "UPDATE EmpDocuments SET FileID = ?,EmployeeID = ?, FilePath = ?, LastModified = ?" & _
            ", DocumentType = ? WHERE ((FileID = ?))"
        Me.updEmpDocuments.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("FileID", System.Data.OleDb.OleDbType.Guid, 0, "FileID"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 0, "EmployeeID"), New System.Data.OleDb.OleDbParameter("FilePath", System.Data.OleDb.OleDbType.LongVarWChar, 0, "FilePath"), New System.Data.OleDb.OleDbParameter("LastModified", System.Data.OleDb.OleDbType.[Date], 0, "LastModified"), New System.Data.OleDb.OleDbParameter("DocumentType", System.Data.OleDb.OleDbType.VarWChar, 0, "DocumentType"), New System.Data.OleDb.OleDbParameter("Original_FileID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FileID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'delEmpDocuments
        '
        Me.delEmpDocuments.CommandText = "DELETE FROM EmpDocuments WHERE ((FileID = ?))"
        Me.delEmpDocuments.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_FileID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FileID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daEmpDocuments
        '
        Me.daEmpDocuments.DeleteCommand = Me.delEmpDocuments
        Me.daEmpDocuments.InsertCommand = Me.InsEmpDocuments
        Me.daEmpDocuments.SelectCommand = Me.selEmpDocuments
        Me.daEmpDocuments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpDocuments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("FileID", "FileID"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("FilePath", "FilePath"), New System.Data.Common.DataColumnMapping("LastModified", "LastModified"), New System.Data.Common.DataColumnMapping("DocumentType", "DocumentType")})})
        Me.daEmpDocuments.UpdateCommand = Me.updEmpDocuments
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 50)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.dockableWindow
        Me.WindowDockingArea1.Size = New System.Drawing.Size(140, 382)
        Me.WindowDockingArea1.TabIndex = 20
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.Panel2)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.dockableWindow
        Me.DockableWindow1.Size = New System.Drawing.Size(135, 382)
        Me.DockableWindow1.TabIndex = 25
        '
        'frmEmp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(741, 432)
        Me.Controls.Add(Me._frmEmpAutoHideControl)
        Me.Controls.Add(Me.frmEmp_Fill_Panel)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me._frmEmpUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmEmpUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmEmpUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmEmpUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmEmp_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmEmp_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmEmp_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmEmp_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(749, 466)
        Me.Name = "frmEmp"
        Me.Text = "Employee"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.dtDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateHired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateReleased, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmpMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.grdEmpContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.grdEmpBenifits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.grdEmpJournal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.grdEmpDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBEmp.ResumeLayout(False)
        Me.frmEmp_Fill_Panel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmbDateAsOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBEmpDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBEmpDetails.ResumeLayout(False)
        CType(Me.dockableWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
