<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmChangePwd
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim Toolbar As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("popUpSecurity")
		Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("popUpSecurity")
		Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("popUpSecurity")
		Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NSS")
		Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reset")
		Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
		Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
		Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Copy")
		Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Clear All")
		Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sel All")
		Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reset")
		Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
		Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Copy")
		Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
		Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NSS")
		Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Clear All")
		Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sel All")
		Dim Toolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
		Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
		Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
		Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
		Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
		Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
		Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Tab As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangePwd))
		Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
		Me.txtPwd = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmbEmpId = New Infragistics.Win.UltraWinGrid.UltraCombo
		Me.txtPwd2 = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtOldPwd = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.f_daSecurity = New System.Data.OleDb.OleDbDataAdapter
		Me.f_cmdSecurityDel = New System.Data.OleDb.OleDbCommand
		Me.f_cmdSecurityIns = New System.Data.OleDb.OleDbCommand
		Me.f_cmdSecuritySel = New System.Data.OleDb.OleDbCommand
		Me.f_cmdSecurityUpd = New System.Data.OleDb.OleDbCommand
		Me.toolTipSecurity = New System.Windows.Forms.ToolTip(Me.components)
		Me.tbrSecurity = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
		Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
		Me._frmChangePwd_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me._frmChangePwd_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me._frmChangePwd_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
		Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
		Me.UltraTabPageControl1.SuspendLayout()
		CType(Me.cmbEmpId, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tbrSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraTabControl1.SuspendLayout()
		Me.SuspendLayout()
		'
		'UltraTabPageControl1
		'
		Me.UltraTabPageControl1.Controls.Add(Me.txtPwd)
		Me.UltraTabPageControl1.Controls.Add(Me.Label2)
		Me.UltraTabPageControl1.Controls.Add(Me.Label1)
		Me.UltraTabPageControl1.Controls.Add(Me.cmbEmpId)
		Me.UltraTabPageControl1.Controls.Add(Me.txtPwd2)
		Me.UltraTabPageControl1.Controls.Add(Me.Label4)
		Me.UltraTabPageControl1.Controls.Add(Me.txtOldPwd)
		Me.UltraTabPageControl1.Controls.Add(Me.Label3)
		Me.UltraTabPageControl1.Location = New System.Drawing.Point(0, 0)
		Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
		Me.UltraTabPageControl1.Size = New System.Drawing.Size(336, 182)
		'
		'txtPwd
		'
		Me.txtPwd.Location = New System.Drawing.Point(106, 104)
		Me.txtPwd.Name = "txtPwd"
		Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPwd.Size = New System.Drawing.Size(170, 20)
		Me.txtPwd.TabIndex = 23
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Location = New System.Drawing.Point(2, 146)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(102, 12)
		Me.Label2.TabIndex = 28
		Me.Label2.Text = "Confirm Password:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Location = New System.Drawing.Point(26, 35)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(78, 12)
		Me.Label1.TabIndex = 24
		Me.Label1.Text = "Employee ID:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmbEmpId
		'
		Me.cmbEmpId.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
		Me.cmbEmpId.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.cmbEmpId.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
		Me.cmbEmpId.Location = New System.Drawing.Point(106, 32)
		Me.cmbEmpId.Name = "cmbEmpId"
		Me.cmbEmpId.Size = New System.Drawing.Size(170, 20)
		Me.cmbEmpId.TabIndex = 21
		'
		'txtPwd2
		'
		Me.txtPwd2.Location = New System.Drawing.Point(106, 142)
		Me.txtPwd2.Name = "txtPwd2"
		Me.txtPwd2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPwd2.Size = New System.Drawing.Size(170, 20)
		Me.txtPwd2.TabIndex = 25
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Location = New System.Drawing.Point(16, 108)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(88, 12)
		Me.Label4.TabIndex = 26
		Me.Label4.Text = "New Password:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtOldPwd
		'
		Me.txtOldPwd.Location = New System.Drawing.Point(106, 68)
		Me.txtOldPwd.Name = "txtOldPwd"
		Me.txtOldPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtOldPwd.Size = New System.Drawing.Size(170, 20)
		Me.txtOldPwd.TabIndex = 22
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Location = New System.Drawing.Point(3, 72)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(101, 12)
		Me.Label3.TabIndex = 27
		Me.Label3.Text = "Current Password:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'f_daSecurity
		'
		Me.f_daSecurity.DeleteCommand = Me.f_cmdSecurityDel
		Me.f_daSecurity.InsertCommand = Me.f_cmdSecurityIns
		Me.f_daSecurity.SelectCommand = Me.f_cmdSecuritySel
		Me.f_daSecurity.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SecurityTable", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ModuleID", "ModuleID"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("Settings", "Settings")})})
		Me.f_daSecurity.UpdateCommand = Me.f_cmdSecurityUpd
		'
		'f_cmdSecurityDel
		'
		Me.f_cmdSecurityDel.CommandText = "DELETE FROM BQHRSecurity WHERE (EmployeeID = ?) AND (ModuleID = ?)"
		Me.f_cmdSecurityDel.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ModuleID", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "ModuleID", System.Data.DataRowVersion.Original, Nothing)})
		'
		'f_cmdSecurityIns
		'
		Me.f_cmdSecurityIns.CommandText = "INSERT INTO BQHRSecurity(EmployeeID, ModuleID, Settings) VALUES (?, ?, ?)"
		Me.f_cmdSecurityIns.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("ModuleID", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "ModuleID", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("Settings", System.Data.OleDb.OleDbType.VarWChar, 255, "Settings")})
		'
		'f_cmdSecuritySel
		'
		'
		'f_cmdSecurityUpd
		'
		Me.f_cmdSecurityUpd.CommandText = "UPDATE BQHRSecurity SET EmployeeID = ?, ModuleID = ?, Settings = ? WHERE (Emplo" & _
		"yeeID = ?) AND (ModuleID = ?)"
		Me.f_cmdSecurityUpd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("ModuleID", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "ModuleID", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("Settings", System.Data.OleDb.OleDbType.VarWChar, 255, "Settings"), New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_ModuleID", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "ModuleID", System.Data.DataRowVersion.Original, Nothing)})
		'
		'tbrSecurity
		'
		Me.tbrSecurity.DesignerFlags = 1
		Me.tbrSecurity.ShowFullMenusDelay = 500
		Toolbar.DockedColumn = 0
		Toolbar.DockedRow = 0
		Toolbar.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
		Toolbar.Text = "popUpSecurity"
		Toolbar.Visible = False
		Me.tbrSecurity.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {Toolbar})
		PopupMenuTool2.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[False]
		PopupMenuTool2.SharedProps.Caption = "popUpSecurity"
		ButtonTool1.InstanceProps.IsFirstInGroup = True
		ButtonTool4.InstanceProps.IsFirstInGroup = True
		ButtonTool5.InstanceProps.IsFirstInGroup = True
		PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool26, ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6})
		ButtonTool11.SharedProps.Caption = "&Reset"
		ButtonTool12.SharedProps.Caption = "Sa&ve"
		ButtonTool7.SharedProps.Caption = "Cop&y"
		ButtonTool8.SharedProps.Caption = "&Print   "
		ButtonTool9.SharedProps.Caption = "&NSS"
		ButtonTool9.SharedProps.Visible = False
		ButtonTool10.SharedProps.Caption = "&Clear All"
		ButtonTool13.SharedProps.Caption = "&Sel All"
		Me.tbrSecurity.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool11, ButtonTool12, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool13})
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
		Toolbar1.DockedColumn = 0
		Toolbar1.DockedRow = 0
		Toolbar1.FloatingSize = New System.Drawing.Size(948, 32)
		ButtonTool19.InstanceProps.IsFirstInGroup = True
		Toolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool19, ButtonTool20, ButtonTool21})
		Toolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
		Toolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
		Toolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
		Toolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
		Toolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
		Toolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
		Toolbar1.Text = "TB"
		Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {Toolbar1})
		Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
		Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
		ButtonTool23.SharedProps.AppearancesSmall.Appearance = Appearance1
		ButtonTool23.SharedProps.Caption = "&Help"
		ButtonTool23.SharedProps.Category = "Buttons"
		ButtonTool23.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
		Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
		ButtonTool24.SharedProps.AppearancesSmall.Appearance = Appearance2
		ButtonTool24.SharedProps.Caption = "Set P&assword"
		ButtonTool24.SharedProps.Category = "Buttons"
		Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
		ButtonTool25.SharedProps.AppearancesSmall.Appearance = Appearance3
		ButtonTool25.SharedProps.Caption = "&Close"
		ButtonTool25.SharedProps.Category = "Buttons"
		Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
		ButtonTool27.SharedProps.AppearancesSmall.Appearance = Appearance4
		ButtonTool27.SharedProps.Caption = "Canc&el"
		ButtonTool27.SharedProps.Enabled = False
		Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool27})
		'
		'_frmChangePwd_Toolbars_Dock_Area_Left
		'
		Me._frmChangePwd_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me._frmChangePwd_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._frmChangePwd_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
		Me._frmChangePwd_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmChangePwd_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
		Me._frmChangePwd_Toolbars_Dock_Area_Left.Name = "_frmChangePwd_Toolbars_Dock_Area_Left"
		Me._frmChangePwd_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 182)
		Me._frmChangePwd_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
		'
		'_frmChangePwd_Toolbars_Dock_Area_Right
		'
		Me._frmChangePwd_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me._frmChangePwd_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._frmChangePwd_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
		Me._frmChangePwd_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmChangePwd_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(336, 50)
		Me._frmChangePwd_Toolbars_Dock_Area_Right.Name = "_frmChangePwd_Toolbars_Dock_Area_Right"
		Me._frmChangePwd_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 182)
		Me._frmChangePwd_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
		'
		'_frmChangePwd_Toolbars_Dock_Area_Top
		'
		Me._frmChangePwd_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me._frmChangePwd_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._frmChangePwd_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
		Me._frmChangePwd_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmChangePwd_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
		Me._frmChangePwd_Toolbars_Dock_Area_Top.Name = "_frmChangePwd_Toolbars_Dock_Area_Top"
		Me._frmChangePwd_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(336, 50)
		Me._frmChangePwd_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
		'
		'_frmChangePwd_Toolbars_Dock_Area_Bottom
		'
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 232)
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom.Name = "_frmChangePwd_Toolbars_Dock_Area_Bottom"
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(336, 0)
		Me._frmChangePwd_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
		'
		'UltraTabControl1
		'
		Me.UltraTabControl1.BackColorInternal = System.Drawing.SystemColors.Control
		Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
		Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
		Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UltraTabControl1.Location = New System.Drawing.Point(0, 50)
		Me.UltraTabControl1.Name = "UltraTabControl1"
		Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
		Me.UltraTabControl1.Size = New System.Drawing.Size(336, 182)
		Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
		Me.UltraTabControl1.TabIndex = 6
		Tab.TabPage = Me.UltraTabPageControl1
		Tab.Text = "tab1"
		Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab})
		Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
		'
		'UltraTabSharedControlsPage1
		'
		Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
		Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(336, 182)
		'
		'frmChangePwd
		'
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(336, 232)
		Me.ControlBox = False
		Me.Controls.Add(Me.UltraTabControl1)
		Me.Controls.Add(Me._frmChangePwd_Toolbars_Dock_Area_Left)
		Me.Controls.Add(Me._frmChangePwd_Toolbars_Dock_Area_Right)
		Me.Controls.Add(Me._frmChangePwd_Toolbars_Dock_Area_Top)
		Me.Controls.Add(Me._frmChangePwd_Toolbars_Dock_Area_Bottom)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(344, 266)
		Me.Name = "frmChangePwd"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Change Password"
		Me.TopMost = True
		Me.UltraTabPageControl1.ResumeLayout(False)
		Me.UltraTabPageControl1.PerformLayout()
		CType(Me.cmbEmpId, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tbrSecurity, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabControl1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Private Shared m_vb6FormDefInstance As frmChangePwd
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmChangePwd
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmChangePwd()
				m_InitializingDefInstance = False
			End If
			If Not fbAllowRead Then
				m_vb6FormDefInstance = Nothing
				Return m_vb6FormDefInstance
			Else
				Return m_vb6FormDefInstance
			End If
		End Get
		Set(ByVal value As frmChangePwd)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Friend WithEvents toolTipSecurity As System.Windows.Forms.ToolTip
	Friend WithEvents tbrSecurity As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
	Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
	Friend WithEvents _frmChangePwd_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmChangePwd_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmChangePwd_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents _frmChangePwd_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
	Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
	Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
	Friend WithEvents txtPwd As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmbEmpId As Infragistics.Win.UltraWinGrid.UltraCombo
	Friend WithEvents txtPwd2 As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtOldPwd As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
#End Region
End Class
