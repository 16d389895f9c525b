<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNavigator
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNavigator))
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lnk1 = New System.Windows.Forms.LinkLabel
        Me.lblSalary = New System.Windows.Forms.Label
        Me.lblReview = New System.Windows.Forms.Label
        Me.lblIncidents = New System.Windows.Forms.Label
        Me.lblBenefitUsage = New System.Windows.Forms.Label
        Me.lblAssignBenefits = New System.Windows.Forms.Label
        Me.lblJournal = New System.Windows.Forms.Label
        Me.ImgEmployee = New System.Windows.Forms.Panel
        Me.ImgSalary = New System.Windows.Forms.Panel
        Me.ImgReview = New System.Windows.Forms.Panel
        Me.ImgIncidents = New System.Windows.Forms.Panel
        Me.ImgBenefitUsage = New System.Windows.Forms.Panel
        Me.ImgAssignBenefits = New System.Windows.Forms.Panel
        Me.ImgJournal = New System.Windows.Forms.Panel
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.TopPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.pnlMain.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.pnlMain, "pnlMain")
        Me.pnlMain.Controls.Add(Me.LinkLabel5)
        Me.pnlMain.Controls.Add(Me.LinkLabel4)
        Me.pnlMain.Controls.Add(Me.LinkLabel3)
        Me.pnlMain.Controls.Add(Me.LinkLabel2)
        Me.pnlMain.Controls.Add(Me.LinkLabel1)
        Me.pnlMain.Controls.Add(Me.lnk1)
        Me.pnlMain.Controls.Add(Me.lblSalary)
        Me.pnlMain.Controls.Add(Me.lblReview)
        Me.pnlMain.Controls.Add(Me.lblIncidents)
        Me.pnlMain.Controls.Add(Me.lblBenefitUsage)
        Me.pnlMain.Controls.Add(Me.lblAssignBenefits)
        Me.pnlMain.Controls.Add(Me.lblJournal)
        Me.pnlMain.Controls.Add(Me.ImgEmployee)
        Me.pnlMain.Controls.Add(Me.ImgSalary)
        Me.pnlMain.Controls.Add(Me.ImgReview)
        Me.pnlMain.Controls.Add(Me.ImgIncidents)
        Me.pnlMain.Controls.Add(Me.ImgBenefitUsage)
        Me.pnlMain.Controls.Add(Me.ImgAssignBenefits)
        Me.pnlMain.Controls.Add(Me.ImgJournal)
        Me.pnlMain.Controls.Add(Me.lblEmployee)
        Me.pnlMain.Controls.Add(Me.TopPanel)
        Me.pnlMain.Name = "pnlMain"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel5, "LinkLabel5")
        Me.LinkLabel5.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LinkLabel5.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel5.LinkColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Tag = "http://www.vendor.example"
        Me.LinkLabel5.UseCompatibleTextRendering = True
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.RoyalBlue
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel4, "LinkLabel4")
        Me.LinkLabel4.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LinkLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel4.LinkColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Tag = "http://www.vendor.example"
        Me.LinkLabel4.UseCompatibleTextRendering = True
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.RoyalBlue
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Tag = "http://www.vendor.example"
        Me.LinkLabel3.UseCompatibleTextRendering = True
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.RoyalBlue
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Tag = "http://www.vendor.example"
        Me.LinkLabel2.UseCompatibleTextRendering = True
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.RoyalBlue
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Tag = "http://www.vendor.example"
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.RoyalBlue
        '
        'lnk1
        '
        Me.lnk1.ActiveLinkColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.lnk1, "lnk1")
        Me.lnk1.BackColor = System.Drawing.Color.Transparent
        Me.lnk1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lnk1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnk1.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnk1.Name = "lnk1"
        Me.lnk1.TabStop = True
        Me.lnk1.Tag = "http://www.vendor.example"
        Me.lnk1.UseCompatibleTextRendering = True
        Me.lnk1.VisitedLinkColor = System.Drawing.Color.RoyalBlue
        '
        'lblSalary
        '
        Me.lblSalary.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSalary, "lblSalary")
        Me.lblSalary.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.lblSalary.Name = "lblSalary"
        '
        'lblReview
        '
        Me.lblReview.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblReview, "lblReview")
        Me.lblReview.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.lblReview.Name = "lblReview"
        '
        'lblIncidents
        '
        Me.lblIncidents.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblIncidents, "lblIncidents")
        Me.lblIncidents.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.lblIncidents.Name = "lblIncidents"
        '
        'lblBenefitUsage
        '
        Me.lblBenefitUsage.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblBenefitUsage, "lblBenefitUsage")
        Me.lblBenefitUsage.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.lblBenefitUsage.Name = "lblBenefitUsage"
        '
        'lblAssignBenefits
        '
        Me.lblAssignBenefits.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblAssignBenefits, "lblAssignBenefits")
        Me.lblAssignBenefits.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.lblAssignBenefits.Name = "lblAssignBenefits"
        '
        'lblJournal
        '
        Me.lblJournal.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblJournal, "lblJournal")
        Me.lblJournal.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.lblJournal.Name = "lblJournal"
        '
        'ImgEmployee
        '
        Me.ImgEmployee.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ImgEmployee, "ImgEmployee")
        Me.ImgEmployee.Name = "ImgEmployee"
        Me.ImgEmployee.Tag = "0"
        '
        'ImgSalary
        '
        Me.ImgSalary.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ImgSalary, "ImgSalary")
        Me.ImgSalary.Name = "ImgSalary"
        Me.ImgSalary.Tag = "0"
        '
        'ImgReview
        '
        Me.ImgReview.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ImgReview, "ImgReview")
        Me.ImgReview.Name = "ImgReview"
        Me.ImgReview.Tag = "0"
        '
        'ImgIncidents
        '
        Me.ImgIncidents.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ImgIncidents, "ImgIncidents")
        Me.ImgIncidents.Name = "ImgIncidents"
        Me.ImgIncidents.Tag = "0"
        '
        'ImgBenefitUsage
        '
        Me.ImgBenefitUsage.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ImgBenefitUsage, "ImgBenefitUsage")
        Me.ImgBenefitUsage.Name = "ImgBenefitUsage"
        Me.ImgBenefitUsage.Tag = "0"
        '
        'ImgAssignBenefits
        '
        Me.ImgAssignBenefits.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ImgAssignBenefits, "ImgAssignBenefits")
        Me.ImgAssignBenefits.Name = "ImgAssignBenefits"
        Me.ImgAssignBenefits.Tag = "0"
        '
        'ImgJournal
        '
        Me.ImgJournal.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ImgJournal, "ImgJournal")
        Me.ImgJournal.Name = "ImgJournal"
        Me.ImgJournal.Tag = "0"
        '
        'lblEmployee
        '
        Me.lblEmployee.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblEmployee, "lblEmployee")
        Me.lblEmployee.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.lblEmployee.Name = "lblEmployee"
        '
        'TopPanel
        '
        resources.ApplyResources(Me.TopPanel, "TopPanel")
        Me.TopPanel.Controls.Add(Me.lblClose)
        Me.TopPanel.Name = "TopPanel"
        '
        'lblClose
        '
        Me.lblClose.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblClose, "lblClose")
        Me.lblClose.Name = "lblClose"
        '
        'frmNavigator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMain)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmNavigator"
        Me.ShowInTaskbar = False
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.TopPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblSalary As System.Windows.Forms.Label
    Friend WithEvents lblReview As System.Windows.Forms.Label
    Friend WithEvents lblIncidents As System.Windows.Forms.Label
    Friend WithEvents lblBenefitUsage As System.Windows.Forms.Label
    Friend WithEvents lblAssignBenefits As System.Windows.Forms.Label
    Friend WithEvents lblJournal As System.Windows.Forms.Label
    Friend WithEvents ImgEmployee As System.Windows.Forms.Panel
    Friend WithEvents ImgSalary As System.Windows.Forms.Panel
    Friend WithEvents ImgReview As System.Windows.Forms.Panel
    Friend WithEvents ImgIncidents As System.Windows.Forms.Panel
    Friend WithEvents ImgBenefitUsage As System.Windows.Forms.Panel
    Friend WithEvents ImgAssignBenefits As System.Windows.Forms.Panel
    Friend WithEvents ImgJournal As System.Windows.Forms.Panel
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnk1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
End Class
