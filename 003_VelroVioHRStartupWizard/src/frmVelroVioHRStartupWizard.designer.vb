<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVelroVioHRStartupWizard
   Inherits System.Windows.Forms.Form

   'Form overrides dispose to clean up the component list.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
         If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
         End If
      Finally
         MyBase.Dispose(disposing)
      End Try
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVelroVioHRStartupWizard))
      Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("kUTlbWizards")
      Dim Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
      Dim Tool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
      Dim Tool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrevious")
      Dim Tool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNext")
      Dim Tool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFinish")
      Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
      Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
      Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrevious")
      Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNext")
      Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFinish")
      Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
      Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
      Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
      Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
      Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
      Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
      Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
      Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
      Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
      Me.Label2 = New System.Windows.Forms.Label
      Me.Label3 = New System.Windows.Forms.Label
      Me.Label5 = New System.Windows.Forms.Label
      Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
      Me.Label6 = New System.Windows.Forms.Label
      Me.txtCompanyName = New System.Windows.Forms.TextBox
      Me.Label10 = New System.Windows.Forms.Label
      Me.Label11 = New System.Windows.Forms.Label
      Me.Label12 = New System.Windows.Forms.Label
      Me.Label13 = New System.Windows.Forms.Label
      Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
      Me.Label4 = New System.Windows.Forms.Label
      Me.mtxtRegistrationKey = New System.Windows.Forms.MaskedTextBox
      Me.mtxtLicenceKey = New System.Windows.Forms.MaskedTextBox
      Me.Label14 = New System.Windows.Forms.Label
      Me.Label15 = New System.Windows.Forms.Label
      Me.Label16 = New System.Windows.Forms.Label
      Me.Label17 = New System.Windows.Forms.Label
      Me.Label18 = New System.Windows.Forms.Label
      Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
      Me.Label19 = New System.Windows.Forms.Label
      Me.txtAutoRunUtilities = New System.Windows.Forms.TextBox
      Me.Label20 = New System.Windows.Forms.Label
      Me.Label21 = New System.Windows.Forms.Label
      Me.Label22 = New System.Windows.Forms.Label
      Me.Label23 = New System.Windows.Forms.Label
      Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
      Me.Label48 = New System.Windows.Forms.Label
      Me.GroupBox1 = New System.Windows.Forms.GroupBox
      Me.nudDayOn = New System.Windows.Forms.NumericUpDown
      Me.optOnExit = New System.Windows.Forms.RadioButton
      Me.optDaily = New System.Windows.Forms.RadioButton
      Me.optWeekly = New System.Windows.Forms.RadioButton
      Me.cmbWeeklyOn = New System.Windows.Forms.ComboBox
      Me.optNever = New System.Windows.Forms.RadioButton
      Me.optMonthlyOnDay = New System.Windows.Forms.RadioButton
      Me.Label60 = New System.Windows.Forms.Label
      Me.Label64 = New System.Windows.Forms.Label
      Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
      Me.Panel4 = New System.Windows.Forms.Panel
      Me.optGetVacAndSickYes = New System.Windows.Forms.RadioButton
      Me.optGetVacAndSickNo = New System.Windows.Forms.RadioButton
      Me.Panel2 = New System.Windows.Forms.Panel
      Me.optGetEmployesYes = New System.Windows.Forms.RadioButton
      Me.optGetEmployesNo = New System.Windows.Forms.RadioButton
      Me.Label1 = New System.Windows.Forms.Label
      Me.Label25 = New System.Windows.Forms.Label
      Me.Label26 = New System.Windows.Forms.Label
      Me.Label27 = New System.Windows.Forms.Label
      Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
      Me.Label28 = New System.Windows.Forms.Label
      Me.Label29 = New System.Windows.Forms.Label
      Me.Label30 = New System.Windows.Forms.Label
      Me.Label36 = New System.Windows.Forms.Label
      Me.Label37 = New System.Windows.Forms.Label
      Me.Label38 = New System.Windows.Forms.Label
      Me.Label39 = New System.Windows.Forms.Label
      Me.Label40 = New System.Windows.Forms.Label
      Me.Label41 = New System.Windows.Forms.Label
      Me.Label44 = New System.Windows.Forms.Label
      Me.Label45 = New System.Windows.Forms.Label
      Me.Label46 = New System.Windows.Forms.Label
      Me.Label47 = New System.Windows.Forms.Label
      Me.utmMainToolBar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
      Me.Panel3 = New System.Windows.Forms.Panel
      Me.utcVelroVioHRStartUpWizard = New Infragistics.Win.UltraWinTabControl.UltraTabControl
      Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
      Me.Panel1 = New System.Windows.Forms.Panel
      Me.A = New System.Windows.Forms.Label
      Me.lblWelcome = New System.Windows.Forms.Label
      Me.lblCompanyName = New System.Windows.Forms.Label
      Me.lblLicensingandRegistration = New System.Windows.Forms.Label
      Me.lblDatabaseMaintenance = New System.Windows.Forms.Label
      Me.lblFinish = New System.Windows.Forms.Label
      Me.lblImportDataFromVelroVio = New System.Windows.Forms.Label
      Me.lblAutomaticBackup = New System.Windows.Forms.Label
      Me.B = New System.Windows.Forms.Label
      Me.C = New System.Windows.Forms.Label
      Me.E = New System.Windows.Forms.Label
      Me.D = New System.Windows.Forms.Label
      Me.G = New System.Windows.Forms.Label
      Me.F = New System.Windows.Forms.Label
      Me._Panel3_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
      Me._Panel3_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
      Me._Panel3_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
      Me._Panel3_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
      Me.UltraTabPageControl4.SuspendLayout()
      Me.UltraTabPageControl5.SuspendLayout()
      Me.UltraTabPageControl6.SuspendLayout()
      Me.UltraTabPageControl7.SuspendLayout()
      Me.UltraTabPageControl13.SuspendLayout()
      Me.GroupBox1.SuspendLayout()
      CType(Me.nudDayOn, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.UltraTabPageControl8.SuspendLayout()
      Me.Panel4.SuspendLayout()
      Me.Panel2.SuspendLayout()
      Me.UltraTabPageControl9.SuspendLayout()
      CType(Me.utmMainToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.Panel3.SuspendLayout()
      CType(Me.utcVelroVioHRStartUpWizard, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.utcVelroVioHRStartUpWizard.SuspendLayout()
      Me.Panel1.SuspendLayout()
      Me.SuspendLayout()
      '
      'UltraTabPageControl4
      '
      Me.UltraTabPageControl4.Controls.Add(Me.Label2)
      Me.UltraTabPageControl4.Controls.Add(Me.Label3)
      Me.UltraTabPageControl4.Controls.Add(Me.Label5)
      Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
      Me.UltraTabPageControl4.Size = New System.Drawing.Size(402, 280)
      '
      'Label2
      '
      Me.Label2.BackColor = System.Drawing.Color.Transparent
      Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label2.Location = New System.Drawing.Point(16, 92)
      Me.Label2.Name = "Label2"
      Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label2.Size = New System.Drawing.Size(384, 69)
      Me.Label2.TabIndex = 46
      Me.Label2.Tag = ""
      Me.Label2.Text = "This interview walks you through customizing VelroVio HR to your industry and co" & _
          "mpany preferences. It takes only a few moments."
      Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label3
      '
      Me.Label3.BackColor = System.Drawing.Color.Transparent
      Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label3.Location = New System.Drawing.Point(16, 54)
      Me.Label3.Name = "Label3"
      Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label3.Size = New System.Drawing.Size(400, 24)
      Me.Label3.TabIndex = 45
      Me.Label3.Tag = ""
      Me.Label3.Text = "Thank you for choosing VelroVio HR."
      Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label5
      '
      Me.Label5.BackColor = System.Drawing.Color.Transparent
      Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label5.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label5.Location = New System.Drawing.Point(-4, 7)
      Me.Label5.Name = "Label5"
      Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label5.Size = New System.Drawing.Size(432, 32)
      Me.Label5.TabIndex = 43
      Me.Label5.Tag = "1000"
      Me.Label5.Text = "Welcome!"
      Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'UltraTabPageControl5
      '
      Me.UltraTabPageControl5.Controls.Add(Me.Label6)
      Me.UltraTabPageControl5.Controls.Add(Me.txtCompanyName)
      Me.UltraTabPageControl5.Controls.Add(Me.Label10)
      Me.UltraTabPageControl5.Controls.Add(Me.Label11)
      Me.UltraTabPageControl5.Controls.Add(Me.Label12)
      Me.UltraTabPageControl5.Controls.Add(Me.Label13)
      Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
      Me.UltraTabPageControl5.Size = New System.Drawing.Size(402, 280)
      '
      'Label6
      '
      Me.Label6.BackColor = System.Drawing.Color.Transparent
      Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label6.Location = New System.Drawing.Point(10, 110)
      Me.Label6.Name = "Label6"
      Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label6.Size = New System.Drawing.Size(379, 72)
      Me.Label6.TabIndex = 88
      Me.Label6.Tag = ""
      Me.Label6.Text = "If you have purchased VelroVio HR, please enter your company name exactly as it " & _
          "appears on the email containing the license and registration keys. The license k" & _
          "ey is based on your company name.    "
      '
      'txtCompanyName
      '
      Me.txtCompanyName.AcceptsReturn = True
      Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
      Me.txtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.txtCompanyName.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtCompanyName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtCompanyName.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtCompanyName.Location = New System.Drawing.Point(13, 211)
      Me.txtCompanyName.MaxLength = 95
      Me.txtCompanyName.Name = "txtCompanyName"
      Me.txtCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtCompanyName.Size = New System.Drawing.Size(376, 20)
      Me.txtCompanyName.TabIndex = 2
      '
      'Label10
      '
      Me.Label10.BackColor = System.Drawing.Color.Transparent
      Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label10.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label10.Location = New System.Drawing.Point(0, 3)
      Me.Label10.Name = "Label10"
      Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label10.Size = New System.Drawing.Size(432, 32)
      Me.Label10.TabIndex = 42
      Me.Label10.Tag = "1000"
      Me.Label10.Text = "Company Name"
      Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label11
      '
      Me.Label11.BackColor = System.Drawing.Color.Transparent
      Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label11.Location = New System.Drawing.Point(13, 193)
      Me.Label11.Name = "Label11"
      Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label11.Size = New System.Drawing.Size(296, 17)
      Me.Label11.TabIndex = 1
      Me.Label11.Text = "Enter your Company Name:"
      '
      'Label12
      '
      Me.Label12.BackColor = System.Drawing.Color.Transparent
      Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label12.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label12.Location = New System.Drawing.Point(10, 46)
      Me.Label12.Name = "Label12"
      Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label12.Size = New System.Drawing.Size(379, 64)
      Me.Label12.TabIndex = 39
      Me.Label12.Tag = ""
      Me.Label12.Text = "Your company name prints on invoices, statements and reports. If you are evaluati" & _
          "ng VelroVio HR, please enter the name of your company.  "
      '
      'Label13
      '
      Me.Label13.BackColor = System.Drawing.SystemColors.ControlLight
      Me.Label13.Location = New System.Drawing.Point(8, -24)
      Me.Label13.Name = "Label13"
      Me.Label13.Size = New System.Drawing.Size(464, 24)
      Me.Label13.TabIndex = 43
      Me.Label13.Text = "Label13"
      '
      'UltraTabPageControl6
      '
      Me.UltraTabPageControl6.Controls.Add(Me.Label4)
      Me.UltraTabPageControl6.Controls.Add(Me.mtxtRegistrationKey)
      Me.UltraTabPageControl6.Controls.Add(Me.mtxtLicenceKey)
      Me.UltraTabPageControl6.Controls.Add(Me.Label14)
      Me.UltraTabPageControl6.Controls.Add(Me.Label15)
      Me.UltraTabPageControl6.Controls.Add(Me.Label16)
      Me.UltraTabPageControl6.Controls.Add(Me.Label17)
      Me.UltraTabPageControl6.Controls.Add(Me.Label18)
      Me.UltraTabPageControl6.Location = New System.Drawing.Point(0, 0)
      Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
      Me.UltraTabPageControl6.Size = New System.Drawing.Size(402, 280)
      '
      'Label4
      '
      Me.Label4.BackColor = System.Drawing.Color.Transparent
      Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label4.Location = New System.Drawing.Point(9, 98)
      Me.Label4.Name = "Label4"
      Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label4.Size = New System.Drawing.Size(375, 33)
      Me.Label4.TabIndex = 92
      Me.Label4.Tag = ""
      Me.Label4.Text = "If you want to enter license and registration keys later then leave the fields bl" & _
          "ank and proceed to the next panel."
      '
      'mtxtRegistrationKey
      '
      Me.mtxtRegistrationKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.mtxtRegistrationKey.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
      Me.mtxtRegistrationKey.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.mtxtRegistrationKey.Location = New System.Drawing.Point(9, 247)
      Me.mtxtRegistrationKey.Mask = ">AAAA-AAAA-AAAA-AAAA"
      Me.mtxtRegistrationKey.Name = "mtxtRegistrationKey"
      Me.mtxtRegistrationKey.ResetOnPrompt = False
      Me.mtxtRegistrationKey.Size = New System.Drawing.Size(353, 21)
      Me.mtxtRegistrationKey.TabIndex = 3
      Me.mtxtRegistrationKey.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
      '
      'mtxtLicenceKey
      '
      Me.mtxtLicenceKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.mtxtLicenceKey.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
      Me.mtxtLicenceKey.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.mtxtLicenceKey.Location = New System.Drawing.Point(9, 199)
      Me.mtxtLicenceKey.Mask = ">AAAA-AAAA-AAAA-AAAA"
      Me.mtxtLicenceKey.Name = "mtxtLicenceKey"
      Me.mtxtLicenceKey.ResetOnPrompt = False
      Me.mtxtLicenceKey.Size = New System.Drawing.Size(353, 21)
      Me.mtxtLicenceKey.TabIndex = 1
      Me.mtxtLicenceKey.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
      '
      'Label14
      '
      Me.Label14.AutoSize = True
      Me.Label14.BackColor = System.Drawing.Color.Transparent
      Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label14.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label14.Location = New System.Drawing.Point(9, 227)
      Me.Label14.Name = "Label14"
      Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label14.Size = New System.Drawing.Size(154, 16)
      Me.Label14.TabIndex = 2
      Me.Label14.Text = "Enter Registration Key:"
      '
      'Label15
      '
      Me.Label15.AutoSize = True
      Me.Label15.BackColor = System.Drawing.Color.Transparent
      Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label15.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label15.Location = New System.Drawing.Point(9, 180)
      Me.Label15.Name = "Label15"
      Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label15.Size = New System.Drawing.Size(127, 16)
      Me.Label15.TabIndex = 0
      Me.Label15.Text = "Enter License Key:"
      '
      'Label16
      '
      Me.Label16.BackColor = System.Drawing.Color.Transparent
      Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label16.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label16.Location = New System.Drawing.Point(9, 139)
      Me.Label16.Name = "Label16"
      Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label16.Size = New System.Drawing.Size(375, 33)
      Me.Label16.TabIndex = 91
      Me.Label16.Tag = ""
      Me.Label16.Text = "If you are evaluating VelroVio HR, please leave the fields blank and continue to" & _
          " the next panel.  "
      '
      'Label17
      '
      Me.Label17.BackColor = System.Drawing.Color.Transparent
      Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label17.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label17.Location = New System.Drawing.Point(0, 3)
      Me.Label17.Name = "Label17"
      Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label17.Size = New System.Drawing.Size(432, 32)
      Me.Label17.TabIndex = 90
      Me.Label17.Tag = "1000"
      Me.Label17.Text = "License and Registration"
      Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label18
      '
      Me.Label18.BackColor = System.Drawing.Color.Transparent
      Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label18.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label18.Location = New System.Drawing.Point(9, 44)
      Me.Label18.Name = "Label18"
      Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label18.Size = New System.Drawing.Size(375, 56)
      Me.Label18.TabIndex = 89
      Me.Label18.Tag = ""
      Me.Label18.Text = "If you have purchased VelroVio HR, please enter the license and registration key" & _
          "s below. Be sure to enter them exactly as they appear on the email that you rece" & _
          "ived."
      '
      'UltraTabPageControl7
      '
      Me.UltraTabPageControl7.Controls.Add(Me.Label19)
      Me.UltraTabPageControl7.Controls.Add(Me.txtAutoRunUtilities)
      Me.UltraTabPageControl7.Controls.Add(Me.Label20)
      Me.UltraTabPageControl7.Controls.Add(Me.Label21)
      Me.UltraTabPageControl7.Controls.Add(Me.Label22)
      Me.UltraTabPageControl7.Controls.Add(Me.Label23)
      Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
      Me.UltraTabPageControl7.Size = New System.Drawing.Size(402, 280)
      '
      'Label19
      '
      Me.Label19.BackColor = System.Drawing.Color.Transparent
      Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label19.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label19.Location = New System.Drawing.Point(5, 107)
      Me.Label19.Name = "Label19"
      Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label19.Size = New System.Drawing.Size(386, 73)
      Me.Label19.TabIndex = 76
      Me.Label19.Text = "If desired, you can change the counter to a larger or smaller number. BRINOMEX Softwar" & _
          "e recommends that if you have more than 25 users accessing VelroVio HR, then ch" & _
          "ange the counter to 200 or higher."
      '
      'txtAutoRunUtilities
      '
      Me.txtAutoRunUtilities.AcceptsReturn = True
      Me.txtAutoRunUtilities.BackColor = System.Drawing.SystemColors.Window
      Me.txtAutoRunUtilities.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.txtAutoRunUtilities.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtAutoRunUtilities.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtAutoRunUtilities.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtAutoRunUtilities.Location = New System.Drawing.Point(309, 203)
      Me.txtAutoRunUtilities.MaxLength = 0
      Me.txtAutoRunUtilities.Name = "txtAutoRunUtilities"
      Me.txtAutoRunUtilities.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtAutoRunUtilities.Size = New System.Drawing.Size(48, 20)
      Me.txtAutoRunUtilities.TabIndex = 0
      Me.txtAutoRunUtilities.Text = "100"
      Me.txtAutoRunUtilities.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Label20
      '
      Me.Label20.BackColor = System.Drawing.Color.Transparent
      Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label20.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label20.Location = New System.Drawing.Point(362, 203)
      Me.Label20.Name = "Label20"
      Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label20.Size = New System.Drawing.Size(40, 17)
      Me.Label20.TabIndex = 74
      Me.Label20.Text = "runs"
      '
      'Label21
      '
      Me.Label21.AutoSize = True
      Me.Label21.BackColor = System.Drawing.Color.Transparent
      Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label21.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label21.Location = New System.Drawing.Point(5, 203)
      Me.Label21.Name = "Label21"
      Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label21.Size = New System.Drawing.Size(304, 16)
      Me.Label21.TabIndex = 73
      Me.Label21.Text = "Run database maintainence utilities after every"
      Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
      '
      'Label22
      '
      Me.Label22.BackColor = System.Drawing.Color.Transparent
      Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label22.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label22.Location = New System.Drawing.Point(2, 2)
      Me.Label22.Name = "Label22"
      Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label22.Size = New System.Drawing.Size(432, 32)
      Me.Label22.TabIndex = 71
      Me.Label22.Tag = "2008"
      Me.Label22.Text = "Database Maintenance"
      Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label23
      '
      Me.Label23.BackColor = System.Drawing.Color.Transparent
      Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label23.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label23.Location = New System.Drawing.Point(5, 50)
      Me.Label23.Name = "Label23"
      Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label23.Size = New System.Drawing.Size(386, 52)
      Me.Label23.TabIndex = 70
      Me.Label23.Tag = ""
      Me.Label23.Text = "VelroVio HR includes maintenance utilities that can automatically monitor your c" & _
          "ompany's database. By default, VelroVio HR runs these utilities after every 100 " & _
          "uses."
      '
      'UltraTabPageControl13
      '
      Me.UltraTabPageControl13.Controls.Add(Me.Label48)
      Me.UltraTabPageControl13.Controls.Add(Me.GroupBox1)
      Me.UltraTabPageControl13.Controls.Add(Me.Label60)
      Me.UltraTabPageControl13.Controls.Add(Me.Label64)
      Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
      Me.UltraTabPageControl13.Size = New System.Drawing.Size(402, 280)
      '
      'Label48
      '
      Me.Label48.BackColor = System.Drawing.Color.Transparent
      Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label48.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label48.Location = New System.Drawing.Point(5, 108)
      Me.Label48.Name = "Label48"
      Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label48.Size = New System.Drawing.Size(380, 48)
      Me.Label48.TabIndex = 72
      Me.Label48.Tag = ""
      Me.Label48.Text = "By default, VelroVio HR displays a backup message every Friday. If you prefer a " & _
          "different schedule, please select it below."
      '
      'GroupBox1
      '
      Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
      Me.GroupBox1.Controls.Add(Me.nudDayOn)
      Me.GroupBox1.Controls.Add(Me.optOnExit)
      Me.GroupBox1.Controls.Add(Me.optDaily)
      Me.GroupBox1.Controls.Add(Me.optWeekly)
      Me.GroupBox1.Controls.Add(Me.cmbWeeklyOn)
      Me.GroupBox1.Controls.Add(Me.optNever)
      Me.GroupBox1.Controls.Add(Me.optMonthlyOnDay)
      Me.GroupBox1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
      Me.GroupBox1.Location = New System.Drawing.Point(63, 155)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.GroupBox1.Size = New System.Drawing.Size(280, 127)
      Me.GroupBox1.TabIndex = 0
      Me.GroupBox1.TabStop = False
      Me.GroupBox1.Text = "Backup Schedule"
      '
      'nudDayOn
      '
      Me.nudDayOn.Location = New System.Drawing.Point(149, 89)
      Me.nudDayOn.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
      Me.nudDayOn.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
      Me.nudDayOn.Name = "nudDayOn"
      Me.nudDayOn.Size = New System.Drawing.Size(66, 23)
      Me.nudDayOn.TabIndex = 4
      Me.nudDayOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      Me.nudDayOn.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'optOnExit
      '
      Me.optOnExit.AutoSize = True
      Me.optOnExit.BackColor = System.Drawing.Color.Transparent
      Me.optOnExit.Cursor = System.Windows.Forms.Cursors.Default
      Me.optOnExit.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.optOnExit.ForeColor = System.Drawing.SystemColors.ControlText
      Me.optOnExit.Location = New System.Drawing.Point(16, 29)
      Me.optOnExit.Name = "optOnExit"
      Me.optOnExit.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.optOnExit.Size = New System.Drawing.Size(71, 20)
      Me.optOnExit.TabIndex = 5
      Me.optOnExit.TabStop = True
      Me.optOnExit.Text = "On Exit"
      Me.optOnExit.UseVisualStyleBackColor = False
      '
      'optDaily
      '
      Me.optDaily.AutoSize = True
      Me.optDaily.BackColor = System.Drawing.Color.Transparent
      Me.optDaily.Cursor = System.Windows.Forms.Cursors.Default
      Me.optDaily.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.optDaily.ForeColor = System.Drawing.SystemColors.ControlText
      Me.optDaily.Location = New System.Drawing.Point(93, 29)
      Me.optDaily.Name = "optDaily"
      Me.optDaily.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.optDaily.Size = New System.Drawing.Size(57, 20)
      Me.optDaily.TabIndex = 6
      Me.optDaily.TabStop = True
      Me.optDaily.Text = "Daily"
      Me.optDaily.UseVisualStyleBackColor = False
      '
      'optWeekly
      '
      Me.optWeekly.AutoSize = True
      Me.optWeekly.BackColor = System.Drawing.Color.Transparent
      Me.optWeekly.Checked = True
      Me.optWeekly.Cursor = System.Windows.Forms.Cursors.Default
      Me.optWeekly.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.optWeekly.ForeColor = System.Drawing.SystemColors.ControlText
      Me.optWeekly.Location = New System.Drawing.Point(16, 61)
      Me.optWeekly.Name = "optWeekly"
      Me.optWeekly.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.optWeekly.Size = New System.Drawing.Size(95, 20)
      Me.optWeekly.TabIndex = 1
      Me.optWeekly.TabStop = True
      Me.optWeekly.Text = "Weekly On"
      Me.optWeekly.UseVisualStyleBackColor = False
      '
      'cmbWeeklyOn
      '
      Me.cmbWeeklyOn.BackColor = System.Drawing.SystemColors.Window
      Me.cmbWeeklyOn.Cursor = System.Windows.Forms.Cursors.Default
      Me.cmbWeeklyOn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmbWeeklyOn.ForeColor = System.Drawing.SystemColors.WindowText
      Me.cmbWeeklyOn.ItemHeight = 14
      Me.cmbWeeklyOn.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
      Me.cmbWeeklyOn.Location = New System.Drawing.Point(127, 58)
      Me.cmbWeeklyOn.Name = "cmbWeeklyOn"
      Me.cmbWeeklyOn.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.cmbWeeklyOn.Size = New System.Drawing.Size(88, 22)
      Me.cmbWeeklyOn.TabIndex = 2
      Me.cmbWeeklyOn.Text = "Friday"
      '
      'optNever
      '
      Me.optNever.AutoSize = True
      Me.optNever.BackColor = System.Drawing.Color.Transparent
      Me.optNever.Cursor = System.Windows.Forms.Cursors.Default
      Me.optNever.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.optNever.ForeColor = System.Drawing.SystemColors.ControlText
      Me.optNever.Location = New System.Drawing.Point(152, 29)
      Me.optNever.Name = "optNever"
      Me.optNever.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.optNever.Size = New System.Drawing.Size(63, 20)
      Me.optNever.TabIndex = 7
      Me.optNever.TabStop = True
      Me.optNever.Text = "Never"
      Me.optNever.UseVisualStyleBackColor = False
      '
      'optMonthlyOnDay
      '
      Me.optMonthlyOnDay.AutoSize = True
      Me.optMonthlyOnDay.BackColor = System.Drawing.Color.Transparent
      Me.optMonthlyOnDay.Cursor = System.Windows.Forms.Cursors.Default
      Me.optMonthlyOnDay.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.optMonthlyOnDay.ForeColor = System.Drawing.SystemColors.ControlText
      Me.optMonthlyOnDay.Location = New System.Drawing.Point(16, 93)
      Me.optMonthlyOnDay.Name = "optMonthlyOnDay"
      Me.optMonthlyOnDay.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.optMonthlyOnDay.Size = New System.Drawing.Size(127, 20)
      Me.optMonthlyOnDay.TabIndex = 3
      Me.optMonthlyOnDay.TabStop = True
      Me.optMonthlyOnDay.Text = "Monthly On Day"
      Me.optMonthlyOnDay.UseVisualStyleBackColor = False
      '
      'Label60
      '
      Me.Label60.BackColor = System.Drawing.Color.Transparent
      Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label60.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label60.Location = New System.Drawing.Point(2, 2)
      Me.Label60.Name = "Label60"
      Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label60.Size = New System.Drawing.Size(432, 32)
      Me.Label60.TabIndex = 68
      Me.Label60.Tag = "2010"
      Me.Label60.Text = "Automatic Backup"
      Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label64
      '
      Me.Label64.BackColor = System.Drawing.Color.Transparent
      Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label64.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label64.Location = New System.Drawing.Point(7, 36)
      Me.Label64.Name = "Label64"
      Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label64.Size = New System.Drawing.Size(380, 64)
      Me.Label64.TabIndex = 67
      Me.Label64.Tag = ""
      Me.Label64.Text = resources.GetString("Label64.Text")
      '
      'UltraTabPageControl8
      '
      Me.UltraTabPageControl8.Controls.Add(Me.Panel4)
      Me.UltraTabPageControl8.Controls.Add(Me.Panel2)
      Me.UltraTabPageControl8.Controls.Add(Me.Label1)
      Me.UltraTabPageControl8.Controls.Add(Me.Label25)
      Me.UltraTabPageControl8.Controls.Add(Me.Label26)
      Me.UltraTabPageControl8.Controls.Add(Me.Label27)
      Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
      Me.UltraTabPageControl8.Size = New System.Drawing.Size(402, 280)
      '
      'Panel4
      '
      Me.Panel4.BackColor = System.Drawing.Color.Transparent
      Me.Panel4.Controls.Add(Me.optGetVacAndSickYes)
      Me.Panel4.Controls.Add(Me.optGetVacAndSickNo)
      Me.Panel4.Location = New System.Drawing.Point(102, 207)
      Me.Panel4.Name = "Panel4"
      Me.Panel4.Size = New System.Drawing.Size(122, 31)
      Me.Panel4.TabIndex = 92
      '
      'optGetVacAndSickYes
      '
      Me.optGetVacAndSickYes.AutoSize = True
      Me.optGetVacAndSickYes.BackColor = System.Drawing.Color.Transparent
      Me.optGetVacAndSickYes.Font = New System.Drawing.Font("Arial", 10.0!)
      Me.optGetVacAndSickYes.Location = New System.Drawing.Point(7, 6)
      Me.optGetVacAndSickYes.Name = "optGetVacAndSickYes"
      Me.optGetVacAndSickYes.Size = New System.Drawing.Size(50, 20)
      Me.optGetVacAndSickYes.TabIndex = 2
      Me.optGetVacAndSickYes.TabStop = True
      Me.optGetVacAndSickYes.Text = "Yes"
      Me.optGetVacAndSickYes.UseVisualStyleBackColor = False
      '
      'optGetVacAndSickNo
      '
      Me.optGetVacAndSickNo.AutoSize = True
      Me.optGetVacAndSickNo.BackColor = System.Drawing.Color.Transparent
      Me.optGetVacAndSickNo.Checked = True
      Me.optGetVacAndSickNo.Font = New System.Drawing.Font("Arial", 10.0!)
      Me.optGetVacAndSickNo.Location = New System.Drawing.Point(71, 7)
      Me.optGetVacAndSickNo.Name = "optGetVacAndSickNo"
      Me.optGetVacAndSickNo.Size = New System.Drawing.Size(43, 20)
      Me.optGetVacAndSickNo.TabIndex = 3
      Me.optGetVacAndSickNo.TabStop = True
      Me.optGetVacAndSickNo.Text = "No"
      Me.optGetVacAndSickNo.UseVisualStyleBackColor = False
      '
      'Panel2
      '
      Me.Panel2.BackColor = System.Drawing.Color.Transparent
      Me.Panel2.Controls.Add(Me.optGetEmployesYes)
      Me.Panel2.Controls.Add(Me.optGetEmployesNo)
      Me.Panel2.Location = New System.Drawing.Point(102, 139)
      Me.Panel2.Name = "Panel2"
      Me.Panel2.Size = New System.Drawing.Size(122, 31)
      Me.Panel2.TabIndex = 91
      '
      'optGetEmployesYes
      '
      Me.optGetEmployesYes.AutoSize = True
      Me.optGetEmployesYes.BackColor = System.Drawing.Color.Transparent
      Me.optGetEmployesYes.Font = New System.Drawing.Font("Arial", 10.0!)
      Me.optGetEmployesYes.Location = New System.Drawing.Point(7, 6)
      Me.optGetEmployesYes.Name = "optGetEmployesYes"
      Me.optGetEmployesYes.Size = New System.Drawing.Size(50, 20)
      Me.optGetEmployesYes.TabIndex = 0
      Me.optGetEmployesYes.TabStop = True
      Me.optGetEmployesYes.Text = "Yes"
      Me.optGetEmployesYes.UseVisualStyleBackColor = False
      '
      'optGetEmployesNo
      '
      Me.optGetEmployesNo.AutoSize = True
      Me.optGetEmployesNo.BackColor = System.Drawing.Color.Transparent
      Me.optGetEmployesNo.Checked = True
      Me.optGetEmployesNo.Font = New System.Drawing.Font("Arial", 10.0!)
      Me.optGetEmployesNo.Location = New System.Drawing.Point(71, 6)
      Me.optGetEmployesNo.Name = "optGetEmployesNo"
      Me.optGetEmployesNo.Size = New System.Drawing.Size(43, 20)
      Me.optGetEmployesNo.TabIndex = 1
      Me.optGetEmployesNo.TabStop = True
      Me.optGetEmployesNo.Text = "No"
      Me.optGetEmployesNo.UseVisualStyleBackColor = False
      '
      'Label1
      '
      Me.Label1.BackColor = System.Drawing.Color.Transparent
      Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label1.Location = New System.Drawing.Point(12, 180)
      Me.Label1.Name = "Label1"
      Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label1.Size = New System.Drawing.Size(374, 24)
      Me.Label1.TabIndex = 88
      Me.Label1.Tag = "2013"
      Me.Label1.Text = "Do you want to get sick and vacation hours from VelroVio? "
      '
      'Label25
      '
      Me.Label25.BackColor = System.Drawing.Color.Transparent
      Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label25.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label25.Location = New System.Drawing.Point(0, 3)
      Me.Label25.Name = "Label25"
      Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label25.Size = New System.Drawing.Size(412, 32)
      Me.Label25.TabIndex = 86
      Me.Label25.Tag = "2012"
      Me.Label25.Text = "Import Data from VelroVio ®"
      Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label26
      '
      Me.Label26.BackColor = System.Drawing.Color.Transparent
      Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label26.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label26.Location = New System.Drawing.Point(12, 112)
      Me.Label26.Name = "Label26"
      Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label26.Size = New System.Drawing.Size(374, 24)
      Me.Label26.TabIndex = 82
      Me.Label26.Tag = "2013"
      Me.Label26.Text = "Do you want to import employee data from VelroVio? "
      '
      'Label27
      '
      Me.Label27.BackColor = System.Drawing.Color.Transparent
      Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label27.Font = New System.Drawing.Font("Arial", 10.0!)
      Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label27.Location = New System.Drawing.Point(12, 63)
      Me.Label27.Name = "Label27"
      Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label27.Size = New System.Drawing.Size(374, 41)
      Me.Label27.TabIndex = 81
      Me.Label27.Tag = "2013"
      Me.Label27.Text = "This import utility will allow you to transfer employees from VelroVio to BillQu" & _
          "ick HR."
      '
      'UltraTabPageControl9
      '
      Me.UltraTabPageControl9.Controls.Add(Me.Label28)
      Me.UltraTabPageControl9.Controls.Add(Me.Label29)
      Me.UltraTabPageControl9.Controls.Add(Me.Label30)
      Me.UltraTabPageControl9.Controls.Add(Me.Label36)
      Me.UltraTabPageControl9.Controls.Add(Me.Label37)
      Me.UltraTabPageControl9.Controls.Add(Me.Label38)
      Me.UltraTabPageControl9.Controls.Add(Me.Label39)
      Me.UltraTabPageControl9.Controls.Add(Me.Label40)
      Me.UltraTabPageControl9.Controls.Add(Me.Label41)
      Me.UltraTabPageControl9.Controls.Add(Me.Label44)
      Me.UltraTabPageControl9.Controls.Add(Me.Label45)
      Me.UltraTabPageControl9.Controls.Add(Me.Label46)
      Me.UltraTabPageControl9.Controls.Add(Me.Label47)
      Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
      Me.UltraTabPageControl9.Size = New System.Drawing.Size(402, 280)
      '
      'Label28
      '
      Me.Label28.BackColor = System.Drawing.Color.Transparent
      Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label28.Location = New System.Drawing.Point(198, 247)
      Me.Label28.Name = "Label28"
      Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label28.Size = New System.Drawing.Size(129, 24)
      Me.Label28.TabIndex = 73
      Me.Label28.Tag = "3001"
      Me.Label28.Text = "www.vendor.example"
      '
      'Label29
      '
      Me.Label29.BackColor = System.Drawing.Color.Transparent
      Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label29.Location = New System.Drawing.Point(198, 223)
      Me.Label29.Name = "Label29"
      Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label29.Size = New System.Drawing.Size(129, 24)
      Me.Label29.TabIndex = 72
      Me.Label29.Tag = "3001"
      Me.Label29.Text = "sales@vendor.example"
      '
      'Label30
      '
      Me.Label30.BackColor = System.Drawing.Color.Transparent
      Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label30.Location = New System.Drawing.Point(198, 199)
      Me.Label30.Name = "Label30"
      Me.Label30.Size = New System.Drawing.Size(152, 24)
      Me.Label30.TabIndex = 71
      Me.Label30.Text = "(555) 555-0140"
      '
      'Label36
      '
      Me.Label36.BackColor = System.Drawing.Color.Transparent
      Me.Label36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label36.Location = New System.Drawing.Point(198, 175)
      Me.Label36.Name = "Label36"
      Me.Label36.Size = New System.Drawing.Size(152, 24)
      Me.Label36.TabIndex = 70
      Me.Label36.Text = "(555) 555-0141"
      '
      'Label37
      '
      Me.Label37.BackColor = System.Drawing.Color.Transparent
      Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label37.Location = New System.Drawing.Point(198, 151)
      Me.Label37.Name = "Label37"
      Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label37.Size = New System.Drawing.Size(129, 24)
      Me.Label37.TabIndex = 69
      Me.Label37.Tag = "3001"
      Me.Label37.Text = "support@vendor.example"
      '
      'Label38
      '
      Me.Label38.BackColor = System.Drawing.Color.Transparent
      Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label38.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label38.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label38.Location = New System.Drawing.Point(198, 125)
      Me.Label38.Name = "Label38"
      Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label38.Size = New System.Drawing.Size(129, 24)
      Me.Label38.TabIndex = 68
      Me.Label38.Tag = "3001"
      Me.Label38.Text = "(555) 555-0142"
      '
      'Label39
      '
      Me.Label39.BackColor = System.Drawing.Color.Transparent
      Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label39.Location = New System.Drawing.Point(48, 199)
      Me.Label39.Name = "Label39"
      Me.Label39.Size = New System.Drawing.Size(142, 24)
      Me.Label39.TabIndex = 67
      Me.Label39.Text = "(outside the U.S.A)"
      '
      'Label40
      '
      Me.Label40.BackColor = System.Drawing.Color.Transparent
      Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label40.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label40.Location = New System.Drawing.Point(62, 247)
      Me.Label40.Name = "Label40"
      Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label40.Size = New System.Drawing.Size(129, 24)
      Me.Label40.TabIndex = 66
      Me.Label40.Tag = "3001"
      Me.Label40.Text = "VelroVio Web Site:"
      '
      'Label41
      '
      Me.Label41.BackColor = System.Drawing.Color.Transparent
      Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label41.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label41.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label41.Location = New System.Drawing.Point(42, 175)
      Me.Label41.Name = "Label41"
      Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label41.Size = New System.Drawing.Size(148, 24)
      Me.Label41.TabIndex = 65
      Me.Label41.Tag = "3001"
      Me.Label41.Text = "Sales (US && Canada):   "
      '
      'Label44
      '
      Me.Label44.BackColor = System.Drawing.Color.Transparent
      Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label44.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label44.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label44.Location = New System.Drawing.Point(62, 125)
      Me.Label44.Name = "Label44"
      Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label44.Size = New System.Drawing.Size(129, 24)
      Me.Label44.TabIndex = 64
      Me.Label44.Tag = "3001"
      Me.Label44.Text = "Technical Support: "
      '
      'Label45
      '
      Me.Label45.BackColor = System.Drawing.Color.Transparent
      Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label45.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label45.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label45.Location = New System.Drawing.Point(12, 93)
      Me.Label45.Name = "Label45"
      Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label45.Size = New System.Drawing.Size(392, 24)
      Me.Label45.TabIndex = 63
      Me.Label45.Tag = "3001"
      Me.Label45.Text = "Please note down the following important contact information:"
      '
      'Label46
      '
      Me.Label46.BackColor = System.Drawing.Color.Transparent
      Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label46.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label46.Location = New System.Drawing.Point(0, 5)
      Me.Label46.Name = "Label46"
      Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label46.Size = New System.Drawing.Size(432, 32)
      Me.Label46.TabIndex = 61
      Me.Label46.Tag = "3000"
      Me.Label46.Text = "Finish!"
      Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label47
      '
      Me.Label47.BackColor = System.Drawing.Color.Transparent
      Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label47.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label47.ForeColor = System.Drawing.SystemColors.WindowText
      Me.Label47.Location = New System.Drawing.Point(12, 38)
      Me.Label47.Name = "Label47"
      Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label47.Size = New System.Drawing.Size(392, 48)
      Me.Label47.TabIndex = 60
      Me.Label47.Tag = "3001"
      Me.Label47.Text = "Thank you for taking time to complete the VelroVio HR interview. To update your " & _
          "company database, please click the Finish button."
      '
      'utmMainToolBar
      '
      Me.utmMainToolBar.DesignerFlags = 1
      Me.utmMainToolBar.DockWithinContainer = Me.Panel3
      Me.utmMainToolBar.ImageSizeSmall = New System.Drawing.Size(24, 24)
      Me.utmMainToolBar.LockToolbars = True
      Me.utmMainToolBar.MdiMergeable = False
      Me.utmMainToolBar.ShowFullMenusDelay = 500
      Me.utmMainToolBar.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
      UltraToolbar1.DockedColumn = 0
      UltraToolbar1.DockedRow = 0
      UltraToolbar1.FloatingSize = New System.Drawing.Size(948, 32)
      Tool1.InstanceProps.IsFirstInGroup = True
      UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Tool1, Tool10, Tool11, Tool12, Tool13})
      UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
      UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
      UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
      UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
      UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.BelowImage
      UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
      UltraToolbar1.Text = "TB"
      Me.utmMainToolBar.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
      Me.utmMainToolBar.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
      Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
      Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance21.ImageVAlign = Infragistics.Win.VAlign.Top
      Appearance21.TextHAlignAsString = "Center"
      Appearance21.TextVAlignAsString = "Bottom"
      ButtonTool1.SharedProps.AppearancesSmall.Appearance = Appearance21
      ButtonTool1.SharedProps.Caption = "&Help"
      ButtonTool1.SharedProps.Category = "Buttons"
      Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
      Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance22.ImageVAlign = Infragistics.Win.VAlign.Top
      Appearance22.TextHAlignAsString = "Center"
      Appearance22.TextVAlignAsString = "Bottom"
      ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance22
      ButtonTool4.SharedProps.Caption = "&Cancel"
      Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
      Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance23.ImageVAlign = Infragistics.Win.VAlign.Top
      Appearance23.TextHAlignAsString = "Center"
      Appearance23.TextVAlignAsString = "Bottom"
      ButtonTool11.SharedProps.AppearancesSmall.Appearance = Appearance23
      ButtonTool11.SharedProps.Caption = "&Previous"
      ButtonTool11.SharedProps.Category = "Buttons"
      ButtonTool11.SharedProps.Enabled = False
      Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
      Appearance24.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance24.ImageVAlign = Infragistics.Win.VAlign.Top
      Appearance24.TextHAlignAsString = "Center"
      Appearance24.TextVAlignAsString = "Bottom"
      ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance24
      ButtonTool12.SharedProps.Caption = "&Next"
      ButtonTool12.SharedProps.Category = "Buttons"
      Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
      Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance25.ImageVAlign = Infragistics.Win.VAlign.Top
      Appearance25.TextHAlignAsString = "Center"
      Appearance25.TextVAlignAsString = "Bottom"
      ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance25
      ButtonTool13.SharedProps.Caption = "&Finish"
      ButtonTool13.SharedProps.Category = "Buttons"
      ButtonTool13.SharedProps.Enabled = False
      Me.utmMainToolBar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool4, ButtonTool11, ButtonTool12, ButtonTool13})
      '
      'Panel3
      '
      Me.Panel3.Controls.Add(Me.utcVelroVioHRStartUpWizard)
      Me.Panel3.Controls.Add(Me.Panel1)
      Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Left)
      Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Right)
      Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Top)
      Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Bottom)
      Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
      Me.Panel3.Location = New System.Drawing.Point(0, 0)
      Me.Panel3.Name = "Panel3"
      Me.Panel3.Size = New System.Drawing.Size(590, 330)
      Me.Panel3.TabIndex = 0
      '
      'utcVelroVioHRStartUpWizard
      '
      Me.utcVelroVioHRStartUpWizard.BackColorInternal = System.Drawing.SystemColors.ControlLight
      Me.utcVelroVioHRStartUpWizard.Controls.Add(Me.UltraTabSharedControlsPage2)
      Me.utcVelroVioHRStartUpWizard.Controls.Add(Me.UltraTabPageControl4)
      Me.utcVelroVioHRStartUpWizard.Controls.Add(Me.UltraTabPageControl5)
      Me.utcVelroVioHRStartUpWizard.Controls.Add(Me.UltraTabPageControl6)
      Me.utcVelroVioHRStartUpWizard.Controls.Add(Me.UltraTabPageControl7)
      Me.utcVelroVioHRStartUpWizard.Controls.Add(Me.UltraTabPageControl8)
      Me.utcVelroVioHRStartUpWizard.Controls.Add(Me.UltraTabPageControl9)
      Me.utcVelroVioHRStartUpWizard.Controls.Add(Me.UltraTabPageControl13)
      Me.utcVelroVioHRStartUpWizard.Dock = System.Windows.Forms.DockStyle.Fill
      Me.utcVelroVioHRStartUpWizard.Location = New System.Drawing.Point(188, 50)
      Me.utcVelroVioHRStartUpWizard.Name = "utcVelroVioHRStartUpWizard"
      Me.utcVelroVioHRStartUpWizard.SharedControlsPage = Me.UltraTabSharedControlsPage2
      Me.utcVelroVioHRStartUpWizard.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
      Me.utcVelroVioHRStartUpWizard.Size = New System.Drawing.Size(402, 280)
      Me.utcVelroVioHRStartUpWizard.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
      Me.utcVelroVioHRStartUpWizard.TabIndex = 0
      Me.utcVelroVioHRStartUpWizard.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
      UltraTab1.Key = "tpWelcome"
      UltraTab1.TabPage = Me.UltraTabPageControl4
      UltraTab1.Text = "tpWelcome"
      UltraTab3.Key = "tpCompanyName"
      UltraTab3.TabPage = Me.UltraTabPageControl5
      UltraTab3.Text = "tpCompanyName"
      UltraTab4.Key = "tpLicensingAndRegistration"
      UltraTab4.TabPage = Me.UltraTabPageControl6
      UltraTab4.Text = "tpLicensingAndRegistration"
      UltraTab7.Key = "tpDatabaseMaintenance"
      UltraTab7.TabPage = Me.UltraTabPageControl7
      UltraTab7.Text = "tpDatabaseMaintenance"
      UltraTab7.Visible = False
      UltraTab14.Key = "tpAutomaticBackup"
      UltraTab14.TabPage = Me.UltraTabPageControl13
      UltraTab14.Text = "tpAutomaticBackup"
      UltraTab14.Visible = False
      UltraTab15.Key = "tpImportVelroVioData"
      UltraTab15.TabPage = Me.UltraTabPageControl8
      UltraTab15.Text = "tpImportVelroVioData"
      UltraTab16.Key = "tpFinish"
      UltraTab16.TabPage = Me.UltraTabPageControl9
      UltraTab16.Text = "tpFinish"
      Me.utcVelroVioHRStartUpWizard.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab3, UltraTab4, UltraTab7, UltraTab14, UltraTab15, UltraTab16})
      Me.utcVelroVioHRStartUpWizard.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
      '
      'UltraTabSharedControlsPage2
      '
      Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
      Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(402, 280)
      '
      'Panel1
      '
      Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
      Me.Panel1.Controls.Add(Me.A)
      Me.Panel1.Controls.Add(Me.lblWelcome)
      Me.Panel1.Controls.Add(Me.lblCompanyName)
      Me.Panel1.Controls.Add(Me.lblLicensingandRegistration)
      Me.Panel1.Controls.Add(Me.lblDatabaseMaintenance)
      Me.Panel1.Controls.Add(Me.lblFinish)
      Me.Panel1.Controls.Add(Me.lblImportDataFromVelroVio)
      Me.Panel1.Controls.Add(Me.lblAutomaticBackup)
      Me.Panel1.Controls.Add(Me.B)
      Me.Panel1.Controls.Add(Me.C)
      Me.Panel1.Controls.Add(Me.E)
      Me.Panel1.Controls.Add(Me.D)
      Me.Panel1.Controls.Add(Me.G)
      Me.Panel1.Controls.Add(Me.F)
      Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
      Me.Panel1.Location = New System.Drawing.Point(0, 50)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(188, 280)
      Me.Panel1.TabIndex = 54
      '
      'A
      '
      Me.A.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.A.Image = CType(resources.GetObject("A.Image"), System.Drawing.Image)
      Me.A.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.A.Location = New System.Drawing.Point(4, 33)
      Me.A.Name = "A"
      Me.A.Size = New System.Drawing.Size(19, 14)
      Me.A.TabIndex = 1
      '
      'lblWelcome
      '
      Me.lblWelcome.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.lblWelcome.AutoSize = True
      Me.lblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblWelcome.ForeColor = System.Drawing.SystemColors.Highlight
      Me.lblWelcome.Location = New System.Drawing.Point(24, 31)
      Me.lblWelcome.Name = "lblWelcome"
      Me.lblWelcome.Size = New System.Drawing.Size(59, 13)
      Me.lblWelcome.TabIndex = 0
      Me.lblWelcome.Text = "Welcome"
      '
      'lblCompanyName
      '
      Me.lblCompanyName.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.lblCompanyName.AutoSize = True
      Me.lblCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblCompanyName.ForeColor = System.Drawing.SystemColors.Highlight
      Me.lblCompanyName.Location = New System.Drawing.Point(24, 60)
      Me.lblCompanyName.Name = "lblCompanyName"
      Me.lblCompanyName.Size = New System.Drawing.Size(82, 13)
      Me.lblCompanyName.TabIndex = 0
      Me.lblCompanyName.Text = "Company Name"
      '
      'lblLicensingandRegistration
      '
      Me.lblLicensingandRegistration.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.lblLicensingandRegistration.AutoSize = True
      Me.lblLicensingandRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblLicensingandRegistration.ForeColor = System.Drawing.SystemColors.Highlight
      Me.lblLicensingandRegistration.Location = New System.Drawing.Point(24, 89)
      Me.lblLicensingandRegistration.Name = "lblLicensingandRegistration"
      Me.lblLicensingandRegistration.Size = New System.Drawing.Size(132, 13)
      Me.lblLicensingandRegistration.TabIndex = 0
      Me.lblLicensingandRegistration.Text = "Licensing and Registration"
      '
      'lblDatabaseMaintenance
      '
      Me.lblDatabaseMaintenance.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.lblDatabaseMaintenance.AutoSize = True
      Me.lblDatabaseMaintenance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblDatabaseMaintenance.ForeColor = System.Drawing.SystemColors.Highlight
      Me.lblDatabaseMaintenance.Location = New System.Drawing.Point(24, 219)
      Me.lblDatabaseMaintenance.Name = "lblDatabaseMaintenance"
      Me.lblDatabaseMaintenance.Size = New System.Drawing.Size(118, 13)
      Me.lblDatabaseMaintenance.TabIndex = 0
      Me.lblDatabaseMaintenance.Text = "Database Maintenance"
      Me.lblDatabaseMaintenance.Visible = False
      '
      'lblFinish
      '
      Me.lblFinish.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.lblFinish.AutoSize = True
      Me.lblFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFinish.ForeColor = System.Drawing.SystemColors.Highlight
      Me.lblFinish.Location = New System.Drawing.Point(24, 146)
      Me.lblFinish.Name = "lblFinish"
      Me.lblFinish.Size = New System.Drawing.Size(34, 13)
      Me.lblFinish.TabIndex = 0
      Me.lblFinish.Text = "Finish"
      '
      'lblImportDataFromVelroVio
      '
      Me.lblImportDataFromVelroVio.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.lblImportDataFromVelroVio.AutoSize = True
      Me.lblImportDataFromVelroVio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblImportDataFromVelroVio.ForeColor = System.Drawing.SystemColors.Highlight
      Me.lblImportDataFromVelroVio.Location = New System.Drawing.Point(24, 117)
      Me.lblImportDataFromVelroVio.Name = "lblImportDataFromVelroVio"
      Me.lblImportDataFromVelroVio.Size = New System.Drawing.Size(129, 13)
      Me.lblImportDataFromVelroVio.TabIndex = 0
      Me.lblImportDataFromVelroVio.Text = "Import Data from VelroVio"
      '
      'lblAutomaticBackup
      '
      Me.lblAutomaticBackup.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.lblAutomaticBackup.AutoSize = True
      Me.lblAutomaticBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblAutomaticBackup.ForeColor = System.Drawing.SystemColors.Highlight
      Me.lblAutomaticBackup.Location = New System.Drawing.Point(24, 248)
      Me.lblAutomaticBackup.Name = "lblAutomaticBackup"
      Me.lblAutomaticBackup.Size = New System.Drawing.Size(94, 13)
      Me.lblAutomaticBackup.TabIndex = 0
      Me.lblAutomaticBackup.Text = "Automatic Backup"
      Me.lblAutomaticBackup.Visible = False
      '
      'B
      '
      Me.B.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.B.Image = CType(resources.GetObject("B.Image"), System.Drawing.Image)
      Me.B.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.B.Location = New System.Drawing.Point(4, 62)
      Me.B.Name = "B"
      Me.B.Size = New System.Drawing.Size(19, 14)
      Me.B.TabIndex = 1
      Me.B.Visible = False
      '
      'C
      '
      Me.C.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.C.Image = CType(resources.GetObject("C.Image"), System.Drawing.Image)
      Me.C.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.C.Location = New System.Drawing.Point(4, 91)
      Me.C.Name = "C"
      Me.C.Size = New System.Drawing.Size(19, 14)
      Me.C.TabIndex = 1
      Me.C.Visible = False
      '
      'E
      '
      Me.E.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.E.Image = CType(resources.GetObject("E.Image"), System.Drawing.Image)
      Me.E.Location = New System.Drawing.Point(4, 250)
      Me.E.Name = "E"
      Me.E.Size = New System.Drawing.Size(19, 14)
      Me.E.TabIndex = 1
      Me.E.Visible = False
      '
      'D
      '
      Me.D.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.D.Image = CType(resources.GetObject("D.Image"), System.Drawing.Image)
      Me.D.Location = New System.Drawing.Point(4, 221)
      Me.D.Name = "D"
      Me.D.Size = New System.Drawing.Size(19, 14)
      Me.D.TabIndex = 1
      Me.D.Visible = False
      '
      'G
      '
      Me.G.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.G.Image = CType(resources.GetObject("G.Image"), System.Drawing.Image)
      Me.G.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.G.Location = New System.Drawing.Point(4, 148)
      Me.G.Name = "G"
      Me.G.Size = New System.Drawing.Size(19, 14)
      Me.G.TabIndex = 1
      Me.G.Visible = False
      '
      'F
      '
      Me.F.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.F.Image = CType(resources.GetObject("F.Image"), System.Drawing.Image)
      Me.F.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.F.Location = New System.Drawing.Point(4, 119)
      Me.F.Name = "F"
      Me.F.Size = New System.Drawing.Size(19, 14)
      Me.F.TabIndex = 1
      Me.F.Visible = False
      '
      '_Panel3_Toolbars_Dock_Area_Left
      '
      Me._Panel3_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
      Me._Panel3_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me._Panel3_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
      Me._Panel3_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
      Me._Panel3_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
      Me._Panel3_Toolbars_Dock_Area_Left.Name = "_Panel3_Toolbars_Dock_Area_Left"
      Me._Panel3_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 280)
      Me._Panel3_Toolbars_Dock_Area_Left.ToolbarsManager = Me.utmMainToolBar
      '
      '_Panel3_Toolbars_Dock_Area_Right
      '
      Me._Panel3_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
      Me._Panel3_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me._Panel3_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
      Me._Panel3_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
      Me._Panel3_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(590, 50)
      Me._Panel3_Toolbars_Dock_Area_Right.Name = "_Panel3_Toolbars_Dock_Area_Right"
      Me._Panel3_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 280)
      Me._Panel3_Toolbars_Dock_Area_Right.ToolbarsManager = Me.utmMainToolBar
      '
      '_Panel3_Toolbars_Dock_Area_Top
      '
      Me._Panel3_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
      Me._Panel3_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me._Panel3_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
      Me._Panel3_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
      Me._Panel3_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
      Me._Panel3_Toolbars_Dock_Area_Top.Name = "_Panel3_Toolbars_Dock_Area_Top"
      Me._Panel3_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(590, 50)
      Me._Panel3_Toolbars_Dock_Area_Top.ToolbarsManager = Me.utmMainToolBar
      '
      '_Panel3_Toolbars_Dock_Area_Bottom
      '
      Me._Panel3_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
      Me._Panel3_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
      Me._Panel3_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
      Me._Panel3_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
      Me._Panel3_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 330)
      Me._Panel3_Toolbars_Dock_Area_Bottom.Name = "_Panel3_Toolbars_Dock_Area_Bottom"
      Me._Panel3_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(590, 0)
      Me._Panel3_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.utmMainToolBar
      '
      'frmVelroVioHRStartupWizard
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(590, 330)
      Me.ControlBox = False
      Me.Controls.Add(Me.Panel3)
      Me.MaximumSize = New System.Drawing.Size(598, 364)
      Me.MinimizeBox = False
      Me.MinimumSize = New System.Drawing.Size(598, 364)
      Me.Name = "frmVelroVioHRStartupWizard"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "VelroVio HR Startup Interview"
      Me.UltraTabPageControl4.ResumeLayout(False)
      Me.UltraTabPageControl5.ResumeLayout(False)
      Me.UltraTabPageControl5.PerformLayout()
      Me.UltraTabPageControl6.ResumeLayout(False)
      Me.UltraTabPageControl6.PerformLayout()
      Me.UltraTabPageControl7.ResumeLayout(False)
      Me.UltraTabPageControl7.PerformLayout()
      Me.UltraTabPageControl13.ResumeLayout(False)
      Me.GroupBox1.ResumeLayout(False)
      Me.GroupBox1.PerformLayout()
      CType(Me.nudDayOn, System.ComponentModel.ISupportInitialize).EndInit()
      Me.UltraTabPageControl8.ResumeLayout(False)
      Me.Panel4.ResumeLayout(False)
      Me.Panel4.PerformLayout()
      Me.Panel2.ResumeLayout(False)
      Me.Panel2.PerformLayout()
      Me.UltraTabPageControl9.ResumeLayout(False)
      CType(Me.utmMainToolBar, System.ComponentModel.ISupportInitialize).EndInit()
      Me.Panel3.ResumeLayout(False)
      CType(Me.utcVelroVioHRStartUpWizard, System.ComponentModel.ISupportInitialize).EndInit()
      Me.utcVelroVioHRStartUpWizard.ResumeLayout(False)
      Me.Panel1.ResumeLayout(False)
      Me.Panel1.PerformLayout()
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents utmMainToolBar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
   Friend WithEvents Panel3 As System.Windows.Forms.Panel
   Friend WithEvents utcVelroVioHRStartUpWizard As Infragistics.Win.UltraWinTabControl.UltraTabControl
   Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
   Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
   Public WithEvents Label2 As System.Windows.Forms.Label
   Public WithEvents Label3 As System.Windows.Forms.Label
   Public WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
   Friend WithEvents Label6 As System.Windows.Forms.Label
   Public WithEvents txtCompanyName As System.Windows.Forms.TextBox
   Public WithEvents Label10 As System.Windows.Forms.Label
   Public WithEvents Label11 As System.Windows.Forms.Label
   Public WithEvents Label12 As System.Windows.Forms.Label
   Friend WithEvents Label13 As System.Windows.Forms.Label
   Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
   Public WithEvents mtxtRegistrationKey As System.Windows.Forms.MaskedTextBox
   Public WithEvents mtxtLicenceKey As System.Windows.Forms.MaskedTextBox
   Public WithEvents Label14 As System.Windows.Forms.Label
   Public WithEvents Label15 As System.Windows.Forms.Label
   Public WithEvents Label16 As System.Windows.Forms.Label
   Public WithEvents Label17 As System.Windows.Forms.Label
   Public WithEvents Label18 As System.Windows.Forms.Label
   Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
   Public WithEvents Label19 As System.Windows.Forms.Label
   Public WithEvents txtAutoRunUtilities As System.Windows.Forms.TextBox
   Public WithEvents Label20 As System.Windows.Forms.Label
   Public WithEvents Label21 As System.Windows.Forms.Label
   Public WithEvents Label22 As System.Windows.Forms.Label
   Public WithEvents Label23 As System.Windows.Forms.Label
   Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
   Public WithEvents Label25 As System.Windows.Forms.Label
   Friend WithEvents optGetEmployesNo As System.Windows.Forms.RadioButton
   Friend WithEvents optGetEmployesYes As System.Windows.Forms.RadioButton
   Public WithEvents Label26 As System.Windows.Forms.Label
   Public WithEvents Label27 As System.Windows.Forms.Label
   Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
   Public WithEvents Label28 As System.Windows.Forms.Label
   Public WithEvents Label29 As System.Windows.Forms.Label
   Friend WithEvents Label30 As System.Windows.Forms.Label
   Friend WithEvents Label36 As System.Windows.Forms.Label
   Public WithEvents Label37 As System.Windows.Forms.Label
   Public WithEvents Label38 As System.Windows.Forms.Label
   Friend WithEvents Label39 As System.Windows.Forms.Label
   Public WithEvents Label40 As System.Windows.Forms.Label
   Public WithEvents Label41 As System.Windows.Forms.Label
   Public WithEvents Label44 As System.Windows.Forms.Label
   Public WithEvents Label45 As System.Windows.Forms.Label
   Public WithEvents Label46 As System.Windows.Forms.Label
   Public WithEvents Label47 As System.Windows.Forms.Label
   Friend WithEvents UltraTabPageControl13 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
   Public WithEvents Label48 As System.Windows.Forms.Label
   Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents nudDayOn As System.Windows.Forms.NumericUpDown
   Public WithEvents optOnExit As System.Windows.Forms.RadioButton
   Public WithEvents optDaily As System.Windows.Forms.RadioButton
   Public WithEvents optWeekly As System.Windows.Forms.RadioButton
   Public WithEvents cmbWeeklyOn As System.Windows.Forms.ComboBox
   Public WithEvents optNever As System.Windows.Forms.RadioButton
   Public WithEvents optMonthlyOnDay As System.Windows.Forms.RadioButton
   Public WithEvents Label60 As System.Windows.Forms.Label
   Public WithEvents Label64 As System.Windows.Forms.Label
   Friend WithEvents Panel1 As System.Windows.Forms.Panel
   Friend WithEvents A As System.Windows.Forms.Label
   Friend WithEvents lblWelcome As System.Windows.Forms.Label
   Friend WithEvents lblCompanyName As System.Windows.Forms.Label
   Friend WithEvents lblLicensingandRegistration As System.Windows.Forms.Label
   Friend WithEvents lblDatabaseMaintenance As System.Windows.Forms.Label
   Friend WithEvents lblFinish As System.Windows.Forms.Label
   Friend WithEvents lblImportDataFromVelroVio As System.Windows.Forms.Label
   Friend WithEvents lblAutomaticBackup As System.Windows.Forms.Label
   Friend WithEvents B As System.Windows.Forms.Label
   Friend WithEvents C As System.Windows.Forms.Label
   Friend WithEvents E As System.Windows.Forms.Label
   Friend WithEvents D As System.Windows.Forms.Label
   Friend WithEvents G As System.Windows.Forms.Label
   Friend WithEvents F As System.Windows.Forms.Label
   Friend WithEvents _Panel3_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
   Friend WithEvents _Panel3_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
   Friend WithEvents _Panel3_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
   Friend WithEvents _Panel3_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
   Friend WithEvents optGetVacAndSickNo As System.Windows.Forms.RadioButton
   Friend WithEvents optGetVacAndSickYes As System.Windows.Forms.RadioButton
   Public WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents Panel4 As System.Windows.Forms.Panel
   Friend WithEvents Panel2 As System.Windows.Forms.Panel
   Public WithEvents Label4 As System.Windows.Forms.Label

End Class
