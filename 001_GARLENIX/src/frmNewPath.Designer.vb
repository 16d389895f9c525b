<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewPath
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewPath))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnSearch = New System.Windows.Forms.Button
        Me.lblFileName = New System.Windows.Forms.Label
        Me.lblFilePath = New System.Windows.Forms.Label
        Me.TxtFileName = New System.Windows.Forms.TextBox
        Me.TxtFilePath = New System.Windows.Forms.TextBox
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmNewPath_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmNewPath_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmNewPath_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmNewPath_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmNewPath_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Ofd_FilePath = New System.Windows.Forms.OpenFileDialog
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmNewPath_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSearch
        '
        Me.BtnSearch.Location = New System.Drawing.Point(271, 59)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(25, 23)
        Me.BtnSearch.TabIndex = 0
        Me.BtnSearch.Text = "..."
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(25, 29)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(57, 13)
        Me.lblFileName.TabIndex = 1
        Me.lblFileName.Text = "File Name:"
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.Location = New System.Drawing.Point(31, 64)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(51, 13)
        Me.lblFilePath.TabIndex = 2
        Me.lblFilePath.Text = "File Path:"
        '
        'TxtFileName
        '
        Me.TxtFileName.Location = New System.Drawing.Point(85, 25)
        Me.TxtFileName.Name = "TxtFileName"
        Me.TxtFileName.Size = New System.Drawing.Size(180, 20)
        Me.TxtFileName.TabIndex = 3
        '
        'TxtFilePath
        '
        Me.TxtFilePath.Location = New System.Drawing.Point(85, 60)
        Me.TxtFilePath.Name = "TxtFilePath"
        Me.TxtFilePath.Size = New System.Drawing.Size(180, 20)
        Me.TxtFilePath.TabIndex = 4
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
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool5.SharedProps.Caption = "&Help"
        ButtonTool5.SharedProps.Category = "Buttons"
        ButtonTool5.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool5.SharedProps.ToolTipText = "Display help for Select new file path screen"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedProps.Caption = "&Save"
        ButtonTool6.SharedProps.Category = "Buttons"
        ButtonTool6.SharedProps.ToolTipText = "Save data"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedProps.Caption = "&Close"
        ButtonTool7.SharedProps.Category = "Buttons"
        ButtonTool7.SharedProps.ToolTipText = "Close screen"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedProps.Caption = "Cance&l"
        ButtonTool8.SharedProps.ToolTipText = "Cancel data that is being entered"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8})
        '
        'frmNewPath_Fill_Panel
        '
        Me.frmNewPath_Fill_Panel.Controls.Add(Me.TxtFilePath)
        Me.frmNewPath_Fill_Panel.Controls.Add(Me.TxtFileName)
        Me.frmNewPath_Fill_Panel.Controls.Add(Me.lblFilePath)
        Me.frmNewPath_Fill_Panel.Controls.Add(Me.lblFileName)
        Me.frmNewPath_Fill_Panel.Controls.Add(Me.BtnSearch)
        Me.frmNewPath_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmNewPath_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmNewPath_Fill_Panel.Location = New System.Drawing.Point(0, 75)
        Me.frmNewPath_Fill_Panel.Name = "frmNewPath_Fill_Panel"
        Me.frmNewPath_Fill_Panel.Size = New System.Drawing.Size(355, 92)
        Me.frmNewPath_Fill_Panel.TabIndex = 0
        '
        '_frmNewPath_Toolbars_Dock_Area_Left
        '
        Me._frmNewPath_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmNewPath_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmNewPath_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmNewPath_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmNewPath_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 75)
        Me._frmNewPath_Toolbars_Dock_Area_Left.Name = "_frmNewPath_Toolbars_Dock_Area_Left"
        Me._frmNewPath_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 92)
        Me._frmNewPath_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmNewPath_Toolbars_Dock_Area_Right
        '
        Me._frmNewPath_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmNewPath_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmNewPath_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmNewPath_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmNewPath_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(355, 75)
        Me._frmNewPath_Toolbars_Dock_Area_Right.Name = "_frmNewPath_Toolbars_Dock_Area_Right"
        Me._frmNewPath_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 92)
        Me._frmNewPath_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmNewPath_Toolbars_Dock_Area_Top
        '
        Me._frmNewPath_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmNewPath_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmNewPath_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmNewPath_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmNewPath_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmNewPath_Toolbars_Dock_Area_Top.Name = "_frmNewPath_Toolbars_Dock_Area_Top"
        Me._frmNewPath_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(355, 75)
        Me._frmNewPath_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmNewPath_Toolbars_Dock_Area_Bottom
        '
        Me._frmNewPath_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmNewPath_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmNewPath_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmNewPath_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmNewPath_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 167)
        Me._frmNewPath_Toolbars_Dock_Area_Bottom.Name = "_frmNewPath_Toolbars_Dock_Area_Bottom"
        Me._frmNewPath_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(355, 0)
        Me._frmNewPath_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'frmNewPath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(355, 167)
        Me.Controls.Add(Me.frmNewPath_Fill_Panel)
        Me.Controls.Add(Me._frmNewPath_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmNewPath_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmNewPath_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmNewPath_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(363, 201)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(363, 201)
        Me.Name = "frmNewPath"
        Me.Text = "Select new file path"
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmNewPath_Fill_Panel.ResumeLayout(False)
        Me.frmNewPath_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents TxtFileName As System.Windows.Forms.TextBox
    Friend WithEvents TxtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmNewPath_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmNewPath_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmNewPath_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmNewPath_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmNewPath_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Ofd_FilePath As System.Windows.Forms.OpenFileDialog
End Class
