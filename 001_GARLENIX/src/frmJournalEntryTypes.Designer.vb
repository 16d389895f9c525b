Partial Class frmJournalEntryTypes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If

        MyBase.Dispose(disposing)

    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents JournalEntryTypes_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _JournalEntryTypes_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _JournalEntryTypes_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _JournalEntryTypes_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _JournalEntryTypes_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents grdjrnlentrytype As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents da_Journalentrytypes As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Sel_JournlEntryType As System.Data.OleDb.OleDbCommand
    Friend WithEvents Ins_JournlEntryType As System.Data.OleDb.OleDbCommand
    Friend WithEvents Upd_JournlEntryType As System.Data.OleDb.OleDbCommand
    Friend WithEvents Del_JournlEntryType As System.Data.OleDb.OleDbCommand

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim KSearch1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim Kgo As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Dim KHelp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim KPrint As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim KSave As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim KDelete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim KCancel As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim KNew As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim Kclose As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim KHelp1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KDelete1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KAutofit As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KNew1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KSave1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Kclose1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Kgo1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KSearch As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim KPrint1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KJournalEntryTypesListRpt As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KJournalEntryTypesListRpt")
        Dim KJournalEntryTypesListRpt1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KJournalEntryTypesListRpt")
        Dim KCancel1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ResourceHR As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJournalEntryTypes))
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.JournalEntryTypes_Fill_Panel = New System.Windows.Forms.Panel
        Me.grdjrnlentrytype = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.da_Journalentrytypes = New System.Data.OleDb.OleDbDataAdapter
        Me.Del_JournlEntryType = New System.Data.OleDb.OleDbCommand
        Me.Ins_JournlEntryType = New System.Data.OleDb.OleDbCommand
        Me.Sel_JournlEntryType = New System.Data.OleDb.OleDbCommand
        Me.Upd_JournlEntryType = New System.Data.OleDb.OleDbCommand
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JournalEntryTypes_Fill_Panel.SuspendLayout()
        CType(Me.grdjrnlentrytype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TB
        '
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        '
        'UltraToolbar1
        '
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(555, 48)
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        KSearch1.InstanceProps.IsFirstInGroup = True
        KSearch1.InstanceProps.Width = 122
        KHelp.InstanceProps.IsFirstInGroup = True
        KSave.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KSearch1, Kgo, KHelp, KPrint, KSave, KDelete, KCancel, KNew, Kclose})
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = CType(ResourceHR.GetObject("Appearance1.Image"), Object)
        KHelp1.SharedProps.AppearancesSmall.Appearance = Appearance1
        KHelp1.SharedProps.Caption = "&Help"
        KHelp1.SharedProps.Category = "Buttons"
        KHelp1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        KHelp1.SharedProps.ToolTipText = "Display help for Journal Entry Types screen"
        Appearance2.Image = CType(ResourceHR.GetObject("Appearance2.Image"), Object)
        KDelete1.SharedProps.AppearancesSmall.Appearance = Appearance2
        KDelete1.SharedProps.Caption = "&Delete"
        KDelete1.SharedProps.Category = "Buttons"
        KDelete1.SharedProps.ToolTipText = "Delete selected entry"
        Appearance3.Image = CType(ResourceHR.GetObject("Appearance3.Image"), Object)
        KAutofit.SharedProps.AppearancesSmall.Appearance = Appearance3
        KAutofit.SharedProps.Caption = "A&FC"
        KAutofit.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        KAutofit.SharedProps.ToolTipText = "Auto Fit Columns"
        Appearance4.Image = CType(ResourceHR.GetObject("Appearance4.Image"), Object)
        KNew1.SharedProps.AppearancesSmall.Appearance = Appearance4
        KNew1.SharedProps.Caption = "&New"
        KNew1.SharedProps.ToolTipText = "Add new journal entry type"
        Appearance5.Image = CType(ResourceHR.GetObject("Appearance5.Image"), Object)
        KSave1.SharedProps.AppearancesSmall.Appearance = Appearance5
        KSave1.SharedProps.Caption = "&Save"
        KSave1.SharedProps.ToolTipText = "Save data"
        Appearance6.Image = CType(ResourceHR.GetObject("Appearance6.Image"), Object)
        Kclose1.SharedProps.AppearancesLarge.Appearance = Appearance6
        Appearance7.Image = CType(ResourceHR.GetObject("Appearance7.Image"), Object)
        Kclose1.SharedProps.AppearancesSmall.Appearance = Appearance7
        Kclose1.SharedProps.Caption = "&Close"
        Kclose1.SharedProps.ToolTipText = "Close Journal Entry Types screen"
        Appearance8.Image = CType(ResourceHR.GetObject("Appearance8.Image"), Object)
        Kgo1.SharedProps.AppearancesSmall.Appearance = Appearance8
        Kgo1.SharedProps.Caption = "Sea&rch"
        Kgo1.SharedProps.ToolTipText = "Search"
        KSearch.SharedProps.ToolTipText = "Enter search criteria"
        KSearch.SharedProps.Width = 150
        KSearch.Text = "Search"
        Appearance9.Image = CType(ResourceHR.GetObject("Appearance9.Image"), Object)
        KPrint1.SharedProps.AppearancesSmall.Appearance = Appearance9
        KPrint1.SharedProps.Caption = "&Print"
        KPrint1.SharedProps.Category = "Buttons"
        KPrint1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        KPrint1.SharedProps.ToolTipText = "View/Print Reports"
        KPrint1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KJournalEntryTypesListRpt})
        KJournalEntryTypesListRpt1.SharedProps.Caption = "Journal Entry Types List"
        Appearance10.Image = CType(ResourceHR.GetObject("Appearance10.Image"), Object)
        KCancel1.SharedProps.AppearancesSmall.Appearance = Appearance10
        KCancel1.SharedProps.Caption = "Ca&ncel"
        KCancel1.SharedProps.Enabled = False
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KHelp1, KDelete1, KAutofit, KNew1, KSave1, Kclose1, Kgo1, KSearch, KPrint1, KJournalEntryTypesListRpt1, KCancel1})
        '
        'JournalEntryTypes_Fill_Panel
        '
        Me.JournalEntryTypes_Fill_Panel.Controls.Add(Me.grdjrnlentrytype)
        Me.JournalEntryTypes_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.JournalEntryTypes_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JournalEntryTypes_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.JournalEntryTypes_Fill_Panel.Name = "JournalEntryTypes_Fill_Panel"
        Me.JournalEntryTypes_Fill_Panel.Size = New System.Drawing.Size(512, 268)
        Me.JournalEntryTypes_Fill_Panel.TabIndex = 0
        '
        'grdjrnlentrytype
        '
        Me.grdjrnlentrytype.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdjrnlentrytype.Location = New System.Drawing.Point(2, 2)
        Me.grdjrnlentrytype.Name = "grdjrnlentrytype"
        Me.grdjrnlentrytype.Size = New System.Drawing.Size(508, 263)
        Me.grdjrnlentrytype.TabIndex = 28
        Me.grdjrnlentrytype.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        Me.grdjrnlentrytype.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        '_JournalEntryTypes_Toolbars_Dock_Area_Left
        '
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left.Name = "_JournalEntryTypes_Toolbars_Dock_Area_Left"
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 268)
        Me._JournalEntryTypes_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_JournalEntryTypes_Toolbars_Dock_Area_Right
        '
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(512, 50)
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right.Name = "_JournalEntryTypes_Toolbars_Dock_Area_Right"
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 268)
        Me._JournalEntryTypes_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_JournalEntryTypes_Toolbars_Dock_Area_Top
        '
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top.Name = "_JournalEntryTypes_Toolbars_Dock_Area_Top"
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(512, 50)
        Me._JournalEntryTypes_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_JournalEntryTypes_Toolbars_Dock_Area_Bottom
        '
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 318)
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom.Name = "_JournalEntryTypes_Toolbars_Dock_Area_Bottom"
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(512, 0)
        Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'da_Journalentrytypes
        '
        Me.da_Journalentrytypes.DeleteCommand = Me.Del_JournlEntryType
        Me.da_Journalentrytypes.InsertCommand = Me.Ins_JournlEntryType
        Me.da_Journalentrytypes.SelectCommand = Me.Sel_JournlEntryType
        Me.da_Journalentrytypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JournalEntryTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntryName", "EntryName"), New System.Data.Common.DataColumnMapping("EntryTypeID", "EntryTypeID"), New System.Data.Common.DataColumnMapping("IsInActive", "IsInActive"), New System.Data.Common.DataColumnMapping("LastUpdate", "LastUpdate")})})
        Me.da_Journalentrytypes.UpdateCommand = Me.Upd_JournlEntryType
        '
        'Del_JournlEntryType
        '
        Me.Del_JournlEntryType.CommandText = "DELETE FROM JournalEntryTypes WHERE (EntryTypeID = ?)"
        Me.Del_JournlEntryType.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_EntryTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryTypeID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'Ins_JournlEntryType
        '
        Me.Ins_JournlEntryType.CommandText = "INSERT INTO JournalEntryTypes(EntryName, IsInActive, LastUpdate) VALUES (?, ?, ?" & _
            ")"
        Me.Ins_JournlEntryType.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("EntryName", System.Data.OleDb.OleDbType.VarWChar, 95, "EntryName"), New System.Data.OleDb.OleDbParameter("IsInActive", System.Data.OleDb.OleDbType.SmallInt, 0, "IsInActive"), New System.Data.OleDb.OleDbParameter("LastUpdate", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdate")})
        '
        'Sel_JournlEntryType
        '
        Me.Sel_JournlEntryType.CommandText = "SELECT EntryName, EntryTypeID, IsInActive, LastUpdate FROM JournalEntryTypes"
        '
        'Upd_JournlEntryType
        '
        Me.Upd_JournlEntryType.CommandText = "UPDATE JournalEntryTypes SET EntryName = ?, IsInActive = ?, LastUpdate = ? WHERE" & _
            " (EntryTypeID = ?)"
        Me.Upd_JournlEntryType.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("EntryName", System.Data.OleDb.OleDbType.VarWChar, 95, "EntryName"), New System.Data.OleDb.OleDbParameter("IsInActive", System.Data.OleDb.OleDbType.SmallInt, 0, "IsInActive"), New System.Data.OleDb.OleDbParameter("LastUpdate", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdate"), New System.Data.OleDb.OleDbParameter("Original_EntryTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryTypeID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'frmJournalEntryTypes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(512, 318)
        Me.Controls.Add(Me.JournalEntryTypes_Fill_Panel)
        Me.Controls.Add(Me._JournalEntryTypes_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._JournalEntryTypes_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._JournalEntryTypes_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._JournalEntryTypes_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(ResourceHR.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(520, 352)
        Me.Name = "frmJournalEntryTypes"
        Me.Text = "Journal Entry Types"
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JournalEntryTypes_Fill_Panel.ResumeLayout(False)
        CType(Me.grdjrnlentrytype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
