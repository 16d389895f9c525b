Partial Class frmEmpTermination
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
        Dim ButtonTool13 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KTerminatedEmpListRpt")
        Dim ButtonTool14 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kTerminatedEmployeesList(Detail)")
        Dim ButtonTool15 As New Infragistics.Win.UltraWinToolbars.ButtonTool("KTerminatedEmpListRpt")
        Dim ButtonTool16 As New Infragistics.Win.UltraWinToolbars.ButtonTool("kTerminatedEmployeesList(Detail)")
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmEmpTermination_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.grdEmp = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.pnlRecord = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtEmpID = New System.Windows.Forms.TextBox
        Me.txtType = New System.Windows.Forms.TextBox
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.dtLastDay = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.dtRelease = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.chkRehire = New System.Windows.Forms.CheckBox
        Me.chkProtest = New System.Windows.Forms.CheckBox
        Me.chkSeverance = New System.Windows.Forms.CheckBox
        Me.chkDeceased = New System.Windows.Forms.CheckBox
        Me.txtSevDesc = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.daTerm = New System.Data.OleDb.OleDbDataAdapter
        Me.selCmd = New System.Data.OleDb.OleDbCommand
        Me.insCmd = New System.Data.OleDb.OleDbCommand
        Me.updCmd = New System.Data.OleDb.OleDbCommand
        Me.delCmd = New System.Data.OleDb.OleDbCommand
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtLastDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRecord.SuspendLayout()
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
        ButtonTool8.SharedPropsInternal.ToolTipText = "Display help for Employee Termination screen"
        PopupMenuTool2.SharedPropsInternal.Caption = "&Print"
        PopupMenuTool2.SharedPropsInternal.ToolTipText = "View/Print Reports"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool13, ButtonTool14})
        ButtonTool9.SharedPropsInternal.Caption = "&Save"
        ButtonTool9.SharedPropsInternal.ToolTipText = "Save termination details"
        ButtonTool10.SharedPropsInternal.Caption = "&Delete"
        ButtonTool10.SharedPropsInternal.ToolTipText = "Delete termination details"
        ButtonTool11.SharedPropsInternal.Caption = "&New"
        ButtonTool11.SharedPropsInternal.ToolTipText = "Enter termination details"
        ButtonTool12.SharedPropsInternal.Caption = "&Close"
        ButtonTool12.SharedPropsInternal.ToolTipText = "Close Employee Termination screen"
        ButtonTool15.SharedPropsInternal.Caption = "Terminated Employees List"
        ButtonTool16.SharedPropsInternal.Caption = "Terminated Employees List (Detail)"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {TextBoxTool2, ButtonTool7, ButtonTool8, PopupMenuTool2, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool15, ButtonTool16})
        '
        '_frmEmpTermination_Toolbars_Dock_Area_Top
        '
        Me._frmEmpTermination_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmEmpTermination_Toolbars_Dock_Area_Top.Name = "_frmEmpTermination_Toolbars_Dock_Area_Top"
        Me._frmEmpTermination_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        'grdEmp
        '
        Me.grdEmp.Dock = System.Windows.Forms.DockStyle.Left
        Me.grdEmp.Name = "grdEmp"
        Me.grdEmp.Size = New System.Drawing.Size(260, 370)
        Me.grdEmp.TabIndex = 0
        '
        'pnlRecord
        '
        Me.pnlRecord.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtEmpID, Me.Label2, Me.txtType, Me.Label3, Me.txtReason, Me.Label4, Me.dtLastDay, Me.Label5, Me.dtRelease, Me.chkRehire, Me.chkProtest, Me.chkSeverance, Me.chkDeceased, Me.Label6, Me.txtSevDesc, Me.Label7, Me.txtNotes})
        Me.pnlRecord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRecord.Name = "pnlRecord"
        Me.pnlRecord.TabIndex = 1
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.Text = "Employee ID"
        Me.txtEmpID.Location = New System.Drawing.Point(150, 12)
        Me.txtEmpID.ReadOnly = True
        Me.txtEmpID.Size = New System.Drawing.Size(150, 20)
        Me.txtEmpID.TabStop = False
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Text = "Termination Type"
        Me.txtType.Location = New System.Drawing.Point(150, 40)
        Me.txtType.MaxLength = 50
        Me.txtType.Size = New System.Drawing.Size(300, 20)
        Me.txtType.TabIndex = 1
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.Text = "Termination Reason"
        Me.txtReason.Location = New System.Drawing.Point(150, 68)
        Me.txtReason.MaxLength = 50
        Me.txtReason.Size = New System.Drawing.Size(300, 20)
        Me.txtReason.TabIndex = 2
        Me.Label4.Location = New System.Drawing.Point(12, 99)
        Me.Label4.Size = New System.Drawing.Size(130, 20)
        Me.Label4.Text = "Last Day Worked"
        Me.dtLastDay.Location = New System.Drawing.Point(150, 96)
        Me.dtLastDay.Name = "dtLastDay"
        Me.dtLastDay.Size = New System.Drawing.Size(150, 21)
        Me.dtLastDay.TabIndex = 3
        Me.Label5.Location = New System.Drawing.Point(12, 127)
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.Label5.Text = "Release Date"
        Me.dtRelease.Location = New System.Drawing.Point(150, 124)
        Me.dtRelease.Name = "dtRelease"
        Me.dtRelease.Size = New System.Drawing.Size(150, 21)
        Me.dtRelease.TabIndex = 4
        Me.chkRehire.Location = New System.Drawing.Point(150, 152)
        Me.chkRehire.Size = New System.Drawing.Size(200, 20)
        Me.chkRehire.TabIndex = 5
        Me.chkRehire.Text = "Recommended for Rehiring"
        Me.chkProtest.Location = New System.Drawing.Point(360, 152)
        Me.chkProtest.Size = New System.Drawing.Size(200, 20)
        Me.chkProtest.TabIndex = 6
        Me.chkProtest.Text = "Protest Unemployment"
        Me.chkSeverance.Location = New System.Drawing.Point(150, 178)
        Me.chkSeverance.Size = New System.Drawing.Size(200, 20)
        Me.chkSeverance.TabIndex = 7
        Me.chkSeverance.Text = "Severance Paid"
        Me.chkDeceased.Location = New System.Drawing.Point(360, 178)
        Me.chkDeceased.Size = New System.Drawing.Size(200, 20)
        Me.chkDeceased.TabIndex = 8
        Me.chkDeceased.Text = "Deceased"
        Me.Label6.Location = New System.Drawing.Point(12, 207)
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.Label6.Text = "Severance Description"
        Me.txtSevDesc.Location = New System.Drawing.Point(150, 204)
        Me.txtSevDesc.MaxLength = 50
        Me.txtSevDesc.Size = New System.Drawing.Size(300, 20)
        Me.txtSevDesc.TabIndex = 9
        Me.Label7.Location = New System.Drawing.Point(12, 235)
        Me.Label7.Size = New System.Drawing.Size(130, 20)
        Me.Label7.Text = "Notes"
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(150, 232)
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(330, 120)
        Me.txtNotes.TabIndex = 10
        '
        'daTerm
        '
        Me.daTerm.DeleteCommand = Me.delCmd
        Me.daTerm.InsertCommand = Me.insCmd
        Me.daTerm.SelectCommand = Me.selCmd
        Me.daTerm.UpdateCommand = Me.updCmd
        Me.selCmd.CommandText = "SELECT EmployeeID, TerminationType, TerminationReason, LastDayWorked, ReleaseDate, TerminationNotes, " & _
            "RecommendedRehiring, ProtestUnemployment, SeverancePaid, SeveranceDescription, Deceased FROM EmpTermination"
        Me.insCmd.CommandText = "INSERT INTO EmpTermination(EmployeeID, TerminationType, TerminationReason, LastDayWorked, ReleaseDate, " & _
            "TerminationNotes, RecommendedRehiring, ProtestUnemployment, SeverancePaid, SeveranceDescription, Deceased) " & _
            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.insCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("TerminationType", System.Data.OleDb.OleDbType.VarWChar, 50, "TerminationType"), New System.Data.OleDb.OleDbParameter("TerminationReason", System.Data.OleDb.OleDbType.VarWChar, 50, "TerminationReason"), New System.Data.OleDb.OleDbParameter("LastDayWorked", System.Data.OleDb.OleDbType.DBDate, 0, "LastDayWorked"), New System.Data.OleDb.OleDbParameter("ReleaseDate", System.Data.OleDb.OleDbType.DBDate, 0, "ReleaseDate"), New System.Data.OleDb.OleDbParameter("TerminationNotes", System.Data.OleDb.OleDbType.VarWChar, 0, "TerminationNotes"), New System.Data.OleDb.OleDbParameter("RecommendedRehiring", System.Data.OleDb.OleDbType.SmallInt, 0, "RecommendedRehiring"), New System.Data.OleDb.OleDbParameter("ProtestUnemployment", System.Data.OleDb.OleDbType.SmallInt, 0, "ProtestUnemployment"), New System.Data.OleDb.OleDbParameter("SeverancePaid", System.Data.OleDb.OleDbType.SmallInt, 0, "SeverancePaid"), New System.Data.OleDb.OleDbParameter("SeveranceDescription", System.Data.OleDb.OleDbType.VarWChar, 50, "SeveranceDescription"), New System.Data.OleDb.OleDbParameter("Deceased", System.Data.OleDb.OleDbType.SmallInt, 0, "Deceased")})
        Me.updCmd.CommandText = "UPDATE EmpTermination SET TerminationType = ?, TerminationReason = ?, LastDayWorked = ?, ReleaseDate = ?, " & _
            "TerminationNotes = ?, RecommendedRehiring = ?, ProtestUnemployment = ?, SeverancePaid = ?, SeveranceDescription = ?, " & _
            "Deceased = ? WHERE (EmployeeID = ?)"
        Me.updCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("TerminationType", System.Data.OleDb.OleDbType.VarWChar, 50, "TerminationType"), New System.Data.OleDb.OleDbParameter("TerminationReason", System.Data.OleDb.OleDbType.VarWChar, 50, "TerminationReason"), New System.Data.OleDb.OleDbParameter("LastDayWorked", System.Data.OleDb.OleDbType.DBDate, 0, "LastDayWorked"), New System.Data.OleDb.OleDbParameter("ReleaseDate", System.Data.OleDb.OleDbType.DBDate, 0, "ReleaseDate"), New System.Data.OleDb.OleDbParameter("TerminationNotes", System.Data.OleDb.OleDbType.VarWChar, 0, "TerminationNotes"), New System.Data.OleDb.OleDbParameter("RecommendedRehiring", System.Data.OleDb.OleDbType.SmallInt, 0, "RecommendedRehiring"), New System.Data.OleDb.OleDbParameter("ProtestUnemployment", System.Data.OleDb.OleDbType.SmallInt, 0, "ProtestUnemployment"), New System.Data.OleDb.OleDbParameter("SeverancePaid", System.Data.OleDb.OleDbType.SmallInt, 0, "SeverancePaid"), New System.Data.OleDb.OleDbParameter("SeveranceDescription", System.Data.OleDb.OleDbType.VarWChar, 50, "SeveranceDescription"), New System.Data.OleDb.OleDbParameter("Deceased", System.Data.OleDb.OleDbType.SmallInt, 0, "Deceased"), New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing)})
        Me.delCmd.CommandText = "DELETE FROM EmpTermination WHERE (EmployeeID = ?)"
        Me.delCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'frmEmpTermination
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Controls.Add(Me.pnlRecord)
        Me.Controls.Add(Me.grdEmp)
        Me.Controls.Add(Me._frmEmpTermination_Toolbars_Dock_Area_Top)
        Me.Name = "frmEmpTermination"
        Me.Text = "Employee Termination"
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtLastDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtRelease, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRecord.ResumeLayout(False)
        Me.pnlRecord.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmEmpTermination_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents grdEmp As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pnlRecord As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEmpID As System.Windows.Forms.TextBox
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents dtLastDay As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dtRelease As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents chkRehire As System.Windows.Forms.CheckBox
    Friend WithEvents chkProtest As System.Windows.Forms.CheckBox
    Friend WithEvents chkSeverance As System.Windows.Forms.CheckBox
    Friend WithEvents chkDeceased As System.Windows.Forms.CheckBox
    Friend WithEvents txtSevDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents daTerm As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents selCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents insCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents updCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents delCmd As System.Data.OleDb.OleDbCommand
#End Region
End Class
