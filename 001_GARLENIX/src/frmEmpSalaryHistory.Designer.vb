Partial Class frmEmpSalaryHistory
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim TextBoxTool1 As New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim ButtonTool1 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Dim ButtonTool2 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim PopupMenuTool1 As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim ButtonTool3 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim ButtonTool4 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim ButtonTool5 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim ButtonTool6 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim TextBoxTool2 As New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim ButtonTool7 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Dim ButtonTool8 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim PopupMenuTool2 As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim ButtonTool9 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim ButtonTool10 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim ButtonTool11 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim ButtonTool12 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim ButtonTool13 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Monthly)Rpt")
        Dim ButtonTool14 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Yearly)Rpt")
        Dim ButtonTool15 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Monthly)ByDepttRpt")
        Dim ButtonTool16 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Yearly)ByDepttRpt")
        Dim ButtonTool17 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Monthly)Rpt")
        Dim ButtonTool18 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Yearly)Rpt")
        Dim ButtonTool19 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Monthly)ByDepttRpt")
        Dim ButtonTool20 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Yearly)ByDepttRpt")
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmEmpSalaryHistory_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.grdEmp = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.grdSalary = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.daSalary = New System.Data.OleDb.OleDbDataAdapter
        Me.selCmd = New System.Data.OleDb.OleDbCommand
        Me.insCmd = New System.Data.OleDb.OleDbCommand
        Me.updCmd = New System.Data.OleDb.OleDbCommand
        Me.delCmd = New System.Data.OleDb.OleDbCommand
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TB
        '
        Me.TB.DockWithinContainer = Me
        Me.TB.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TB.MdiMergeable = False
        TextBoxTool1.InstanceProps.Width = 156
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {TextBoxTool1, ButtonTool1, ButtonTool2, PopupMenuTool1, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6})
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        TextBoxTool2.SharedPropsInternal.ToolTipText = "Enter search criteria"
        ButtonTool7.SharedPropsInternal.Caption = "Sea&rch"
        ButtonTool7.SharedPropsInternal.ToolTipText = "Search"
        ButtonTool8.SharedPropsInternal.Caption = "&Help"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool8.SharedPropsInternal.ToolTipText = "Display help for Employee Salary History screen"
        PopupMenuTool2.SharedPropsInternal.Caption = "&Print"
        PopupMenuTool2.SharedPropsInternal.ToolTipText = "View/Print Reports"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16})
        ButtonTool9.SharedPropsInternal.Caption = "&Save"
        ButtonTool9.SharedPropsInternal.ToolTipText = "Save salary history"
        ButtonTool10.SharedPropsInternal.Caption = "&Delete"
        ButtonTool10.SharedPropsInternal.ToolTipText = "Delete selected salary record"
        ButtonTool11.SharedPropsInternal.Caption = "&New"
        ButtonTool11.SharedPropsInternal.ToolTipText = "Add new salary record"
        ButtonTool12.SharedPropsInternal.Caption = "&Close"
        ButtonTool12.SharedPropsInternal.ToolTipText = "Close Employee Salary History screen"
        ButtonTool17.SharedPropsInternal.Caption = "Employee Salary History (Monthly)"
        ButtonTool18.SharedPropsInternal.Caption = "Employee Salary History (Yearly)"
        ButtonTool19.SharedPropsInternal.Caption = "Employee Salary History (Monthly) By Dept"
        ButtonTool20.SharedPropsInternal.Caption = "Employee Salary History (Yearly) By Dept"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {TextBoxTool2, ButtonTool7, ButtonTool8, PopupMenuTool2, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20})
        '
        '_frmEmpSalaryHistory_Toolbars_Dock_Area_Top
        '
        Me._frmEmpSalaryHistory_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmEmpSalaryHistory_Toolbars_Dock_Area_Top.Name = "_frmEmpSalaryHistory_Toolbars_Dock_Area_Top"
        Me._frmEmpSalaryHistory_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        'grdEmp
        '
        Me.grdEmp.Dock = System.Windows.Forms.DockStyle.Left
        Me.grdEmp.Name = "grdEmp"
        Me.grdEmp.Size = New System.Drawing.Size(260, 370)
        Me.grdEmp.TabIndex = 0
        '
        'grdSalary
        '
        Me.grdSalary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSalary.Name = "grdSalary"
        Me.grdSalary.TabIndex = 1
        '
        'daSalary
        '
        Me.daSalary.DeleteCommand = Me.delCmd
        Me.daSalary.InsertCommand = Me.insCmd
        Me.daSalary.SelectCommand = Me.selCmd
        Me.daSalary.UpdateCommand = Me.updCmd
        Me.selCmd.CommandText = "SELECT EmpDataID, EmployeeID, EffectiveDate, Title, HoursPerWeek, GrossAnnualSalary, PayCheck, " & _
            "Commissions, Bonus, Misc, CostofBenefits, LastUpdated FROM EmpSalaryHistory ORDER BY EffectiveDate"
        Me.insCmd.CommandText = "INSERT INTO EmpSalaryHistory(EmpDataID, EmployeeID, EffectiveDate, Title, HoursPerWeek, GrossAnnualSalary, " & _
            "PayCheck, Commissions, Bonus, Misc, CostofBenefits, LastUpdated) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.insCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("EmpDataID", System.Data.OleDb.OleDbType.Guid, 0, "EmpDataID"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EffectiveDate", System.Data.OleDb.OleDbType.DBDate, 0, "EffectiveDate"), New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"), New System.Data.OleDb.OleDbParameter("HoursPerWeek", System.Data.OleDb.OleDbType.Double, 0, "HoursPerWeek"), New System.Data.OleDb.OleDbParameter("GrossAnnualSalary", System.Data.OleDb.OleDbType.Currency, 0, "GrossAnnualSalary"), New System.Data.OleDb.OleDbParameter("PayCheck", System.Data.OleDb.OleDbType.Currency, 0, "PayCheck"), New System.Data.OleDb.OleDbParameter("Commissions", System.Data.OleDb.OleDbType.Currency, 0, "Commissions"), New System.Data.OleDb.OleDbParameter("Bonus", System.Data.OleDb.OleDbType.Currency, 0, "Bonus"), New System.Data.OleDb.OleDbParameter("Misc", System.Data.OleDb.OleDbType.Currency, 0, "Misc"), New System.Data.OleDb.OleDbParameter("CostofBenefits", System.Data.OleDb.OleDbType.Currency, 0, "CostofBenefits"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated")})
        Me.updCmd.CommandText = "UPDATE EmpSalaryHistory SET EmployeeID = ?, EffectiveDate = ?, Title = ?, HoursPerWeek = ?, GrossAnnualSalary = ?, " & _
            "PayCheck = ?, Commissions = ?, Bonus = ?, Misc = ?, CostofBenefits = ?, LastUpdated = ? WHERE (EmpDataID = ?)"
        Me.updCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("EffectiveDate", System.Data.OleDb.OleDbType.DBDate, 0, "EffectiveDate"), New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"), New System.Data.OleDb.OleDbParameter("HoursPerWeek", System.Data.OleDb.OleDbType.Double, 0, "HoursPerWeek"), New System.Data.OleDb.OleDbParameter("GrossAnnualSalary", System.Data.OleDb.OleDbType.Currency, 0, "GrossAnnualSalary"), New System.Data.OleDb.OleDbParameter("PayCheck", System.Data.OleDb.OleDbType.Currency, 0, "PayCheck"), New System.Data.OleDb.OleDbParameter("Commissions", System.Data.OleDb.OleDbType.Currency, 0, "Commissions"), New System.Data.OleDb.OleDbParameter("Bonus", System.Data.OleDb.OleDbType.Currency, 0, "Bonus"), New System.Data.OleDb.OleDbParameter("Misc", System.Data.OleDb.OleDbType.Currency, 0, "Misc"), New System.Data.OleDb.OleDbParameter("CostofBenefits", System.Data.OleDb.OleDbType.Currency, 0, "CostofBenefits"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Original_EmpDataID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDataID", System.Data.DataRowVersion.Original, Nothing)})
        Me.delCmd.CommandText = "DELETE FROM EmpSalaryHistory WHERE (EmpDataID = ?)"
        Me.delCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_EmpDataID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDataID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'frmEmpSalaryHistory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(860, 420)
        Me.Controls.Add(Me.grdSalary)
        Me.Controls.Add(Me.grdEmp)
        Me.Controls.Add(Me._frmEmpSalaryHistory_Toolbars_Dock_Area_Top)
        Me.Name = "frmEmpSalaryHistory"
        Me.Text = "Employee Salary History"
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSalary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmEmpSalaryHistory_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents grdEmp As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents grdSalary As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents daSalary As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents selCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents insCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents updCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents delCmd As System.Data.OleDb.OleDbCommand
#End Region
End Class
