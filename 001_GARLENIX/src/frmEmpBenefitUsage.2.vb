#Region " Imports "
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Windows.Forms.Control
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.Common
Imports Microsoft.VisualBasic
#End Region

Partial Public Class frmEmpBenefitUsage
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance
        Dim TextBoxTool1 As Infragistics.Win.UltraWinToolbars.TextBoxTool
        Dim Appearance6 As Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance
        Dim TextBoxTool2 As Infragistics.Win.UltraWinToolbars.TextBoxTool
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim Appearance8 As Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpBenefitUsage))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        TextBoxTool1 = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        ButtonTool1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        ButtonTool6 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        PopupMenuTool1 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        ButtonTool8 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        ButtonTool9 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        ButtonTool10 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        ButtonTool11 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        ButtonTool12 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        ButtonTool13 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kShowGrid")
        ButtonTool14 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Appearance1 = New Infragistics.Win.Appearance
        ButtonTool2 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Appearance2 = New Infragistics.Win.Appearance
        ButtonTool3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Appearance3 = New Infragistics.Win.Appearance
        ButtonTool4 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Appearance4 = New Infragistics.Win.Appearance
        ButtonTool5 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Appearance5 = New Infragistics.Win.Appearance
        TextBoxTool2 = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        ButtonTool7 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Appearance6 = New Infragistics.Win.Appearance
        ButtonTool15 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Appearance7 = New Infragistics.Win.Appearance
        ButtonTool16 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kShowGrid")
        PopupMenuTool2 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Appearance8 = New Infragistics.Win.Appearance
        ButtonTool17 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeBenefitUsageRpt")
        ButtonTool18 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBenefitUsageAsOf")
        ButtonTool19 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeBenefitUsageRpt")
        ButtonTool20 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBenefitUsageAsOf")
        UltraTab1 = New Infragistics.Win.UltraWinTabControl.UltraTab
        DockAreaPane1 = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("20b4adcd-03f0-454f-b7a8-b0b06423f52c"))
        DockableControlPane2 = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("b75b5d52-7ed2-48e2-bbf8-35ae803aee04"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("20b4adcd-03f0-454f-b7a8-b0b06423f52c"), -1)
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblLogofiller = New System.Windows.Forms.Label
        Me.picEmployee = New System.Windows.Forms.PictureBox
        Me.lblDeptt = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.txtTotalTimeOff = New System.Windows.Forms.TextBox
        Me.cmbEndDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.cmbStartDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbApprovedBy = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbBenefitName = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.grdEmp = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmEmpBenefitUsage_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnGetFromVelroVio = New System.Windows.Forms.Button
        Me.lblVacHrsEarned = New System.Windows.Forms.Label
        Me.lblSickHrsEarned = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblVacHrsAvailable = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblVacHrsUsed = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblSickHrsAvailable = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblSickHrsUsed = New System.Windows.Forms.Label
        Me.lnkGetFromVelroVio = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbDateAsOf = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.Label11 = New System.Windows.Forms.Label
        Me.grdBenefitUsage = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.TBBenefitUsage = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.da_BenefitList = New System.Data.OleDb.OleDbDataAdapter
        Me.Sel_Cmd_BenefitList = New System.Data.OleDb.OleDbCommand
        Me.da_BenefitUsage = New System.Data.OleDb.OleDbDataAdapter
        Me.delcmd = New System.Data.OleDb.OleDbCommand
        Me.Inscmd = New System.Data.OleDb.OleDbCommand
        Me.selcmd = New System.Data.OleDb.OleDbCommand
        Me.updcmd = New System.Data.OleDb.OleDbCommand
        Me.dockBenifitUsage = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmEmpBenefitUsageUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpBenefitUsageUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpBenefitUsageUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpBenefitUsageUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpBenefitUsageAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.picEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbApprovedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBenefitName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmEmpBenefitUsage_Fill_Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cmbDateAsOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBenefitUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBBenefitUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBBenefitUsage.SuspendLayout()
        CType(Me.dockBenifitUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Label13)
        Me.UltraTabPageControl1.Controls.Add(Me.lblLogofiller)
        Me.UltraTabPageControl1.Controls.Add(Me.picEmployee)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDeptt)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmp)
        Me.UltraTabPageControl1.Controls.Add(Me.txtTotalTimeOff)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbEndDate)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbStartDate)
        Me.UltraTabPageControl1.Controls.Add(Me.txtNotes)
        Me.UltraTabPageControl1.Controls.Add(Me.txtDescription)
        Me.UltraTabPageControl1.Controls.Add(Me.Label6)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbApprovedBy)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbBenefitName)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.Label15)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(579, 210)
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(154, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 14)
        Me.Label13.TabIndex = 123
        Me.Label13.Text = "Days"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLogofiller
        '
        Me.lblLogofiller.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblLogofiller.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogofiller.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogofiller.ForeColor = System.Drawing.Color.Transparent
        Me.lblLogofiller.Image = CType(resources.GetObject("lblLogofiller.Image"), System.Drawing.Image)
        Me.lblLogofiller.Location = New System.Drawing.Point(438, 14)
        Me.lblLogofiller.Name = "lblLogofiller"
        Me.lblLogofiller.Size = New System.Drawing.Size(138, 150)
        Me.lblLogofiller.TabIndex = 122
        Me.lblLogofiller.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picEmployee
        '
        Me.picEmployee.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.picEmployee.Location = New System.Drawing.Point(438, 14)
        Me.picEmployee.Name = "picEmployee"
        Me.picEmployee.Size = New System.Drawing.Size(138, 150)
        Me.picEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmployee.TabIndex = 118
        Me.picEmployee.TabStop = False
        '
        'lblDeptt
        '
        Me.lblDeptt.BackColor = System.Drawing.Color.Transparent
        Me.lblDeptt.ForeColor = System.Drawing.Color.Silver
        Me.lblDeptt.Location = New System.Drawing.Point(444, 185)
        Me.lblDeptt.Name = "lblDeptt"
        Me.lblDeptt.Size = New System.Drawing.Size(138, 10)
        Me.lblDeptt.TabIndex = 121
        Me.lblDeptt.Text = "Department"
        Me.lblDeptt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEmp
        '
        Me.lblEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblEmp.ForeColor = System.Drawing.Color.Silver
        Me.lblEmp.Location = New System.Drawing.Point(444, 168)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(138, 12)
        Me.lblEmp.TabIndex = 120
        Me.lblEmp.Text = "Emp Name"
        Me.lblEmp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalTimeOff
        '
        Me.txtTotalTimeOff.Location = New System.Drawing.Point(84, 89)
        Me.txtTotalTimeOff.Name = "txtTotalTimeOff"
        Me.txtTotalTimeOff.Size = New System.Drawing.Size(64, 20)
        Me.txtTotalTimeOff.TabIndex = 6
        Me.txtTotalTimeOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbEndDate
        '
        Me.cmbEndDate.DateTime = New Date(2006, 10, 19, 0, 0, 0, 0)
        Me.cmbEndDate.Location = New System.Drawing.Point(312, 62)
        Me.cmbEndDate.Name = "cmbEndDate"
        Me.cmbEndDate.Size = New System.Drawing.Size(116, 21)
        Me.cmbEndDate.TabIndex = 5
        Me.cmbEndDate.Value = New Date(2006, 10, 19, 0, 0, 0, 0)
        '
        'cmbStartDate
        '
        Me.cmbStartDate.DateTime = New Date(2006, 10, 19, 0, 0, 0, 0)
        Me.cmbStartDate.Location = New System.Drawing.Point(84, 62)
        Me.cmbStartDate.Name = "cmbStartDate"
        Me.cmbStartDate.Size = New System.Drawing.Size(136, 21)
        Me.cmbStartDate.TabIndex = 4
        Me.cmbStartDate.Value = New Date(2006, 10, 19, 0, 0, 0, 0)
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(84, 118)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(344, 78)
        Me.txtNotes.TabIndex = 8
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(84, 37)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(344, 20)
        Me.txtDescription.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(0, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 14)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Total Time Off:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbApprovedBy
        '
        Me.cmbApprovedBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbApprovedBy.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.cmbApprovedBy.Location = New System.Drawing.Point(312, 10)
        Me.cmbApprovedBy.Name = "cmbApprovedBy"
        Me.cmbApprovedBy.Size = New System.Drawing.Size(116, 22)
        Me.cmbApprovedBy.TabIndex = 2
        '
        'cmbBenefitName
        '
        Me.cmbBenefitName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbBenefitName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.cmbBenefitName.Location = New System.Drawing.Point(84, 10)
        Me.cmbBenefitName.Name = "cmbBenefitName"
        Me.cmbBenefitName.Size = New System.Drawing.Size(136, 22)
        Me.cmbBenefitName.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(228, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 14)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "End Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(2, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 14)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Notes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(2, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 14)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Description:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(2, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 14)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Start Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(228, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 14)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Approved By:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(2, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 14)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "Benefit Name:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdEmp
        '
        Me.grdEmp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdEmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdEmp.Location = New System.Drawing.Point(0, 18)
        Me.grdEmp.Name = "grdEmp"
        Me.grdEmp.Size = New System.Drawing.Size(151, 364)
        Me.grdEmp.TabIndex = 129
        Me.grdEmp.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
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
        TextBoxTool1.InstanceProps.Width = 145
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {TextBoxTool1, ButtonTool1, ButtonTool6, PopupMenuTool1, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.BelowImage
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = resources.GetObject("Appearance1.Image")
        ButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool14.SharedProps.Caption = "&Help"
        ButtonTool14.SharedProps.Category = "Buttons"
        ButtonTool14.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool14.SharedProps.ToolTipText = "Display help for Benefit Usage screen"
        Appearance2.Image = resources.GetObject("Appearance2.Image")
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool2.SharedProps.Caption = "&Save"
        ButtonTool2.SharedProps.Category = "Buttons"
        ButtonTool2.SharedProps.ToolTipText = "Save data"
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool3.SharedProps.Caption = "&Delete"
        ButtonTool3.SharedProps.Category = "Buttons"
        ButtonTool3.SharedProps.ToolTipText = "Delete selected entry"
        Appearance4.Image = resources.GetObject("Appearance4.Image")
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool4.SharedProps.Caption = "&New"
        ButtonTool4.SharedProps.Category = "Buttons"
        ButtonTool4.SharedProps.ToolTipText = "Enter employee benefit usage"
        Appearance5.Image = resources.GetObject("Appearance5.Image")
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool5.SharedProps.Caption = "&Close"
        ButtonTool5.SharedProps.Category = "Buttons"
        ButtonTool5.SharedProps.ToolTipText = "Close Benefit Usage screen"
        TextBoxTool2.SharedProps.Category = "Search"
        TextBoxTool2.SharedProps.ToolTipText = "Enter search criteria"
        TextBoxTool2.Text = "Search"
        Appearance6.Image = resources.GetObject("Appearance6.Image")
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool7.SharedProps.Caption = "Cance&l"
        ButtonTool7.SharedProps.Enabled = False
        ButtonTool7.SharedProps.ToolTipText = "Cancel data that is being entered"
        Appearance7.Image = resources.GetObject("Appearance7.Image")
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance7
        ButtonTool15.SharedProps.Caption = "Sea&rch"
        ButtonTool15.SharedProps.ToolTipText = "Search"
        ButtonTool16.SharedProps.Caption = "Sho&w Grid"
        ButtonTool16.SharedProps.ToolTipText = "Show employee grid"
        ButtonTool16.SharedProps.Visible = False
        Appearance8.Image = resources.GetObject("Appearance8.Image")
        PopupMenuTool2.SharedProps.AppearancesSmall.Appearance = Appearance8
        PopupMenuTool2.SharedProps.Caption = "&Print"
        PopupMenuTool2.SharedProps.Category = "Buttons"
        PopupMenuTool2.SharedProps.ToolTipText = "View/Print Reports"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool17, ButtonTool18})
        ButtonTool19.SharedProps.Caption = "Employee Benefit Usage"
        ButtonTool20.SharedProps.Caption = "Benefit Usage As Of"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool14, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, TextBoxTool2, ButtonTool7, ButtonTool15, ButtonTool16, PopupMenuTool2, ButtonTool19, ButtonTool20})
        '
        'frmEmpBenefitUsage_Fill_Panel
        '
        Me.frmEmpBenefitUsage_Fill_Panel.Controls.Add(Me.Panel1)
        Me.frmEmpBenefitUsage_Fill_Panel.Controls.Add(Me.grdBenefitUsage)
        Me.frmEmpBenefitUsage_Fill_Panel.Controls.Add(Me.TBBenefitUsage)
        Me.frmEmpBenefitUsage_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmEmpBenefitUsage_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmEmpBenefitUsage_Fill_Panel.Location = New System.Drawing.Point(156, 50)
        Me.frmEmpBenefitUsage_Fill_Panel.Name = "frmEmpBenefitUsage_Fill_Panel"
        Me.frmEmpBenefitUsage_Fill_Panel.Size = New System.Drawing.Size(585, 382)
        Me.frmEmpBenefitUsage_Fill_Panel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnGetFromVelroVio)
        Me.Panel1.Controls.Add(Me.lblVacHrsEarned)
        Me.Panel1.Controls.Add(Me.lblSickHrsEarned)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lblVacHrsAvailable)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.lblVacHrsUsed)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.lblSickHrsAvailable)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.lblSickHrsUsed)
        Me.Panel1.Controls.Add(Me.lnkGetFromVelroVio)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.cmbDateAsOf)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(2, 316)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(581, 66)
        Me.Panel1.TabIndex = 4
        '
        'btnGetFromVelroVio
        '
        Me.btnGetFromVelroVio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetFromVelroVio.Location = New System.Drawing.Point(440, 44)
        Me.btnGetFromVelroVio.Name = "btnGetFromVelroVio"
        Me.btnGetFromVelroVio.Size = New System.Drawing.Size(136, 21)
        Me.btnGetFromVelroVio.TabIndex = 139
        Me.btnGetFromVelroVio.Text = "Get from VelroVio... "
        Me.btnGetFromVelroVio.UseVisualStyleBackColor = True
        '
        'lblVacHrsEarned
        '
        Me.lblVacHrsEarned.BackColor = System.Drawing.Color.Transparent
        Me.lblVacHrsEarned.ForeColor = System.Drawing.Color.Blue
        Me.lblVacHrsEarned.Location = New System.Drawing.Point(355, 8)
        Me.lblVacHrsEarned.Name = "lblVacHrsEarned"
        Me.lblVacHrsEarned.Size = New System.Drawing.Size(64, 14)
        Me.lblVacHrsEarned.TabIndex = 138
        Me.lblVacHrsEarned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSickHrsEarned
        '
        Me.lblSickHrsEarned.BackColor = System.Drawing.Color.Transparent
        Me.lblSickHrsEarned.ForeColor = System.Drawing.Color.Blue
        Me.lblSickHrsEarned.Location = New System.Drawing.Point(121, 8)
        Me.lblSickHrsEarned.Name = "lblSickHrsEarned"
        Me.lblSickHrsEarned.Size = New System.Drawing.Size(60, 14)
        Me.lblSickHrsEarned.TabIndex = 137
        Me.lblSickHrsEarned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(248, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 14)
        Me.Label10.TabIndex = 136
        Me.Label10.Text = "Vac Hours Earned:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(10, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 14)
        Me.Label8.TabIndex = 135
        Me.Label8.Text = "Sick Hours Earned:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVacHrsAvailable
        '
        Me.lblVacHrsAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblVacHrsAvailable.ForeColor = System.Drawing.Color.Blue
        Me.lblVacHrsAvailable.Location = New System.Drawing.Point(355, 43)
        Me.lblVacHrsAvailable.Name = "lblVacHrsAvailable"
        Me.lblVacHrsAvailable.Size = New System.Drawing.Size(64, 14)
        Me.lblVacHrsAvailable.TabIndex = 134
        Me.lblVacHrsAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(236, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(114, 14)
        Me.Label12.TabIndex = 133
        Me.Label12.Text = "Vac Hours Available:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVacHrsUsed
        '
        Me.lblVacHrsUsed.BackColor = System.Drawing.Color.Transparent
        Me.lblVacHrsUsed.ForeColor = System.Drawing.Color.Blue
        Me.lblVacHrsUsed.Location = New System.Drawing.Point(355, 24)
        Me.lblVacHrsUsed.Name = "lblVacHrsUsed"
        Me.lblVacHrsUsed.Size = New System.Drawing.Size(64, 14)
        Me.lblVacHrsUsed.TabIndex = 132
        Me.lblVacHrsUsed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(256, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 14)
        Me.Label14.TabIndex = 131
        Me.Label14.Text = "Vac Hours Used:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSickHrsAvailable
        '
        Me.lblSickHrsAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblSickHrsAvailable.ForeColor = System.Drawing.Color.Blue
        Me.lblSickHrsAvailable.Location = New System.Drawing.Point(121, 44)
        Me.lblSickHrsAvailable.Name = "lblSickHrsAvailable"
        Me.lblSickHrsAvailable.Size = New System.Drawing.Size(60, 14)
        Me.lblSickHrsAvailable.TabIndex = 130
        Me.lblSickHrsAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(2, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 14)
        Me.Label9.TabIndex = 129
        Me.Label9.Text = "Sick Hours Available:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSickHrsUsed
        '
        Me.lblSickHrsUsed.BackColor = System.Drawing.Color.Transparent
        Me.lblSickHrsUsed.ForeColor = System.Drawing.Color.Blue
        Me.lblSickHrsUsed.Location = New System.Drawing.Point(121, 25)
        Me.lblSickHrsUsed.Name = "lblSickHrsUsed"
        Me.lblSickHrsUsed.Size = New System.Drawing.Size(60, 14)
        Me.lblSickHrsUsed.TabIndex = 127
        Me.lblSickHrsUsed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkGetFromVelroVio
        '
        Me.lnkGetFromVelroVio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkGetFromVelroVio.Location = New System.Drawing.Point(470, 44)
        Me.lnkGetFromVelroVio.Name = "lnkGetFromVelroVio"
        Me.lnkGetFromVelroVio.Size = New System.Drawing.Size(106, 18)
        Me.lnkGetFromVelroVio.TabIndex = 125
        Me.lnkGetFromVelroVio.TabStop = True
        Me.lnkGetFromVelroVio.Text = "Get from VelroVio... "
        Me.lnkGetFromVelroVio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(22, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 14)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Sick Hours Used:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDateAsOf
        '
        Me.cmbDateAsOf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDateAsOf.Location = New System.Drawing.Point(442, 19)
        Me.cmbDateAsOf.Name = "cmbDateAsOf"
        Me.cmbDateAsOf.Size = New System.Drawing.Size(134, 21)
        Me.cmbDateAsOf.TabIndex = 44
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(441, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 14)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Benefits calculated as of:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdBenefitUsage
        '
        Me.grdBenefitUsage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBenefitUsage.Location = New System.Drawing.Point(0, 205)
        Me.grdBenefitUsage.Name = "grdBenefitUsage"
        Me.grdBenefitUsage.Size = New System.Drawing.Size(583, 110)
        Me.grdBenefitUsage.TabIndex = 9
        Me.grdBenefitUsage.Tag = "s"
        '
        'TBBenefitUsage
        '
        Me.TBBenefitUsage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBBenefitUsage.BackColorInternal = System.Drawing.SystemColors.Control
        Me.TBBenefitUsage.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TBBenefitUsage.Controls.Add(Me.UltraTabPageControl1)
        Me.TBBenefitUsage.Location = New System.Drawing.Point(4, 0)
        Me.TBBenefitUsage.Name = "TBBenefitUsage"
        Me.TBBenefitUsage.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TBBenefitUsage.Size = New System.Drawing.Size(579, 210)
        Me.TBBenefitUsage.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003
        Me.TBBenefitUsage.TabIndex = 3
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "tab1"
        Me.TBBenefitUsage.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(579, 210)
        '
        '_frmEmpBenefitUsage_Toolbars_Dock_Area_Left
        '
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left.Name = "_frmEmpBenefitUsage_Toolbars_Dock_Area_Left"
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmEmpBenefitUsage_Toolbars_Dock_Area_Right
        '
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(741, 50)
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right.Name = "_frmEmpBenefitUsage_Toolbars_Dock_Area_Right"
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmEmpBenefitUsage_Toolbars_Dock_Area_Top
        '
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top.Name = "_frmEmpBenefitUsage_Toolbars_Dock_Area_Top"
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(741, 50)
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom
        '
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 432)
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom.Name = "_frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom"
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(741, 0)
        Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'da_BenefitList
        '
        Me.da_BenefitList.SelectCommand = Me.Sel_Cmd_BenefitList
        Me.da_BenefitList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BenefitList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BenefitName", "BenefitName"), New System.Data.Common.DataColumnMapping("BenefitTypeID", "BenefitTypeID"), New System.Data.Common.DataColumnMapping("EarnRate1", "EarnRate1"), New System.Data.Common.DataColumnMapping("EarnRate2", "EarnRate2"), New System.Data.Common.DataColumnMapping("EarnRate3", "EarnRate3"), New System.Data.Common.DataColumnMapping("EarnRate4", "EarnRate4"), New System.Data.Common.DataColumnMapping("EarnRate5", "EarnRate5"), New System.Data.Common.DataColumnMapping("EarnRate6", "EarnRate6"), New System.Data.Common.DataColumnMapping("EarnUnits", "EarnUnits"), New System.Data.Common.DataColumnMapping("IsInActive", "IsInActive"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("Period1", "Period1"), New System.Data.Common.DataColumnMapping("Period2", "Period2"), New System.Data.Common.DataColumnMapping("Period3", "Period3"), New System.Data.Common.DataColumnMapping("Period4", "Period4"), New System.Data.Common.DataColumnMapping("Period5", "Period5"), New System.Data.Common.DataColumnMapping("Period6", "Period6"), New System.Data.Common.DataColumnMapping("PeriodUnits", "PeriodUnits")})})
        '
        'Sel_Cmd_BenefitList
        '
        Me.Sel_Cmd_BenefitList.CommandText = resources.GetString("Sel_Cmd_BenefitList.CommandText")
        '
        'da_BenefitUsage
        '
        Me.da_BenefitUsage.DeleteCommand = Me.delcmd
        Me.da_BenefitUsage.InsertCommand = Me.Inscmd
        Me.da_BenefitUsage.SelectCommand = Me.selcmd
        Me.da_BenefitUsage.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpBenefitUsage", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ApprovedBy", "ApprovedBy"), New System.Data.Common.DataColumnMapping("BenefitTypeID", "BenefitTypeID"), New System.Data.Common.DataColumnMapping("BenefitUsageID", "BenefitUsageID"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("TotalDaysOff", "TotalDaysOff")})})
        Me.da_BenefitUsage.UpdateCommand = Me.updcmd
        '
        'delcmd
        '
        Me.delcmd.CommandText = "DELETE FROM EmpBenefitUsage WHERE (BenefitUsageID = ?)"
        Me.delcmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_BenefitUsageID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitUsageID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'Inscmd
        '
        Me.Inscmd.CommandText = "INSERT INTO EmpBenefitUsage(ApprovedBy, BenefitTypeID, BenefitUsageID, Descriptio" & _
            "n, EmployeeID, EndDate, LastUpdated, Notes, StartDate, TotalDaysOff) VALUES (?, " & _
            "?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.Inscmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ApprovedBy", System.Data.OleDb.OleDbType.VarWChar, 65, "ApprovedBy"), New System.Data.OleDb.OleDbParameter("BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "BenefitTypeID"), New System.Data.OleDb.OleDbParameter("BenefitUsageID", System.Data.OleDb.OleDbType.Guid, 0, "BenefitUsageID"), New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 250, "Description"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EndDate", System.Data.OleDb.OleDbType.DBDate, 0, "EndDate"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"), New System.Data.OleDb.OleDbParameter("StartDate", System.Data.OleDb.OleDbType.DBDate, 0, "StartDate"), New System.Data.OleDb.OleDbParameter("TotalDaysOff", System.Data.OleDb.OleDbType.[Double], 0, "TotalDaysOff")})
        '
        'selcmd
        '
        Me.selcmd.CommandText = "SELECT ApprovedBy, BenefitTypeID, BenefitUsageID, Description, EmployeeID, EndDat" & _
            "e, LastUpdated, Notes, StartDate, TotalDaysOff FROM EmpBenefitUsage"
        '
        'updcmd
        '
        Me.updcmd.CommandText = resources.GetString("updcmd.CommandText")
        Me.updcmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ApprovedBy", System.Data.OleDb.OleDbType.VarWChar, 65, "ApprovedBy"), New System.Data.OleDb.OleDbParameter("BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "BenefitTypeID"), New System.Data.OleDb.OleDbParameter("BenefitUsageID", System.Data.OleDb.OleDbType.Guid, 0, "BenefitUsageID"), New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 250, "Description"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EndDate", System.Data.OleDb.OleDbType.DBDate, 0, "EndDate"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"), New System.Data.OleDb.OleDbParameter("StartDate", System.Data.OleDb.OleDbType.DBDate, 0, "StartDate"), New System.Data.OleDb.OleDbParameter("TotalDaysOff", System.Data.OleDb.OleDbType.[Double], 0, "TotalDaysOff"), New System.Data.OleDb.OleDbParameter("Original_BenefitUsageID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitUsageID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'dockBenifitUsage
        '
        Me.dockBenifitUsage.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.dockBenifitUsage.BorderStyleUnpinnedTabArea = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.dockBenifitUsage.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.dockBenifitUsage.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Office2007
        Me.dockBenifitUsage.Cursor = System.Windows.Forms.Cursors.Hand
        DockableControlPane2.Control = Me.grdEmp
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(2, 0, 152, 342)
        DockableControlPane2.Size = New System.Drawing.Size(100, 100)
        DockableControlPane2.Text = "Employee(s)"
        DockableControlPane2.TextTab = "Show Employee(s)"
        DockableControlPane2.ToolTipCaption = "Show/Hide Employee Grid"
        DockableControlPane2.ToolTipTab = "Show Employee(s)"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane2})
        DockAreaPane1.Size = New System.Drawing.Size(151, 357)
        Me.dockBenifitUsage.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.dockBenifitUsage.HostControl = Me
        '
        '_frmEmpBenefitUsageUnpinnedTabAreaLeft
        '
        Me._frmEmpBenefitUsageUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmEmpBenefitUsageUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpBenefitUsageUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpBenefitUsageUnpinnedTabAreaLeft.Name = "_frmEmpBenefitUsageUnpinnedTabAreaLeft"
        Me._frmEmpBenefitUsageUnpinnedTabAreaLeft.Owner = Me.dockBenifitUsage
        Me._frmEmpBenefitUsageUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpBenefitUsageUnpinnedTabAreaLeft.TabIndex = 5
        '
        '_frmEmpBenefitUsageUnpinnedTabAreaRight
        '
        Me._frmEmpBenefitUsageUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmEmpBenefitUsageUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpBenefitUsageUnpinnedTabAreaRight.Location = New System.Drawing.Point(741, 50)
        Me._frmEmpBenefitUsageUnpinnedTabAreaRight.Name = "_frmEmpBenefitUsageUnpinnedTabAreaRight"
        Me._frmEmpBenefitUsageUnpinnedTabAreaRight.Owner = Me.dockBenifitUsage
        Me._frmEmpBenefitUsageUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 382)
        Me._frmEmpBenefitUsageUnpinnedTabAreaRight.TabIndex = 6
        '
        '_frmEmpBenefitUsageUnpinnedTabAreaTop
        '
        Me._frmEmpBenefitUsageUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmEmpBenefitUsageUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpBenefitUsageUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpBenefitUsageUnpinnedTabAreaTop.Name = "_frmEmpBenefitUsageUnpinnedTabAreaTop"
        Me._frmEmpBenefitUsageUnpinnedTabAreaTop.Owner = Me.dockBenifitUsage
        Me._frmEmpBenefitUsageUnpinnedTabAreaTop.Size = New System.Drawing.Size(741, 0)
        Me._frmEmpBenefitUsageUnpinnedTabAreaTop.TabIndex = 7
        '
        '_frmEmpBenefitUsageUnpinnedTabAreaBottom
        '
        Me._frmEmpBenefitUsageUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmEmpBenefitUsageUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpBenefitUsageUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 432)
        Me._frmEmpBenefitUsageUnpinnedTabAreaBottom.Name = "_frmEmpBenefitUsageUnpinnedTabAreaBottom"
        Me._frmEmpBenefitUsageUnpinnedTabAreaBottom.Owner = Me.dockBenifitUsage
        Me._frmEmpBenefitUsageUnpinnedTabAreaBottom.Size = New System.Drawing.Size(741, 0)
        Me._frmEmpBenefitUsageUnpinnedTabAreaBottom.TabIndex = 8
        '
        '_frmEmpBenefitUsageAutoHideControl
        '
        Me._frmEmpBenefitUsageAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpBenefitUsageAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmEmpBenefitUsageAutoHideControl.Name = "_frmEmpBenefitUsageAutoHideControl"
        Me._frmEmpBenefitUsageAutoHideControl.Owner = Me.dockBenifitUsage
        Me._frmEmpBenefitUsageAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmEmpBenefitUsageAutoHideControl.TabIndex = 9
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 50)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.dockBenifitUsage
        Me.WindowDockingArea1.Size = New System.Drawing.Size(156, 382)
        Me.WindowDockingArea1.TabIndex = 10
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.grdEmp)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.dockBenifitUsage
        Me.DockableWindow2.Size = New System.Drawing.Size(151, 382)
        Me.DockableWindow2.TabIndex = 15
        '
        'frmEmpBenefitUsage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(741, 432)
        Me.Controls.Add(Me._frmEmpBenefitUsageAutoHideControl)
        Me.Controls.Add(Me.frmEmpBenefitUsage_Fill_Panel)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me._frmEmpBenefitUsageUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmEmpBenefitUsageUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmEmpBenefitUsageUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmEmpBenefitUsageUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmEmpBenefitUsage_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(749, 466)
        Me.Name = "frmEmpBenefitUsage"
        Me.Text = "Benefit Usage"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.picEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbApprovedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBenefitName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmEmpBenefitUsage_Fill_Panel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmbDateAsOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBenefitUsage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBBenefitUsage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBBenefitUsage.ResumeLayout(False)
        CType(Me.dockBenifitUsage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
