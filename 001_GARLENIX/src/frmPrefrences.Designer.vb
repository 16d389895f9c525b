<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrefrences
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrefrences))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim TB_UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        ButtonTool1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        ButtonTool2 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRestore")
        ButtonTool3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        ButtonTool4 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        ButtonTool5 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Appearance1 = New Infragistics.Win.Appearance
        ButtonTool6 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Appearance2 = New Infragistics.Win.Appearance
        ButtonTool7 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRestore")
        Appearance3 = New Infragistics.Win.Appearance
        ButtonTool8 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Appearance4 = New Infragistics.Win.Appearance
        Dim TreeNode1 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode22 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode23 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode24 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode25 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode26 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode27 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode30 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode31 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode32 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode33 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode12 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode11 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode15 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode2 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode3 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode4 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode5 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode6 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode7 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode8 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode9 As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode13 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode14 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode16 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode17 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode18 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode19 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode20 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode22 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode23 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode24 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode25 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode26 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode27 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode30 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode31 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode32 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode33 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode11 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode15 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode2 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode3 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode4 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode5 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode6 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode7 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode8 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTreeNode9 = New Infragistics.Win.UltraWinTree.UltraTreeNode
        UltraTab1 = New Infragistics.Win.UltraWinTabControl.UltraTab
        UltraTab2 = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblFontStyle = New System.Windows.Forms.Label
        Me.lblFG = New System.Windows.Forms.Label
        Me.lblBG = New System.Windows.Forms.Label
        Me.lblFontSize = New System.Windows.Forms.Label
        Me.lblFontName = New System.Windows.Forms.Label
        Me.cmdFont = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblgridCombo = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.gridSample = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.cmdBG = New System.Windows.Forms.Button
        Me.cmdFG = New System.Windows.Forms.Button
        Me.lblBGColor = New System.Windows.Forms.Label
        Me.lblFGColor = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lbltheme = New System.Windows.Forms.Label
        Me.cmbTheme = New System.Windows.Forms.ComboBox
        Me.txtForm = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnCILFiles = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmdRptDesigner = New System.Windows.Forms.Button
        Me.txtLocRptDesign = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkTabbedMdi = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ChkNONMDI = New System.Windows.Forms.CheckBox
        Me.ChkHideExpBar = New System.Windows.Forms.CheckBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.ChkNavOnOff = New System.Windows.Forms.CheckBox
        Me.ChkAutoUpd = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.chkSkipExitWarn = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.chkStartReminder = New System.Windows.Forms.CheckBox
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmPrefrences_Fill_Panel = New System.Windows.Forms.Panel
        Me.TreeUP = New Infragistics.Win.UltraWinTree.UltraTree
        Me.TabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.TabControl1Page1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me._frmPrefrences_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmPrefrences_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmPrefrences_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.CDPref = New System.Windows.Forms.ColorDialog
        Me.FDPref = New System.Windows.Forms.FontDialog
        Me.FBD_pref = New System.Windows.Forms.FolderBrowserDialog
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.gridSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmPrefrences_Fill_Panel.SuspendLayout()
        CType(Me.TreeUP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblFontStyle)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFG)
        Me.UltraTabPageControl1.Controls.Add(Me.lblBG)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFontSize)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFontName)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdFont)
        Me.UltraTabPageControl1.Controls.Add(Me.Label20)
        Me.UltraTabPageControl1.Controls.Add(Me.Label21)
        Me.UltraTabPageControl1.Controls.Add(Me.lblgridCombo)
        Me.UltraTabPageControl1.Controls.Add(Me.Label23)
        Me.UltraTabPageControl1.Controls.Add(Me.Label24)
        Me.UltraTabPageControl1.Controls.Add(Me.Label25)
        Me.UltraTabPageControl1.Controls.Add(Me.Label26)
        Me.UltraTabPageControl1.Controls.Add(Me.gridSample)
        Me.UltraTabPageControl1.Controls.Add(Me.Label27)
        Me.UltraTabPageControl1.Controls.Add(Me.Label28)
        Me.UltraTabPageControl1.Controls.Add(Me.Label29)
        Me.UltraTabPageControl1.Controls.Add(Me.Label30)
        Me.UltraTabPageControl1.Controls.Add(Me.Label31)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdBG)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdFG)
        Me.UltraTabPageControl1.Controls.Add(Me.lblBGColor)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFGColor)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(487, 331)
        '
        'lblFontStyle
        '
        Me.lblFontStyle.BackColor = System.Drawing.Color.White
        Me.lblFontStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontStyle.Location = New System.Drawing.Point(283, 120)
        Me.lblFontStyle.Name = "lblFontStyle"
        Me.lblFontStyle.Size = New System.Drawing.Size(68, 20)
        Me.lblFontStyle.TabIndex = 26
        Me.lblFontStyle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFG
        '
        Me.lblFG.BackColor = System.Drawing.Color.White
        Me.lblFG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFG.Location = New System.Drawing.Point(151, 191)
        Me.lblFG.Name = "lblFG"
        Me.lblFG.Size = New System.Drawing.Size(160, 20)
        Me.lblFG.TabIndex = 31
        Me.lblFG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBG
        '
        Me.lblBG.BackColor = System.Drawing.Color.White
        Me.lblBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBG.Location = New System.Drawing.Point(151, 166)
        Me.lblBG.Name = "lblBG"
        Me.lblBG.Size = New System.Drawing.Size(160, 20)
        Me.lblBG.TabIndex = 28
        Me.lblBG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFontSize
        '
        Me.lblFontSize.BackColor = System.Drawing.Color.White
        Me.lblFontSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontSize.Location = New System.Drawing.Point(177, 120)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(50, 20)
        Me.lblFontSize.TabIndex = 22
        Me.lblFontSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFontName
        '
        Me.lblFontName.BackColor = System.Drawing.Color.White
        Me.lblFontName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontName.Location = New System.Drawing.Point(150, 94)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.Size = New System.Drawing.Size(198, 20)
        Me.lblFontName.TabIndex = 13
        Me.lblFontName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFont
        '
        Me.cmdFont.BackColor = System.Drawing.Color.Transparent
        Me.cmdFont.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont.Image = CType(resources.GetObject("cmdFont.Image"), System.Drawing.Image)
        Me.cmdFont.Location = New System.Drawing.Point(354, 94)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.Size = New System.Drawing.Size(28, 20)
        Me.cmdFont.TabIndex = 14
        Me.cmdFont.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Location = New System.Drawing.Point(109, 79)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(316, 2)
        Me.Label20.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label21.Location = New System.Drawing.Point(71, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 16)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Font:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblgridCombo
        '
        Me.lblgridCombo.BackColor = System.Drawing.Color.Transparent
        Me.lblgridCombo.Location = New System.Drawing.Point(39, 14)
        Me.lblgridCombo.Name = "lblgridCombo"
        Me.lblgridCombo.Size = New System.Drawing.Size(344, 58)
        Me.lblgridCombo.TabIndex = 15
        Me.lblgridCombo.Text = "Select the Screen Name in the Grid. Then select the appropriate Color and Font fo" & _
            "r the selected screen. You can have different color settings for odd and even ro" & _
            "ws of each grid."
        Me.lblgridCombo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Location = New System.Drawing.Point(111, 154)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(270, 2)
        Me.Label23.TabIndex = 27
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label24.Location = New System.Drawing.Point(73, 148)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Colors:"
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Location = New System.Drawing.Point(111, 223)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(272, 2)
        Me.Label25.TabIndex = 24
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label26.Location = New System.Drawing.Point(29, 216)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 16)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "Display Sample:"
        '
        'gridSample
        '
        Me.gridSample.Location = New System.Drawing.Point(103, 236)
        Me.gridSample.Name = "gridSample"
        Me.gridSample.Size = New System.Drawing.Size(278, 77)
        Me.gridSample.TabIndex = 34
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(110, 97)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 16)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "Name:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(133, 122)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 16)
        Me.Label28.TabIndex = 23
        Me.Label28.Text = "Size:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(240, 122)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 16)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "Style:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(80, 168)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 16)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "Background:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(80, 193)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 16)
        Me.Label31.TabIndex = 21
        Me.Label31.Text = "Foreground:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdBG
        '
        Me.cmdBG.BackColor = System.Drawing.Color.Transparent
        Me.cmdBG.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBG.Image = CType(resources.GetObject("cmdBG.Image"), System.Drawing.Image)
        Me.cmdBG.Location = New System.Drawing.Point(353, 166)
        Me.cmdBG.Name = "cmdBG"
        Me.cmdBG.Size = New System.Drawing.Size(28, 20)
        Me.cmdBG.TabIndex = 30
        Me.cmdBG.UseVisualStyleBackColor = False
        '
        'cmdFG
        '
        Me.cmdFG.BackColor = System.Drawing.Color.Transparent
        Me.cmdFG.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFG.Image = CType(resources.GetObject("cmdFG.Image"), System.Drawing.Image)
        Me.cmdFG.Location = New System.Drawing.Point(353, 191)
        Me.cmdFG.Name = "cmdFG"
        Me.cmdFG.Size = New System.Drawing.Size(28, 20)
        Me.cmdFG.TabIndex = 33
        Me.cmdFG.UseVisualStyleBackColor = False
        '
        'lblBGColor
        '
        Me.lblBGColor.BackColor = System.Drawing.Color.White
        Me.lblBGColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBGColor.Location = New System.Drawing.Point(317, 166)
        Me.lblBGColor.Name = "lblBGColor"
        Me.lblBGColor.Size = New System.Drawing.Size(30, 20)
        Me.lblBGColor.TabIndex = 29
        Me.lblBGColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFGColor
        '
        Me.lblFGColor.BackColor = System.Drawing.Color.White
        Me.lblFGColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFGColor.Location = New System.Drawing.Point(317, 191)
        Me.lblFGColor.Name = "lblFGColor"
        Me.lblFGColor.Size = New System.Drawing.Size(30, 20)
        Me.lblFGColor.TabIndex = 32
        Me.lblFGColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.lbltheme)
        Me.UltraTabPageControl4.Controls.Add(Me.cmbTheme)
        Me.UltraTabPageControl4.Controls.Add(Me.txtForm)
        Me.UltraTabPageControl4.Controls.Add(Me.Label3)
        Me.UltraTabPageControl4.Controls.Add(Me.btnCILFiles)
        Me.UltraTabPageControl4.Controls.Add(Me.Label8)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdRptDesigner)
        Me.UltraTabPageControl4.Controls.Add(Me.txtLocRptDesign)
        Me.UltraTabPageControl4.Controls.Add(Me.Label7)
        Me.UltraTabPageControl4.Controls.Add(Me.Label10)
        Me.UltraTabPageControl4.Controls.Add(Me.chkTabbedMdi)
        Me.UltraTabPageControl4.Controls.Add(Me.Label32)
        Me.UltraTabPageControl4.Controls.Add(Me.ChkNONMDI)
        Me.UltraTabPageControl4.Controls.Add(Me.ChkHideExpBar)
        Me.UltraTabPageControl4.Controls.Add(Me.Label33)
        Me.UltraTabPageControl4.Controls.Add(Me.ChkNavOnOff)
        Me.UltraTabPageControl4.Controls.Add(Me.ChkAutoUpd)
        Me.UltraTabPageControl4.Controls.Add(Me.Label34)
        Me.UltraTabPageControl4.Controls.Add(Me.Label35)
        Me.UltraTabPageControl4.Controls.Add(Me.chkSkipExitWarn)
        Me.UltraTabPageControl4.Controls.Add(Me.Label36)
        Me.UltraTabPageControl4.Controls.Add(Me.Label37)
        Me.UltraTabPageControl4.Controls.Add(Me.chkStartReminder)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(487, 331)
        '
        'lbltheme
        '
        Me.lbltheme.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbltheme.AutoSize = True
        Me.lbltheme.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbltheme.Location = New System.Drawing.Point(387, 16)
        Me.lbltheme.Name = "lbltheme"
        Me.lbltheme.Size = New System.Drawing.Size(76, 13)
        Me.lbltheme.TabIndex = 90
        Me.lbltheme.Text = "Select Theme:"
        '
        'cmbTheme
        '
        Me.cmbTheme.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTheme.CausesValidation = False
        Me.cmbTheme.Items.AddRange(New Object() {"Blue", "Black", "Silver"})
        Me.cmbTheme.Location = New System.Drawing.Point(390, 35)
        Me.cmbTheme.Name = "cmbTheme"
        Me.cmbTheme.Size = New System.Drawing.Size(98, 21)
        Me.cmbTheme.TabIndex = 89
        Me.cmbTheme.Text = "Blue"
        '
        'txtForm
        '
        Me.txtForm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm.Location = New System.Drawing.Point(44, 273)
        Me.txtForm.Name = "txtForm"
        Me.txtForm.Size = New System.Drawing.Size(308, 20)
        Me.txtForm.TabIndex = 85
        Me.txtForm.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(44, 257)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(344, 16)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "Location of Forms:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'btnCILFiles
        '
        Me.btnCILFiles.BackColor = System.Drawing.Color.Transparent
        Me.btnCILFiles.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCILFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCILFiles.Image = CType(resources.GetObject("btnCILFiles.Image"), System.Drawing.Image)
        Me.btnCILFiles.Location = New System.Drawing.Point(357, 273)
        Me.btnCILFiles.Name = "btnCILFiles"
        Me.btnCILFiles.Size = New System.Drawing.Size(28, 20)
        Me.btnCILFiles.TabIndex = 86
        Me.btnCILFiles.UseVisualStyleBackColor = False
        Me.btnCILFiles.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(45, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(344, 16)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "Location of Report Designer:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Visible = False
        '
        'cmdRptDesigner
        '
        Me.cmdRptDesigner.BackColor = System.Drawing.Color.Transparent
        Me.cmdRptDesigner.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdRptDesigner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRptDesigner.Image = CType(resources.GetObject("cmdRptDesigner.Image"), System.Drawing.Image)
        Me.cmdRptDesigner.Location = New System.Drawing.Point(358, 228)
        Me.cmdRptDesigner.Name = "cmdRptDesigner"
        Me.cmdRptDesigner.Size = New System.Drawing.Size(28, 20)
        Me.cmdRptDesigner.TabIndex = 81
        Me.cmdRptDesigner.UseVisualStyleBackColor = False
        Me.cmdRptDesigner.Visible = False
        '
        'txtLocRptDesign
        '
        Me.txtLocRptDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocRptDesign.Location = New System.Drawing.Point(45, 228)
        Me.txtLocRptDesign.Name = "txtLocRptDesign"
        Me.txtLocRptDesign.Size = New System.Drawing.Size(308, 20)
        Me.txtLocRptDesign.TabIndex = 80
        Me.txtLocRptDesign.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label7.Location = New System.Drawing.Point(5, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "Reports:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(70, 201)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(410, 2)
        Me.Label10.TabIndex = 79
        Me.Label10.Visible = False
        '
        'chkTabbedMdi
        '
        Me.chkTabbedMdi.BackColor = System.Drawing.Color.Transparent
        Me.chkTabbedMdi.Location = New System.Drawing.Point(37, 173)
        Me.chkTabbedMdi.Name = "chkTabbedMdi"
        Me.chkTabbedMdi.Size = New System.Drawing.Size(264, 18)
        Me.chkTabbedMdi.TabIndex = 53
        Me.chkTabbedMdi.Text = "Make all the screens Tabbed MDI"
        Me.chkTabbedMdi.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.Location = New System.Drawing.Point(9, 91)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 16)
        Me.Label32.TabIndex = 52
        Me.Label32.Text = "Options:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkNONMDI
        '
        Me.ChkNONMDI.BackColor = System.Drawing.Color.Transparent
        Me.ChkNONMDI.Location = New System.Drawing.Point(37, 153)
        Me.ChkNONMDI.Name = "ChkNONMDI"
        Me.ChkNONMDI.Size = New System.Drawing.Size(217, 18)
        Me.ChkNONMDI.TabIndex = 48
        Me.ChkNONMDI.Text = "Make all the screens Non-MDI"
        Me.ChkNONMDI.UseVisualStyleBackColor = False
        '
        'ChkHideExpBar
        '
        Me.ChkHideExpBar.BackColor = System.Drawing.Color.Transparent
        Me.ChkHideExpBar.Location = New System.Drawing.Point(37, 134)
        Me.ChkHideExpBar.Name = "ChkHideExpBar"
        Me.ChkHideExpBar.Size = New System.Drawing.Size(136, 18)
        Me.ChkHideExpBar.TabIndex = 40
        Me.ChkHideExpBar.Text = "Hide side explorer bar"
        Me.ChkHideExpBar.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Location = New System.Drawing.Point(77, 101)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(400, 2)
        Me.Label33.TabIndex = 51
        '
        'ChkNavOnOff
        '
        Me.ChkNavOnOff.BackColor = System.Drawing.Color.Transparent
        Me.ChkNavOnOff.Location = New System.Drawing.Point(253, 40)
        Me.ChkNavOnOff.Name = "ChkNavOnOff"
        Me.ChkNavOnOff.Size = New System.Drawing.Size(88, 16)
        Me.ChkNavOnOff.TabIndex = 36
        Me.ChkNavOnOff.Text = "Navigator"
        Me.ChkNavOnOff.UseVisualStyleBackColor = False
        '
        'ChkAutoUpd
        '
        Me.ChkAutoUpd.BackColor = System.Drawing.Color.Transparent
        Me.ChkAutoUpd.Location = New System.Drawing.Point(253, 64)
        Me.ChkAutoUpd.Name = "ChkAutoUpd"
        Me.ChkAutoUpd.Size = New System.Drawing.Size(88, 18)
        Me.ChkAutoUpd.TabIndex = 37
        Me.ChkAutoUpd.Text = "AutoUpdate"
        Me.ChkAutoUpd.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label34.Location = New System.Drawing.Point(277, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 2)
        Me.Label34.TabIndex = 50
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label35.Location = New System.Drawing.Point(229, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(72, 16)
        Me.Label35.TabIndex = 49
        Me.Label35.Text = "Turn Off:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSkipExitWarn
        '
        Me.chkSkipExitWarn.BackColor = System.Drawing.Color.Transparent
        Me.chkSkipExitWarn.Location = New System.Drawing.Point(37, 40)
        Me.chkSkipExitWarn.Name = "chkSkipExitWarn"
        Me.chkSkipExitWarn.Size = New System.Drawing.Size(144, 18)
        Me.chkSkipExitWarn.TabIndex = 34
        Me.chkSkipExitWarn.Text = "Skip warning upon Exit"
        Me.chkSkipExitWarn.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Location = New System.Drawing.Point(80, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(80, 2)
        Me.Label36.TabIndex = 44
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label37.Location = New System.Drawing.Point(9, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 16)
        Me.Label37.TabIndex = 41
        Me.Label37.Text = "Startup/Exit:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkStartReminder
        '
        Me.chkStartReminder.BackColor = System.Drawing.Color.Transparent
        Me.chkStartReminder.Location = New System.Drawing.Point(37, 64)
        Me.chkStartReminder.Name = "chkStartReminder"
        Me.chkStartReminder.Size = New System.Drawing.Size(160, 18)
        Me.chkStartReminder.TabIndex = 35
        Me.chkStartReminder.Text = "Show Help On StartUp"
        Me.chkStartReminder.UseVisualStyleBackColor = False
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
        TB_UltraToolbar1.DockedColumn = 0
        TB_UltraToolbar1.DockedRow = 0
        TB_UltraToolbar1.FloatingSize = New System.Drawing.Size(948, 32)
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        TB_UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        TB_UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        TB_UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        TB_UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        TB_UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        TB_UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        TB_UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        TB_UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {TB_UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool5.SharedProps.Caption = "&Help"
        ButtonTool5.SharedProps.Category = "Buttons"
        ButtonTool5.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedProps.Caption = "&Save"
        ButtonTool6.SharedProps.Category = "Buttons"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedProps.Caption = "&Restore"
        ButtonTool7.SharedProps.Category = "Buttons"
        ButtonTool7.SharedProps.ToolTipText = "Reset Settings to Default"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedProps.Caption = "&Close"
        ButtonTool8.SharedProps.Category = "Buttons"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8})
        '
        'frmPrefrences_Fill_Panel
        '
        Me.frmPrefrences_Fill_Panel.Controls.Add(Me.TreeUP)
        Me.frmPrefrences_Fill_Panel.Controls.Add(Me.TabControl1)
        Me.frmPrefrences_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmPrefrences_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmPrefrences_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.frmPrefrences_Fill_Panel.Name = "frmPrefrences_Fill_Panel"
        Me.frmPrefrences_Fill_Panel.Size = New System.Drawing.Size(703, 360)
        Me.frmPrefrences_Fill_Panel.TabIndex = 0
        '
        'TreeUP
        '
        Me.TreeUP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TreeUP.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.TreeUP.Location = New System.Drawing.Point(3, 28)
        Me.TreeUP.Name = "TreeUP"
        Me.TreeUP.NodeConnectorColor = System.Drawing.SystemColors.ControlDark
        TreeNode1.Key = "rnGrid"
        UltraTreeNode12.Key = "kAssign Benifit"
        UltraTreeNode12.Text = "Assign Benifit"
        UltraTreeNode13.Key = "kBenifitsList"
        UltraTreeNode13.Text = "BenifitsList"
        UltraTreeNode14.Key = "kEmp"
        UltraTreeNode14.Text = "Employee"
        UltraTreeNode16.Key = "kEmployeeContacts"
        UltraTreeNode16.Text = "Employee Contacts"
        UltraTreeNode17.Key = "kEmployeeIncident"
        UltraTreeNode17.Text = "Employee Incident"
        UltraTreeNode18.Key = "kEmployeeJournal"
        UltraTreeNode18.Text = "Employee Journal"
        UltraTreeNode19.Key = "kEmployeeReview"
        UltraTreeNode19.Text = "Employee Review"
        UltraTreeNode20.Key = "kEmployeePayroll"
        UltraTreeNode20.Text = "Employee Payroll"
        UltraTreeNode22.Key = "kEmployeeSalaryHistory"
        UltraTreeNode22.Text = "Employee Salary History"
        UltraTreeNode23.Key = "kEmployeeTermination"
        UltraTreeNode23.Text = "Employee Termination"
        UltraTreeNode24.Key = "kJounralEntryTypes"
        UltraTreeNode24.Text = "Jounral Entry Types"
        UltraTreeNode25.Key = "kJounralStatus"
        UltraTreeNode25.Text = "Jounral Status"
        UltraTreeNode26.Key = "kReview"
        UltraTreeNode26.Text = "Review"
        UltraTreeNode27.Text = "Node0"
        TreeNode1.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode12, UltraTreeNode13, UltraTreeNode14, UltraTreeNode16, UltraTreeNode17, UltraTreeNode18, UltraTreeNode19, UltraTreeNode20, UltraTreeNode22, UltraTreeNode23, UltraTreeNode24, UltraTreeNode25, UltraTreeNode26, UltraTreeNode27})
        TreeNode1.Text = "Grid Appearance"
        UltraTreeNode30.Key = "rnDD"
        UltraTreeNode31.Key = "kDDAssignBenifits"
        UltraTreeNode31.Text = "Assign Benifits"
        UltraTreeNode32.Key = "kDDBenifit List"
        UltraTreeNode32.Text = "Benifit List"
        UltraTreeNode33.Key = "kDDChangePassword"
        UltraTreeNode33.Text = "Change Password"
        UltraTreeNode11.Key = "kDDEmployee"
        UltraTreeNode11.Text = "Employee"
        UltraTreeNode15.Key = "kDDEmployeeContacts"
        UltraTreeNode15.Text = "Employee Contacts"
        UltraTreeNode2.Key = "kDDEmployeeIncidents"
        UltraTreeNode2.Text = "Employee Incidents"
        UltraTreeNode3.Key = "kDDEmployeeJournal"
        UltraTreeNode3.Text = "Employee Journal"
        UltraTreeNode4.Key = "kDDEmployeeReview"
        UltraTreeNode4.Text = "Employee Review"
        UltraTreeNode5.Key = "kDDEmployeePayroll"
        UltraTreeNode5.Text = "Employee Payroll"
        UltraTreeNode6.Key = "kDDEmployeeTermination"
        UltraTreeNode6.Text = "Employee Termination"
        UltraTreeNode7.Key = "kDDReportsFilter"
        UltraTreeNode7.Text = "Reports Filter"
        UltraTreeNode8.Text = "Node2"
        UltraTreeNode30.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode31, UltraTreeNode32, UltraTreeNode33, UltraTreeNode11, UltraTreeNode15, UltraTreeNode2, UltraTreeNode3, UltraTreeNode4, UltraTreeNode5, UltraTreeNode6, UltraTreeNode7, UltraTreeNode8})
        UltraTreeNode30.Text = "Dropdown Appearance"
        UltraTreeNode9.Key = "rnOptions"
        UltraTreeNode9.Text = "Options"
        Me.TreeUP.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {TreeNode1, UltraTreeNode30, UltraTreeNode9})
        Me.TreeUP.Size = New System.Drawing.Size(208, 329)
        Me.TreeUP.TabIndex = 32
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabControl1Page1)
        Me.TabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl1.Location = New System.Drawing.Point(213, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SharedControlsPage = Me.TabControl1Page1
        Me.TabControl1.Size = New System.Drawing.Size(489, 354)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowFixed
        UltraTab1.Key = "Display1"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Grid Appearence"
        UltraTab2.Key = "Other2"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "Options"
        Me.TabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.TabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'TabControl1Page1
        '
        Me.TabControl1Page1.Location = New System.Drawing.Point(-10000, -10000)
        Me.TabControl1Page1.Name = "TabControl1Page1"
        Me.TabControl1Page1.Size = New System.Drawing.Size(487, 331)
        '
        '_frmPrefrences_Toolbars_Dock_Area_Left
        '
        Me._frmPrefrences_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrefrences_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmPrefrences_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmPrefrences_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrefrences_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmPrefrences_Toolbars_Dock_Area_Left.Name = "_frmPrefrences_Toolbars_Dock_Area_Left"
        Me._frmPrefrences_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 360)
        Me._frmPrefrences_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmPrefrences_Toolbars_Dock_Area_Right
        '
        Me._frmPrefrences_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrefrences_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmPrefrences_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmPrefrences_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrefrences_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(703, 50)
        Me._frmPrefrences_Toolbars_Dock_Area_Right.Name = "_frmPrefrences_Toolbars_Dock_Area_Right"
        Me._frmPrefrences_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 360)
        Me._frmPrefrences_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmPrefrences_Toolbars_Dock_Area_Top
        '
        Me._frmPrefrences_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrefrences_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmPrefrences_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmPrefrences_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrefrences_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmPrefrences_Toolbars_Dock_Area_Top.Name = "_frmPrefrences_Toolbars_Dock_Area_Top"
        Me._frmPrefrences_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(703, 50)
        Me._frmPrefrences_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmPrefrences_Toolbars_Dock_Area_Bottom
        '
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 410)
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom.Name = "_frmPrefrences_Toolbars_Dock_Area_Bottom"
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(703, 0)
        Me._frmPrefrences_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'frmPrefrences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(703, 410)
        Me.Controls.Add(Me.frmPrefrences_Fill_Panel)
        Me.Controls.Add(Me._frmPrefrences_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmPrefrences_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmPrefrences_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmPrefrences_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimumSize = New System.Drawing.Size(709, 442)
        Me.Name = "frmPrefrences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Prefrences"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.gridSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmPrefrences_Fill_Panel.ResumeLayout(False)
        CType(Me.TreeUP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmPrefrences_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmPrefrences_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrefrences_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrefrences_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrefrences_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TreeUP As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents CDPref As System.Windows.Forms.ColorDialog
    Friend WithEvents FDPref As System.Windows.Forms.FontDialog
    Friend WithEvents TabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents TabControl1Page1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblFontStyle As System.Windows.Forms.Label
    Friend WithEvents lblFG As System.Windows.Forms.Label
    Friend WithEvents lblBG As System.Windows.Forms.Label
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    Friend WithEvents lblFontName As System.Windows.Forms.Label
    Friend WithEvents cmdFont As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblgridCombo As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents gridSample As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmdBG As System.Windows.Forms.Button
    Friend WithEvents cmdFG As System.Windows.Forms.Button
    Friend WithEvents lblBGColor As System.Windows.Forms.Label
    Friend WithEvents lblFGColor As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkTabbedMdi As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ChkNONMDI As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHideExpBar As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ChkNavOnOff As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAutoUpd As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents chkSkipExitWarn As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chkStartReminder As System.Windows.Forms.CheckBox
    Friend WithEvents txtForm As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCILFiles As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdRptDesigner As System.Windows.Forms.Button
    Friend WithEvents txtLocRptDesign As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FBD_pref As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmbTheme As System.Windows.Forms.ComboBox
    Friend WithEvents lbltheme As System.Windows.Forms.Label
End Class
