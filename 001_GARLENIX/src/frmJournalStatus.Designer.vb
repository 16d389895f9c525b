<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalStatus
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim kHelpTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim kPrintTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim kSaveTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim kCancelTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim kDeleteTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim kNewTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim kCloseTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim kHelpTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim kSaveTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim kDeleteTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim kNewTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim kCloseTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim kCancelTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim kPrintTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim kJournalStatusListRpt1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalStatusListRpt")
        Dim kJournalStatusListRpt2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalStatusListRpt")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJournalStatus))
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Journal_Fill_Panel = New System.Windows.Forms.Panel
        Me.grdJournalStatus = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._Journal_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Journal_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Journal_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Journal_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.da_JournalStatus = New System.Data.OleDb.OleDbDataAdapter
        Me.Delcmd = New System.Data.OleDb.OleDbCommand
        Me.Inscmd = New System.Data.OleDb.OleDbCommand
        Me.Selcmd = New System.Data.OleDb.OleDbCommand
        Me.Updcmd = New System.Data.OleDb.OleDbCommand
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Journal_Fill_Panel.SuspendLayout()
        CType(Me.grdJournalStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TB
        '
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(948, 32)
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.[Near]
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        kSaveTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {kHelpTool1, kPrintTool1, kSaveTool1, kCancelTool1, kDeleteTool1, kNewTool1, kCloseTool1})
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        kHelpTool2.SharedProps.AppearancesSmall.Appearance = Appearance1
        kHelpTool2.SharedProps.Caption = "&Help"
        kHelpTool2.SharedProps.Category = "Buttons"
        kHelpTool2.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        kHelpTool2.SharedProps.ToolTipText = "Display help for Journal Status screen"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        kSaveTool2.SharedProps.AppearancesSmall.Appearance = Appearance2
        kSaveTool2.SharedProps.Caption = "&Save"
        kSaveTool2.SharedProps.Category = "Buttons"
        kSaveTool2.SharedProps.ToolTipText = "Save data"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        kDeleteTool2.SharedProps.AppearancesSmall.Appearance = Appearance3
        kDeleteTool2.SharedProps.Caption = "&Delete"
        kDeleteTool2.SharedProps.Category = "Buttons"
        kDeleteTool2.SharedProps.ToolTipText = "Delete selected status"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        kNewTool2.SharedProps.AppearancesSmall.Appearance = Appearance4
        kNewTool2.SharedProps.Caption = "&New"
        kNewTool2.SharedProps.Category = "Buttons"
        kNewTool2.SharedProps.ToolTipText = "Add new journal status"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        kCloseTool2.SharedProps.AppearancesSmall.Appearance = Appearance5
        kCloseTool2.SharedProps.Caption = "&Close"
        kCloseTool2.SharedProps.Category = "Buttons"
        kCloseTool2.SharedProps.ToolTipText = "Close Journal Status screen"
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        StateButtonTool1.SharedProps.AppearancesSmall.Appearance = Appearance6
        StateButtonTool1.SharedProps.Caption = "A&FC"
        StateButtonTool1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        StateButtonTool1.SharedProps.ToolTipText = "Auto Fit Columns"
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        kCancelTool2.SharedProps.AppearancesSmall.Appearance = Appearance7
        kCancelTool2.SharedProps.Caption = "Cance&l"
        kCancelTool2.SharedProps.Category = "Buttons"
        kCancelTool2.SharedProps.Enabled = False
        kCancelTool2.SharedProps.ToolTipText = "Cancel data that is being entered"
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        kPrintTool2.SharedProps.AppearancesSmall.Appearance = Appearance8
        kPrintTool2.SharedProps.Caption = "&Print"
        kPrintTool2.SharedProps.Category = "Buttons"
        kPrintTool2.SharedProps.ToolTipText = "View/Print Reports"
        kPrintTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {kJournalStatusListRpt1})
        kJournalStatusListRpt2.SharedProps.Caption = "Journal Status List"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {kHelpTool2, kSaveTool2, kDeleteTool2, kNewTool2, kCloseTool2, StateButtonTool1, kCancelTool2, kPrintTool2, kJournalStatusListRpt2})
        '
        'Journal_Fill_Panel
        '
        Me.Journal_Fill_Panel.Controls.Add(Me.grdJournalStatus)
        Me.Journal_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Journal_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Journal_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.Journal_Fill_Panel.Name = "Journal_Fill_Panel"
        Me.Journal_Fill_Panel.Size = New System.Drawing.Size(512, 268)
        Me.Journal_Fill_Panel.TabIndex = 0
        '
        'grdJournalStatus
        '
        Me.grdJournalStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grdJournalStatus.Location = New System.Drawing.Point(2, 2)
        Me.grdJournalStatus.Name = "grdJournalStatus"
        Me.grdJournalStatus.Size = New System.Drawing.Size(508, 265)
        Me.grdJournalStatus.TabIndex = 0
        '
        '_Journal_Toolbars_Dock_Area_Left
        '
        Me._Journal_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Journal_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Journal_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Journal_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Journal_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._Journal_Toolbars_Dock_Area_Left.Name = "_Journal_Toolbars_Dock_Area_Left"
        Me._Journal_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 268)
        Me._Journal_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_Journal_Toolbars_Dock_Area_Right
        '
        Me._Journal_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Journal_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Journal_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Journal_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Journal_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(512, 50)
        Me._Journal_Toolbars_Dock_Area_Right.Name = "_Journal_Toolbars_Dock_Area_Right"
        Me._Journal_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 268)
        Me._Journal_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_Journal_Toolbars_Dock_Area_Top
        '
        Me._Journal_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Journal_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Journal_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Journal_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Journal_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Journal_Toolbars_Dock_Area_Top.Name = "_Journal_Toolbars_Dock_Area_Top"
        Me._Journal_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(512, 50)
        Me._Journal_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_Journal_Toolbars_Dock_Area_Bottom
        '
        Me._Journal_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Journal_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Journal_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Journal_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Journal_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 318)
        Me._Journal_Toolbars_Dock_Area_Bottom.Name = "_Journal_Toolbars_Dock_Area_Bottom"
        Me._Journal_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(512, 0)
        Me._Journal_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'da_JournalStatus
        '
        Me.da_JournalStatus.DeleteCommand = Me.Delcmd
        Me.da_JournalStatus.InsertCommand = Me.Inscmd
        Me.da_JournalStatus.SelectCommand = Me.Selcmd
        Me.da_JournalStatus.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JournalStatusList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("IsInActive", "IsInActive"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("StatusID", "StatusID"), New System.Data.Common.DataColumnMapping("StatusName", "StatusName")})})
        Me.da_JournalStatus.UpdateCommand = Me.Updcmd
        '
        'Delcmd
        '
        Me.Delcmd.CommandText = "DELETE FROM JournalStatusList WHERE (StatusID = ?)"
        Me.Delcmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_StatusID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StatusID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'Inscmd
        '
        Me.Inscmd.CommandText = "INSERT INTO JournalStatusList(IsInActive, LastUpdated, StatusName) VALUES (?, ?, " & _
            "?)"
        Me.Inscmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("IsInActive", System.Data.OleDb.OleDbType.SmallInt, 0, "IsInActive"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("StatusName", System.Data.OleDb.OleDbType.VarWChar, 95, "StatusName")})
        '
        'Selcmd
        '
        Me.Selcmd.CommandText = "SELECT IsInActive, LastUpdated, StatusID, StatusName FROM JournalStatusList"
        '
        'Updcmd
        '
        Me.Updcmd.CommandText = "UPDATE JournalStatusList SET IsInActive = ?, LastUpdated = ?, StatusName = ? WHE" & _
            "RE (StatusID = ?)"
        Me.Updcmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("IsInActive", System.Data.OleDb.OleDbType.SmallInt, 0, "IsInActive"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("StatusName", System.Data.OleDb.OleDbType.VarWChar, 95, "StatusName"), New System.Data.OleDb.OleDbParameter("Original_StatusID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StatusID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'frmJournalStatus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(512, 318)
        Me.Controls.Add(Me.Journal_Fill_Panel)
        Me.Controls.Add(Me._Journal_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Journal_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Journal_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Journal_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(520, 352)
        Me.Name = "frmJournalStatus"
        Me.Text = "Journal Status"
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Journal_Fill_Panel.ResumeLayout(False)
        CType(Me.grdJournalStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Journal_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Journal_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Journal_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Journal_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Journal_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents grdJournalStatus As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents da_JournalStatus As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Selcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents Inscmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents Updcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents Delcmd As System.Data.OleDb.OleDbCommand
#End Region
End Class
