Partial Class frmEmpContacts
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim TextBoxTool1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kShowGrid")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDelete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNew")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxTool2 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGo")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kShowGrid")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrint")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpContactListRpt")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpContact(Detail)Rpt")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpContactListRpt")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpContact(Detail)Rpt")
        Dim UltraDockableGroupPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("7a2f6925-473e-4c08-9ec3-01f374b55d63"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("21708d8a-ec69-4b80-a091-9dd92ed7379d"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("7a2f6925-473e-4c08-9ec3-01f374b55d63"), -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpContacts))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtHomePhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtCellPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtfax = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtWorkPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtEmpID = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbRelation = New System.Windows.Forms.ComboBox
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.ChkEmergency = New System.Windows.Forms.CheckBox
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.txtcountry = New System.Windows.Forms.TextBox
        Me.txtcity = New System.Windows.Forms.TextBox
        Me.txtStreet1 = New System.Windows.Forms.TextBox
        Me.txtStreet2 = New System.Windows.Forms.TextBox
        Me.txtContactName = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdEmp = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmEmpContacts_Fill_Panel = New System.Windows.Forms.Panel
        Me.grdcontacts = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._frmEmpContacts_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpContacts_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpContacts_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.daContacts = New System.Data.OleDb.OleDbDataAdapter
        Me.delCmd = New System.Data.OleDb.OleDbCommand
        Me.InsCmd = New System.Data.OleDb.OleDbCommand
        Me.selCmd = New System.Data.OleDb.OleDbCommand
        Me.updCmd = New System.Data.OleDb.OleDbCommand
        Me.DockEmpContact = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmEmpContactsUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpContactsUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpContactsUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpContactsUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmEmpContactsAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmEmpContacts_Fill_Panel.SuspendLayout()
        CType(Me.grdcontacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockEmpContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.txtHomePhone)
        Me.UltraTabPageControl1.Controls.Add(Me.txtCellPhone)
        Me.UltraTabPageControl1.Controls.Add(Me.txtfax)
        Me.UltraTabPageControl1.Controls.Add(Me.txtWorkPhone)
        Me.UltraTabPageControl1.Controls.Add(Me.txtEmpID)
        Me.UltraTabPageControl1.Controls.Add(Me.Label15)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbRelation)
        Me.UltraTabPageControl1.Controls.Add(Me.cmbState)
        Me.UltraTabPageControl1.Controls.Add(Me.ChkEmergency)
        Me.UltraTabPageControl1.Controls.Add(Me.txtZip)
        Me.UltraTabPageControl1.Controls.Add(Me.txtcountry)
        Me.UltraTabPageControl1.Controls.Add(Me.txtcity)
        Me.UltraTabPageControl1.Controls.Add(Me.txtStreet1)
        Me.UltraTabPageControl1.Controls.Add(Me.txtStreet2)
        Me.UltraTabPageControl1.Controls.Add(Me.txtContactName)
        Me.UltraTabPageControl1.Controls.Add(Me.Label14)
        Me.UltraTabPageControl1.Controls.Add(Me.Label13)
        Me.UltraTabPageControl1.Controls.Add(Me.Label12)
        Me.UltraTabPageControl1.Controls.Add(Me.Label11)
        Me.UltraTabPageControl1.Controls.Add(Me.Label10)
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.Label8)
        Me.UltraTabPageControl1.Controls.Add(Me.Label7)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(556, 210)
        '
        'txtHomePhone
        '
        Me.txtHomePhone.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtHomePhone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtHomePhone.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.txtHomePhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.txtHomePhone.InputMask = "(###) ###-####"
        Me.txtHomePhone.Location = New System.Drawing.Point(424, 126)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Size = New System.Drawing.Size(112, 20)
        Me.txtHomePhone.TabIndex = 11
        Me.txtHomePhone.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.txtHomePhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtCellPhone
        '
        Me.txtCellPhone.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtCellPhone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtCellPhone.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.txtCellPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.txtCellPhone.InputMask = "(###) ###-####"
        Me.txtCellPhone.Location = New System.Drawing.Point(424, 152)
        Me.txtCellPhone.Name = "txtCellPhone"
        Me.txtCellPhone.Size = New System.Drawing.Size(112, 20)
        Me.txtCellPhone.TabIndex = 12
        Me.txtCellPhone.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.txtCellPhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtfax
        '
        Me.txtfax.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtfax.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtfax.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.txtfax.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.txtfax.InputMask = "(###) ###-####"
        Me.txtfax.Location = New System.Drawing.Point(424, 178)
        Me.txtfax.Name = "txtfax"
        Me.txtfax.Size = New System.Drawing.Size(112, 20)
        Me.txtfax.TabIndex = 13
        Me.txtfax.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.txtfax.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.ClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtWorkPhone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtWorkPhone.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.txtWorkPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.txtWorkPhone.InputMask = "(###) ###-####"
        Me.txtWorkPhone.Location = New System.Drawing.Point(424, 100)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Size = New System.Drawing.Size(112, 20)
        Me.txtWorkPhone.TabIndex = 10
        Me.txtWorkPhone.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.txtWorkPhone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtEmpID
        '
        Me.txtEmpID.Location = New System.Drawing.Point(98, 14)
        Me.txtEmpID.Name = "txtEmpID"
        Me.txtEmpID.Size = New System.Drawing.Size(184, 20)
        Me.txtEmpID.TabIndex = 29
        Me.txtEmpID.TabStop = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(2, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 14)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Employee ID:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbRelation
        '
        Me.cmbRelation.Location = New System.Drawing.Point(366, 14)
        Me.cmbRelation.Name = "cmbRelation"
        Me.cmbRelation.Size = New System.Drawing.Size(170, 21)
        Me.cmbRelation.TabIndex = 2
        '
        'cmbState
        '
        Me.cmbState.Location = New System.Drawing.Point(248, 152)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(90, 21)
        Me.cmbState.TabIndex = 7
        '
        'ChkEmergency
        '
        Me.ChkEmergency.BackColor = System.Drawing.Color.Transparent
        Me.ChkEmergency.Location = New System.Drawing.Point(366, 48)
        Me.ChkEmergency.Name = "ChkEmergency"
        Me.ChkEmergency.Size = New System.Drawing.Size(152, 16)
        Me.ChkEmergency.TabIndex = 3
        Me.ChkEmergency.Text = "Emergency Contact"
        Me.ChkEmergency.UseVisualStyleBackColor = False
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(98, 180)
        Me.txtZip.MaxLength = 10
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(100, 20)
        Me.txtZip.TabIndex = 8
        '
        'txtcountry
        '
        Me.txtcountry.Location = New System.Drawing.Point(248, 180)
        Me.txtcountry.Name = "txtcountry"
        Me.txtcountry.Size = New System.Drawing.Size(90, 20)
        Me.txtcountry.TabIndex = 9
        '
        'txtcity
        '
        Me.txtcity.Location = New System.Drawing.Point(98, 152)
        Me.txtcity.Name = "txtcity"
        Me.txtcity.Size = New System.Drawing.Size(102, 20)
        Me.txtcity.TabIndex = 6
        '
        'txtStreet1
        '
        Me.txtStreet1.Location = New System.Drawing.Point(98, 100)
        Me.txtStreet1.Name = "txtStreet1"
        Me.txtStreet1.Size = New System.Drawing.Size(184, 20)
        Me.txtStreet1.TabIndex = 4
        '
        'txtStreet2
        '
        Me.txtStreet2.Location = New System.Drawing.Point(98, 126)
        Me.txtStreet2.Name = "txtStreet2"
        Me.txtStreet2.Size = New System.Drawing.Size(184, 20)
        Me.txtStreet2.TabIndex = 5
        '
        'txtContactName
        '
        Me.txtContactName.Location = New System.Drawing.Point(98, 46)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(184, 20)
        Me.txtContactName.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(346, 181)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 14)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Fax:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(346, 155)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 14)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Cell Phone:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(346, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 14)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Home Phone:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(346, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 14)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Work Phone:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(56, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 14)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Zip:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(198, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 14)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Country:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(206, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "State:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(30, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "City:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(30, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Street:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(298, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Relation:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(14, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Contact Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(116, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(420, 2)
        Me.Label2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(2, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Contact's Information:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdEmp
        '
        Me.grdEmp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdEmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdEmp.Location = New System.Drawing.Point(0, 18)
        Me.grdEmp.Name = "grdEmp"
        Me.grdEmp.Size = New System.Drawing.Size(177, 328)
        Me.grdEmp.TabIndex = 3
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.BackColorInternal = System.Drawing.SystemColors.Control
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(556, 210)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Me.UltraTabControl1.TabIndex = 2
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "tab1"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(556, 210)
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
        UltraToolbar1.FloatingSize = New System.Drawing.Size(605, 48)
        TextBoxTool1.InstanceProps.Width = 156
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {TextBoxTool1, ButtonTool1, ButtonTool2, PopupMenuTool1, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.BelowImage
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool9.SharedPropsInternal.Caption = "&Help"
        ButtonTool9.SharedPropsInternal.Category = "Buttons"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool9.SharedPropsInternal.ToolTipText = "Display help for Employee Contact screen"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool10.SharedPropsInternal.Caption = "&Save"
        ButtonTool10.SharedPropsInternal.Category = "Buttons"
        ButtonTool10.SharedPropsInternal.ToolTipText = "Save employee contact"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool11.SharedPropsInternal.Caption = "&Delete"
        ButtonTool11.SharedPropsInternal.Category = "Buttons"
        ButtonTool11.SharedPropsInternal.ToolTipText = "Delete selected contact"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool12.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool12.SharedPropsInternal.Caption = "&New"
        ButtonTool12.SharedPropsInternal.Category = "Buttons"
        ButtonTool12.SharedPropsInternal.ToolTipText = "Add new contact"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool13.SharedPropsInternal.Caption = "&Close"
        ButtonTool13.SharedPropsInternal.Category = "Buttons"
        ButtonTool13.SharedPropsInternal.ToolTipText = "Close Employee Contact screen"
        TextBoxTool2.SharedPropsInternal.Category = "Search"
        TextBoxTool2.SharedPropsInternal.ToolTipText = "Enter search criteria"
        TextBoxTool2.Text = "Search"
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        StateButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        StateButtonTool1.SharedPropsInternal.Caption = "A&FC"
        StateButtonTool1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        StateButtonTool1.SharedPropsInternal.ToolTipText = "Auto Fit Columns"
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool14.SharedPropsInternal.Caption = "Cance&l"
        ButtonTool14.SharedPropsInternal.Enabled = False
        ButtonTool14.SharedPropsInternal.ToolTipText = "Cancel data that is being entered"
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool15.SharedPropsInternal.Caption = "Sea&rch"
        ButtonTool15.SharedPropsInternal.ToolTipText = "Search"
        ButtonTool16.SharedPropsInternal.Caption = "Sho&w Grid"
        ButtonTool16.SharedPropsInternal.ToolTipText = "Show employee grid"
        ButtonTool16.SharedPropsInternal.Visible = False
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        PopupMenuTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        PopupMenuTool2.SharedPropsInternal.Caption = "&Print"
        PopupMenuTool2.SharedPropsInternal.Category = "Buttons"
        PopupMenuTool2.SharedPropsInternal.ToolTipText = "View/Print Reports"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool17, ButtonTool18})
        ButtonTool19.SharedPropsInternal.Caption = "Employee Contact List"
        ButtonTool20.SharedPropsInternal.Caption = "Employee Contacts (Detail)"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, TextBoxTool2, StateButtonTool1, ButtonTool14, ButtonTool15, ButtonTool16, PopupMenuTool2, ButtonTool19, ButtonTool20})
        '
        'frmEmpContacts_Fill_Panel
        '
        Me.frmEmpContacts_Fill_Panel.Controls.Add(Me.grdcontacts)
        Me.frmEmpContacts_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.frmEmpContacts_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmEmpContacts_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmEmpContacts_Fill_Panel.Location = New System.Drawing.Point(182, 50)
        Me.frmEmpContacts_Fill_Panel.Name = "frmEmpContacts_Fill_Panel"
        Me.frmEmpContacts_Fill_Panel.Size = New System.Drawing.Size(559, 346)
        Me.frmEmpContacts_Fill_Panel.TabIndex = 0
        '
        'grdcontacts
        '
        Me.grdcontacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdcontacts.Location = New System.Drawing.Point(0, 210)
        Me.grdcontacts.Name = "grdcontacts"
        Me.grdcontacts.Size = New System.Drawing.Size(556, 135)
        Me.grdcontacts.TabIndex = 14
        Me.grdcontacts.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        '_frmEmpContacts_Toolbars_Dock_Area_Left
        '
        Me._frmEmpContacts_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpContacts_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpContacts_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmEmpContacts_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpContacts_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpContacts_Toolbars_Dock_Area_Left.Name = "_frmEmpContacts_Toolbars_Dock_Area_Left"
        Me._frmEmpContacts_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 346)
        Me._frmEmpContacts_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmEmpContacts_Toolbars_Dock_Area_Right
        '
        Me._frmEmpContacts_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpContacts_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpContacts_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmEmpContacts_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpContacts_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(741, 50)
        Me._frmEmpContacts_Toolbars_Dock_Area_Right.Name = "_frmEmpContacts_Toolbars_Dock_Area_Right"
        Me._frmEmpContacts_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 346)
        Me._frmEmpContacts_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmEmpContacts_Toolbars_Dock_Area_Top
        '
        Me._frmEmpContacts_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpContacts_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpContacts_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmEmpContacts_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpContacts_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmEmpContacts_Toolbars_Dock_Area_Top.Name = "_frmEmpContacts_Toolbars_Dock_Area_Top"
        Me._frmEmpContacts_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(741, 50)
        Me._frmEmpContacts_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmEmpContacts_Toolbars_Dock_Area_Bottom
        '
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 396)
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom.Name = "_frmEmpContacts_Toolbars_Dock_Area_Bottom"
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(741, 0)
        Me._frmEmpContacts_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'daContacts
        '
        Me.daContacts.DeleteCommand = Me.delCmd
        Me.daContacts.InsertCommand = Me.InsCmd
        Me.daContacts.SelectCommand = Me.selCmd
        Me.daContacts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpContacts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ContactCellPhone", "ContactCellPhone"), New System.Data.Common.DataColumnMapping("ContactCity", "ContactCity"), New System.Data.Common.DataColumnMapping("ContactCountry", "ContactCountry"), New System.Data.Common.DataColumnMapping("ContactFax", "ContactFax"), New System.Data.Common.DataColumnMapping("ContactHPhone", "ContactHPhone"), New System.Data.Common.DataColumnMapping("ContactID", "ContactID"), New System.Data.Common.DataColumnMapping("ContactName", "ContactName"), New System.Data.Common.DataColumnMapping("ContactPhone", "ContactPhone"), New System.Data.Common.DataColumnMapping("ContactRelation", "ContactRelation"), New System.Data.Common.DataColumnMapping("ContactState", "ContactState"), New System.Data.Common.DataColumnMapping("ContactStreet", "ContactStreet"), New System.Data.Common.DataColumnMapping("ContactStreet2", "ContactStreet2"), New System.Data.Common.DataColumnMapping("ContactZip", "ContactZip"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("isEmergencyContact", "isEmergencyContact"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated")})})
        Me.daContacts.UpdateCommand = Me.updCmd
        '
        'delCmd
        '
        Me.delCmd.CommandText = "DELETE FROM EmpContacts WHERE (ContactID = ?)"
        Me.delCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_ContactID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'InsCmd
        '
        Me.InsCmd.CommandText = resources.GetString("InsCmd.CommandText")
        Me.InsCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactCellPhone"), New System.Data.OleDb.OleDbParameter("ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, "ContactCity"), New System.Data.OleDb.OleDbParameter("ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "ContactCountry"), New System.Data.OleDb.OleDbParameter("ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactFax"), New System.Data.OleDb.OleDbParameter("ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactHPhone"), New System.Data.OleDb.OleDbParameter("ContactID", System.Data.OleDb.OleDbType.Guid, 0, "ContactID"), New System.Data.OleDb.OleDbParameter("ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, "ContactName"), New System.Data.OleDb.OleDbParameter("ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactPhone"), New System.Data.OleDb.OleDbParameter("ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactRelation"), New System.Data.OleDb.OleDbParameter("ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, "ContactState"), New System.Data.OleDb.OleDbParameter("ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet"), New System.Data.OleDb.OleDbParameter("ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet2"), New System.Data.OleDb.OleDbParameter("ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, "ContactZip"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, "isEmergencyContact"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated")})
        '
        'selCmd
        '
        Me.selCmd.CommandText = resources.GetString("selCmd.CommandText")
        '
        'updCmd
        '
        Me.updCmd.CommandText = resources.GetString("updCmd.CommandText")
        Me.updCmd.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactCellPhone"), New System.Data.OleDb.OleDbParameter("ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, "ContactCity"), New System.Data.OleDb.OleDbParameter("ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "ContactCountry"), New System.Data.OleDb.OleDbParameter("ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactFax"), New System.Data.OleDb.OleDbParameter("ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactHPhone"), New System.Data.OleDb.OleDbParameter("ContactID", System.Data.OleDb.OleDbType.Guid, 0, "ContactID"), New System.Data.OleDb.OleDbParameter("ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, "ContactName"), New System.Data.OleDb.OleDbParameter("ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactPhone"), New System.Data.OleDb.OleDbParameter("ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactRelation"), New System.Data.OleDb.OleDbParameter("ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, "ContactState"), New System.Data.OleDb.OleDbParameter("ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet"), New System.Data.OleDb.OleDbParameter("ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet2"), New System.Data.OleDb.OleDbParameter("ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, "ContactZip"), New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"), New System.Data.OleDb.OleDbParameter("isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, "isEmergencyContact"), New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Original_ContactID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'DockEmpContact
        '
        Me.DockEmpContact.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.DockEmpContact.BorderStyleUnpinnedTabArea = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.DockEmpContact.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.DockEmpContact.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Office2007
        DockableControlPane1.Control = Me.grdEmp
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(6, 4, 110, 326)
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "Employee(s)"
        DockableControlPane1.TextTab = "Show Employee(s)"
        DockableControlPane1.ToolTipCaption = "Show/Hide Employee Grid"
        DockableControlPane1.ToolTipTab = "Show Employee(s)"
        UltraDockableGroupPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        UltraDockableGroupPane1.Size = New System.Drawing.Size(177, 345)
        Me.DockEmpContact.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {UltraDockableGroupPane1})
        Me.DockEmpContact.HostControl = Me
        '
        '_frmEmpContactsUnpinnedTabAreaLeft
        '
        Me._frmEmpContactsUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmEmpContactsUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpContactsUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpContactsUnpinnedTabAreaLeft.Name = "_frmEmpContactsUnpinnedTabAreaLeft"
        Me._frmEmpContactsUnpinnedTabAreaLeft.Owner = Me.DockEmpContact
        Me._frmEmpContactsUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 346)
        Me._frmEmpContactsUnpinnedTabAreaLeft.TabIndex = 5
        '
        '_frmEmpContactsUnpinnedTabAreaRight
        '
        Me._frmEmpContactsUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmEmpContactsUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpContactsUnpinnedTabAreaRight.Location = New System.Drawing.Point(741, 50)
        Me._frmEmpContactsUnpinnedTabAreaRight.Name = "_frmEmpContactsUnpinnedTabAreaRight"
        Me._frmEmpContactsUnpinnedTabAreaRight.Owner = Me.DockEmpContact
        Me._frmEmpContactsUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 346)
        Me._frmEmpContactsUnpinnedTabAreaRight.TabIndex = 6
        '
        '_frmEmpContactsUnpinnedTabAreaTop
        '
        Me._frmEmpContactsUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmEmpContactsUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpContactsUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 50)
        Me._frmEmpContactsUnpinnedTabAreaTop.Name = "_frmEmpContactsUnpinnedTabAreaTop"
        Me._frmEmpContactsUnpinnedTabAreaTop.Owner = Me.DockEmpContact
        Me._frmEmpContactsUnpinnedTabAreaTop.Size = New System.Drawing.Size(741, 0)
        Me._frmEmpContactsUnpinnedTabAreaTop.TabIndex = 7
        '
        '_frmEmpContactsUnpinnedTabAreaBottom
        '
        Me._frmEmpContactsUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmEmpContactsUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpContactsUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 396)
        Me._frmEmpContactsUnpinnedTabAreaBottom.Name = "_frmEmpContactsUnpinnedTabAreaBottom"
        Me._frmEmpContactsUnpinnedTabAreaBottom.Owner = Me.DockEmpContact
        Me._frmEmpContactsUnpinnedTabAreaBottom.Size = New System.Drawing.Size(741, 0)
        Me._frmEmpContactsUnpinnedTabAreaBottom.TabIndex = 8
        '
        '_frmEmpContactsAutoHideControl
        '
        Me._frmEmpContactsAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmEmpContactsAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmEmpContactsAutoHideControl.Name = "_frmEmpContactsAutoHideControl"
        Me._frmEmpContactsAutoHideControl.Owner = Me.DockEmpContact
        Me._frmEmpContactsAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmEmpContactsAutoHideControl.TabIndex = 9
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea1.Cursor = System.Windows.Forms.Cursors.Default
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 50)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.DockEmpContact
        Me.WindowDockingArea1.Size = New System.Drawing.Size(182, 346)
        Me.WindowDockingArea1.TabIndex = 10
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.grdEmp)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.DockEmpContact
        Me.DockableWindow2.Size = New System.Drawing.Size(177, 346)
        Me.DockableWindow2.TabIndex = 15
        '
        'frmEmpContacts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(741, 396)
        Me.Controls.Add(Me._frmEmpContactsAutoHideControl)
        Me.Controls.Add(Me.frmEmpContacts_Fill_Panel)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me._frmEmpContactsUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmEmpContactsUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmEmpContactsUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmEmpContactsUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmEmpContacts_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmEmpContacts_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmEmpContacts_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmEmpContacts_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(749, 430)
        Me.Name = "frmEmpContacts"
        Me.Text = "Employee Contacts"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.grdEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmEmpContacts_Fill_Panel.ResumeLayout(False)
        CType(Me.grdcontacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockEmpContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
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
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
	Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmEmpContacts_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmEmpContacts_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpContacts_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpContacts_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmpContacts_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents daContacts As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents grdEmp As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmbRelation As System.Windows.Forms.ComboBox
    Friend WithEvents txtContactName As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents txtcountry As System.Windows.Forms.TextBox
    Friend WithEvents txtcity As System.Windows.Forms.TextBox
    Friend WithEvents txtStreet1 As System.Windows.Forms.TextBox
    Friend WithEvents txtStreet2 As System.Windows.Forms.TextBox
    Friend WithEvents ChkEmergency As System.Windows.Forms.CheckBox
    Friend WithEvents grdcontacts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents txtEmpID As System.Windows.Forms.TextBox
    Friend WithEvents delCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents selCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents InsCmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents updCmd As System.Data.OleDb.OleDbCommand
	Friend WithEvents DockEmpContact As Infragistics.Win.UltraWinDock.UltraDockManager
	Friend WithEvents _frmEmpContactsUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
	Friend WithEvents _frmEmpContactsUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
	Friend WithEvents _frmEmpContactsUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
	Friend WithEvents _frmEmpContactsUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
	Friend WithEvents _frmEmpContactsAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
	Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
	Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtWorkPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtfax As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtCellPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtHomePhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
#End Region
End Class
