<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
	Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdate))
	Dim UltraToolbar5 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
	Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
	Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDownload")
	Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
	Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("klblLinkContainer")
	Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
	Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
	Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
	Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
	Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDownload")
	Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
	Dim ControlContainerTool2 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("klblLinkContainer")
	Me.lblLink = New System.Windows.Forms.LinkLabel
	Me.Label1 = New System.Windows.Forms.Label
	Me.txtMessage = New System.Windows.Forms.RichTextBox
	Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
	Me.frmUpdate_Fill_Panel = New System.Windows.Forms.Panel
	Me._frmUpdate_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Me._frmUpdate_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Me._frmUpdate_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	Me._frmUpdate_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
	CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
	Me.frmUpdate_Fill_Panel.SuspendLayout()
	Me.SuspendLayout()
	'
	'lblLink
	'
	Me.lblLink.BackColor = System.Drawing.Color.Transparent
	Me.lblLink.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
	Me.lblLink.Location = New System.Drawing.Point(219, 281)
	Me.lblLink.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
	Me.lblLink.Name = "lblLink"
	Me.lblLink.Size = New System.Drawing.Size(523, 22)
	Me.lblLink.TabIndex = 2
	Me.lblLink.TabStop = True
	Me.lblLink.Tag = "http://www.brinomex.com"
	Me.lblLink.Text = "Click Here to read the log file of this release"
	Me.lblLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
	'
	'Label1
	'
	Me.Label1.BackColor = System.Drawing.Color.Transparent
	Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
	Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
	Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label1.ForeColor = System.Drawing.Color.Yellow
	Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
	Me.Label1.Location = New System.Drawing.Point(-5, -5)
	Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
	Me.Label1.Name = "Label1"
	Me.Label1.Size = New System.Drawing.Size(203, 313)
	Me.Label1.TabIndex = 1
	Me.Label1.Text = "Update Available!"
	Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
	'
	'txtMessage
	'
	Me.txtMessage.Location = New System.Drawing.Point(197, 1)
	Me.txtMessage.Margin = New System.Windows.Forms.Padding(4)
	Me.txtMessage.Name = "txtMessage"
	Me.txtMessage.Size = New System.Drawing.Size(553, 303)
	Me.txtMessage.TabIndex = 5
	Me.txtMessage.Text = ""
	'
	'TB
	'
	Me.TB.DesignerFlags = 1
	Me.TB.DockWithinContainer = Me
	Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
	Me.TB.LockToolbars = True
	Me.TB.MdiMergeable = False
	Me.TB.RightAlignedMenus = Infragistics.Win.DefaultableBoolean.True
	Me.TB.ShowFullMenusDelay = 500
	Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
	UltraToolbar5.DockedColumn = 0
	UltraToolbar5.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
	UltraToolbar5.DockedRow = 0
	UltraToolbar5.FloatingSize = New System.Drawing.Size(948, 32)
	UltraToolbar5.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
	UltraToolbar5.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.True
	UltraToolbar5.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
	UltraToolbar5.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
	UltraToolbar5.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.True
	UltraToolbar5.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
	UltraToolbar5.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
	UltraToolbar5.Settings.CaptionPlacement = CType(2, Infragistics.Win.TextPlacement)
	UltraToolbar5.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.True
	UltraToolbar5.Text = "TB"
	ButtonTool1.InstanceProps.IsFirstInGroup = True
	ButtonTool2.InstanceProps.IsFirstInGroup = True
	ButtonTool3.InstanceProps.IsFirstInGroup = True
	ControlContainerTool1.Control = Me.lblLink
	ControlContainerTool1.InstanceProps.Width = 525
	UltraToolbar5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ControlContainerTool1})
	Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar5})
	Me.TB.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.True
	Me.TB.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
	Me.TB.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
	Me.TB.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.True
	Me.TB.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
	Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
	ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance1
	ButtonTool4.SharedProps.Caption = "Help"
	ButtonTool4.SharedProps.Category = "Buttons"
	ButtonTool4.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
	ButtonTool4.SharedProps.ToolTipText = "Click here to know more details about the Auto Update feature."
	Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
	ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance2
	ButtonTool5.SharedProps.Caption = "Close"
	ButtonTool5.SharedProps.Category = "Buttons"
	ButtonTool5.SharedProps.ToolTipText = "Closes the screen."
	Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
	ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance3
	ButtonTool6.SharedProps.Caption = "&Download"
	ButtonTool6.SharedProps.Category = "Buttons"
	ButtonTool6.SharedProps.ToolTipText = "Download the latest available update(s) from the BRINOMEX Software update server."
	ControlContainerTool2.Control = Me.lblLink
	ControlContainerTool2.SharedProps.Width = 525
	Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, ButtonTool6, ControlContainerTool2})
	'
	'frmUpdate_Fill_Panel
	'
	Me.frmUpdate_Fill_Panel.BackColor = System.Drawing.Color.Transparent
	Me.frmUpdate_Fill_Panel.Controls.Add(Me.txtMessage)
	Me.frmUpdate_Fill_Panel.Controls.Add(Me.Label1)
	Me.frmUpdate_Fill_Panel.Controls.Add(Me.lblLink)
	Me.frmUpdate_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
	Me.frmUpdate_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
	Me.frmUpdate_Fill_Panel.Location = New System.Drawing.Point(0, 0)
	Me.frmUpdate_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
	Me.frmUpdate_Fill_Panel.Name = "frmUpdate_Fill_Panel"
	Me.frmUpdate_Fill_Panel.Size = New System.Drawing.Size(757, 320)
	Me.frmUpdate_Fill_Panel.TabIndex = 0
	'
	'_frmUpdate_Toolbars_Dock_Area_Left
	'
	Me._frmUpdate_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
	Me._frmUpdate_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
	Me._frmUpdate_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
	Me._frmUpdate_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
	Me._frmUpdate_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
	Me._frmUpdate_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
	Me._frmUpdate_Toolbars_Dock_Area_Left.Name = "_frmUpdate_Toolbars_Dock_Area_Left"
	Me._frmUpdate_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 320)
	Me._frmUpdate_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
	'
	'_frmUpdate_Toolbars_Dock_Area_Right
	'
	Me._frmUpdate_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
	Me._frmUpdate_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
	Me._frmUpdate_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
	Me._frmUpdate_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
	Me._frmUpdate_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(757, 0)
	Me._frmUpdate_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
	Me._frmUpdate_Toolbars_Dock_Area_Right.Name = "_frmUpdate_Toolbars_Dock_Area_Right"
	Me._frmUpdate_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 320)
	Me._frmUpdate_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
	'
	'_frmUpdate_Toolbars_Dock_Area_Top
	'
	Me._frmUpdate_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
	Me._frmUpdate_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
	Me._frmUpdate_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
	Me._frmUpdate_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
	Me._frmUpdate_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
	Me._frmUpdate_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
	Me._frmUpdate_Toolbars_Dock_Area_Top.Name = "_frmUpdate_Toolbars_Dock_Area_Top"
	Me._frmUpdate_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(757, 0)
	Me._frmUpdate_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
	'
	'_frmUpdate_Toolbars_Dock_Area_Bottom
	'
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 320)
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.Name = "_frmUpdate_Toolbars_Dock_Area_Bottom"
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(757, 54)
	Me._frmUpdate_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
	'
	'frmUpdate
	'
	Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
	Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
	Me.ClientSize = New System.Drawing.Size(757, 374)
	Me.Controls.Add(Me.frmUpdate_Fill_Panel)
	Me.Controls.Add(Me._frmUpdate_Toolbars_Dock_Area_Left)
	Me.Controls.Add(Me._frmUpdate_Toolbars_Dock_Area_Right)
	Me.Controls.Add(Me._frmUpdate_Toolbars_Dock_Area_Top)
	Me.Controls.Add(Me._frmUpdate_Toolbars_Dock_Area_Bottom)
	Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
	Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
	Me.Margin = New System.Windows.Forms.Padding(4)
	Me.Name = "frmUpdate"
	Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
	Me.Text = "Automatic Update Message"
	CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
	Me.frmUpdate_Fill_Panel.ResumeLayout(False)
	Me.ResumeLayout(False)

End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents lblLink As System.Windows.Forms.LinkLabel
	Friend WithEvents txtMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmUpdate_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmUpdate_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUpdate_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUpdate_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmUpdate_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
#End Region
End Class
