Partial Class frmRptFilter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRptFilter))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrint")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPreview")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrint")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPreview")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.llblHowDoI = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ChkInActiveProjects = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cmb3b = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmb3a = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.opt3All = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.Opt3From = New System.Windows.Forms.RadioButton
        Me.ChkActiveProjects = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cmb2b = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmb2a = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.opt2All = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Opt2From = New System.Windows.Forms.RadioButton
        Me.chkUnApproved = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmb1b = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmb1a = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.opt1All = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Opt1From = New System.Windows.Forms.RadioButton
        Me.chkApproved = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmbDate2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbDate2b = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.cmbDate2a = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.Opt2AllDate = New System.Windows.Forms.RadioButton
        Me.Opt2FromDate = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.ChkInActiveClients = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ChkActiveClients = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbDate1 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbDate1b = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.cmbDate1a = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.Opt1AllDate = New System.Windows.Forms.RadioButton
        Me.Opt1FromDate = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label14 = New System.Windows.Forms.Label
        Me.ChkInActiveProjectsTab2 = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.cmb3bTab2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmb3aTab2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.opt3AllTab2 = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.Opt3FromTab2 = New System.Windows.Forms.RadioButton
        Me.ChkActiveProjectsTab2 = New System.Windows.Forms.CheckBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.cmb2bTab2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmb2aTab2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.opt2AllTab2 = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.Opt2FromTab2 = New System.Windows.Forms.RadioButton
        Me.chkUnApprovedTab2 = New System.Windows.Forms.CheckBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.cmb1bTab2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmb1aTab2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.opt1AllTab2 = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.Opt1FromTab2 = New System.Windows.Forms.RadioButton
        Me.chkApprovedTab2 = New System.Windows.Forms.CheckBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.cmbDate2aTab2 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.Opt2FromDateTab2 = New System.Windows.Forms.RadioButton
        Me.ChkInActiveClientsTab2 = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ChkActiveClientsTab2 = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.cmbDate1aTab2 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.Opt1FromDateTab2 = New System.Windows.Forms.RadioButton
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmRptFilter_Fill_Panel = New System.Windows.Forms.Panel
        Me.TabGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me._frmRptFilter_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmRptFilter_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmRptFilter_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.cmnuHowDoI = New System.Windows.Forms.ContextMenu
        Me.mnuHowDoI1 = New System.Windows.Forms.MenuItem
        Me.mnuHowDoI2 = New System.Windows.Forms.MenuItem
        Me.UltraTabPageControl1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.cmb3b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb3a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.cmb2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb2a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.cmb1b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb1a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.cmbDate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDate2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDate2a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cmbDate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDate1b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDate1a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.cmb3bTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb3aTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.cmb2bTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb2aTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.cmb1bTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb1aTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.cmbDate2aTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.cmbDate1aTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmRptFilter_Fill_Panel.SuspendLayout()
        CType(Me.TabGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.llblHowDoI)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.ChkInActiveProjects)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel5)
        Me.UltraTabPageControl1.Controls.Add(Me.ChkActiveProjects)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel4)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUnApproved)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl1.Controls.Add(Me.chkApproved)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl1.Controls.Add(Me.ChkInActiveClients)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.ChkActiveClients)
        Me.UltraTabPageControl1.Controls.Add(Me.Label6)
        Me.UltraTabPageControl1.Controls.Add(Me.Label11)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl1.Controls.Add(Me.Label12)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(703, 253)
        '
        'llblHowDoI
        '
        Me.llblHowDoI.Image = CType(resources.GetObject("llblHowDoI.Image"), System.Drawing.Image)
        Me.llblHowDoI.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.llblHowDoI.Location = New System.Drawing.Point(603, 7)
        Me.llblHowDoI.Name = "llblHowDoI"
        Me.llblHowDoI.Size = New System.Drawing.Size(82, 16)
        Me.llblHowDoI.TabIndex = 503
        Me.llblHowDoI.TabStop = True
        Me.llblHowDoI.Text = "How do I?"
        Me.llblHowDoI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llblHowDoI.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 253)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Report Filters"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(206, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(350, 2)
        Me.Label3.TabIndex = 8
        '
        'ChkInActiveProjects
        '
        Me.ChkInActiveProjects.BackColor = System.Drawing.Color.Transparent
        Me.ChkInActiveProjects.Location = New System.Drawing.Point(351, 229)
        Me.ChkInActiveProjects.Name = "ChkInActiveProjects"
        Me.ChkInActiveProjects.Size = New System.Drawing.Size(161, 20)
        Me.ChkInActiveProjects.TabIndex = 3
        Me.ChkInActiveProjects.Text = "Inactive Benefits Only"
        Me.ChkInActiveProjects.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkInActiveProjects.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(129, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 18)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Date Filters:"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.cmb3b)
        Me.Panel5.Controls.Add(Me.cmb3a)
        Me.Panel5.Controls.Add(Me.opt3All)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Opt3From)
        Me.Panel5.Location = New System.Drawing.Point(133, 162)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(560, 26)
        Me.Panel5.TabIndex = 4
        '
        'cmb3b
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.White
        Me.cmb3b.Appearance = Appearance5
        Me.cmb3b.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb3b.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb3b.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb3b.Location = New System.Drawing.Point(425, 2)
        Me.cmb3b.Name = "cmb3b"
        Me.cmb3b.Size = New System.Drawing.Size(130, 22)
        Me.cmb3b.TabIndex = 3
        '
        'cmb3a
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.White
        Me.cmb3a.Appearance = Appearance29
        Me.cmb3a.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb3a.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb3a.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb3a.Location = New System.Drawing.Point(206, 2)
        Me.cmb3a.Name = "cmb3a"
        Me.cmb3a.Size = New System.Drawing.Size(176, 22)
        Me.cmb3a.TabIndex = 2
        '
        'opt3All
        '
        Me.opt3All.Checked = True
        Me.opt3All.Location = New System.Drawing.Point(8, 6)
        Me.opt3All.Name = "opt3All"
        Me.opt3All.Size = New System.Drawing.Size(136, 14)
        Me.opt3All.TabIndex = 0
        Me.opt3All.TabStop = True
        Me.opt3All.Text = "All"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(399, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "To:"
        '
        'Opt3From
        '
        Me.Opt3From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt3From.Location = New System.Drawing.Point(153, 6)
        Me.Opt3From.Name = "Opt3From"
        Me.Opt3From.Size = New System.Drawing.Size(53, 14)
        Me.Opt3From.TabIndex = 1
        Me.Opt3From.Text = "From:"
        '
        'ChkActiveProjects
        '
        Me.ChkActiveProjects.BackColor = System.Drawing.Color.Transparent
        Me.ChkActiveProjects.Location = New System.Drawing.Point(351, 207)
        Me.ChkActiveProjects.Name = "ChkActiveProjects"
        Me.ChkActiveProjects.Size = New System.Drawing.Size(161, 20)
        Me.ChkActiveProjects.TabIndex = 2
        Me.ChkActiveProjects.Text = "Active Benefits Only"
        Me.ChkActiveProjects.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkActiveProjects.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmb2b)
        Me.Panel4.Controls.Add(Me.cmb2a)
        Me.Panel4.Controls.Add(Me.opt2All)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Opt2From)
        Me.Panel4.Location = New System.Drawing.Point(133, 136)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(560, 26)
        Me.Panel4.TabIndex = 3
        '
        'cmb2b
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.White
        Me.cmb2b.Appearance = Appearance30
        Me.cmb2b.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb2b.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb2b.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb2b.Location = New System.Drawing.Point(425, 2)
        Me.cmb2b.Name = "cmb2b"
        Me.cmb2b.Size = New System.Drawing.Size(130, 22)
        Me.cmb2b.TabIndex = 3
        '
        'cmb2a
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.White
        Me.cmb2a.Appearance = Appearance31
        Me.cmb2a.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb2a.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb2a.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb2a.Location = New System.Drawing.Point(206, 2)
        Me.cmb2a.Name = "cmb2a"
        Me.cmb2a.Size = New System.Drawing.Size(176, 22)
        Me.cmb2a.TabIndex = 2
        '
        'opt2All
        '
        Me.opt2All.Checked = True
        Me.opt2All.Location = New System.Drawing.Point(8, 6)
        Me.opt2All.Name = "opt2All"
        Me.opt2All.Size = New System.Drawing.Size(136, 14)
        Me.opt2All.TabIndex = 0
        Me.opt2All.TabStop = True
        Me.opt2All.Text = "All"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(399, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 16)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "To:"
        '
        'Opt2From
        '
        Me.Opt2From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt2From.Location = New System.Drawing.Point(153, 6)
        Me.Opt2From.Name = "Opt2From"
        Me.Opt2From.Size = New System.Drawing.Size(53, 14)
        Me.Opt2From.TabIndex = 1
        Me.Opt2From.Text = "From:"
        '
        'chkUnApproved
        '
        Me.chkUnApproved.BackColor = System.Drawing.Color.Transparent
        Me.chkUnApproved.Location = New System.Drawing.Point(539, 229)
        Me.chkUnApproved.Name = "chkUnApproved"
        Me.chkUnApproved.Size = New System.Drawing.Size(146, 20)
        Me.chkUnApproved.TabIndex = 9
        Me.chkUnApproved.Text = "Inactive Incidents Only"
        Me.chkUnApproved.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkUnApproved.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmb1b)
        Me.Panel3.Controls.Add(Me.cmb1a)
        Me.Panel3.Controls.Add(Me.opt1All)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Opt1From)
        Me.Panel3.Location = New System.Drawing.Point(133, 110)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(560, 27)
        Me.Panel3.TabIndex = 2
        '
        'cmb1b
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.White
        Me.cmb1b.Appearance = Appearance32
        Me.cmb1b.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb1b.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb1b.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb1b.Location = New System.Drawing.Point(425, 3)
        Me.cmb1b.Name = "cmb1b"
        Me.cmb1b.Size = New System.Drawing.Size(130, 22)
        Me.cmb1b.TabIndex = 3
        '
        'cmb1a
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.White
        Me.cmb1a.Appearance = Appearance33
        Me.cmb1a.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb1a.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb1a.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb1a.Location = New System.Drawing.Point(206, 3)
        Me.cmb1a.Name = "cmb1a"
        Me.cmb1a.Size = New System.Drawing.Size(176, 22)
        Me.cmb1a.TabIndex = 2
        '
        'opt1All
        '
        Me.opt1All.Checked = True
        Me.opt1All.Location = New System.Drawing.Point(8, 6)
        Me.opt1All.Name = "opt1All"
        Me.opt1All.Size = New System.Drawing.Size(136, 18)
        Me.opt1All.TabIndex = 0
        Me.opt1All.TabStop = True
        Me.opt1All.Text = "All"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(399, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "To:"
        '
        'Opt1From
        '
        Me.Opt1From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt1From.Location = New System.Drawing.Point(153, 6)
        Me.Opt1From.Name = "Opt1From"
        Me.Opt1From.Size = New System.Drawing.Size(53, 14)
        Me.Opt1From.TabIndex = 1
        Me.Opt1From.Text = "From:"
        '
        'chkApproved
        '
        Me.chkApproved.BackColor = System.Drawing.Color.Transparent
        Me.chkApproved.Location = New System.Drawing.Point(539, 207)
        Me.chkApproved.Name = "chkApproved"
        Me.chkApproved.Size = New System.Drawing.Size(136, 20)
        Me.chkApproved.TabIndex = 8
        Me.chkApproved.Text = "Active Incidents Only"
        Me.chkApproved.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkApproved.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmbDate2)
        Me.Panel2.Controls.Add(Me.cmbDate2b)
        Me.Panel2.Controls.Add(Me.cmbDate2a)
        Me.Panel2.Controls.Add(Me.Opt2AllDate)
        Me.Panel2.Controls.Add(Me.Opt2FromDate)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(133, 54)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(560, 27)
        Me.Panel2.TabIndex = 1
        '
        'cmbDate2
        '
        Me.cmbDate2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbDate2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDate2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate2.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cmbDate2.Location = New System.Drawing.Point(30, 2)
        Me.cmbDate2.Name = "cmbDate2"
        Me.cmbDate2.Size = New System.Drawing.Size(146, 22)
        Me.cmbDate2.TabIndex = 1
        '
        'cmbDate2b
        '
        Me.cmbDate2b.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.cmbDate2b.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate2b.Location = New System.Drawing.Point(425, 2)
        Me.cmbDate2b.Name = "cmbDate2b"
        Me.cmbDate2b.Size = New System.Drawing.Size(130, 21)
        Me.cmbDate2b.TabIndex = 4
        Me.cmbDate2b.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'cmbDate2a
        '
        Me.cmbDate2a.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.cmbDate2a.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate2a.Location = New System.Drawing.Point(252, 2)
        Me.cmbDate2a.Name = "cmbDate2a"
        Me.cmbDate2a.Size = New System.Drawing.Size(130, 21)
        Me.cmbDate2a.TabIndex = 3
        Me.cmbDate2a.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'Opt2AllDate
        '
        Me.Opt2AllDate.Checked = True
        Me.Opt2AllDate.Location = New System.Drawing.Point(10, 6)
        Me.Opt2AllDate.Name = "Opt2AllDate"
        Me.Opt2AllDate.Size = New System.Drawing.Size(16, 18)
        Me.Opt2AllDate.TabIndex = 0
        Me.Opt2AllDate.TabStop = True
        '
        'Opt2FromDate
        '
        Me.Opt2FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt2FromDate.Location = New System.Drawing.Point(199, 6)
        Me.Opt2FromDate.Name = "Opt2FromDate"
        Me.Opt2FromDate.Size = New System.Drawing.Size(53, 14)
        Me.Opt2FromDate.TabIndex = 2
        Me.Opt2FromDate.Text = "From:"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(399, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "To:"
        '
        'ChkInActiveClients
        '
        Me.ChkInActiveClients.BackColor = System.Drawing.Color.Transparent
        Me.ChkInActiveClients.Location = New System.Drawing.Point(183, 229)
        Me.ChkInActiveClients.Name = "ChkInActiveClients"
        Me.ChkInActiveClients.Size = New System.Drawing.Size(161, 20)
        Me.ChkInActiveClients.TabIndex = 1
        Me.ChkInActiveClients.Text = "Inactive Employees Only"
        Me.ChkInActiveClients.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkInActiveClients.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(131, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 18)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Other Filters:"
        '
        'ChkActiveClients
        '
        Me.ChkActiveClients.BackColor = System.Drawing.Color.Transparent
        Me.ChkActiveClients.Location = New System.Drawing.Point(183, 207)
        Me.ChkActiveClients.Name = "ChkActiveClients"
        Me.ChkActiveClients.Size = New System.Drawing.Size(161, 20)
        Me.ChkActiveClients.TabIndex = 0
        Me.ChkActiveClients.Text = "Active Employees Only"
        Me.ChkActiveClients.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkActiveClients.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(208, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(350, 2)
        Me.Label6.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(187, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(500, 2)
        Me.Label11.TabIndex = 501
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbDate1)
        Me.Panel1.Controls.Add(Me.cmbDate1b)
        Me.Panel1.Controls.Add(Me.cmbDate1a)
        Me.Panel1.Controls.Add(Me.Opt1AllDate)
        Me.Panel1.Controls.Add(Me.Opt1FromDate)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(133, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(560, 26)
        Me.Panel1.TabIndex = 0
        '
        'cmbDate1
        '
        Me.cmbDate1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbDate1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDate1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate1.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cmbDate1.Location = New System.Drawing.Point(30, 2)
        Me.cmbDate1.Name = "cmbDate1"
        Me.cmbDate1.Size = New System.Drawing.Size(146, 22)
        Me.cmbDate1.TabIndex = 1
        '
        'cmbDate1b
        '
        Me.cmbDate1b.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.cmbDate1b.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate1b.Location = New System.Drawing.Point(425, 2)
        Me.cmbDate1b.Name = "cmbDate1b"
        Me.cmbDate1b.Size = New System.Drawing.Size(130, 21)
        Me.cmbDate1b.TabIndex = 4
        Me.cmbDate1b.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'cmbDate1a
        '
        Me.cmbDate1a.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.cmbDate1a.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate1a.Location = New System.Drawing.Point(252, 2)
        Me.cmbDate1a.Name = "cmbDate1a"
        Me.cmbDate1a.Size = New System.Drawing.Size(130, 21)
        Me.cmbDate1a.TabIndex = 3
        Me.cmbDate1a.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'Opt1AllDate
        '
        Me.Opt1AllDate.Checked = True
        Me.Opt1AllDate.Location = New System.Drawing.Point(10, 6)
        Me.Opt1AllDate.Name = "Opt1AllDate"
        Me.Opt1AllDate.Size = New System.Drawing.Size(14, 18)
        Me.Opt1AllDate.TabIndex = 0
        Me.Opt1AllDate.TabStop = True
        '
        'Opt1FromDate
        '
        Me.Opt1FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt1FromDate.Location = New System.Drawing.Point(199, 6)
        Me.Opt1FromDate.Name = "Opt1FromDate"
        Me.Opt1FromDate.Size = New System.Drawing.Size(53, 14)
        Me.Opt1FromDate.TabIndex = 2
        Me.Opt1FromDate.Text = "From:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(399, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "To:"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(135, 189)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 18)
        Me.Label12.TabIndex = 502
        Me.Label12.Text = "Options:"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.LinkLabel1)
        Me.UltraTabPageControl2.Controls.Add(Me.Label14)
        Me.UltraTabPageControl2.Controls.Add(Me.ChkInActiveProjectsTab2)
        Me.UltraTabPageControl2.Controls.Add(Me.Label15)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel6)
        Me.UltraTabPageControl2.Controls.Add(Me.ChkActiveProjectsTab2)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel7)
        Me.UltraTabPageControl2.Controls.Add(Me.chkUnApprovedTab2)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel8)
        Me.UltraTabPageControl2.Controls.Add(Me.chkApprovedTab2)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel9)
        Me.UltraTabPageControl2.Controls.Add(Me.ChkInActiveClientsTab2)
        Me.UltraTabPageControl2.Controls.Add(Me.Label20)
        Me.UltraTabPageControl2.Controls.Add(Me.ChkActiveClientsTab2)
        Me.UltraTabPageControl2.Controls.Add(Me.Label21)
        Me.UltraTabPageControl2.Controls.Add(Me.Label22)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel10)
        Me.UltraTabPageControl2.Controls.Add(Me.Label24)
        Me.UltraTabPageControl2.Controls.Add(Me.Label13)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(703, 253)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LinkLabel1.Location = New System.Drawing.Point(601, 5)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(82, 16)
        Me.LinkLabel1.TabIndex = 521
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "How do I?"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel1.Visible = False
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(204, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(350, 2)
        Me.Label14.TabIndex = 516
        '
        'ChkInActiveProjectsTab2
        '
        Me.ChkInActiveProjectsTab2.BackColor = System.Drawing.Color.Transparent
        Me.ChkInActiveProjectsTab2.Enabled = False
        Me.ChkInActiveProjectsTab2.Location = New System.Drawing.Point(349, 227)
        Me.ChkInActiveProjectsTab2.Name = "ChkInActiveProjectsTab2"
        Me.ChkInActiveProjectsTab2.Size = New System.Drawing.Size(161, 20)
        Me.ChkInActiveProjectsTab2.TabIndex = 510
        Me.ChkInActiveProjectsTab2.Text = "Inactive Benefits Only"
        Me.ChkInActiveProjectsTab2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkInActiveProjectsTab2.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label15.Location = New System.Drawing.Point(127, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 18)
        Me.Label15.TabIndex = 518
        Me.Label15.Text = "Date Filters:"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.cmb3bTab2)
        Me.Panel6.Controls.Add(Me.cmb3aTab2)
        Me.Panel6.Controls.Add(Me.opt3AllTab2)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.Opt3FromTab2)
        Me.Panel6.Location = New System.Drawing.Point(131, 160)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(560, 26)
        Me.Panel6.TabIndex = 512
        '
        'cmb3bTab2
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.White
        Me.cmb3bTab2.Appearance = Appearance36
        Me.cmb3bTab2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb3bTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb3bTab2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb3bTab2.Enabled = False
        Me.cmb3bTab2.Location = New System.Drawing.Point(425, 2)
        Me.cmb3bTab2.Name = "cmb3bTab2"
        Me.cmb3bTab2.Size = New System.Drawing.Size(130, 22)
        Me.cmb3bTab2.TabIndex = 3
        '
        'cmb3aTab2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Me.cmb3aTab2.Appearance = Appearance1
        Me.cmb3aTab2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb3aTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb3aTab2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb3aTab2.Enabled = False
        Me.cmb3aTab2.Location = New System.Drawing.Point(206, 2)
        Me.cmb3aTab2.Name = "cmb3aTab2"
        Me.cmb3aTab2.Size = New System.Drawing.Size(176, 22)
        Me.cmb3aTab2.TabIndex = 2
        '
        'opt3AllTab2
        '
        Me.opt3AllTab2.Checked = True
        Me.opt3AllTab2.Enabled = False
        Me.opt3AllTab2.Location = New System.Drawing.Point(8, 6)
        Me.opt3AllTab2.Name = "opt3AllTab2"
        Me.opt3AllTab2.Size = New System.Drawing.Size(136, 14)
        Me.opt3AllTab2.TabIndex = 0
        Me.opt3AllTab2.TabStop = True
        Me.opt3AllTab2.Text = "All"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(399, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 16)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "To:"
        '
        'Opt3FromTab2
        '
        Me.Opt3FromTab2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt3FromTab2.Enabled = False
        Me.Opt3FromTab2.Location = New System.Drawing.Point(153, 6)
        Me.Opt3FromTab2.Name = "Opt3FromTab2"
        Me.Opt3FromTab2.Size = New System.Drawing.Size(53, 14)
        Me.Opt3FromTab2.TabIndex = 1
        Me.Opt3FromTab2.Text = "From:"
        '
        'ChkActiveProjectsTab2
        '
        Me.ChkActiveProjectsTab2.BackColor = System.Drawing.Color.Transparent
        Me.ChkActiveProjectsTab2.Enabled = False
        Me.ChkActiveProjectsTab2.Location = New System.Drawing.Point(349, 205)
        Me.ChkActiveProjectsTab2.Name = "ChkActiveProjectsTab2"
        Me.ChkActiveProjectsTab2.Size = New System.Drawing.Size(161, 20)
        Me.ChkActiveProjectsTab2.TabIndex = 509
        Me.ChkActiveProjectsTab2.Text = "Active Benefits Only"
        Me.ChkActiveProjectsTab2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkActiveProjectsTab2.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.cmb2bTab2)
        Me.Panel7.Controls.Add(Me.cmb2aTab2)
        Me.Panel7.Controls.Add(Me.opt2AllTab2)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.Opt2FromTab2)
        Me.Panel7.Location = New System.Drawing.Point(131, 134)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(560, 26)
        Me.Panel7.TabIndex = 511
        '
        'cmb2bTab2
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Me.cmb2bTab2.Appearance = Appearance2
        Me.cmb2bTab2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb2bTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb2bTab2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb2bTab2.Enabled = False
        Me.cmb2bTab2.Location = New System.Drawing.Point(425, 2)
        Me.cmb2bTab2.Name = "cmb2bTab2"
        Me.cmb2bTab2.Size = New System.Drawing.Size(130, 22)
        Me.cmb2bTab2.TabIndex = 3
        '
        'cmb2aTab2
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Me.cmb2aTab2.Appearance = Appearance3
        Me.cmb2aTab2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb2aTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb2aTab2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb2aTab2.Enabled = False
        Me.cmb2aTab2.Location = New System.Drawing.Point(206, 2)
        Me.cmb2aTab2.Name = "cmb2aTab2"
        Me.cmb2aTab2.Size = New System.Drawing.Size(176, 22)
        Me.cmb2aTab2.TabIndex = 2
        '
        'opt2AllTab2
        '
        Me.opt2AllTab2.Checked = True
        Me.opt2AllTab2.Enabled = False
        Me.opt2AllTab2.Location = New System.Drawing.Point(8, 6)
        Me.opt2AllTab2.Name = "opt2AllTab2"
        Me.opt2AllTab2.Size = New System.Drawing.Size(136, 14)
        Me.opt2AllTab2.TabIndex = 0
        Me.opt2AllTab2.TabStop = True
        Me.opt2AllTab2.Text = "All"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Location = New System.Drawing.Point(399, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "To:"
        '
        'Opt2FromTab2
        '
        Me.Opt2FromTab2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt2FromTab2.Enabled = False
        Me.Opt2FromTab2.Location = New System.Drawing.Point(153, 6)
        Me.Opt2FromTab2.Name = "Opt2FromTab2"
        Me.Opt2FromTab2.Size = New System.Drawing.Size(53, 14)
        Me.Opt2FromTab2.TabIndex = 1
        Me.Opt2FromTab2.Text = "From:"
        '
        'chkUnApprovedTab2
        '
        Me.chkUnApprovedTab2.BackColor = System.Drawing.Color.Transparent
        Me.chkUnApprovedTab2.Enabled = False
        Me.chkUnApprovedTab2.Location = New System.Drawing.Point(537, 227)
        Me.chkUnApprovedTab2.Name = "chkUnApprovedTab2"
        Me.chkUnApprovedTab2.Size = New System.Drawing.Size(146, 20)
        Me.chkUnApprovedTab2.TabIndex = 517
        Me.chkUnApprovedTab2.Text = "Inactive Incidents Only"
        Me.chkUnApprovedTab2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkUnApprovedTab2.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.cmb1bTab2)
        Me.Panel8.Controls.Add(Me.cmb1aTab2)
        Me.Panel8.Controls.Add(Me.opt1AllTab2)
        Me.Panel8.Controls.Add(Me.Label18)
        Me.Panel8.Controls.Add(Me.Opt1FromTab2)
        Me.Panel8.Location = New System.Drawing.Point(131, 108)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(560, 27)
        Me.Panel8.TabIndex = 508
        '
        'cmb1bTab2
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.White
        Me.cmb1bTab2.Appearance = Appearance34
        Me.cmb1bTab2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb1bTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb1bTab2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb1bTab2.Location = New System.Drawing.Point(425, 3)
        Me.cmb1bTab2.Name = "cmb1bTab2"
        Me.cmb1bTab2.Size = New System.Drawing.Size(130, 22)
        Me.cmb1bTab2.TabIndex = 3
        '
        'cmb1aTab2
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.White
        Me.cmb1aTab2.Appearance = Appearance35
        Me.cmb1aTab2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb1aTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb1aTab2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmb1aTab2.Location = New System.Drawing.Point(206, 3)
        Me.cmb1aTab2.Name = "cmb1aTab2"
        Me.cmb1aTab2.Size = New System.Drawing.Size(176, 22)
        Me.cmb1aTab2.TabIndex = 2
        '
        'opt1AllTab2
        '
        Me.opt1AllTab2.Checked = True
        Me.opt1AllTab2.Location = New System.Drawing.Point(8, 6)
        Me.opt1AllTab2.Name = "opt1AllTab2"
        Me.opt1AllTab2.Size = New System.Drawing.Size(136, 18)
        Me.opt1AllTab2.TabIndex = 0
        Me.opt1AllTab2.TabStop = True
        Me.opt1AllTab2.Text = "All"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Location = New System.Drawing.Point(399, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 16)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "To:"
        '
        'Opt1FromTab2
        '
        Me.Opt1FromTab2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt1FromTab2.Location = New System.Drawing.Point(153, 6)
        Me.Opt1FromTab2.Name = "Opt1FromTab2"
        Me.Opt1FromTab2.Size = New System.Drawing.Size(53, 14)
        Me.Opt1FromTab2.TabIndex = 1
        Me.Opt1FromTab2.Text = "From:"
        '
        'chkApprovedTab2
        '
        Me.chkApprovedTab2.BackColor = System.Drawing.Color.Transparent
        Me.chkApprovedTab2.Enabled = False
        Me.chkApprovedTab2.Location = New System.Drawing.Point(537, 205)
        Me.chkApprovedTab2.Name = "chkApprovedTab2"
        Me.chkApprovedTab2.Size = New System.Drawing.Size(136, 20)
        Me.chkApprovedTab2.TabIndex = 515
        Me.chkApprovedTab2.Text = "Active Incidents Only"
        Me.chkApprovedTab2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkApprovedTab2.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.cmbDate2aTab2)
        Me.Panel9.Controls.Add(Me.Opt2FromDateTab2)
        Me.Panel9.Location = New System.Drawing.Point(131, 52)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(560, 27)
        Me.Panel9.TabIndex = 506
        '
        'cmbDate2aTab2
        '
        Me.cmbDate2aTab2.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.cmbDate2aTab2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate2aTab2.Enabled = False
        Me.cmbDate2aTab2.Location = New System.Drawing.Point(206, 1)
        Me.cmbDate2aTab2.Name = "cmbDate2aTab2"
        Me.cmbDate2aTab2.Size = New System.Drawing.Size(151, 21)
        Me.cmbDate2aTab2.TabIndex = 3
        Me.cmbDate2aTab2.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'Opt2FromDateTab2
        '
        Me.Opt2FromDateTab2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt2FromDateTab2.Enabled = False
        Me.Opt2FromDateTab2.Location = New System.Drawing.Point(139, 7)
        Me.Opt2FromDateTab2.Name = "Opt2FromDateTab2"
        Me.Opt2FromDateTab2.Size = New System.Drawing.Size(73, 14)
        Me.Opt2FromDateTab2.TabIndex = 2
        Me.Opt2FromDateTab2.Text = "As Of:"
        '
        'ChkInActiveClientsTab2
        '
        Me.ChkInActiveClientsTab2.BackColor = System.Drawing.Color.Transparent
        Me.ChkInActiveClientsTab2.Enabled = False
        Me.ChkInActiveClientsTab2.Location = New System.Drawing.Point(181, 227)
        Me.ChkInActiveClientsTab2.Name = "ChkInActiveClientsTab2"
        Me.ChkInActiveClientsTab2.Size = New System.Drawing.Size(161, 20)
        Me.ChkInActiveClientsTab2.TabIndex = 507
        Me.ChkInActiveClientsTab2.Text = "Inactive Employees Only"
        Me.ChkInActiveClientsTab2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkInActiveClientsTab2.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label20.Location = New System.Drawing.Point(129, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 18)
        Me.Label20.TabIndex = 514
        Me.Label20.Text = "Other Filters:"
        '
        'ChkActiveClientsTab2
        '
        Me.ChkActiveClientsTab2.BackColor = System.Drawing.Color.Transparent
        Me.ChkActiveClientsTab2.Enabled = False
        Me.ChkActiveClientsTab2.Location = New System.Drawing.Point(181, 205)
        Me.ChkActiveClientsTab2.Name = "ChkActiveClientsTab2"
        Me.ChkActiveClientsTab2.Size = New System.Drawing.Size(161, 20)
        Me.ChkActiveClientsTab2.TabIndex = 504
        Me.ChkActiveClientsTab2.Text = "Active Employees Only"
        Me.ChkActiveClientsTab2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkActiveClientsTab2.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Location = New System.Drawing.Point(206, 96)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(350, 2)
        Me.Label21.TabIndex = 513
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Location = New System.Drawing.Point(185, 196)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(500, 2)
        Me.Label22.TabIndex = 519
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.cmbDate1aTab2)
        Me.Panel10.Controls.Add(Me.Opt1FromDateTab2)
        Me.Panel10.Location = New System.Drawing.Point(131, 27)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(560, 26)
        Me.Panel10.TabIndex = 505
        '
        'cmbDate1aTab2
        '
        Me.cmbDate1aTab2.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.cmbDate1aTab2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate1aTab2.Location = New System.Drawing.Point(206, 2)
        Me.cmbDate1aTab2.Name = "cmbDate1aTab2"
        Me.cmbDate1aTab2.Size = New System.Drawing.Size(151, 21)
        Me.cmbDate1aTab2.TabIndex = 3
        Me.cmbDate1aTab2.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'Opt1FromDateTab2
        '
        Me.Opt1FromDateTab2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opt1FromDateTab2.Location = New System.Drawing.Point(139, 6)
        Me.Opt1FromDateTab2.Name = "Opt1FromDateTab2"
        Me.Opt1FromDateTab2.Size = New System.Drawing.Size(73, 14)
        Me.Opt1FromDateTab2.TabIndex = 2
        Me.Opt1FromDateTab2.Text = "As Of:"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label24.Location = New System.Drawing.Point(133, 187)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 18)
        Me.Label24.TabIndex = 520
        Me.Label24.Text = "Options:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Navy
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label13.Location = New System.Drawing.Point(3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 253)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Report Filters"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.BelowImage
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance37.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        ButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance37
        ButtonTool9.SharedProps.Caption = "&Help"
        ButtonTool9.SharedProps.Category = "Buttons"
        ButtonTool9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool9.SharedProps.ToolTipText = "Help"
        Appearance38.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance38
        ButtonTool5.SharedProps.Caption = "&Print"
        ButtonTool5.SharedProps.Category = "Buttons"
        ButtonTool5.SharedProps.ToolTipText = "Print Report"
        Appearance39.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance39
        ButtonTool6.SharedProps.Caption = "Pre&view"
        ButtonTool6.SharedProps.Category = "Buttons"
        ButtonTool6.SharedProps.ToolTipText = "Preview Report"
        Appearance40.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance40
        ButtonTool7.SharedProps.Caption = "Cance&l"
        ButtonTool7.SharedProps.ToolTipText = "Cancel"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool5, ButtonTool6, ButtonTool7})
        '
        'frmRptFilter_Fill_Panel
        '
        Me.frmRptFilter_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmRptFilter_Fill_Panel.Controls.Add(Me.TabGeneral)
        Me.frmRptFilter_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmRptFilter_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmRptFilter_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.frmRptFilter_Fill_Panel.Name = "frmRptFilter_Fill_Panel"
        Me.frmRptFilter_Fill_Panel.Size = New System.Drawing.Size(700, 254)
        Me.frmRptFilter_Fill_Panel.TabIndex = 0
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabGeneral.Controls.Add(Me.UltraTabPageControl1)
        Me.TabGeneral.Controls.Add(Me.UltraTabPageControl2)
        Me.TabGeneral.Location = New System.Drawing.Point(-2, 1)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabGeneral.Size = New System.Drawing.Size(703, 253)
        Me.TabGeneral.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.WindowsVista
        Me.TabGeneral.TabIndex = 504
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "tab1"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "tab2"
        Me.TabGeneral.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.TabGeneral.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(703, 253)
        '
        '_frmRptFilter_Toolbars_Dock_Area_Left
        '
        Me._frmRptFilter_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRptFilter_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmRptFilter_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmRptFilter_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRptFilter_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmRptFilter_Toolbars_Dock_Area_Left.Name = "_frmRptFilter_Toolbars_Dock_Area_Left"
        Me._frmRptFilter_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 254)
        Me._frmRptFilter_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmRptFilter_Toolbars_Dock_Area_Right
        '
        Me._frmRptFilter_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRptFilter_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmRptFilter_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmRptFilter_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRptFilter_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(700, 50)
        Me._frmRptFilter_Toolbars_Dock_Area_Right.Name = "_frmRptFilter_Toolbars_Dock_Area_Right"
        Me._frmRptFilter_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 254)
        Me._frmRptFilter_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmRptFilter_Toolbars_Dock_Area_Top
        '
        Me._frmRptFilter_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRptFilter_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmRptFilter_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmRptFilter_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRptFilter_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmRptFilter_Toolbars_Dock_Area_Top.Name = "_frmRptFilter_Toolbars_Dock_Area_Top"
        Me._frmRptFilter_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(700, 50)
        Me._frmRptFilter_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmRptFilter_Toolbars_Dock_Area_Bottom
        '
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 304)
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom.Name = "_frmRptFilter_Toolbars_Dock_Area_Bottom"
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(700, 0)
        Me._frmRptFilter_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'cmnuHowDoI
        '
        Me.cmnuHowDoI.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHowDoI1, Me.mnuHowDoI2})
        '
        'mnuHowDoI1
        '
        Me.mnuHowDoI1.Index = 0
        Me.mnuHowDoI1.Text = "Use Calendars"
        '
        'mnuHowDoI2
        '
        Me.mnuHowDoI2.Index = 1
        Me.mnuHowDoI2.Text = "Apply Report Filters"
        '
        'frmRptFilter
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(700, 304)
        Me.Controls.Add(Me.frmRptFilter_Fill_Panel)
        Me.Controls.Add(Me._frmRptFilter_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmRptFilter_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmRptFilter_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmRptFilter_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(706, 336)
        Me.Name = "frmRptFilter"
        Me.ShowInTaskbar = False
        Me.Text = "Reports Filter Panel"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.cmb3b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb3a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.cmb2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb2a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.cmb1b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb1a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.cmbDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDate2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDate2a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmbDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDate1b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDate1a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.cmb3bTab2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb3aTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.cmb2bTab2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb2aTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.cmb1bTab2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb1aTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.cmbDate2aTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.cmbDate1aTab2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmRptFilter_Fill_Panel.ResumeLayout(False)
        CType(Me.TabGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneral.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
