Partial Class frmEmpPayroll
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpPayroll))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim TextBoxTool1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kShowGrid")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxTool2 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kShowGrid")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpPayrollRpt")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpWithholdingRpt")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpPayrollRpt")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpWithholdingRpt")
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("5d4f404f-d8f1-42b6-a8ca-82d26311b3f1"))
        Dim DockableControlPane3 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("b7bd83da-02ed-42ad-b5a0-dfb0374a7f48"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("5d4f404f-d8f1-42b6-a8ca-82d26311b3f1"), -1)
        Me.TBGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblDeptt = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.lblLogofiller = New System.Windows.Forms.Label
        Me.picEmployee = New System.Windows.Forms.PictureBox
        Me.txtEmpID = New System.Windows.Forms.TextBox
        Me.lblEmpID = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ssDateLastRaise = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.Label55 = New System.Windows.Forms.Label
        Me.cmbPayPeriod = New System.Windows.Forms.ComboBox
        Me.mskSalary = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtStanHrsDaily = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.chkAutoOT = New System.Windows.Forms.CheckBox
        Me.txtStanHrsWeekly = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.TabTax = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmbStateUnemploy = New System.Windows.Forms.ComboBox
        Me.cmbStateDisability = New System.Windows.Forms.ComboBox
        Me.cmbFedStatus = New System.Windows.Forms.ComboBox
        Me.txtStateExtraWithholding = New System.Windows.Forms.TextBox
        Me.txtFedWithholding = New System.Windows.Forms.TextBox
        Me.chkSS = New System.Windows.Forms.CheckBox
        Me.chkPension = New System.Windows.Forms.CheckBox
        Me.chkMedicare = New System.Windows.Forms.CheckBox
        Me.chkFedTax = New System.Windows.Forms.CheckBox
        Me.chkFUTA = New System.Windows.Forms.CheckBox
        Me.chkDeferred = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtStateAllow = New System.Windows.Forms.TextBox
        Me.txtPIStateWithholding = New System.Windows.Forms.TextBox
        Me.txtEPStateMisc = New System.Windows.Forms.TextBox
        Me.txtLocalAllowances = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtPIStateUI = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.txtPIStateDI = New System.Windows.Forms.TextBox
        Me.lblStateUnEmpIns = New System.Windows.Forms.Label
        Me.txtFedAllow = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.lab = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.cmbStateStatus = New System.Windows.Forms.ComboBox
        Me.cmbStateW2ID = New System.Windows.Forms.ComboBox
        Me.cmbStateWithhold = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.cmbLocalW2ID = New System.Windows.Forms.ComboBox
        Me.cmbLocalStatus = New System.Windows.Forms.ComboBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabAllowance = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label81 = New System.Windows.Forms.Label
        Me.txtRouting = New System.Windows.Forms.TextBox
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.ChkAutoDep = New System.Windows.Forms.CheckBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.txtPenPerc = New System.Windows.Forms.TextBox
        Me.txtMedPerc = New System.Windows.Forms.TextBox
        Me.txtDentPerc = New System.Windows.Forms.TextBox
        Me.txtMisc2Amt = New System.Windows.Forms.TextBox
        Me.txtMisc1Amt = New System.Windows.Forms.TextBox
        Me.txtCafAmt = New System.Windows.Forms.TextBox
        Me.txtDefPymtAmt = New System.Windows.Forms.TextBox
        Me.txtVisAmt = New System.Windows.Forms.TextBox
        Me.txtDentAmt = New System.Windows.Forms.TextBox
        Me.txtMedAmt = New System.Windows.Forms.TextBox
        Me.txtPenAmt = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblMisc2 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.lblMisc1 = New System.Windows.Forms.Label
        Me.lblVision = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.lblDental = New System.Windows.Forms.Label
        Me.lblMedical = New System.Windows.Forms.Label
        Me.lblPension = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtCafPerc = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.txtDefPymtPerc = New System.Windows.Forms.TextBox
        Me.txtMisc1Perc = New System.Windows.Forms.TextBox
        Me.txtMisc2Perc = New System.Windows.Forms.TextBox
        Me.txtVisPerc = New System.Windows.Forms.TextBox
        Me.grdEmp = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmEmpPayroll_Fill_Panel = New System.Windows.Forms.Panel
        Me.TBPayRoll = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.daPayroll = New System.Data.OleDb.OleDbDataAdapter
        Me.insCmd = New System.Data.OleDb.OleDbCommand
        Me.selCmd = New System.Data.OleDb.OleDbCommand
        Me.updCmd = New System.Data.OleDb.OleDbCommand
        Me.dockempPayroll = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmEmpPayrollUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpPayrollUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpPayrollUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpPayrollUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpPayrollAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.TBGeneral.SuspendLayout()
        CType(Me.picEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssDateLastRaise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTax.SuspendLayout()
        Me.TabAllowance.SuspendLayout()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmEmpPayroll_Fill_Panel.SuspendLayout()
        CType(Me.TBPayRoll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBPayRoll.SuspendLayout()
        CType(Me.dockempPayroll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.SuspendLayout()
        'TBGeneral
        Me.TBGeneral.Controls.Add(Me.lblDeptt)
        Me.TBGeneral.Controls.Add(Me.lblTitle)
        Me.TBGeneral.Controls.Add(Me.lblEmp)
        Me.TBGeneral.Controls.Add(Me.lblLogofiller)
        Me.TBGeneral.Controls.Add(Me.picEmployee)
        Me.TBGeneral.Controls.Add(Me.txtEmpID)
        Me.TBGeneral.Controls.Add(Me.lblEmpID)
        Me.TBGeneral.Controls.Add(Me.Label4)
        Me.TBGeneral.Controls.Add(Me.ssDateLastRaise)
        Me.TBGeneral.Controls.Add(Me.Label55)
        Me.TBGeneral.Controls.Add(Me.cmbPayPeriod)
        Me.TBGeneral.Controls.Add(Me.mskSalary)
        Me.TBGeneral.Controls.Add(Me.Label32)
        Me.TBGeneral.Controls.Add(Me.Label33)
        Me.TBGeneral.Controls.Add(Me.Label47)
        Me.TBGeneral.Controls.Add(Me.Label48)
        Me.TBGeneral.Controls.Add(Me.Label13)
        Me.TBGeneral.Controls.Add(Me.txtStanHrsDaily)
        Me.TBGeneral.Controls.Add(Me.Label30)
        Me.TBGeneral.Controls.Add(Me.chkAutoOT)
        Me.TBGeneral.Controls.Add(Me.txtStanHrsWeekly)
        Me.TBGeneral.Controls.Add(Me.Label100)
        Me.TBGeneral.Location = New System.Drawing.Point(-10000, -10000)
        Me.TBGeneral.Name = "TBGeneral"
        Me.TBGeneral.Size = New System.Drawing.Size(566, 354)
        'lblDeptt
        Me.lblDeptt.BackColor = System.Drawing.Color.Transparent
        Me.lblDeptt.ForeColor = System.Drawing.Color.Silver
        Me.lblDeptt.Location = New System.Drawing.Point(120, 106)
        Me.lblDeptt.Name = "lblDeptt"
        Me.lblDeptt.Size = New System.Drawing.Size(254, 14)
        Me.lblDeptt.TabIndex = 268
        Me.lblDeptt.Text = "Emp Department"
        Me.lblDeptt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblTitle
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.ForeColor = System.Drawing.Color.Silver
        Me.lblTitle.Location = New System.Drawing.Point(120, 84)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(254, 14)
        Me.lblTitle.TabIndex = 267
        Me.lblTitle.Text = "Emp Title"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblEmp
        Me.lblEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblEmp.ForeColor = System.Drawing.Color.Silver
        Me.lblEmp.Location = New System.Drawing.Point(120, 62)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(254, 14)
        Me.lblEmp.TabIndex = 266
        Me.lblEmp.Text = "Emp Name"
        Me.lblEmp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblLogofiller
        Me.lblLogofiller.BackColor = System.Drawing.Color.Transparent
        Me.lblLogofiller.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogofiller.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogofiller.ForeColor = System.Drawing.Color.Silver
        Me.lblLogofiller.Image = CType(resources.GetObject("lblLogofiller.Image"), System.Drawing.Image)
        Me.lblLogofiller.Location = New System.Drawing.Point(415, 7)
        Me.lblLogofiller.Name = "lblLogofiller"
        Me.lblLogofiller.Size = New System.Drawing.Size(138, 150)
        Me.lblLogofiller.TabIndex = 265
        Me.lblLogofiller.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'picEmployee
        Me.picEmployee.BackColor = System.Drawing.Color.Transparent
        Me.picEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEmployee.Location = New System.Drawing.Point(415, 7)
        Me.picEmployee.Name = "picEmployee"
        Me.picEmployee.Size = New System.Drawing.Size(138, 150)
        Me.picEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmployee.TabIndex = 264
        Me.picEmployee.TabStop = False
        'txtEmpID
        Me.txtEmpID.Location = New System.Drawing.Point(120, 28)
        Me.txtEmpID.Name = "txtEmpID"
        Me.txtEmpID.Size = New System.Drawing.Size(204, 20)
        Me.txtEmpID.TabIndex = 36
        Me.txtEmpID.TabStop = False
        'lblEmpID
        Me.lblEmpID.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpID.ForeColor = System.Drawing.Color.Black
        Me.lblEmpID.Location = New System.Drawing.Point(22, 31)
        Me.lblEmpID.Name = "lblEmpID"
        Me.lblEmpID.Size = New System.Drawing.Size(94, 14)
        Me.lblEmpID.TabIndex = 37
        Me.lblEmpID.Text = "Employee ID:"
        Me.lblEmpID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label4
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(96, 238)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(432, 2)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Label4"
        'ssDateLastRaise
        Me.ssDateLastRaise.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ssDateLastRaise.DateTime = New Date(2005, 1, 31, 0, 0, 0, 0)
        Me.ssDateLastRaise.Location = New System.Drawing.Point(334, 198)
        Me.ssDateLastRaise.Name = "ssDateLastRaise"
        Me.ssDateLastRaise.Size = New System.Drawing.Size(126, 19)
        Me.ssDateLastRaise.TabIndex = 4
        Me.ssDateLastRaise.Value = New Date(2005, 1, 31, 0, 0, 0, 0)
        'Label55
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Location = New System.Drawing.Point(332, 182)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(74, 14)
        Me.Label55.TabIndex = 33
        Me.Label55.Text = "Last Raise:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbPayPeriod
        Me.cmbPayPeriod.Location = New System.Drawing.Point(178, 198)
        Me.cmbPayPeriod.Name = "cmbPayPeriod"
        Me.cmbPayPeriod.Size = New System.Drawing.Size(126, 21)
        Me.cmbPayPeriod.TabIndex = 3
        'mskSalary
        Me.mskSalary.Location = New System.Drawing.Point(20, 198)
        Me.mskSalary.MaxLength = 15
        Me.mskSalary.Name = "mskSalary"
        Me.mskSalary.Size = New System.Drawing.Size(126, 20)
        Me.mskSalary.TabIndex = 2
        Me.mskSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label32
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Location = New System.Drawing.Point(46, 164)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(482, 2)
        Me.Label32.TabIndex = 30
        Me.Label32.Text = "Label32"
        'Label33
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(2, 158)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(43, 14)
        Me.Label33.TabIndex = 27
        Me.Label33.Text = "Salary:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label47
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(176, 182)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(74, 14)
        Me.Label47.TabIndex = 28
        Me.Label47.Text = "Pay Period:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label48
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(18, 182)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(82, 14)
        Me.Label48.TabIndex = 29
        Me.Label48.Text = "Salary Amount:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(176, 262)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 14)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Per Week:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtStanHrsDaily
        Me.txtStanHrsDaily.Location = New System.Drawing.Point(22, 276)
        Me.txtStanHrsDaily.Name = "txtStanHrsDaily"
        Me.txtStanHrsDaily.Size = New System.Drawing.Size(126, 20)
        Me.txtStanHrsDaily.TabIndex = 5
        Me.txtStanHrsDaily.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label30
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(20, 262)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(54, 14)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "Per Day:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'chkAutoOT
        Me.chkAutoOT.AutoSize = True
        Me.chkAutoOT.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoOT.Location = New System.Drawing.Point(334, 278)
        Me.chkAutoOT.Name = "chkAutoOT"
        Me.chkAutoOT.Size = New System.Drawing.Size(118, 17)
        Me.chkAutoOT.TabIndex = 7
        Me.chkAutoOT.Text = "Automatic Overtime"
        Me.chkAutoOT.UseVisualStyleBackColor = False
        'txtStanHrsWeekly
        Me.txtStanHrsWeekly.Location = New System.Drawing.Point(178, 276)
        Me.txtStanHrsWeekly.Name = "txtStanHrsWeekly"
        Me.txtStanHrsWeekly.Size = New System.Drawing.Size(126, 20)
        Me.txtStanHrsWeekly.TabIndex = 6
        Me.txtStanHrsWeekly.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label100
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(2, 232)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(93, 14)
        Me.Label100.TabIndex = 21
        Me.Label100.Text = "Standard Hours:"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TabTax
        Me.TabTax.Controls.Add(Me.cmbStateUnemploy)
        Me.TabTax.Controls.Add(Me.cmbStateDisability)
        Me.TabTax.Controls.Add(Me.cmbFedStatus)
        Me.TabTax.Controls.Add(Me.txtStateExtraWithholding)
        Me.TabTax.Controls.Add(Me.txtFedWithholding)
        Me.TabTax.Controls.Add(Me.chkSS)
        Me.TabTax.Controls.Add(Me.chkPension)
        Me.TabTax.Controls.Add(Me.chkMedicare)
        Me.TabTax.Controls.Add(Me.chkFedTax)
        Me.TabTax.Controls.Add(Me.chkFUTA)
        Me.TabTax.Controls.Add(Me.chkDeferred)
        Me.TabTax.Controls.Add(Me.Label38)
        Me.TabTax.Controls.Add(Me.txtStateAllow)
        Me.TabTax.Controls.Add(Me.txtPIStateWithholding)
        Me.TabTax.Controls.Add(Me.txtEPStateMisc)
        Me.TabTax.Controls.Add(Me.txtLocalAllowances)
        Me.TabTax.Controls.Add(Me.Label45)
        Me.TabTax.Controls.Add(Me.Label57)
        Me.TabTax.Controls.Add(Me.Label61)
        Me.TabTax.Controls.Add(Me.Label70)
        Me.TabTax.Controls.Add(Me.Label71)
        Me.TabTax.Controls.Add(Me.Label75)
        Me.TabTax.Controls.Add(Me.Label76)
        Me.TabTax.Controls.Add(Me.txtPIStateUI)
        Me.TabTax.Controls.Add(Me.Label68)
        Me.TabTax.Controls.Add(Me.txtPIStateDI)
        Me.TabTax.Controls.Add(Me.lblStateUnEmpIns)
        Me.TabTax.Controls.Add(Me.txtFedAllow)
        Me.TabTax.Controls.Add(Me.Label41)
        Me.TabTax.Controls.Add(Me.Label15)
        Me.TabTax.Controls.Add(Me.Label58)
        Me.TabTax.Controls.Add(Me.Label59)
        Me.TabTax.Controls.Add(Me.lab)
        Me.TabTax.Controls.Add(Me.Label67)
        Me.TabTax.Controls.Add(Me.Label64)
        Me.TabTax.Controls.Add(Me.Label65)
        Me.TabTax.Controls.Add(Me.cmbStateStatus)
        Me.TabTax.Controls.Add(Me.cmbStateW2ID)
        Me.TabTax.Controls.Add(Me.cmbStateWithhold)
        Me.TabTax.Controls.Add(Me.Label69)
        Me.TabTax.Controls.Add(Me.Label73)
        Me.TabTax.Controls.Add(Me.Label101)
        Me.TabTax.Controls.Add(Me.cmbLocalW2ID)
        Me.TabTax.Controls.Add(Me.cmbLocalStatus)
        Me.TabTax.Controls.Add(Me.Label74)
        Me.TabTax.Controls.Add(Me.Label1)
        Me.TabTax.Controls.Add(Me.Label2)
        Me.TabTax.Controls.Add(Me.Label3)
        Me.TabTax.Location = New System.Drawing.Point(-10000, -10000)
        Me.TabTax.Name = "TabTax"
        Me.TabTax.Size = New System.Drawing.Size(566, 354)
        'cmbStateUnemploy
        Me.cmbStateUnemploy.Location = New System.Drawing.Point(264, 147)
        Me.cmbStateUnemploy.MaxLength = 2
        Me.cmbStateUnemploy.Name = "cmbStateUnemploy"
        Me.cmbStateUnemploy.Size = New System.Drawing.Size(75, 21)
        Me.cmbStateUnemploy.TabIndex = 14
        'cmbStateDisability
        Me.cmbStateDisability.Location = New System.Drawing.Point(90, 147)
        Me.cmbStateDisability.MaxLength = 2
        Me.cmbStateDisability.Name = "cmbStateDisability"
        Me.cmbStateDisability.Size = New System.Drawing.Size(90, 21)
        Me.cmbStateDisability.TabIndex = 13
        'cmbFedStatus
        Me.cmbFedStatus.Location = New System.Drawing.Point(90, 30)
        Me.cmbFedStatus.Name = "cmbFedStatus"
        Me.cmbFedStatus.Size = New System.Drawing.Size(90, 21)
        Me.cmbFedStatus.TabIndex = 1
        'txtStateExtraWithholding
        Me.txtStateExtraWithholding.Location = New System.Drawing.Point(438, 116)
        Me.txtStateExtraWithholding.Multiline = True
        Me.txtStateExtraWithholding.Name = "txtStateExtraWithholding"
        Me.txtStateExtraWithholding.Size = New System.Drawing.Size(75, 20)
        Me.txtStateExtraWithholding.TabIndex = 12
        Me.txtStateExtraWithholding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFedWithholding
        Me.txtFedWithholding.Location = New System.Drawing.Point(438, 30)
        Me.txtFedWithholding.Multiline = True
        Me.txtFedWithholding.Name = "txtFedWithholding"
        Me.txtFedWithholding.Size = New System.Drawing.Size(75, 20)
        Me.txtFedWithholding.TabIndex = 3
        Me.txtFedWithholding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'chkSS
        Me.chkSS.BackColor = System.Drawing.Color.Transparent
        Me.chkSS.Location = New System.Drawing.Point(365, 68)
        Me.chkSS.Name = "chkSS"
        Me.chkSS.Size = New System.Drawing.Size(65, 14)
        Me.chkSS.TabIndex = 8
        Me.chkSS.Text = "Soc Sec"
        Me.chkSS.UseVisualStyleBackColor = False
        'chkPension
        Me.chkPension.BackColor = System.Drawing.Color.Transparent
        Me.chkPension.Location = New System.Drawing.Point(446, 68)
        Me.chkPension.Name = "chkPension"
        Me.chkPension.Size = New System.Drawing.Size(64, 14)
        Me.chkPension.TabIndex = 9
        Me.chkPension.Text = "Pension"
        Me.chkPension.UseVisualStyleBackColor = False
        'chkMedicare
        Me.chkMedicare.BackColor = System.Drawing.Color.Transparent
        Me.chkMedicare.Location = New System.Drawing.Point(278, 68)
        Me.chkMedicare.Name = "chkMedicare"
        Me.chkMedicare.Size = New System.Drawing.Size(71, 14)
        Me.chkMedicare.TabIndex = 7
        Me.chkMedicare.Text = "Medicare"
        Me.chkMedicare.UseVisualStyleBackColor = False
        'chkFedTax
        Me.chkFedTax.BackColor = System.Drawing.Color.Transparent
        Me.chkFedTax.Location = New System.Drawing.Point(202, 68)
        Me.chkFedTax.Name = "chkFedTax"
        Me.chkFedTax.Size = New System.Drawing.Size(60, 14)
        Me.chkFedTax.TabIndex = 6
        Me.chkFedTax.Text = "Inc Tax"
        Me.chkFedTax.UseVisualStyleBackColor = False
        'chkFUTA
        Me.chkFUTA.BackColor = System.Drawing.Color.Transparent
        Me.chkFUTA.Location = New System.Drawing.Point(130, 68)
        Me.chkFUTA.Name = "chkFUTA"
        Me.chkFUTA.Size = New System.Drawing.Size(56, 14)
        Me.chkFUTA.TabIndex = 5
        Me.chkFUTA.Text = "FUTA"
        Me.chkFUTA.UseVisualStyleBackColor = False
        'chkDeferred
        Me.chkDeferred.BackColor = System.Drawing.Color.Transparent
        Me.chkDeferred.Location = New System.Drawing.Point(46, 68)
        Me.chkDeferred.Name = "chkDeferred"
        Me.chkDeferred.Size = New System.Drawing.Size(68, 14)
        Me.chkDeferred.TabIndex = 4
        Me.chkDeferred.Text = "Defered"
        Me.chkDeferred.UseVisualStyleBackColor = False
        'Label38
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Location = New System.Drawing.Point(40, 104)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(471, 2)
        Me.Label38.TabIndex = 100
        Me.Label38.Text = "Federal:"
        'txtStateAllow
        Me.txtStateAllow.Location = New System.Drawing.Point(264, 116)
        Me.txtStateAllow.Name = "txtStateAllow"
        Me.txtStateAllow.Size = New System.Drawing.Size(75, 20)
        Me.txtStateAllow.TabIndex = 11
        Me.txtStateAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtPIStateWithholding
        Me.txtPIStateWithholding.Location = New System.Drawing.Point(122, 313)
        Me.txtPIStateWithholding.Name = "txtPIStateWithholding"
        Me.txtPIStateWithholding.Size = New System.Drawing.Size(120, 20)
        Me.txtPIStateWithholding.TabIndex = 22
        Me.txtPIStateWithholding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtEPStateMisc
        Me.txtEPStateMisc.Location = New System.Drawing.Point(391, 313)
        Me.txtEPStateMisc.Name = "txtEPStateMisc"
        Me.txtEPStateMisc.Size = New System.Drawing.Size(122, 20)
        Me.txtEPStateMisc.TabIndex = 23
        Me.txtEPStateMisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtLocalAllowances
        Me.txtLocalAllowances.Location = New System.Drawing.Point(438, 222)
        Me.txtLocalAllowances.Name = "txtLocalAllowances"
        Me.txtLocalAllowances.Size = New System.Drawing.Size(75, 20)
        Me.txtLocalAllowances.TabIndex = 19
        Me.txtLocalAllowances.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label45
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label45.Location = New System.Drawing.Point(58, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(453, 2)
        Me.Label45.TabIndex = 102
        Me.Label45.Text = "Federal:"
        'Label57
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Location = New System.Drawing.Point(46, 33)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(40, 14)
        Me.Label57.TabIndex = 55
        Me.Label57.Text = "Status:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label61
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(2, 98)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(38, 14)
        Me.Label61.TabIndex = 96
        Me.Label61.Text = "State:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label70
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(352, 120)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(82, 14)
        Me.Label70.TabIndex = 97
        Me.Label70.Text = "Extra Withhold:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label71
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Location = New System.Drawing.Point(194, 120)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(65, 14)
        Me.Label71.TabIndex = 84
        Me.Label71.Text = "Allowances:"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label75
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Location = New System.Drawing.Point(368, 226)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(66, 14)
        Me.Label75.TabIndex = 86
        Me.Label75.Text = "Allowances:"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label76
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Location = New System.Drawing.Point(219, 226)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(40, 14)
        Me.Label76.TabIndex = 85
        Me.Label76.Text = "W2 ID:"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtPIStateUI
        Me.txtPIStateUI.Location = New System.Drawing.Point(391, 275)
        Me.txtPIStateUI.Name = "txtPIStateUI"
        Me.txtPIStateUI.Size = New System.Drawing.Size(122, 20)
        Me.txtPIStateUI.TabIndex = 21
        Me.txtPIStateUI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label68
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Location = New System.Drawing.Point(33, 151)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(53, 14)
        Me.Label68.TabIndex = 93
        Me.Label68.Text = "Disability:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtPIStateDI
        Me.txtPIStateDI.Location = New System.Drawing.Point(122, 275)
        Me.txtPIStateDI.Name = "txtPIStateDI"
        Me.txtPIStateDI.Size = New System.Drawing.Size(120, 20)
        Me.txtPIStateDI.TabIndex = 20
        Me.txtPIStateDI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblStateUnEmpIns
        Me.lblStateUnEmpIns.BackColor = System.Drawing.Color.Transparent
        Me.lblStateUnEmpIns.Location = New System.Drawing.Point(294, 279)
        Me.lblStateUnEmpIns.Name = "lblStateUnEmpIns"
        Me.lblStateUnEmpIns.Size = New System.Drawing.Size(92, 14)
        Me.lblStateUnEmpIns.TabIndex = 80
        Me.lblStateUnEmpIns.Text = "State Unemp Ins:"
        Me.lblStateUnEmpIns.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtFedAllow
        Me.txtFedAllow.Location = New System.Drawing.Point(264, 30)
        Me.txtFedAllow.Multiline = True
        Me.txtFedAllow.Name = "txtFedAllow"
        Me.txtFedAllow.Size = New System.Drawing.Size(75, 20)
        Me.txtFedAllow.TabIndex = 2
        Me.txtFedAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label41
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Location = New System.Drawing.Point(66, 261)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(447, 2)
        Me.Label41.TabIndex = 101
        Me.Label41.Text = "Federal:"
        'Label15
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(42, 210)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(471, 2)
        Me.Label15.TabIndex = 99
        Me.Label15.Text = "Federal:"
        'Label58
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Location = New System.Drawing.Point(194, 33)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(65, 14)
        Me.Label58.TabIndex = 95
        Me.Label58.Text = "Allowances:"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label59
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Location = New System.Drawing.Point(348, 33)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(86, 14)
        Me.Label59.TabIndex = 94
        Me.Label59.Text = "Extra Withhold:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lab
        Me.lab.BackColor = System.Drawing.Color.Transparent
        Me.lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab.ForeColor = System.Drawing.Color.Black
        Me.lab.Location = New System.Drawing.Point(2, 12)
        Me.lab.Name = "lab"
        Me.lab.Size = New System.Drawing.Size(56, 14)
        Me.lab.TabIndex = 89
        Me.lab.Text = "Federal:"
        Me.lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label67
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Location = New System.Drawing.Point(46, 120)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(40, 14)
        Me.Label67.TabIndex = 88
        Me.Label67.Text = "Status:"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label64
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(2, 204)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(40, 14)
        Me.Label64.TabIndex = 90
        Me.Label64.Text = "Local:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label65
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(2, 255)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(64, 14)
        Me.Label65.TabIndex = 92
        Me.Label65.Text = "Pay Items:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbStateStatus
        Me.cmbStateStatus.Location = New System.Drawing.Point(90, 116)
        Me.cmbStateStatus.Name = "cmbStateStatus"
        Me.cmbStateStatus.Size = New System.Drawing.Size(90, 21)
        Me.cmbStateStatus.TabIndex = 10
        'cmbStateW2ID
        Me.cmbStateW2ID.Location = New System.Drawing.Point(90, 178)
        Me.cmbStateW2ID.MaxLength = 2
        Me.cmbStateW2ID.Name = "cmbStateW2ID"
        Me.cmbStateW2ID.Size = New System.Drawing.Size(90, 21)
        Me.cmbStateW2ID.TabIndex = 16
        'cmbStateWithhold
        Me.cmbStateWithhold.Location = New System.Drawing.Point(438, 147)
        Me.cmbStateWithhold.MaxLength = 2
        Me.cmbStateWithhold.Name = "cmbStateWithhold"
        Me.cmbStateWithhold.Size = New System.Drawing.Size(75, 21)
        Me.cmbStateWithhold.TabIndex = 15
        'Label69
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Location = New System.Drawing.Point(364, 151)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(70, 14)
        Me.Label69.TabIndex = 98
        Me.Label69.Text = " Withholding:"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label73
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Location = New System.Drawing.Point(47, 182)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(39, 14)
        Me.Label73.TabIndex = 83
        Me.Label73.Text = "W2 ID:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label101
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Location = New System.Drawing.Point(214, 151)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(45, 14)
        Me.Label101.TabIndex = 81
        Me.Label101.Text = "UnEmp:"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbLocalW2ID
        Me.cmbLocalW2ID.Location = New System.Drawing.Point(264, 222)
        Me.cmbLocalW2ID.MaxLength = 2
        Me.cmbLocalW2ID.Name = "cmbLocalW2ID"
        Me.cmbLocalW2ID.Size = New System.Drawing.Size(75, 21)
        Me.cmbLocalW2ID.TabIndex = 18
        'cmbLocalStatus
        Me.cmbLocalStatus.Location = New System.Drawing.Point(90, 222)
        Me.cmbLocalStatus.Name = "cmbLocalStatus"
        Me.cmbLocalStatus.Size = New System.Drawing.Size(90, 21)
        Me.cmbLocalStatus.TabIndex = 17
        'Label74
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Location = New System.Drawing.Point(46, 226)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(40, 14)
        Me.Label74.TabIndex = 91
        Me.Label74.Text = "Status:"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(40, 279)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 14)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "State Dis Ins:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(294, 317)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 14)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "State Misc:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(34, 315)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 14)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "State Withhold:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TabAllowance
        Me.TabAllowance.Controls.Add(Me.Label81)
        Me.TabAllowance.Controls.Add(Me.txtRouting)
        Me.TabAllowance.Controls.Add(Me.txtAccount)
        Me.TabAllowance.Controls.Add(Me.ChkAutoDep)
        Me.TabAllowance.Controls.Add(Me.Label82)
        Me.TabAllowance.Controls.Add(Me.txtPenPerc)
        Me.TabAllowance.Controls.Add(Me.txtMedPerc)
        Me.TabAllowance.Controls.Add(Me.txtDentPerc)
        Me.TabAllowance.Controls.Add(Me.txtMisc2Amt)
        Me.TabAllowance.Controls.Add(Me.txtMisc1Amt)
        Me.TabAllowance.Controls.Add(Me.txtCafAmt)
        Me.TabAllowance.Controls.Add(Me.txtDefPymtAmt)
        Me.TabAllowance.Controls.Add(Me.txtVisAmt)
        Me.TabAllowance.Controls.Add(Me.txtDentAmt)
        Me.TabAllowance.Controls.Add(Me.txtMedAmt)
        Me.TabAllowance.Controls.Add(Me.txtPenAmt)
        Me.TabAllowance.Controls.Add(Me.Label46)
        Me.TabAllowance.Controls.Add(Me.Label42)
        Me.TabAllowance.Controls.Add(Me.lblMisc2)
        Me.TabAllowance.Controls.Add(Me.Label96)
        Me.TabAllowance.Controls.Add(Me.lblMisc1)
        Me.TabAllowance.Controls.Add(Me.lblVision)
        Me.TabAllowance.Controls.Add(Me.Label94)
        Me.TabAllowance.Controls.Add(Me.lblDental)
        Me.TabAllowance.Controls.Add(Me.lblMedical)
        Me.TabAllowance.Controls.Add(Me.lblPension)
        Me.TabAllowance.Controls.Add(Me.Label90)
        Me.TabAllowance.Controls.Add(Me.Label89)
        Me.TabAllowance.Controls.Add(Me.Label87)
        Me.TabAllowance.Controls.Add(Me.Label88)
        Me.TabAllowance.Controls.Add(Me.Label84)
        Me.TabAllowance.Controls.Add(Me.txtCafPerc)
        Me.TabAllowance.Controls.Add(Me.Label83)
        Me.TabAllowance.Controls.Add(Me.txtDefPymtPerc)
        Me.TabAllowance.Controls.Add(Me.txtMisc1Perc)
        Me.TabAllowance.Controls.Add(Me.txtMisc2Perc)
        Me.TabAllowance.Controls.Add(Me.txtVisPerc)
        Me.TabAllowance.Location = New System.Drawing.Point(1, 22)
        Me.TabAllowance.Name = "TabAllowance"
        Me.TabAllowance.Size = New System.Drawing.Size(566, 354)
        'Label81
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label81.Location = New System.Drawing.Point(66, 38)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(446, 2)
        Me.Label81.TabIndex = 80
        Me.Label81.Text = "Deduction:"
        'txtRouting
        Me.txtRouting.Location = New System.Drawing.Point(378, 256)
        Me.txtRouting.Name = "txtRouting"
        Me.txtRouting.Size = New System.Drawing.Size(134, 20)
        Me.txtRouting.TabIndex = 19
        'txtAccount
        Me.txtAccount.Location = New System.Drawing.Point(82, 256)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(134, 20)
        Me.txtAccount.TabIndex = 18
        'ChkAutoDep
        Me.ChkAutoDep.BackColor = System.Drawing.Color.Transparent
        Me.ChkAutoDep.Location = New System.Drawing.Point(380, 283)
        Me.ChkAutoDep.Name = "ChkAutoDep"
        Me.ChkAutoDep.Size = New System.Drawing.Size(96, 14)
        Me.ChkAutoDep.TabIndex = 17
        Me.ChkAutoDep.Text = "Auto Deposit:"
        Me.ChkAutoDep.UseVisualStyleBackColor = False
        'Label82
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(2, 32)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(63, 14)
        Me.Label82.TabIndex = 77
        Me.Label82.Text = "Deduction:"
        'txtPenPerc
        Me.txtPenPerc.Location = New System.Drawing.Point(82, 82)
        Me.txtPenPerc.Name = "txtPenPerc"
        Me.txtPenPerc.Size = New System.Drawing.Size(84, 20)
        Me.txtPenPerc.TabIndex = 1
        Me.txtPenPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtMedPerc
        Me.txtMedPerc.Location = New System.Drawing.Point(82, 112)
        Me.txtMedPerc.Name = "txtMedPerc"
        Me.txtMedPerc.Size = New System.Drawing.Size(84, 20)
        Me.txtMedPerc.TabIndex = 3
        Me.txtMedPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtDentPerc
        Me.txtDentPerc.Location = New System.Drawing.Point(82, 142)
        Me.txtDentPerc.Name = "txtDentPerc"
        Me.txtDentPerc.Size = New System.Drawing.Size(84, 20)
        Me.txtDentPerc.TabIndex = 5
        Me.txtDentPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtMisc2Amt
        Me.txtMisc2Amt.Location = New System.Drawing.Point(428, 172)
        Me.txtMisc2Amt.Name = "txtMisc2Amt"
        Me.txtMisc2Amt.Size = New System.Drawing.Size(84, 20)
        Me.txtMisc2Amt.TabIndex = 16
        Me.txtMisc2Amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtMisc1Amt
        Me.txtMisc1Amt.Location = New System.Drawing.Point(428, 142)
        Me.txtMisc1Amt.Name = "txtMisc1Amt"
        Me.txtMisc1Amt.Size = New System.Drawing.Size(84, 20)
        Me.txtMisc1Amt.TabIndex = 14
        Me.txtMisc1Amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtCafAmt
        Me.txtCafAmt.Location = New System.Drawing.Point(428, 112)
        Me.txtCafAmt.Name = "txtCafAmt"
        Me.txtCafAmt.Size = New System.Drawing.Size(84, 20)
        Me.txtCafAmt.TabIndex = 12
        Me.txtCafAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtDefPymtAmt
        Me.txtDefPymtAmt.Location = New System.Drawing.Point(428, 82)
        Me.txtDefPymtAmt.Name = "txtDefPymtAmt"
        Me.txtDefPymtAmt.Size = New System.Drawing.Size(84, 20)
        Me.txtDefPymtAmt.TabIndex = 10
        Me.txtDefPymtAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtVisAmt
        Me.txtVisAmt.Location = New System.Drawing.Point(172, 172)
        Me.txtVisAmt.Name = "txtVisAmt"
        Me.txtVisAmt.Size = New System.Drawing.Size(84, 20)
        Me.txtVisAmt.TabIndex = 8
        Me.txtVisAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtDentAmt
        Me.txtDentAmt.Location = New System.Drawing.Point(172, 142)
        Me.txtDentAmt.Name = "txtDentAmt"
        Me.txtDentAmt.Size = New System.Drawing.Size(84, 20)
        Me.txtDentAmt.TabIndex = 6
        Me.txtDentAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtMedAmt
        Me.txtMedAmt.Location = New System.Drawing.Point(172, 112)
        Me.txtMedAmt.Name = "txtMedAmt"
        Me.txtMedAmt.Size = New System.Drawing.Size(84, 20)
        Me.txtMedAmt.TabIndex = 4
        Me.txtMedAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtPenAmt
        Me.txtPenAmt.Location = New System.Drawing.Point(172, 82)
        Me.txtPenAmt.Name = "txtPenAmt"
        Me.txtPenAmt.Size = New System.Drawing.Size(84, 20)
        Me.txtPenAmt.TabIndex = 2
        Me.txtPenAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label46
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(338, 62)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(84, 14)
        Me.Label46.TabIndex = 73
        Me.Label46.Text = "Percentage"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label42
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(428, 62)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(84, 14)
        Me.Label42.TabIndex = 74
        Me.Label42.Text = "Amount"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblMisc2
        Me.lblMisc2.BackColor = System.Drawing.Color.Transparent
        Me.lblMisc2.Location = New System.Drawing.Point(262, 175)
        Me.lblMisc2.Name = "lblMisc2"
        Me.lblMisc2.Size = New System.Drawing.Size(72, 14)
        Me.lblMisc2.TabIndex = 72
        Me.lblMisc2.Text = "Ded Amt2:"
        Me.lblMisc2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label96
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Location = New System.Drawing.Point(276, 115)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(58, 14)
        Me.Label96.TabIndex = 71
        Me.Label96.Text = "Cafeteria:"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblMisc1
        Me.lblMisc1.BackColor = System.Drawing.Color.Transparent
        Me.lblMisc1.Location = New System.Drawing.Point(262, 145)
        Me.lblMisc1.Name = "lblMisc1"
        Me.lblMisc1.Size = New System.Drawing.Size(72, 14)
        Me.lblMisc1.TabIndex = 78
        Me.lblMisc1.Text = "Ded Amt1:"
        Me.lblMisc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblVision
        Me.lblVision.BackColor = System.Drawing.Color.Transparent
        Me.lblVision.Location = New System.Drawing.Point(28, 175)
        Me.lblVision.Name = "lblVision"
        Me.lblVision.Size = New System.Drawing.Size(50, 14)
        Me.lblVision.TabIndex = 76
        Me.lblVision.Text = "Vision:"
        Me.lblVision.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label94
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Location = New System.Drawing.Point(270, 85)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(64, 14)
        Me.Label94.TabIndex = 75
        Me.Label94.Text = "Defer Pymt:"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDental
        Me.lblDental.BackColor = System.Drawing.Color.Transparent
        Me.lblDental.Location = New System.Drawing.Point(22, 145)
        Me.lblDental.Name = "lblDental"
        Me.lblDental.Size = New System.Drawing.Size(56, 14)
        Me.lblDental.TabIndex = 64
        Me.lblDental.Text = "Dental:"
        Me.lblDental.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblMedical
        Me.lblMedical.BackColor = System.Drawing.Color.Transparent
        Me.lblMedical.Location = New System.Drawing.Point(22, 115)
        Me.lblMedical.Name = "lblMedical"
        Me.lblMedical.Size = New System.Drawing.Size(55, 14)
        Me.lblMedical.TabIndex = 67
        Me.lblMedical.Text = "Medical:"
        Me.lblMedical.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblPension
        Me.lblPension.BackColor = System.Drawing.Color.Transparent
        Me.lblPension.Location = New System.Drawing.Point(22, 85)
        Me.lblPension.Name = "lblPension"
        Me.lblPension.Size = New System.Drawing.Size(55, 14)
        Me.lblPension.TabIndex = 44
        Me.lblPension.Text = "Pension:"
        Me.lblPension.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label90
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Location = New System.Drawing.Point(286, 259)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(86, 14)
        Me.Label90.TabIndex = 69
        Me.Label90.Text = "Routing #:"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label89
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Location = New System.Drawing.Point(18, 259)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(60, 14)
        Me.Label89.TabIndex = 65
        Me.Label89.Text = "Account #:"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label87
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label87.Location = New System.Drawing.Point(106, 229)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(406, 2)
        Me.Label87.TabIndex = 79
        Me.Label87.Text = "Deduction:"
        'Label88
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(2, 223)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(104, 14)
        Me.Label88.TabIndex = 66
        Me.Label88.Text = "Automatic Deposit:"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label84
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(172, 60)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(84, 14)
        Me.Label84.TabIndex = 70
        Me.Label84.Text = "Amount"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtCafPerc
        Me.txtCafPerc.Location = New System.Drawing.Point(338, 112)
        Me.txtCafPerc.Name = "txtCafPerc"
        Me.txtCafPerc.Size = New System.Drawing.Size(84, 20)
        Me.txtCafPerc.TabIndex = 11
        Me.txtCafPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label83
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(82, 60)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(84, 14)
        Me.Label83.TabIndex = 68
        Me.Label83.Text = "Percentage"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtDefPymtPerc
        Me.txtDefPymtPerc.Location = New System.Drawing.Point(338, 82)
        Me.txtDefPymtPerc.Name = "txtDefPymtPerc"
        Me.txtDefPymtPerc.Size = New System.Drawing.Size(84, 20)
        Me.txtDefPymtPerc.TabIndex = 9
        Me.txtDefPymtPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtMisc1Perc
        Me.txtMisc1Perc.Location = New System.Drawing.Point(338, 142)
        Me.txtMisc1Perc.Name = "txtMisc1Perc"
        Me.txtMisc1Perc.Size = New System.Drawing.Size(84, 20)
        Me.txtMisc1Perc.TabIndex = 13
        Me.txtMisc1Perc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtMisc2Perc
        Me.txtMisc2Perc.Location = New System.Drawing.Point(338, 172)
        Me.txtMisc2Perc.Name = "txtMisc2Perc"
        Me.txtMisc2Perc.Size = New System.Drawing.Size(84, 20)
        Me.txtMisc2Perc.TabIndex = 15
        Me.txtMisc2Perc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtVisPerc
        Me.txtVisPerc.Location = New System.Drawing.Point(82, 172)
        Me.txtVisPerc.Name = "txtVisPerc"
        Me.txtVisPerc.Size = New System.Drawing.Size(84, 20)
        Me.txtVisPerc.TabIndex = 7
        Me.txtVisPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'grdEmp
        Me.grdEmp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdEmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdEmp.Location = New System.Drawing.Point(0, 18)
        Me.grdEmp.Name = "grdEmp"
        Me.grdEmp.Size = New System.Drawing.Size(145, 364)
        Me.grdEmp.TabIndex = 1
        'TB
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(948, 32)
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        TextBoxTool1.InstanceProps.Width = 144
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {TextBoxTool1, ButtonTool1, ButtonTool2, PopupMenuTool1, ButtonTool3, ButtonTool4, ButtonTool5})
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = resources.GetObject("Appearance1.Image")
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool6.SharedProps.Caption = "&Help"
        ButtonTool6.SharedProps.Category = "Buttons"
        ButtonTool6.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool6.SharedProps.ToolTipText = "Display help for Payroll screen"
        Appearance2.Image = resources.GetObject("Appearance2.Image")
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool7.SharedProps.Caption = "&Save"
        ButtonTool7.SharedProps.Category = "Buttons"
        ButtonTool7.SharedProps.ToolTipText = "Save data"
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool8.SharedProps.Caption = "&Close"
        ButtonTool8.SharedProps.Category = "Buttons"
        ButtonTool8.SharedProps.ToolTipText = "Close Payroll screen"
        TextBoxTool2.SharedProps.Category = "Search"
        TextBoxTool2.SharedProps.ToolTipText = "Enter search criteria"
        TextBoxTool2.Text = "Search"
        Appearance4.Image = resources.GetObject("Appearance4.Image")
        StateButtonTool1.SharedProps.AppearancesSmall.Appearance = Appearance4
        StateButtonTool1.SharedProps.Caption = "A&FC"
        StateButtonTool1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        StateButtonTool1.SharedProps.ToolTipText = "Auto Fit Columns"
        Appearance5.Image = resources.GetObject("Appearance5.Image")
        ButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool9.SharedProps.Caption = "Sea&rch"
        ButtonTool9.SharedProps.ToolTipText = "Search"
        ButtonTool10.SharedProps.Caption = "Sho&w Grid"
        ButtonTool10.SharedProps.ToolTipText = "Show Employee Grid"
        ButtonTool10.SharedProps.Visible = False
        Appearance6.Image = resources.GetObject("Appearance6.Image")
        PopupMenuTool2.SharedProps.AppearancesSmall.Appearance = Appearance6
        PopupMenuTool2.SharedProps.Caption = "&Print"
        PopupMenuTool2.SharedProps.Category = "Buttons"
        PopupMenuTool2.SharedProps.ToolTipText = "View/Print Reports"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool12})
        ButtonTool13.SharedProps.Caption = "Employee Payroll"
        ButtonTool14.SharedProps.Caption = "Employee Withholding"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, TextBoxTool2, StateButtonTool1, ButtonTool9, ButtonTool10, PopupMenuTool2, ButtonTool13, ButtonTool14})
        'frmEmpPayroll_Fill_Panel
        Me.frmEmpPayroll_Fill_Panel.Controls.Add(Me.TBPayRoll)
        Me.frmEmpPayroll_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmEmpPayroll_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmEmpPayroll_Fill_Panel.Location = New System.Drawing.Point(150, 50)
        Me.frmEmpPayroll_Fill_Panel.Name = "frmEmpPayroll_Fill_Panel"
        Me.frmEmpPayroll_Fill_Panel.Size = New System.Drawing.Size(572, 382)
        Me.frmEmpPayroll_Fill_Panel.TabIndex = 0
        'TBPayRoll
        Me.TBPayRoll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBPayRoll.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TBPayRoll.Controls.Add(Me.TBGeneral)
        Me.TBPayRoll.Controls.Add(Me.TabTax)
        Me.TBPayRoll.Controls.Add(Me.TabAllowance)
        Me.TBPayRoll.Location = New System.Drawing.Point(4, 4)
        Me.TBPayRoll.Name = "TBPayRoll"
        Me.TBPayRoll.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TBPayRoll.Size = New System.Drawing.Size(568, 377)
        Me.TBPayRoll.TabIndex = 0
        Tab3.TabPage = Me.TBGeneral
        Tab3.Text = "General"
        Tab3.ToolTipText = "Payroll general details of selected employee"
        Tab4.TabPage = Me.TabTax
        Tab4.Text = "Tax"
        Tab4.ToolTipText = "Payroll tax details of selected employee"
        Tab5.TabPage = Me.TabAllowance
        Tab5.Text = "Allowance"
        Tab5.ToolTipText = "Payroll allowance details of selected employee"
        Me.TBPayRoll.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab3, Tab4, Tab5})
        Me.TBPayRoll.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        'UltraTabSharedControlsPage1
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(566, 354)
        '_frmEmpPayroll_Toolbars_Dock_Area_Left
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left.Name = "_frmEmpPayroll_Toolbars_Dock_Area_Left"
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpPayroll_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '_frmEmpPayroll_Toolbars_Dock_Area_Right
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(722, 50)
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right.Name = "_frmEmpPayroll_Toolbars_Dock_Area_Right"
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpPayroll_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '_frmEmpPayroll_Toolbars_Dock_Area_Top
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top.Name = "_frmEmpPayroll_Toolbars_Dock_Area_Top"
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(722, 50)
        Me._frmEmpPayroll_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '_frmEmpPayroll_Toolbars_Dock_Area_Bottom
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 432)
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom.Name = "_frmEmpPayroll_Toolbars_Dock_Area_Bottom"
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(722, 0)
        Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        'daPayroll
        Me.daPayroll.InsertCommand = Me.insCmd
        Me.daPayroll.SelectCommand = Me.selCmd
        Me.daPayroll.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpPayroll", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AutoOTCheck", "AutoOTCheck"), New System.Data.Common.DataColumnMapping("EmpAutoDeposit", "EmpAutoDeposit"), New System.Data.Common.DataColumnMapping("EmpBankAcct", "EmpBankAcct"), New System.Data.Common.DataColumnMapping("EmpBankRtng", "EmpBankRtng"), New System.Data.Common.DataColumnMapping("EmpCafeteriaAmt", "EmpCafeteriaAmt"), New System.Data.Common.DataColumnMapping("EmpCafeteriaPerc", "EmpCafeteriaPerc"), New System.Data.Common.DataColumnMapping("EmpDefPymt", "EmpDefPymt"), New System.Data.Common.DataColumnMapping("EmpDefPymtPerc", "EmpDefPymtPerc"), New System.Data.Common.DataColumnMapping("EmpDentAmt", "EmpDentAmt"), New System.Data.Common.DataColumnMapping("EmpDentPerc", "EmpDentPerc"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("EmpMedAmt", "EmpMedAmt"), New System.Data.Common.DataColumnMapping("EmpMedPerc", "EmpMedPerc"), New System.Data.Common.DataColumnMapping("EmpOtherDeduct1Amt", "EmpOtherDeduct1Amt"), New System.Data.Common.DataColumnMapping("EmpOtherDeduct1Perc", "EmpOtherDeduct1Perc"), New System.Data.Common.DataColumnMapping("EmpOtherDeduct2Amt", "EmpOtherDeduct2Amt"), New System.Data.Common.DataColumnMapping("EmpOtherDeduct2Perc", "EmpOtherDeduct2Perc"), New System.Data.Common.DataColumnMapping("EmpPensionAmt", "EmpPensionAmt"), New System.Data.Common.DataColumnMapping("EmpPensionPerc", "EmpPensionPerc"), New System.Data.Common.DataColumnMapping("EmpVisAmt", "EmpVisAmt"), New System.Data.Common.DataColumnMapping("EmpVisPerc", "EmpVisPerc"), New System.Data.Common.DataColumnMapping("EPDateLastRaise", "EPDateLastRaise"), New System.Data.Common.DataColumnMapping("EPDeferred", "EPDeferred"), New System.Data.Common.DataColumnMapping("EPFedAllow", "EPFedAllow"), New System.Data.Common.DataColumnMapping("EPFedExtra", "EPFedExtra"), New System.Data.Common.DataColumnMapping("EPFedStatus", "EPFedStatus"), New System.Data.Common.DataColumnMapping("EPFedTax", "EPFedTax"), New System.Data.Common.DataColumnMapping("EPFuta", "EPFuta"), New System.Data.Common.DataColumnMapping("EPLocalAllow", "EPLocalAllow"), New System.Data.Common.DataColumnMapping("EPLocalStatus", "EPLocalStatus"), New System.Data.Common.DataColumnMapping("EPLocalW2ID", "EPLocalW2ID"), New System.Data.Common.DataColumnMapping("EPMCare", "EPMCare"), New System.Data.Common.DataColumnMapping("EPPayItemsStateDI", "EPPayItemsStateDI"), New System.Data.Common.DataColumnMapping("EPPayItemsSUI", "EPPayItemsSUI"), New System.Data.Common.DataColumnMapping("EPPayItemsWH", "EPPayItemsWH"), New System.Data.Common.DataColumnMapping("EPPayPeriod", "EPPayPeriod"), New System.Data.Common.DataColumnMapping("EPPension", "EPPension"), New System.Data.Common.DataColumnMapping("EPSalary", "EPSalary"), New System.Data.Common.DataColumnMapping("EPSSec", "EPSSec"), New System.Data.Common.DataColumnMapping("EPStateAllow", "EPStateAllow"), New System.Data.Common.DataColumnMapping("EPStateDI", "EPStateDI"), New System.Data.Common.DataColumnMapping("EPStateExtra", "EPStateExtra"), New System.Data.Common.DataColumnMapping("EPStateMisc", "EPStateMisc"), New System.Data.Common.DataColumnMapping("EPStateStatus", "EPStateStatus"), New System.Data.Common.DataColumnMapping("EPStatesUI", "EPStatesUI"), New System.Data.Common.DataColumnMapping("EPStatesWH", "EPStatesWH"), New System.Data.Common.DataColumnMapping("EPStateW2ID", "EPStateW2ID"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("StandardDayHours", "StandardDayHours"), New System.Data.Common.DataColumnMapping("StandardWeekHours", "StandardWeekHours")})})
        Me.daPayroll.UpdateCommand = Me.updCmd
        'insCmd
        Me.insCmd.CommandText = resources.GetString("insCmd.CommandText")
        Me.insCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("AutoOTCheck", System.Data.OleDb.OleDbType.SmallInt, 0, "AutoOTCheck"), New System.Data.OleDb.OleDbParameter("EmpAutoDeposit", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpAutoDeposit"), New System.Data.OleDb.OleDbParameter("EmpBankAcct", System.Data.OleDb.OleDbType.VarWChar, 15, "EmpBankAcct"), New System.Data.OleDb.OleDbParameter("EmpBankRtng", System.Data.OleDb.OleDbType.VarWChar, 15, "EmpBankRtng"), New System.Data.OleDb.OleDbParameter("EmpCafeteriaAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpCafeteriaAmt"), New System.Data.OleDb.OleDbParameter("EmpCafeteriaPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpCafeteriaPerc"), New System.Data.OleDb.OleDbParameter("EmpDefPymt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpDefPymt"), New System.Data.OleDb.OleDbParameter("EmpDefPymtPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpDefPymtPerc"), New System.Data.OleDb.OleDbParameter("EmpDentAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpDentAmt"), New System.Data.OleDb.OleDbParameter("EmpDentPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpDentPerc"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EmpMedAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpMedAmt"), New System.Data.OleDb.OleDbParameter("EmpMedPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpMedPerc"), New System.Data.OleDb.OleDbParameter("EmpOtherDeduct1Amt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpOtherDeduct1Amt"), New System.Data.OleDb.OleDbParameter("EmpOtherDeduct1Perc", System.Data.OleDb.OleDbType.[Double], 0, "EmpOtherDeduct1Perc"), New System.Data.OleDb.OleDbParameter("EmpOtherDeduct2Amt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpOtherDeduct2Amt"), New System.Data.OleDb.OleDbParameter("EmpOtherDeduct2Perc", System.Data.OleDb.OleDbType.[Double], 0, "EmpOtherDeduct2Perc"), New System.Data.OleDb.OleDbParameter("EmpPensionAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpPensionAmt"), New System.Data.OleDb.OleDbParameter("EmpPensionPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpPensionPerc"), New System.Data.OleDb.OleDbParameter("EmpVisAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpVisAmt"), New System.Data.OleDb.OleDbParameter("EmpVisPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpVisPerc"), New System.Data.OleDb.OleDbParameter("EPDateLastRaise", System.Data.OleDb.OleDbType.DBDate, 0, "EPDateLastRaise"), New System.Data.OleDb.OleDbParameter("EPDeferred", System.Data.OleDb.OleDbType.SmallInt, 0, "EPDeferred"), New System.Data.OleDb.OleDbParameter("EPFedAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFedAllow"), New System.Data.OleDb.OleDbParameter("EPFedExtra", System.Data.OleDb.OleDbType.[Currency], 0, "EPFedExtra"), New System.Data.OleDb.OleDbParameter("EPFedStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPFedStatus"), New System.Data.OleDb.OleDbParameter("EPFedTax", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFedTax"), New System.Data.OleDb.OleDbParameter("EPFuta", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFuta"), New System.Data.OleDb.OleDbParameter("EPLocalAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPLocalAllow"), New System.Data.OleDb.OleDbParameter("EPLocalStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPLocalStatus"), New System.Data.OleDb.OleDbParameter("EPLocalW2ID", System.Data.OleDb.OleDbType.VarWChar, 8, "EPLocalW2ID"), New System.Data.OleDb.OleDbParameter("EPMCare", System.Data.OleDb.OleDbType.SmallInt, 0, "EPMCare"), New System.Data.OleDb.OleDbParameter("EPPayItemsStateDI", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsStateDI"), New System.Data.OleDb.OleDbParameter("EPPayItemsSUI", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsSUI"), New System.Data.OleDb.OleDbParameter("EPPayItemsWH", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsWH"), New System.Data.OleDb.OleDbParameter("EPPayPeriod", System.Data.OleDb.OleDbType.VarWChar, 11, "EPPayPeriod"), New System.Data.OleDb.OleDbParameter("EPPension", System.Data.OleDb.OleDbType.SmallInt, 0, "EPPension"), New System.Data.OleDb.OleDbParameter("EPSalary", System.Data.OleDb.OleDbType.[Currency], 0, "EPSalary"), New System.Data.OleDb.OleDbParameter("EPSSec", System.Data.OleDb.OleDbType.SmallInt, 0, "EPSSec"), New System.Data.OleDb.OleDbParameter("EPStateAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPStateAllow"), New System.Data.OleDb.OleDbParameter("EPStateDI", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStateDI"), New System.Data.OleDb.OleDbParameter("EPStateExtra", System.Data.OleDb.OleDbType.[Currency], 0, "EPStateExtra"), New System.Data.OleDb.OleDbParameter("EPStateMisc", System.Data.OleDb.OleDbType.VarWChar, 50, "EPStateMisc"), New System.Data.OleDb.OleDbParameter("EPStateStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPStateStatus"), New System.Data.OleDb.OleDbParameter("EPStatesUI", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStatesUI"), New System.Data.OleDb.OleDbParameter("EPStatesWH", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStatesWH"), New System.Data.OleDb.OleDbParameter("EPStateW2ID", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStateW2ID"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("StandardDayHours", System.Data.OleDb.OleDbType.[Decimal], 0, "StandardDayHours"), New System.Data.OleDb.OleDbParameter("StandardWeekHours", System.Data.OleDb.OleDbType.[Decimal], 0, "StandardWeekHours")})
        'selCmd
        Me.selCmd.CommandText = resources.GetString("selCmd.CommandText")
        'updCmd
        Me.updCmd.CommandText = resources.GetString("updCmd.CommandText")
        Me.updCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("AutoOTCheck", System.Data.OleDb.OleDbType.SmallInt, 0, "AutoOTCheck"), New System.Data.OleDb.OleDbParameter("EmpAutoDeposit", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpAutoDeposit"), New System.Data.OleDb.OleDbParameter("EmpBankAcct", System.Data.OleDb.OleDbType.VarWChar, 15, "EmpBankAcct"), New System.Data.OleDb.OleDbParameter("EmpBankRtng", System.Data.OleDb.OleDbType.VarWChar, 15, "EmpBankRtng"), New System.Data.OleDb.OleDbParameter("EmpCafeteriaAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpCafeteriaAmt"), New System.Data.OleDb.OleDbParameter("EmpCafeteriaPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpCafeteriaPerc"), New System.Data.OleDb.OleDbParameter("EmpDefPymt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpDefPymt"), New System.Data.OleDb.OleDbParameter("EmpDefPymtPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpDefPymtPerc"), New System.Data.OleDb.OleDbParameter("EmpDentAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpDentAmt"), New System.Data.OleDb.OleDbParameter("EmpDentPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpDentPerc"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EmpMedAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpMedAmt"), New System.Data.OleDb.OleDbParameter("EmpMedPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpMedPerc"), New System.Data.OleDb.OleDbParameter("EmpOtherDeduct1Amt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpOtherDeduct1Amt"), New System.Data.OleDb.OleDbParameter("EmpOtherDeduct1Perc", System.Data.OleDb.OleDbType.[Double], 0, "EmpOtherDeduct1Perc"), New System.Data.OleDb.OleDbParameter("EmpOtherDeduct2Amt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpOtherDeduct2Amt"), New System.Data.OleDb.OleDbParameter("EmpOtherDeduct2Perc", System.Data.OleDb.OleDbType.[Double], 0, "EmpOtherDeduct2Perc"), New System.Data.OleDb.OleDbParameter("EmpPensionAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpPensionAmt"), New System.Data.OleDb.OleDbParameter("EmpPensionPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpPensionPerc"), New System.Data.OleDb.OleDbParameter("EmpVisAmt", System.Data.OleDb.OleDbType.[Currency], 0, "EmpVisAmt"), New System.Data.OleDb.OleDbParameter("EmpVisPerc", System.Data.OleDb.OleDbType.[Double], 0, "EmpVisPerc"), New System.Data.OleDb.OleDbParameter("EPDateLastRaise", System.Data.OleDb.OleDbType.DBDate, 0, "EPDateLastRaise"), New System.Data.OleDb.OleDbParameter("EPDeferred", System.Data.OleDb.OleDbType.SmallInt, 0, "EPDeferred"), New System.Data.OleDb.OleDbParameter("EPFedAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFedAllow"), New System.Data.OleDb.OleDbParameter("EPFedExtra", System.Data.OleDb.OleDbType.[Currency], 0, "EPFedExtra"), New System.Data.OleDb.OleDbParameter("EPFedStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPFedStatus"), New System.Data.OleDb.OleDbParameter("EPFedTax", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFedTax"), New System.Data.OleDb.OleDbParameter("EPFuta", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFuta"), New System.Data.OleDb.OleDbParameter("EPLocalAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPLocalAllow"), New System.Data.OleDb.OleDbParameter("EPLocalStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPLocalStatus"), New System.Data.OleDb.OleDbParameter("EPLocalW2ID", System.Data.OleDb.OleDbType.VarWChar, 8, "EPLocalW2ID"), New System.Data.OleDb.OleDbParameter("EPMCare", System.Data.OleDb.OleDbType.SmallInt, 0, "EPMCare"), New System.Data.OleDb.OleDbParameter("EPPayItemsStateDI", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsStateDI"), New System.Data.OleDb.OleDbParameter("EPPayItemsSUI", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsSUI"), New System.Data.OleDb.OleDbParameter("EPPayItemsWH", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsWH"), New System.Data.OleDb.OleDbParameter("EPPayPeriod", System.Data.OleDb.OleDbType.VarWChar, 11, "EPPayPeriod"), New System.Data.OleDb.OleDbParameter("EPPension", System.Data.OleDb.OleDbType.SmallInt, 0, "EPPension"), New System.Data.OleDb.OleDbParameter("EPSalary", System.Data.OleDb.OleDbType.[Currency], 0, "EPSalary"), New System.Data.OleDb.OleDbParameter("EPSSec", System.Data.OleDb.OleDbType.SmallInt, 0, "EPSSec"), New System.Data.OleDb.OleDbParameter("EPStateAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPStateAllow"), New System.Data.OleDb.OleDbParameter("EPStateDI", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStateDI"), New System.Data.OleDb.OleDbParameter("EPStateExtra", System.Data.OleDb.OleDbType.[Currency], 0, "EPStateExtra"), New System.Data.OleDb.OleDbParameter("EPStateMisc", System.Data.OleDb.OleDbType.VarWChar, 50, "EPStateMisc"), New System.Data.OleDb.OleDbParameter("EPStateStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPStateStatus"), New System.Data.OleDb.OleDbParameter("EPStatesUI", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStatesUI"), New System.Data.OleDb.OleDbParameter("EPStatesWH", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStatesWH"), New System.Data.OleDb.OleDbParameter("EPStateW2ID", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStateW2ID"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("StandardDayHours", System.Data.OleDb.OleDbType.[Decimal], 0, "StandardDayHours"), New System.Data.OleDb.OleDbParameter("StandardWeekHours", System.Data.OleDb.OleDbType.[Decimal], 0, "StandardWeekHours"), New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing)})
        'dockempPayroll
        Me.dockempPayroll.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.dockempPayroll.BorderStyleUnpinnedTabArea = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.dockempPayroll.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.dockempPayroll.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Office2007
        Me.dockempPayroll.Cursor = System.Windows.Forms.Cursors.Hand
        DockableControlPane3.Control = Me.grdEmp
        DockableControlPane3.OriginalControlBounds = New System.Drawing.Rectangle(-2, 0, 175, 412)
        DockableControlPane3.Size = New System.Drawing.Size(100, 100)
        DockableControlPane3.Text = "Employee(s)"
        DockableControlPane3.TextTab = "Show Employee(s)"
        DockableControlPane3.ToolTipCaption = "Show/Hide Employee Grid"
        DockableControlPane3.ToolTipTab = "Show Employee(s)"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane3})
        DockAreaPane1.Size = New System.Drawing.Size(145, 382)
        Me.dockempPayroll.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.dockempPayroll.HostControl = Me
        '_frmEmpPayrollUnpinnedTabAreaLeft
        Me._frmEmpPayrollUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmEmpPayrollUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpPayrollUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpPayrollUnpinnedTabAreaLeft.Name = "_frmEmpPayrollUnpinnedTabAreaLeft"
        Me._frmEmpPayrollUnpinnedTabAreaLeft.Owner = Me.dockempPayroll
        Me._frmEmpPayrollUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpPayrollUnpinnedTabAreaLeft.TabIndex = 5
        '_frmEmpPayrollUnpinnedTabAreaRight
        Me._frmEmpPayrollUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmEmpPayrollUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpPayrollUnpinnedTabAreaRight.Location = New System.Drawing.Point(722, 50)
        Me._frmEmpPayrollUnpinnedTabAreaRight.Name = "_frmEmpPayrollUnpinnedTabAreaRight"
        Me._frmEmpPayrollUnpinnedTabAreaRight.Owner = Me.dockempPayroll
        Me._frmEmpPayrollUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpPayrollUnpinnedTabAreaRight.TabIndex = 6
        '_frmEmpPayrollUnpinnedTabAreaTop
        Me._frmEmpPayrollUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmEmpPayrollUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpPayrollUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpPayrollUnpinnedTabAreaTop.Name = "_frmEmpPayrollUnpinnedTabAreaTop"
        Me._frmEmpPayrollUnpinnedTabAreaTop.Owner = Me.dockempPayroll
        Me._frmEmpPayrollUnpinnedTabAreaTop.Size = New System.Drawing.Size(722, 0)
        Me._frmEmpPayrollUnpinnedTabAreaTop.TabIndex = 7
        '_frmEmpPayrollUnpinnedTabAreaBottom
        Me._frmEmpPayrollUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmEmpPayrollUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpPayrollUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 432)
        Me._frmEmpPayrollUnpinnedTabAreaBottom.Name = "_frmEmpPayrollUnpinnedTabAreaBottom"
        Me._frmEmpPayrollUnpinnedTabAreaBottom.Owner = Me.dockempPayroll
        Me._frmEmpPayrollUnpinnedTabAreaBottom.Size = New System.Drawing.Size(722, 0)
        Me._frmEmpPayrollUnpinnedTabAreaBottom.TabIndex = 8
        '_frmEmpPayrollAutoHideControl
        Me._frmEmpPayrollAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpPayrollAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmEmpPayrollAutoHideControl.Name = "_frmEmpPayrollAutoHideControl"
        Me._frmEmpPayrollAutoHideControl.Owner = Me.dockempPayroll
        Me._frmEmpPayrollAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmEmpPayrollAutoHideControl.TabIndex = 9
        'WindowDockingArea1
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 50)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.dockempPayroll
        Me.WindowDockingArea1.Size = New System.Drawing.Size(150, 382)
        Me.WindowDockingArea1.TabIndex = 10
        'DockableWindow2
        Me.DockableWindow2.Controls.Add(Me.grdEmp)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.dockempPayroll
        Me.DockableWindow2.Size = New System.Drawing.Size(145, 382)
        Me.DockableWindow2.TabIndex = 15
        'DockableWindow1
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.dockempPayroll
        Me.DockableWindow1.Size = New System.Drawing.Size(0, 0)
        Me.DockableWindow1.TabIndex = 0
        'frmEmpPayroll
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(722, 432)
        Me.Controls.Add(Me._frmEmpPayrollAutoHideControl)
        Me.Controls.Add(Me.frmEmpPayroll_Fill_Panel)
        Me.Controls.Add(Me.DockableWindow1)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me._frmEmpPayrollUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmEmpPayrollUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmEmpPayrollUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmEmpPayrollUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmEmpPayroll_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmEmpPayroll_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmEmpPayroll_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmEmpPayroll_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(730, 466)
        Me.Name = "frmEmpPayroll"
        Me.Text = "Employee Payroll"
        Me.TBGeneral.ResumeLayout(False)
        Me.TBGeneral.PerformLayout()
        CType(Me.picEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssDateLastRaise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTax.ResumeLayout(False)
        Me.TabTax.PerformLayout()
        Me.TabAllowance.ResumeLayout(False)
        Me.TabAllowance.PerformLayout()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmEmpPayroll_Fill_Panel.ResumeLayout(False)
        CType(Me.TBPayRoll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBPayRoll.ResumeLayout(False)
        CType(Me.dockempPayroll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
