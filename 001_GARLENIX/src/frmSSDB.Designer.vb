<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSSDB
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSSDB))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Toolbar3 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("TB")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kOK")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kOK")
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblCaption = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbDatabaseName = New System.Windows.Forms.ComboBox
        Me.cmbServerName = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkUseWinAuth = New System.Windows.Forms.CheckBox
        Me.tcBack = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmSSDB_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmSSDB_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSSDB_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSSDB_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSSDB_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.tcBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcBack.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSSDB_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblCaption)
        Me.UltraTabPageControl1.Controls.Add(Me.GroupBox2)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUseWinAuth)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(388, 214)
        '
        'lblCaption
        '
        Me.lblCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCaption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCaption.Location = New System.Drawing.Point(29, 16)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 16)
        Me.lblCaption.TabIndex = 12
        Me.lblCaption.Text = "New VelroVio HR SQL database"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cmbDatabaseName)
        Me.GroupBox2.Controls.Add(Me.cmbServerName)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtPassword)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtUserID)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(357, 136)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'cmbDatabaseName
        '
        Me.cmbDatabaseName.Location = New System.Drawing.Point(106, 102)
        Me.cmbDatabaseName.Name = "cmbDatabaseName"
        Me.cmbDatabaseName.Size = New System.Drawing.Size(240, 21)
        Me.cmbDatabaseName.TabIndex = 3
        '
        'cmbServerName
        '
        Me.cmbServerName.Location = New System.Drawing.Point(106, 14)
        Me.cmbServerName.Name = "cmbServerName"
        Me.cmbServerName.Size = New System.Drawing.Size(242, 21)
        Me.cmbServerName.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Database Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(106, 73)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(240, 20)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(23, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Password:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(106, 44)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(240, 20)
        Me.txtUserID.TabIndex = 1
        Me.txtUserID.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Server Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "User ID:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkUseWinAuth
        '
        Me.chkUseWinAuth.BackColor = System.Drawing.Color.Transparent
        Me.chkUseWinAuth.Location = New System.Drawing.Point(29, 172)
        Me.chkUseWinAuth.Name = "chkUseWinAuth"
        Me.chkUseWinAuth.Size = New System.Drawing.Size(168, 24)
        Me.chkUseWinAuth.TabIndex = 17
        Me.chkUseWinAuth.Text = "Use Windows authentication"
        '
        'tcBack
        '
        Me.tcBack.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tcBack.Controls.Add(Me.UltraTabPageControl1)
        Me.tcBack.Location = New System.Drawing.Point(0, -24)
        Me.tcBack.Name = "tcBack"
        Me.tcBack.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.lblCaption, Me.GroupBox2, Me.chkUseWinAuth})
        Me.tcBack.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tcBack.Size = New System.Drawing.Size(392, 240)
        Me.tcBack.TabIndex = 18
        Tab1.Key = "tpBack"
        Tab1.TabPage = Me.UltraTabPageControl1
        Tab1.Text = "tpBack"
        Me.tcBack.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.lblCaption)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.GroupBox2)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.chkUseWinAuth)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(388, 214)
        '
        'TB
        '
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.LockToolbars = True
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        Toolbar3.DockedColumn = 0
        Toolbar3.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Toolbar3.DockedRow = 0
        Toolbar3.Text = "TB"
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        Toolbar3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool8, ButtonTool9})
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {Toolbar3})
        Me.TB.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.CaptionPlacement = CType(2, Infragistics.Win.TextPlacement)
        Me.TB.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool2.SharedProps.Caption = "&Help"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool3.SharedProps.Caption = "C&ancel"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool4.SharedProps.Caption = "&OK"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool4})
        '
        'frmSSDB_Fill_Panel
        '
        Me.frmSSDB_Fill_Panel.Controls.Add(Me.tcBack)
        Me.frmSSDB_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmSSDB_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmSSDB_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmSSDB_Fill_Panel.Name = "frmSSDB_Fill_Panel"
        Me.frmSSDB_Fill_Panel.Size = New System.Drawing.Size(386, 197)
        Me.frmSSDB_Fill_Panel.TabIndex = 0
        '
        '_frmSSDB_Toolbars_Dock_Area_Left
        '
        Me._frmSSDB_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSSDB_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._frmSSDB_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmSSDB_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSSDB_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmSSDB_Toolbars_Dock_Area_Left.Name = "_frmSSDB_Toolbars_Dock_Area_Left"
        Me._frmSSDB_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 197)
        Me._frmSSDB_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmSSDB_Toolbars_Dock_Area_Right
        '
        Me._frmSSDB_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSSDB_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._frmSSDB_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmSSDB_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSSDB_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(386, 0)
        Me._frmSSDB_Toolbars_Dock_Area_Right.Name = "_frmSSDB_Toolbars_Dock_Area_Right"
        Me._frmSSDB_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 197)
        Me._frmSSDB_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmSSDB_Toolbars_Dock_Area_Top
        '
        Me._frmSSDB_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSSDB_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._frmSSDB_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmSSDB_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSSDB_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmSSDB_Toolbars_Dock_Area_Top.Name = "_frmSSDB_Toolbars_Dock_Area_Top"
        Me._frmSSDB_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(386, 0)
        Me._frmSSDB_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmSSDB_Toolbars_Dock_Area_Bottom
        '
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 197)
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.Name = "_frmSSDB_Toolbars_Dock_Area_Bottom"
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(386, 51)
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'frmSSDB
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(386, 248)
        Me.Controls.Add(Me.frmSSDB_Fill_Panel)
        Me.Controls.Add(Me._frmSSDB_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmSSDB_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmSSDB_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmSSDB_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(392, 272)
        Me.Name = "frmSSDB"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VelroVio HR SQL database"
        Me.TopMost = True
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.tcBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcBack.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSSDB_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtPassword As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtUserID As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbDatabaseName As System.Windows.Forms.ComboBox
	Friend WithEvents cmbServerName As System.Windows.Forms.ComboBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents chkUseWinAuth As System.Windows.Forms.CheckBox
    Friend WithEvents tcBack As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmSSDB_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmSSDB_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSSDB_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSSDB_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSSDB_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
#End Region

End Class
