Option Explicit On
Option Strict On
Partial Class frmAssignBenefits
    Inherits System.Windows.Forms.Form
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim KHelpToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim KPrintToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim KSaveToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim KCancelToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim KDeleteToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim KNewToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim KCloseToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim KSaveToolNamespace_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim KHelpToolNamespace_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KSaveToolNamespace_Tool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KDeleteToolNamespace_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KNewToolNamespace_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KCloseToolNamespace_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KAutofitToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KCancelToolNamespace_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KPrintToolNamespace_Tool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim KEmpBenefitsListRptToolNamespace_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpBenefitsListRpt")
        Dim KEmpBenefitsListRptToolNamespace_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpBenefitsListRpt")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssignBenefits))
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbEmp = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.lblempname = New System.Windows.Forms.Label
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.pnlCopyTO = New System.Windows.Forms.GroupBox
        Me.txtDeptt = New System.Windows.Forms.ComboBox
        Me.txtTitle = New System.Windows.Forms.ComboBox
        Me.CopytoButton = New Infragistics.Win.Misc.UltraButton
        Me.cmbcopytospecificemployee = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.optcopytoemployeesindepartment = New System.Windows.Forms.RadioButton
        Me.optcopytoemployeeswithtitle = New System.Windows.Forms.RadioButton
        Me.optcopytospecificemp = New System.Windows.Forms.RadioButton
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.da_AssignBenefits = New System.Data.OleDb.OleDbDataAdapter
        Me.delCmd = New System.Data.OleDb.OleDbCommand
        Me.InsCmd = New System.Data.OleDb.OleDbCommand
        Me.selCmd = New System.Data.OleDb.OleDbCommand
        Me.updCmd = New System.Data.OleDb.OleDbCommand
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.frmAssignBenefits_Fill_Panel = New System.Windows.Forms.Panel
        Me.cmbBenefitName = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.grdAssignBenefits = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.daBenifitName = New System.Data.OleDb.OleDbDataAdapter
        Me.selBenifitName = New System.Data.OleDb.OleDbCommand
        Me.TabControl.SuspendLayout()
        CType(Me.cmbEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCopyTO.SuspendLayout()
        CType(Me.cmbcopytospecificemployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.frmAssignBenefits_Fill_Panel.SuspendLayout()
        CType(Me.cmbBenefitName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAssignBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.Label1)
        Me.TabControl.Controls.Add(Me.cmbEmp)
        Me.TabControl.Controls.Add(Me.lblempname)
        Me.TabControl.Controls.Add(Me.lblEmployee)
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(622, 60)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(296, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Employee Name: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbEmp
        '
        Me.cmbEmp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbEmp.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Default
        Me.cmbEmp.Location = New System.Drawing.Point(86, 20)
        Me.cmbEmp.Name = "cmbEmp"
        Me.cmbEmp.Size = New System.Drawing.Size(182, 22)
        Me.cmbEmp.TabIndex = 5
        '
        'lblempname
        '
        Me.lblempname.BackColor = System.Drawing.Color.Transparent
        Me.lblempname.Location = New System.Drawing.Point(394, 24)
        Me.lblempname.Name = "lblempname"
        Me.lblempname.Size = New System.Drawing.Size(188, 14)
        Me.lblempname.TabIndex = 2
        Me.lblempname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmployee
        '
        Me.lblEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployee.ForeColor = System.Drawing.Color.Blue
        Me.lblEmployee.Location = New System.Drawing.Point(4, 24)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(78, 14)
        Me.lblEmployee.TabIndex = 0
        Me.lblEmployee.Text = "Employee ID: "
        Me.lblEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlCopyTO
        '
        Me.pnlCopyTO.Controls.Add(Me.txtDeptt)
        Me.pnlCopyTO.Controls.Add(Me.txtTitle)
        Me.pnlCopyTO.Controls.Add(Me.CopytoButton)
        Me.pnlCopyTO.Controls.Add(Me.cmbcopytospecificemployee)
        Me.pnlCopyTO.Controls.Add(Me.optcopytoemployeesindepartment)
        Me.pnlCopyTO.Controls.Add(Me.optcopytoemployeeswithtitle)
        Me.pnlCopyTO.Controls.Add(Me.optcopytospecificemp)
        Me.pnlCopyTO.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCopyTO.Location = New System.Drawing.Point(0, 256)
        Me.pnlCopyTO.Name = "pnlCopyTO"
        Me.pnlCopyTO.Size = New System.Drawing.Size(622, 100)
        Me.pnlCopyTO.TabIndex = 0
        Me.pnlCopyTO.TabStop = False
        Me.pnlCopyTO.Text = "Copy To:"
        '
        'txtDeptt
        '
        Me.txtDeptt.Location = New System.Drawing.Point(272, 69)
        Me.txtDeptt.Name = "txtDeptt"
        Me.txtDeptt.Size = New System.Drawing.Size(198, 21)
        Me.txtDeptt.TabIndex = 10
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(272, 47)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(198, 21)
        Me.txtTitle.TabIndex = 9
        '
        'CopytoButton
        '
        Me.CopytoButton.Location = New System.Drawing.Point(480, 70)
        Me.CopytoButton.Name = "CopytoButton"
        Me.CopytoButton.Size = New System.Drawing.Size(75, 23)
        Me.CopytoButton.TabIndex = 8
        Me.CopytoButton.Text = "Copy"
        '
        'cmbcopytospecificemployee
        '
        Me.cmbcopytospecificemployee.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Appearance17.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbcopytospecificemployee.DisplayLayout.Appearance = Appearance17
        Me.cmbcopytospecificemployee.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbcopytospecificemployee.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance18.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbcopytospecificemployee.DisplayLayout.GroupByBox.Appearance = Appearance18
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbcopytospecificemployee.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance19
        Me.cmbcopytospecificemployee.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbcopytospecificemployee.DisplayLayout.GroupByBox.PromptAppearance = Appearance20
        Me.cmbcopytospecificemployee.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbcopytospecificemployee.DisplayLayout.MaxRowScrollRegions = 1
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbcopytospecificemployee.DisplayLayout.Override.ActiveCellAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.SystemColors.Highlight
        Appearance22.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbcopytospecificemployee.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.cmbcopytospecificemployee.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbcopytospecificemployee.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Me.cmbcopytospecificemployee.DisplayLayout.Override.CardAreaAppearance = Appearance23
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Appearance24.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbcopytospecificemployee.DisplayLayout.Override.CellAppearance = Appearance24
        Me.cmbcopytospecificemployee.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbcopytospecificemployee.DisplayLayout.Override.CellPadding = 0
        Appearance25.BackColor = System.Drawing.SystemColors.Control
        Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance25.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbcopytospecificemployee.DisplayLayout.Override.GroupByRowAppearance = Appearance25
        Appearance26.TextHAlignAsString = "Left"
        Me.cmbcopytospecificemployee.DisplayLayout.Override.HeaderAppearance = Appearance26
        Me.cmbcopytospecificemployee.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbcopytospecificemployee.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.cmbcopytospecificemployee.DisplayLayout.Override.RowAppearance = Appearance27
        Me.cmbcopytospecificemployee.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbcopytospecificemployee.DisplayLayout.Override.TemplateAddRowAppearance = Appearance28
        Me.cmbcopytospecificemployee.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbcopytospecificemployee.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbcopytospecificemployee.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbcopytospecificemployee.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Default
        Me.cmbcopytospecificemployee.Location = New System.Drawing.Point(272, 23)
        Me.cmbcopytospecificemployee.Name = "cmbcopytospecificemployee"
        Me.cmbcopytospecificemployee.Size = New System.Drawing.Size(198, 22)
        Me.cmbcopytospecificemployee.TabIndex = 4
        '
        'optcopytoemployeesindepartment
        '
        Me.optcopytoemployeesindepartment.Location = New System.Drawing.Point(10, 72)
        Me.optcopytoemployeesindepartment.Name = "optcopytoemployeesindepartment"
        Me.optcopytoemployeesindepartment.Size = New System.Drawing.Size(260, 14)
        Me.optcopytoemployeesindepartment.TabIndex = 3
        Me.optcopytoemployeesindepartment.Text = "Copy to employees in the following Department."
        '
        'optcopytoemployeeswithtitle
        '
        Me.optcopytoemployeeswithtitle.Location = New System.Drawing.Point(10, 50)
        Me.optcopytoemployeeswithtitle.Name = "optcopytoemployeeswithtitle"
        Me.optcopytoemployeeswithtitle.Size = New System.Drawing.Size(260, 14)
        Me.optcopytoemployeeswithtitle.TabIndex = 2
        Me.optcopytoemployeeswithtitle.Text = "Copy to employees with following Titles."
        '
        'optcopytospecificemp
        '
        Me.optcopytospecificemp.Location = New System.Drawing.Point(10, 26)
        Me.optcopytospecificemp.Name = "optcopytospecificemp"
        Me.optcopytospecificemp.Size = New System.Drawing.Size(260, 14)
        Me.optcopytospecificemp.TabIndex = 0
        Me.optcopytospecificemp.Text = "Copy to specific employee."
        '
        'TB
        '
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.DockedColumn = 0
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.DockedRow = 0
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.FloatingSize = New System.Drawing.Size(441, 94)
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.Left
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.Text = "TB"
        KSaveToolNamespace_Tool1.InstanceProps.IsFirstInGroup = True
        UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KHelpToolNamespace_Tool1, KPrintToolNamespace_Tool1, KSaveToolNamespace_Tool1, KCancelToolNamespace_Tool1, KDeleteToolNamespace_Tool1, KNewToolNamespace_Tool1, KCloseToolNamespace_Tool1, KSaveToolNamespace_Tool2})
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbarsManagerNamespace_Toolbars_Dock_Area_Left})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance29.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        KHelpToolNamespace_Tool2.SharedProps.AppearancesSmall.Appearance = Appearance29
        KHelpToolNamespace_Tool2.SharedProps.Caption = "&Help"
        KHelpToolNamespace_Tool2.SharedProps.Category = "Buttons"
        KHelpToolNamespace_Tool2.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        KHelpToolNamespace_Tool2.SharedProps.ToolTipText = "Display help for Assign Benefits screen"
        Appearance30.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        KSaveToolNamespace_Tool22.SharedProps.AppearancesSmall.Appearance = Appearance30
        KSaveToolNamespace_Tool22.SharedProps.Caption = "&Save"
        KSaveToolNamespace_Tool22.SharedProps.Category = "Buttons"
        KSaveToolNamespace_Tool22.SharedProps.ToolTipText = "Save data"
        KSaveToolNamespace_Tool22.SharedProps.Visible = False
        Appearance31.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        KDeleteToolNamespace_Tool2.SharedProps.AppearancesSmall.Appearance = Appearance31
        KDeleteToolNamespace_Tool2.SharedProps.Caption = "&Delete"
        KDeleteToolNamespace_Tool2.SharedProps.Category = "Buttons"
        KDeleteToolNamespace_Tool2.SharedProps.ToolTipText = "Delete selected entry"
        Appearance32.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        KNewToolNamespace_Tool2.SharedProps.AppearancesSmall.Appearance = Appearance32
        KNewToolNamespace_Tool2.SharedProps.Caption = "&New"
        KNewToolNamespace_Tool2.SharedProps.Category = "Buttons"
        KNewToolNamespace_Tool2.SharedProps.ToolTipText = "Assign new benefit"
        KNewToolNamespace_Tool2.SharedProps.Visible = False
        Appearance33.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        KCloseToolNamespace_Tool2.SharedProps.AppearancesSmall.Appearance = Appearance33
        KCloseToolNamespace_Tool2.SharedProps.Caption = "&Close"
        KCloseToolNamespace_Tool2.SharedProps.Category = "Buttons"
        KCloseToolNamespace_Tool2.SharedProps.ToolTipText = "Close Assign Benefits screen"
        Appearance1.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        KAutofitToolNamespace_Tool1.SharedProps.AppearancesSmall.Appearance = Appearance1
        KAutofitToolNamespace_Tool1.SharedProps.Caption = "A&FC"
        KAutofitToolNamespace_Tool1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        KAutofitToolNamespace_Tool1.SharedProps.ToolTipText = "Auto Fit Columns"
        Appearance2.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        KCancelToolNamespace_Tool2.SharedProps.AppearancesSmall.Appearance = Appearance2
        KCancelToolNamespace_Tool2.SharedProps.Caption = "Cance&l"
        KCancelToolNamespace_Tool2.SharedProps.Enabled = False
        KCancelToolNamespace_Tool2.SharedProps.ToolTipText = "Cancel data that is being entered"
        KCancelToolNamespace_Tool2.SharedProps.Visible = False
        Appearance3.Image = CType(resources.GetObject("Appearance31.Image"), Object)
        KPrintToolNamespace_Tool2.SharedProps.AppearancesSmall.Appearance = Appearance3
        KPrintToolNamespace_Tool2.SharedProps.Caption = "&Print"
        KPrintToolNamespace_Tool2.SharedProps.Category = "Buttons"
        KPrintToolNamespace_Tool2.SharedProps.ToolTipText = "View/Print Reports"
        KPrintToolNamespace_Tool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KEmpBenefitsListRptToolNamespace_Tool1})
        KEmpBenefitsListRptToolNamespace_Tool2.SharedProps.Caption = "Employee Benefits List"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KHelpToolNamespace_Tool2, KSaveToolNamespace_Tool22, KDeleteToolNamespace_Tool2, KNewToolNamespace_Tool2, KCloseToolNamespace_Tool2, KAutofitToolNamespace_Tool1, KCancelToolNamespace_Tool2, KPrintToolNamespace_Tool2, KEmpBenefitsListRptToolNamespace_Tool2})
        '
        '_frmAssignBenefits_Toolbars_Dock_Area_Left
        '
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left.Name = "_frmAssignBenefits_Toolbars_Dock_Area_Left"
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 356)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmAssignBenefits_Toolbars_Dock_Area_Right
        '
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(622, 50)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right.Name = "_frmAssignBenefits_Toolbars_Dock_Area_Right"
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 356)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmAssignBenefits_Toolbars_Dock_Area_Top
        '
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top.Name = "_frmAssignBenefits_Toolbars_Dock_Area_Top"
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(622, 50)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmAssignBenefits_Toolbars_Dock_Area_Bottom
        '
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 406)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom.Name = "_frmAssignBenefits_Toolbars_Dock_Area_Bottom"
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(622, 0)
        Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'da_AssignBenefits
        '
        Me.da_AssignBenefits.DeleteCommand = Me.delCmd
        Me.da_AssignBenefits.InsertCommand = Me.InsCmd
        Me.da_AssignBenefits.SelectCommand = Me.selCmd
        Me.da_AssignBenefits.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpBenefits", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BenefitTypeID", "BenefitTypeID"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("LastUpdate", "LastUpdate"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate")})})
        Me.da_AssignBenefits.UpdateCommand = Me.updCmd
        '
        'delCmd
        '
        Me.delCmd.CommandText = "DELETE FROM EmpBenefits WHERE (BenefitTypeID = ?) AND (EmployeeID = ?)"
        Me.delCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'InsCmd
        '
        Me.InsCmd.CommandText = "INSERT INTO EmpBenefits(BenefitTypeID, EmployeeID, EndDate, LastUpdate, StartDate" & _
            ") VALUES (?, ?, ?, ?, ?)"
        Me.InsCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "BenefitTypeID"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EndDate", System.Data.OleDb.OleDbType.[DBDate], 0, "EndDate"), New System.Data.OleDb.OleDbParameter("LastUpdate", System.Data.OleDb.OleDbType.[DBDate], 0, "LastUpdate"), New System.Data.OleDb.OleDbParameter("StartDate", System.Data.OleDb.OleDbType.[DBDate], 0, "StartDate")})
        '
        'selCmd
        '
        Me.selCmd.CommandText = "SELECT BenefitTypeID, EmployeeID, EndDate, LastUpdate, StartDate FROM EmpBenefits" & _
            ""
        '
        'updCmd
        '
        Me.updCmd.CommandText = "UPDATE EmpBenefits SET BenefitTypeID = ?, EmployeeID = ?, EndDate = ?, LastUpdate " & _
            "= ?, StartDate = ? WHERE (BenefitTypeID = ?) AND (EmployeeID = ?)"
        Me.updCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "BenefitTypeID"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EndDate", System.Data.OleDb.OleDbType.[DBDate], 0, "EndDate"), New System.Data.OleDb.OleDbParameter("LastUpdate", System.Data.OleDb.OleDbType.[DBDate], 0, "LastUpdate"), New System.Data.OleDb.OleDbParameter("StartDate", System.Data.OleDb.OleDbType.[DBDate], 0, "StartDate"), New System.Data.OleDb.OleDbParameter("Original_BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.BackColorInternal = System.Drawing.Color.White
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.TabControl)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(622, 60)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003RoundedTab
        Me.UltraTabControl1.TabIndex = 1
        UltraTab1.TabPage = Me.TabControl
        UltraTab1.Text = "tab1"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(622, 60)
        '
        'frmAssignBenefits_Fill_Panel
        '
        Me.frmAssignBenefits_Fill_Panel.Controls.Add(Me.cmbBenefitName)
        Me.frmAssignBenefits_Fill_Panel.Controls.Add(Me.grdAssignBenefits)
        Me.frmAssignBenefits_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.frmAssignBenefits_Fill_Panel.Controls.Add(Me.pnlCopyTO)
        Me.frmAssignBenefits_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAssignBenefits_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAssignBenefits_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.frmAssignBenefits_Fill_Panel.Name = "frmAssignBenefits_Fill_Panel"
        Me.frmAssignBenefits_Fill_Panel.Size = New System.Drawing.Size(622, 356)
        Me.frmAssignBenefits_Fill_Panel.TabIndex = 0
        '
        'cmbBenefitName
        '
        Me.cmbBenefitName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbBenefitName.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbBenefitName.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbBenefitName.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbBenefitName.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.cmbBenefitName.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbBenefitName.DisplayLayout.GroupByBox.PromptAppearance = Appearance6
        Me.cmbBenefitName.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbBenefitName.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbBenefitName.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Highlight
        Appearance8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbBenefitName.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.cmbBenefitName.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbBenefitName.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBenefitName.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbBenefitName.DisplayLayout.Override.CellAppearance = Appearance10
        Me.cmbBenefitName.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbBenefitName.DisplayLayout.Override.CellPadding = 0
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbBenefitName.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance12.TextHAlignAsString = "Left"
        Me.cmbBenefitName.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.cmbBenefitName.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbBenefitName.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Me.cmbBenefitName.DisplayLayout.Override.RowAppearance = Appearance13
        Me.cmbBenefitName.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbBenefitName.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.cmbBenefitName.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbBenefitName.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbBenefitName.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbBenefitName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Default
        Me.cmbBenefitName.Location = New System.Drawing.Point(204, 122)
        Me.cmbBenefitName.Name = "cmbBenefitName"
        Me.cmbBenefitName.Size = New System.Drawing.Size(180, 22)
        Me.cmbBenefitName.TabIndex = 2
        Me.cmbBenefitName.Visible = False
        '
        'grdAssignBenefits
        '
        Me.grdAssignBenefits.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAssignBenefits.Location = New System.Drawing.Point(0, 58)
        Me.grdAssignBenefits.Name = "grdAssignBenefits"
        Me.grdAssignBenefits.Size = New System.Drawing.Size(622, 198)
        Me.grdAssignBenefits.TabIndex = 0
        Me.grdAssignBenefits.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        '
        'daBenifitName
        '
        Me.daBenifitName.SelectCommand = Me.selBenifitName
        Me.daBenifitName.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BenefitList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BenefitName", "BenefitName"), New System.Data.Common.DataColumnMapping("BenefitTypeID", "BenefitTypeID"), New System.Data.Common.DataColumnMapping("IsInActive", "IsInActive")})})
        '
        'selBenifitName
        '
        Me.selBenifitName.CommandText = "SELECT BenefitName, BenefitTypeID, IsInActive,BenefitType FROM BenefitList"
        '
        'frmAssignBenefits
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(622, 406)
        Me.Controls.Add(Me.frmAssignBenefits_Fill_Panel)
        Me.Controls.Add(Me._frmAssignBenefits_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAssignBenefits_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAssignBenefits_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAssignBenefits_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(630, 440)
        Me.Name = "frmAssignBenefits"
        Me.Text = "Assign Benefits"
        Me.TabControl.ResumeLayout(False)
        Me.TabControl.PerformLayout()
        CType(Me.cmbEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCopyTO.ResumeLayout(False)
        Me.pnlCopyTO.PerformLayout()
        CType(Me.cmbcopytospecificemployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.frmAssignBenefits_Fill_Panel.ResumeLayout(False)
        Me.frmAssignBenefits_Fill_Panel.PerformLayout()
        CType(Me.cmbBenefitName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAssignBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _frmAssignBenefits_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAssignBenefits_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAssignBenefits_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAssignBenefits_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents da_AssignBenefits As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents frmAssignBenefits_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents grdAssignBenefits As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents cmbBenefitName As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents daBenifitName As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents selBenifitName As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmbEmp As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents lblempname As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlCopyTO As System.Windows.Forms.GroupBox
    Friend WithEvents cmbcopytospecificemployee As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents optcopytoemployeesindepartment As System.Windows.Forms.RadioButton
    Friend WithEvents optcopytoemployeeswithtitle As System.Windows.Forms.RadioButton
    Friend WithEvents optcopytospecificemp As System.Windows.Forms.RadioButton
    Friend WithEvents CopytoButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtTitle As System.Windows.Forms.ComboBox
    Friend WithEvents txtDeptt As System.Windows.Forms.ComboBox
    Friend WithEvents selCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents InsCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents updCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents delCmd As System.Data.OleDb.OleDbCommand

#End Region
End Class
