Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

' InitializeComponent and the event handlers of the Incidents screen, after frmEmployeeJournal.
Partial Public Class frmIncident

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As New UltraToolbar("UltraToolbar1")
        Dim kSearch As New TextBoxTool("kSearch")
        Dim kGo As New ButtonTool("kGo")
        Dim kHelp As New ButtonTool("kHelp")
        Dim kPrint As New PopupMenuTool("kPrint")
        Dim kSave As New ButtonTool("kSave")
        Dim kCancel As New ButtonTool("kCancel")
        Dim kDelete As New ButtonTool("kDelete")
        Dim kNew As New ButtonTool("kNew")
        Dim kClose As New ButtonTool("kClose")
        Dim kShowGrid As New ButtonTool("kShowGrid")
        Dim kSearch1 As New TextBoxTool("kSearch")
        Dim kGo1 As New ButtonTool("kGo")
        Dim kHelp1 As New ButtonTool("kHelp")
        Dim kPrint1 As New PopupMenuTool("kPrint")
        Dim kSave1 As New ButtonTool("kSave")
        Dim kCancel1 As New ButtonTool("kCancel")
        Dim kDelete1 As New ButtonTool("kDelete")
        Dim kNew1 As New ButtonTool("kNew")
        Dim kClose1 As New ButtonTool("kClose")
        Dim kShowGrid1 As New ButtonTool("kShowGrid")
        Dim KEmpIncidentsDetailRpt As New ButtonTool("KEmpIncidents(Detail)Rpt")
        Dim KEmpIncidentsByStatusRpt As New ButtonTool("KEmpIncidentsByStatusRpt")
        Dim KEmpIncidentsByTypeRpt As New ButtonTool("KEmpIncidentsByTypeRpt")
        Dim KEmpIncidentsDetailRpt1 As New ButtonTool("KEmpIncidents(Detail)Rpt")
        Dim KEmpIncidentsByStatusRpt1 As New ButtonTool("KEmpIncidentsByStatusRpt")
        Dim KEmpIncidentsByTypeRpt1 As New ButtonTool("KEmpIncidentsByTypeRpt")
        Dim Tab1 As New UltraWinTabControl.UltraTab
        Dim DockAreaPane1 As New DockAreaPane(DockedLocation.DockedLeft, New System.Guid("cf41c2e6-da5a-4d39-a829-e0840ab8ac3a"))
        Dim DockableControlPane1 As New DockableControlPane(New System.Guid("09a534a4-c4dd-4436-9a3d-f1e03ac2282f"), System.Guid.Empty, -1, New System.Guid("cf41c2e6-da5a-4d39-a829-e0840ab8ac3a"), -1)
        Me.TB = New UltraToolbarsManager(Me.components)
        Me._Incident_Toolbars_Dock_Area_Left = New UltraToolbarsDockArea
        Me._Incident_Toolbars_Dock_Area_Right = New UltraToolbarsDockArea
        Me._Incident_Toolbars_Dock_Area_Top = New UltraToolbarsDockArea
        Me._Incident_Toolbars_Dock_Area_Bottom = New UltraToolbarsDockArea
        Me.Form1_Fill_Panel = New System.Windows.Forms.Panel
        Me.TBEmp = New UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl3 = New UltraWinTabControl.UltraTabPageControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblIncDate = New System.Windows.Forms.Label
        Me.LblIncTime = New System.Windows.Forms.Label
        Me.LblLoc = New System.Windows.Forms.Label
        Me.LblMsc1 = New System.Windows.Forms.Label
        Me.LblRptdBy = New System.Windows.Forms.Label
        Me.LblRptDate = New System.Windows.Forms.Label
        Me.LblRptTime = New System.Windows.Forms.Label
        Me.LblMsc2 = New System.Windows.Forms.Label
        Me.desclbl = New System.Windows.Forms.Label
        Me.cmbInctype = New UltraCombo
        Me.dtIncidentDate = New UltraWinEditors.UltraDateTimeEditor
        Me.dtIncidentTime = New UltraWinEditors.UltraDateTimeEditor
        Me.cmblocation = New System.Windows.Forms.ComboBox
        Me.txtmisc1 = New System.Windows.Forms.TextBox
        Me.cmbreportedby = New UltraCombo
        Me.dtReportDate = New UltraWinEditors.UltraDateTimeEditor
        Me.dtReportTime = New UltraWinEditors.UltraDateTimeEditor
        Me.chkClosed = New System.Windows.Forms.CheckBox
        Me.chkWorkRelated = New System.Windows.Forms.CheckBox
        Me.txtmisc2 = New System.Windows.Forms.TextBox
        Me.txtnotes = New System.Windows.Forms.TextBox
        Me.picEmployee = New System.Windows.Forms.PictureBox
        Me.lblLogofiller = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.grdIncident = New UltraGrid
        Me.grdEmplyee = New UltraGrid
        Me.dockIncident = New UltraDockManager(Me.components)
        Me._frmIncidentUnpinnedTabAreaLeft = New UnpinnedTabArea
        Me._frmIncidentUnpinnedTabAreaRight = New UnpinnedTabArea
        Me._frmIncidentUnpinnedTabAreaTop = New UnpinnedTabArea
        Me._frmIncidentUnpinnedTabAreaBottom = New UnpinnedTabArea
        Me._frmIncidentAutoHideControl = New AutoHideControl
        Me.WindowDockingArea1 = New WindowDockingArea
        Me.DockableWindow1 = New DockableWindow
        Me.da_EmpInc = New OleDbDataAdapter
        Me.Sel_EmpInc = New OleDbCommand
        Me.Ins_EmpInc = New OleDbCommand
        Me.Upd_EmpInc = New OleDbCommand
        Me.Del_EmpInc = New OleDbCommand
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInctype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtIncidentDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtIncidentTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbreportedby, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtReportTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdIncident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEmplyee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dockIncident, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBEmp.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.Form1_Fill_Panel.SuspendLayout()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB
        '
        Me.TB.DockWithinContainer = Me
        UltraToolbar1.Text = "TB"
        kSearch.InstanceProps.Width = 133
        kSave.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.Tools.AddRange(New ToolBase() {kSearch, kGo, kHelp, kPrint, kSave, kCancel, kDelete, kNew, kClose, kShowGrid})
        Me.TB.Toolbars.AddRange(New UltraToolbar() {UltraToolbar1})
        kSearch1.SharedProps.Caption = "Search"
        kGo1.SharedProps.Caption = "Sea&rch"
        kHelp1.SharedProps.Caption = "&Help"
        kHelp1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        kPrint1.SharedProps.Caption = "&Print"
        kPrint1.Tools.AddRange(New ToolBase() {KEmpIncidentsDetailRpt, KEmpIncidentsByStatusRpt, KEmpIncidentsByTypeRpt})
        kSave1.SharedProps.Caption = "&Save"
        kCancel1.SharedProps.Caption = "Cance&l"
        kCancel1.SharedProps.Enabled = False
        kDelete1.SharedProps.Caption = "&Delete"
        kNew1.SharedProps.Caption = "&New"
        kClose1.SharedProps.Caption = "&Close"
        kShowGrid1.SharedProps.Caption = "Sho&w Grid"
        kShowGrid1.SharedProps.Visible = False
        KEmpIncidentsDetailRpt1.SharedProps.Caption = "Employee Incidents (Detail)"
        KEmpIncidentsByStatusRpt1.SharedProps.Caption = "Employee Incident List By Status"
        KEmpIncidentsByTypeRpt1.SharedProps.Caption = "Employee Incident List By Type"
        Me.TB.Tools.AddRange(New ToolBase() {kSearch1, kGo1, kHelp1, kPrint1, kSave1, kCancel1, kDelete1, kNew1, kClose1, kShowGrid1, KEmpIncidentsDetailRpt1, KEmpIncidentsByStatusRpt1, KEmpIncidentsByTypeRpt1})
        '
        '_Incident_Toolbars_Dock_Area_Left/Right/Top/Bottom
        '
        Me._Incident_Toolbars_Dock_Area_Left.DockedPosition = DockedPosition.Left
        Me._Incident_Toolbars_Dock_Area_Left.Name = "_Incident_Toolbars_Dock_Area_Left"
        Me._Incident_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        Me._Incident_Toolbars_Dock_Area_Right.DockedPosition = DockedPosition.Right
        Me._Incident_Toolbars_Dock_Area_Right.Name = "_Incident_Toolbars_Dock_Area_Right"
        Me._Incident_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        Me._Incident_Toolbars_Dock_Area_Top.DockedPosition = DockedPosition.Top
        Me._Incident_Toolbars_Dock_Area_Top.Name = "_Incident_Toolbars_Dock_Area_Top"
        Me._Incident_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        Me._Incident_Toolbars_Dock_Area_Bottom.DockedPosition = DockedPosition.Bottom
        Me._Incident_Toolbars_Dock_Area_Bottom.Name = "_Incident_Toolbars_Dock_Area_Bottom"
        Me._Incident_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'Form1_Fill_Panel
        '
        Me.Form1_Fill_Panel.Controls.Add(Me.grdIncident)
        Me.Form1_Fill_Panel.Controls.Add(Me.TBEmp)
        Me.Form1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Form1_Fill_Panel.Name = "Form1_Fill_Panel"
        Me.Form1_Fill_Panel.Size = New System.Drawing.Size(713, 428)
        Me.Form1_Fill_Panel.TabIndex = 0
        '
        'TBEmp
        '
        Me.TBEmp.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TBEmp.Controls.Add(Me.UltraTabPageControl3)
        Me.TBEmp.Dock = System.Windows.Forms.DockStyle.Top
        Me.TBEmp.Name = "TBEmp"
        Me.TBEmp.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TBEmp.Size = New System.Drawing.Size(713, 256)
        Me.TBEmp.TabIndex = 0
        Tab1.TabPage = Me.UltraTabPageControl3
        Tab1.Text = "Incident"
        Me.TBEmp.Tabs.AddRange(New UltraWinTabControl.UltraTab() {Tab1})
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(711, 230)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Label1)
        Me.UltraTabPageControl3.Controls.Add(Me.cmbInctype)
        Me.UltraTabPageControl3.Controls.Add(Me.LblIncDate)
        Me.UltraTabPageControl3.Controls.Add(Me.dtIncidentDate)
        Me.UltraTabPageControl3.Controls.Add(Me.LblIncTime)
        Me.UltraTabPageControl3.Controls.Add(Me.dtIncidentTime)
        Me.UltraTabPageControl3.Controls.Add(Me.LblLoc)
        Me.UltraTabPageControl3.Controls.Add(Me.cmblocation)
        Me.UltraTabPageControl3.Controls.Add(Me.LblMsc1)
        Me.UltraTabPageControl3.Controls.Add(Me.txtmisc1)
        Me.UltraTabPageControl3.Controls.Add(Me.LblRptdBy)
        Me.UltraTabPageControl3.Controls.Add(Me.cmbreportedby)
        Me.UltraTabPageControl3.Controls.Add(Me.LblRptDate)
        Me.UltraTabPageControl3.Controls.Add(Me.dtReportDate)
        Me.UltraTabPageControl3.Controls.Add(Me.LblRptTime)
        Me.UltraTabPageControl3.Controls.Add(Me.dtReportTime)
        Me.UltraTabPageControl3.Controls.Add(Me.chkClosed)
        Me.UltraTabPageControl3.Controls.Add(Me.chkWorkRelated)
        Me.UltraTabPageControl3.Controls.Add(Me.LblMsc2)
        Me.UltraTabPageControl3.Controls.Add(Me.txtmisc2)
        Me.UltraTabPageControl3.Controls.Add(Me.desclbl)
        Me.UltraTabPageControl3.Controls.Add(Me.txtnotes)
        Me.UltraTabPageControl3.Controls.Add(Me.picEmployee)
        Me.UltraTabPageControl3.Controls.Add(Me.lblLogofiller)
        Me.UltraTabPageControl3.Controls.Add(Me.lblEmp)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(711, 230)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.Text = "Incident Type:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbInctype
        '
        Me.cmbInctype.Location = New System.Drawing.Point(100, 10)
        Me.cmbInctype.Name = "cmbInctype"
        Me.cmbInctype.Size = New System.Drawing.Size(160, 22)
        Me.cmbInctype.TabIndex = 0
        '
        'LblIncDate
        '
        Me.LblIncDate.Location = New System.Drawing.Point(0, 41)
        Me.LblIncDate.Name = "LblIncDate"
        Me.LblIncDate.Size = New System.Drawing.Size(95, 16)
        Me.LblIncDate.Text = "Incident Date:"
        Me.LblIncDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtIncidentDate
        '
        Me.dtIncidentDate.Location = New System.Drawing.Point(100, 38)
        Me.dtIncidentDate.Name = "dtIncidentDate"
        Me.dtIncidentDate.Size = New System.Drawing.Size(160, 21)
        Me.dtIncidentDate.TabIndex = 1
        '
        'LblIncTime
        '
        Me.LblIncTime.Location = New System.Drawing.Point(0, 67)
        Me.LblIncTime.Name = "LblIncTime"
        Me.LblIncTime.Size = New System.Drawing.Size(95, 16)
        Me.LblIncTime.Text = "Incident Time:"
        Me.LblIncTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtIncidentTime
        '
        Me.dtIncidentTime.Location = New System.Drawing.Point(100, 64)
        Me.dtIncidentTime.Name = "dtIncidentTime"
        Me.dtIncidentTime.Size = New System.Drawing.Size(160, 21)
        Me.dtIncidentTime.TabIndex = 2
        '
        'LblLoc
        '
        Me.LblLoc.Location = New System.Drawing.Point(0, 93)
        Me.LblLoc.Name = "LblLoc"
        Me.LblLoc.Size = New System.Drawing.Size(95, 16)
        Me.LblLoc.Text = "Location:"
        Me.LblLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmblocation
        '
        Me.cmblocation.Location = New System.Drawing.Point(100, 90)
        Me.cmblocation.MaxLength = 95
        Me.cmblocation.Name = "cmblocation"
        Me.cmblocation.Size = New System.Drawing.Size(160, 21)
        Me.cmblocation.TabIndex = 3
        '
        'LblMsc1
        '
        Me.LblMsc1.Location = New System.Drawing.Point(0, 119)
        Me.LblMsc1.Name = "LblMsc1"
        Me.LblMsc1.Size = New System.Drawing.Size(95, 16)
        Me.LblMsc1.Text = "Misc 1:"
        Me.LblMsc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtmisc1
        '
        Me.txtmisc1.Location = New System.Drawing.Point(100, 116)
        Me.txtmisc1.MaxLength = 95
        Me.txtmisc1.Name = "txtmisc1"
        Me.txtmisc1.Size = New System.Drawing.Size(160, 20)
        Me.txtmisc1.TabIndex = 4
        '
        'LblRptdBy
        '
        Me.LblRptdBy.Location = New System.Drawing.Point(265, 14)
        Me.LblRptdBy.Name = "LblRptdBy"
        Me.LblRptdBy.Size = New System.Drawing.Size(95, 16)
        Me.LblRptdBy.Text = "Reported By:"
        Me.LblRptdBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbreportedby
        '
        Me.cmbreportedby.Location = New System.Drawing.Point(365, 10)
        Me.cmbreportedby.Name = "cmbreportedby"
        Me.cmbreportedby.Size = New System.Drawing.Size(150, 22)
        Me.cmbreportedby.TabIndex = 5
        '
        'LblRptDate
        '
        Me.LblRptDate.Location = New System.Drawing.Point(265, 41)
        Me.LblRptDate.Name = "LblRptDate"
        Me.LblRptDate.Size = New System.Drawing.Size(95, 16)
        Me.LblRptDate.Text = "Report Date:"
        Me.LblRptDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtReportDate
        '
        Me.dtReportDate.Location = New System.Drawing.Point(365, 38)
        Me.dtReportDate.Name = "dtReportDate"
        Me.dtReportDate.Size = New System.Drawing.Size(150, 21)
        Me.dtReportDate.TabIndex = 6
        '
        'LblRptTime
        '
        Me.LblRptTime.Location = New System.Drawing.Point(265, 67)
        Me.LblRptTime.Name = "LblRptTime"
        Me.LblRptTime.Size = New System.Drawing.Size(95, 16)
        Me.LblRptTime.Text = "Report Time:"
        Me.LblRptTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtReportTime
        '
        Me.dtReportTime.Location = New System.Drawing.Point(365, 64)
        Me.dtReportTime.Name = "dtReportTime"
        Me.dtReportTime.Size = New System.Drawing.Size(150, 21)
        Me.dtReportTime.TabIndex = 7
        '
        'chkClosed
        '
        Me.chkClosed.Location = New System.Drawing.Point(365, 90)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.Size = New System.Drawing.Size(65, 21)
        Me.chkClosed.TabIndex = 8
        Me.chkClosed.Text = "Closed"
        '
        'chkWorkRelated
        '
        Me.chkWorkRelated.Location = New System.Drawing.Point(430, 90)
        Me.chkWorkRelated.Name = "chkWorkRelated"
        Me.chkWorkRelated.Size = New System.Drawing.Size(90, 21)
        Me.chkWorkRelated.TabIndex = 9
        Me.chkWorkRelated.Text = "Work Related"
        '
        'LblMsc2
        '
        Me.LblMsc2.Location = New System.Drawing.Point(265, 119)
        Me.LblMsc2.Name = "LblMsc2"
        Me.LblMsc2.Size = New System.Drawing.Size(95, 16)
        Me.LblMsc2.Text = "Misc 2:"
        Me.LblMsc2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtmisc2
        '
        Me.txtmisc2.Location = New System.Drawing.Point(365, 116)
        Me.txtmisc2.MaxLength = 95
        Me.txtmisc2.Name = "txtmisc2"
        Me.txtmisc2.Size = New System.Drawing.Size(150, 20)
        Me.txtmisc2.TabIndex = 10
        '
        'desclbl
        '
        Me.desclbl.Location = New System.Drawing.Point(0, 145)
        Me.desclbl.Name = "desclbl"
        Me.desclbl.Size = New System.Drawing.Size(95, 16)
        Me.desclbl.Text = "Description:"
        Me.desclbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtnotes
        '
        Me.txtnotes.Location = New System.Drawing.Point(100, 142)
        Me.txtnotes.Multiline = True
        Me.txtnotes.Name = "txtnotes"
        Me.txtnotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtnotes.Size = New System.Drawing.Size(415, 80)
        Me.txtnotes.TabIndex = 11
        '
        'picEmployee
        '
        Me.picEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEmployee.Location = New System.Drawing.Point(523, 12)
        Me.picEmployee.Name = "picEmployee"
        Me.picEmployee.Size = New System.Drawing.Size(149, 147)
        Me.picEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmployee.TabStop = False
        '
        'lblLogofiller
        '
        Me.lblLogofiller.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogofiller.Location = New System.Drawing.Point(523, 12)
        Me.lblLogofiller.Name = "lblLogofiller"
        Me.lblLogofiller.Size = New System.Drawing.Size(149, 147)
        '
        'lblEmp
        '
        Me.lblEmp.ForeColor = System.Drawing.Color.Silver
        Me.lblEmp.Location = New System.Drawing.Point(523, 162)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(149, 25)
        Me.lblEmp.Text = "Emp Name"
        Me.lblEmp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdIncident
        '
        Me.grdIncident.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdIncident.Name = "grdIncident"
        Me.grdIncident.TabIndex = 1
        '
        'grdEmplyee
        '
        Me.grdEmplyee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEmplyee.Location = New System.Drawing.Point(0, 19)
        Me.grdEmplyee.Name = "grdEmplyee"
        Me.grdEmplyee.Size = New System.Drawing.Size(138, 409)
        Me.grdEmplyee.TabIndex = 0
        '
        'dockIncident
        '
        DockableControlPane1.Control = Me.grdEmplyee
        DockableControlPane1.Text = "Employee(s)"
        DockAreaPane1.Panes.AddRange(New DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(138, 428)
        Me.dockIncident.DockAreas.AddRange(New DockAreaPane() {DockAreaPane1})
        Me.dockIncident.HostControl = Me
        '
        '_frmIncidentUnpinnedTabArea*, _frmIncidentAutoHideControl
        '
        Me._frmIncidentUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmIncidentUnpinnedTabAreaLeft.Name = "_frmIncidentUnpinnedTabAreaLeft"
        Me._frmIncidentUnpinnedTabAreaLeft.Owner = Me.dockIncident
        Me._frmIncidentUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmIncidentUnpinnedTabAreaRight.Name = "_frmIncidentUnpinnedTabAreaRight"
        Me._frmIncidentUnpinnedTabAreaRight.Owner = Me.dockIncident
        Me._frmIncidentUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmIncidentUnpinnedTabAreaTop.Name = "_frmIncidentUnpinnedTabAreaTop"
        Me._frmIncidentUnpinnedTabAreaTop.Owner = Me.dockIncident
        Me._frmIncidentUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmIncidentUnpinnedTabAreaBottom.Name = "_frmIncidentUnpinnedTabAreaBottom"
        Me._frmIncidentUnpinnedTabAreaBottom.Owner = Me.dockIncident
        Me._frmIncidentAutoHideControl.Name = "_frmIncidentAutoHideControl"
        Me._frmIncidentAutoHideControl.Owner = Me.dockIncident
        Me._frmIncidentAutoHideControl.Size = New System.Drawing.Size(0, 0)
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.dockIncident
        Me.WindowDockingArea1.Size = New System.Drawing.Size(143, 428)
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.grdEmplyee)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.dockIncident
        Me.DockableWindow1.Size = New System.Drawing.Size(138, 428)
        '
        'da_EmpInc
        '
        Me.da_EmpInc.SelectCommand = Me.Sel_EmpInc
        Me.da_EmpInc.InsertCommand = Me.Ins_EmpInc
        Me.da_EmpInc.UpdateCommand = Me.Upd_EmpInc
        Me.da_EmpInc.DeleteCommand = Me.Del_EmpInc
        Me.Sel_EmpInc.CommandText = "SELECT IncidentID, EmployeeID, IncidentType, IncidentDate, IncidentTime, ReportDate, ReportTime, " & _
            "ReportedBy, Location, Misc1, Misc2, isExternal, Description, IsInActive, LastUpdate FROM EmpIncidents"
        Me.Ins_EmpInc.CommandText = "INSERT INTO EmpIncidents(IncidentID, EmployeeID, IncidentType, IncidentDate, IncidentTime, ReportDate, ReportTime, " & _
            "ReportedBy, Location, Misc1, Misc2, isExternal, Description, IsInActive, LastUpdate) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.Ins_EmpInc.Parameters.AddRange(New OleDbParameter() {New OleDbParameter("IncidentID", OleDbType.[Guid], 0, "IncidentID"),
            New OleDbParameter("EmployeeID", OleDbType.VarWChar, 65, "EmployeeID"), New OleDbParameter("IncidentType", OleDbType.SmallInt, 0, "IncidentType"),
            New OleDbParameter("IncidentDate", OleDbType.[Date], 0, "IncidentDate"), New OleDbParameter("IncidentTime", OleDbType.[Date], 0, "IncidentTime"),
            New OleDbParameter("ReportDate", OleDbType.[Date], 0, "ReportDate"), New OleDbParameter("ReportTime", OleDbType.[Date], 0, "ReportTime"),
            New OleDbParameter("ReportedBy", OleDbType.VarWChar, 65, "ReportedBy"), New OleDbParameter("Location", OleDbType.VarWChar, 95, "Location"),
            New OleDbParameter("Misc1", OleDbType.VarWChar, 95, "Misc1"), New OleDbParameter("Misc2", OleDbType.VarWChar, 95, "Misc2"),
            New OleDbParameter("isExternal", OleDbType.SmallInt, 0, "isExternal"), New OleDbParameter("Description", OleDbType.LongVarWChar, 0, "Description"),
            New OleDbParameter("IsInActive", OleDbType.SmallInt, 0, "IsInActive"), New OleDbParameter("LastUpdate", OleDbType.[Date], 0, "LastUpdate")})
        Me.Upd_EmpInc.CommandText = "UPDATE EmpIncidents SET IncidentID = ?, EmployeeID = ?, IncidentType = ?, IncidentDate = ?, IncidentTime = ?, " & _
            "ReportDate = ?, ReportTime = ?, ReportedBy = ?, Location = ?, Misc1 = ?, Misc2 = ?, isExternal = ?, Description = ?, " & _
            "IsInActive = ?, LastUpdate = ? WHERE (IncidentID = ?)"
        Me.Upd_EmpInc.Parameters.AddRange(New OleDbParameter() {New OleDbParameter("IncidentID", OleDbType.[Guid], 0, "IncidentID"),
            New OleDbParameter("EmployeeID", OleDbType.VarWChar, 65, "EmployeeID"), New OleDbParameter("IncidentType", OleDbType.SmallInt, 0, "IncidentType"),
            New OleDbParameter("IncidentDate", OleDbType.[Date], 0, "IncidentDate"), New OleDbParameter("IncidentTime", OleDbType.[Date], 0, "IncidentTime"),
            New OleDbParameter("ReportDate", OleDbType.[Date], 0, "ReportDate"), New OleDbParameter("ReportTime", OleDbType.[Date], 0, "ReportTime"),
            New OleDbParameter("ReportedBy", OleDbType.VarWChar, 65, "ReportedBy"), New OleDbParameter("Location", OleDbType.VarWChar, 95, "Location"),
            New OleDbParameter("Misc1", OleDbType.VarWChar, 95, "Misc1"), New OleDbParameter("Misc2", OleDbType.VarWChar, 95, "Misc2"),
            New OleDbParameter("isExternal", OleDbType.SmallInt, 0, "isExternal"), New OleDbParameter("Description", OleDbType.LongVarWChar, 0, "Description"),
            New OleDbParameter("IsInActive", OleDbType.SmallInt, 0, "IsInActive"), New OleDbParameter("LastUpdate", OleDbType.[Date], 0, "LastUpdate"),
            New OleDbParameter("Original_IncidentID", OleDbType.[Guid], 0, ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IncidentID", DataRowVersion.Original, Nothing)})
        Me.Del_EmpInc.CommandText = "DELETE FROM EmpIncidents WHERE (IncidentID = ?)"
        Me.Del_EmpInc.Parameters.AddRange(New OleDbParameter() {New OleDbParameter("Original_IncidentID", OleDbType.[Guid], 0, ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IncidentID", DataRowVersion.Original, Nothing)})
        '
        'frmIncident
        '
        Me.ClientSize = New System.Drawing.Size(856, 482)
        Me.Controls.Add(Me._frmIncidentAutoHideControl)
        Me.Controls.Add(Me.Form1_Fill_Panel)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me._frmIncidentUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmIncidentUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmIncidentUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmIncidentUnpinnedTabAreaRight)
        Me.Controls.Add(Me._Incident_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Incident_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Incident_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Incident_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmIncident"
        Me.Text = "Incidents"
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInctype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtIncidentDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtIncidentTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbreportedby, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtReportTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdIncident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEmplyee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dockIncident, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBEmp.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        Me.Form1_Fill_Panel.ResumeLayout(False)
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Saving happens once per myReg: it is cleared at the end, so a later Closed finds Nothing and
    ''' returns. Before the grid layouts and toolbar position are saved, the width of the docked
    ''' employee pane is stored under "gridWidth".
    ''' </summary>
    Private Sub frmIncident_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Writes back what fp_GetReg reads.
        If myReg Is Nothing Then Exit Sub
        myReg.SetReg()
        myReg.gf_SaveRegSetting("gridWidth", WindowDockingArea1.Width, "")
        myReg.SetGridSettings(grdEmplyee)
        myReg.SetGridSettings(grdIncident)
        myReg.SaveTBPosition(TB)
        myReg = Nothing
    End Sub

    ''' <summary>
    ''' Dispatches on the tool Key set in InitializeComponent. Typing in the search box and pressing
    ''' Search run the same search, and the three Print menu items pass their own key to
    ''' fp_openReport.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kHelp"
                BQHRHelp(Me)
            Case "kSave"
                fp_SaveChanges()
            Case "kDelete"
                cmdDelete_Click()
            Case "kNew"
                cmdNew_Click()
            Case "kClose"
                cmd_close()
            Case "kSearch", "kGo"
                fp_SearchEmployee()
            Case "kCancel"
                ' Cancelling a pending AddNew removes that row again.
                fp_EnableDisableToolBar("E")
                ' After the pending new row is cancelled, setValueForSelectedGrid filters the grid
                ' again. If this employee still has no incidents, no row is visible, so
                ' cmdNew_Click starts a new blank record at once.
                empIncCrcyMannager.CancelCurrentEdit()
                setValueForSelectedGrid()
            Case "kShowGrid"
                ' Brings the employee pane back after it has been unpinned, then hides the button
                ' again until dockIncident_AfterPaneButtonClick shows it once more.
                dockIncident.ShowAll()
                TB.Tools("kShowGrid").SharedProps.Visible = False
            Case "KEmpIncidents(Detail)Rpt", "KEmpIncidentsByStatusRpt", "KEmpIncidentsByTypeRpt"
                fp_openReport(e.Tool.Key)
        End Select
    End Sub

    ''' <summary>
    ''' Searches only when there is search text and an active employee row. The row that was active
    ''' is kept so that a failed search can reselect it.
    ''' </summary>
    Private Sub fp_SearchEmployee()
        Dim txtSearch As TextBoxTool = CType(TB.Tools("kSearch"), TextBoxTool)
        Dim ThisRow As UltraGridRow = grdEmplyee.ActiveRow
        If txtSearch.Text = "" OrElse ThisRow Is Nothing Then Exit Sub
        Try
            ' gp_FindRow is given the EmployeeID, last name, first name and department columns to
            ' match against the search text.
            If Not gp_FindRow(grdEmplyee, txtSearch, "EmployeeID", "EmpLName", "EmpFName", "EmpDepartment") Then
                MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                grdEmplyee.ActiveRow = ThisRow
                ThisRow.Selected = True
            End If
        Catch ex As Exception
            ' Errors from the search are shown to the user, not raised.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbInctype_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles cmbInctype.InitializeLayout
        ' The list built by fp_FillCombos: the code is stored, the text shown.
        cmbInctype.DisplayMember = "Val"
        cmbInctype.ValueMember = "IncidentType"
        e.Layout.Bands(0).Columns("IncidentType").Hidden = True
        ' The only visible column takes the combo's width, so the drop-down shows just the type
        ' text.
        e.Layout.Bands(0).Columns("Val").Width = cmbInctype.Width
        e.Layout.Bands(0).ColHeadersVisible = False
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeIncident.ToString, cmbInctype)
    End Sub

    ''' <summary>
    ''' Every column is hidden first, and then only the listed ones are shown, in the listed order.
    ''' </summary>
    Private Sub cmbreportedby_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles cmbreportedby.InitializeLayout
        ' ReportedBy holds an EmployeeID; ID, names, title and department are listed, the rest hidden.
        Dim shown() As String = {"EmployeeID", "ID", "EmpLName", "Last Name", "EmpMI", "MI", "EmpFName", "First Name", "EmpTitle", "Title", "EmpDepartment", "Department"}
        cmbreportedby.DisplayMember = "EmployeeID"
        cmbreportedby.ValueMember = "EmployeeID"
        With e.Layout.Bands(0)
            For i As Integer = 0 To .Columns.Count - 1
                .Columns(i).Hidden = True
            Next
            ' The array holds pairs of column key and caption. At i = 4 the loop shows "EmpMI"
            ' with the caption "MI" at position 4 \ 2 = 2.
            For i As Integer = 0 To shown.Length - 1 Step 2
                .Columns(shown(i)).Hidden = False
                .Columns(shown(i)).Header.Caption = shown(i + 1)
                .Columns(shown(i)).Header.VisiblePosition = i \ 2
            Next
            .Columns("EmployeeID").Width = 70
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeIncident.ToString, cmbreportedby)
    End Sub

    ''' <summary>
    ''' Keeps the combo's Value equal to the EmployeeID of the chosen row. It assigns only when the
    ''' two differ, and Object.Equals also handles a Value of Nothing.
    ''' </summary>
    Private Sub cmbreportedby_RowSelected(ByVal sender As Object, ByVal e As RowSelectedEventArgs) Handles cmbreportedby.RowSelected
        If cmbreportedby.SelectedRow Is Nothing Then Exit Sub
        Dim sEmpID As Object = cmbreportedby.SelectedRow.Cells("EmployeeID").Value
        If Not Object.Equals(cmbreportedby.Value, sEmpID) Then cmbreportedby.Value = sEmpID
    End Sub

    Private Sub dockIncident_AfterPaneButtonClick(ByVal sender As Object, ByVal e As PaneButtonEventArgs) Handles dockIncident.AfterPaneButtonClick
        ' Only the Pin button makes "Show Grid" visible; all other pane buttons leave it as it is.
        If e.Button = PaneButton.Pin Then
            TB.Tools("kShowGrid").SharedProps.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each change of employee filters the incident list again and binds the picture again.
    ''' </summary>
    Private Sub grdEmplyee_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmplyee.AfterRowActivate
        setValueForSelectedGrid()
    End Sub

    Private Sub grdEmplyee_BeforeRowDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdEmplyee.BeforeRowDeactivate
        ' Drops the blank incident setValueForSelectedGrid started. One the user has typed in is
        ' saved for this employee, or dropped, as the user answers.
        If fb_CancelCrcyMgr Then
            Dim row As DataRowView = Nothing
            ' A Position of -1 means the binding has no current row, so Current is not read in
            ' that case.
            If empIncCrcyMannager.Position >= 0 Then row = TryCast(empIncCrcyMannager.Current, DataRowView)
            If row IsNot Nothing AndAlso row.IsNew Then
                If gf_IsTyped(row) AndAlso MessageBox.Show("Do you want to save the changes?", "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then fp_SaveChanges()
                ' One not saved is dropped, so that it does not pass to the next employee.
                If row.IsNew Then
                    empIncCrcyMannager.CancelCurrentEdit()
                    fp_EnableDisableToolBar("E")
                End If
            End If
            ' The flag is cleared on every path, so only the first deactivation after the blank
            ' record was started acts on it.
            fb_CancelCrcyMgr = False
        End If
    End Sub

    Private Sub grdIncident_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdIncident.InitializeLayout
        With e.Layout.Bands(0)
            ' These columns stay in the band while hidden; setValueForSelectedGrid filters on the
            ' hidden EmployeeID column.
            For Each sKey As String In New String() {"IncidentID", "EmployeeID", "IncidentTime", "ReportTime", "Misc1", "Misc2", "Description", "LastUpdate"}
                .Columns(sKey).Hidden = True
            Next
            .Columns("IncidentDate").Header.Caption = "Incident Date"
            .Columns("IncidentType").Header.Caption = "Type"
            .Columns("ReportDate").Header.Caption = "Report Date"
            .Columns("ReportedBy").Header.Caption = "Reported By"
            .Columns("isExternal").Header.Caption = "Work Related"
            .Columns("IsInActive").Header.Caption = "Closed"
            ' The type shows its name from the type list, the two flags as check boxes.
            .Columns("IncidentType").ValueList = cmbInctype
            .Columns("isExternal").Style = ColumnStyle.CheckBox
            .Columns("IsInActive").Style = ColumnStyle.CheckBox
        End With
        gp_SetColorScheme(sender, True, False, False, True, 10, 0)
        ' Read-only list: records are edited in the fields above, rows only selected and deleted.
        With e.Layout.Override
            .SelectTypeRow = SelectType.Single
            .CellClickAction = CellClickAction.RowSelect
            .AllowUpdate = DefaultableBoolean.False
            .AllowAddNew = AllowAddNew.No
            .AllowDelete = DefaultableBoolean.True
        End With
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeIncident.ToString, grdIncident)
    End Sub

    Private Sub grdIncident_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdIncident.KeyDown
        ' The Delete key is the screen's delete, as the toolbar's: the grid deletes nothing of its own.
        If e.KeyData = Keys.Delete Then
            cmdDelete_Click()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the active employee's incidents and makes the first one current; with none, a blank
    ''' one is started (fb_CancelCrcyMgr lets grdEmplyee_BeforeRowDeactivate drop it again).
    ''' </summary>
    Private Sub setValueForSelectedGrid()
        Try
            ' With no active employee row this line throws, and the empty Catch skips the rest of
            ' the block, so only pic_Binding runs.
            Dim sEmpID As String = CStr(grdEmplyee.ActiveRow.Cells("EmployeeID").Value)
            ' The old condition is cleared before the new one is added, so only one EmployeeID is
            ' matched at a time.
            grdIncident.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
            grdIncident.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, sEmpID)
            ' This gives the first row that passes the filter, or Nothing when the employee has no
            ' incidents.
            grdIncident.ActiveRow = grdIncident.Rows.GetRowAtVisibleIndex(0)
            If grdIncident.ActiveRow Is Nothing Then
                cmdNew_Click()
                ' Both grids are enabled and Cancel is disabled after the blank record is started.
                ' The user can still move to another employee, and grdEmplyee_BeforeRowDeactivate
                ' then drops the record if it was left untouched.
                grdEmplyee.Enabled = True
                grdIncident.Enabled = True
                fb_CancelCrcyMgr = True
                TB.Tools("kCancel").SharedProps.Enabled = False
            Else
                grdIncident.ActiveRow.Selected = True
            End If
        Catch ex As Exception
        End Try
        ' This runs even when the Try block failed partway through.
        pic_Binding()
    End Sub

End Class
