Option Explicit On

Imports VelroVioHRStartupWizard.clsBQHRRegistry, VelroVioHRStartupWizard.mdlMain, System.Data.OleDb, BQToBQHRIntegration, VelroVioHRStartupWizard
Imports GARLENIX.frmMain

''' <summary>
''' Floating navigator with icon shortcuts to the HR screens, a hover glow on each icon,
''' drag-to-move, and links to web pages.
''' </summary>
Public Class frmNavigator
    Inherits System.Windows.Forms.Form
    Private myConn As New OleDb.OleDbConnection
    Private Shared m_vb6FormDefInstance As frmNavigator
    Private Shared m_InitializingDefInstance As Boolean
    Private myReg As clsBQHRRegistry
    Private fb_FormLoading As Boolean
    Private fb_GlowOn As Boolean
    Private _StartXY As System.Drawing.Point
    Private _MouseDown As Boolean
    Private Shared fbAllowRead As Boolean = True

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ' this helps with the flickering when repainting/moving the form
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Public Shared Property DefInstance() As frmNavigator
        Get
            ' Lazily creates one shared instance and recreates it after disposal. A read that
            ' finds a live instance also brings it to the front.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmNavigator()
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            ' Returns the cached instance, whether new or existing.
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmNavigator)
            ' Replaces the cached instance. Assigning Nothing makes the next read construct a new
            ' form.
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region

    Private Sub frmNavigator_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' A minimized form saves nothing. A maximized form saves only State "2", so the last
        ' normal bounds stored earlier are kept for the next restore.
        If Not (WindowState = FormWindowState.Maximized) And Not (WindowState = FormWindowState.Minimized) Then
            myReg.gf_SaveRegSetting("Top", Me.Top, "")
            myReg.gf_SaveRegSetting("Height", Me.Height, "")
            myReg.gf_SaveRegSetting("Width", Me.Width, "")
            myReg.gf_SaveRegSetting("Left", Me.Left, "")
            myReg.gf_SaveRegSetting("State", "0", "")
        ElseIf WindowState = FormWindowState.Maximized Then
            myReg.gf_SaveRegSetting("State", "2", "")
        End If
    End Sub

    Private Sub frmNavigator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fb_FormLoading = True
        ' The designer uses FixedSingle with no control box. Removing the border at load leaves
        ' dragging to the TopPanel and pnlMain handlers and closing to lblClose.
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Dim lHeight, lLeft, lTop, lWidth As Integer
        ' Every step in this block depends on the ones before it. Any exception, including one
        ' from Me.Parent or a missing image file, lands in the empty Catch, and the remaining
        ' steps such as creating myReg and applying the theme are skipped.
        Try
            ' Centres on the parent's client area using the designer size, not the 619 x 286 set
            ' below. For a client width of 1000 and a form width of 619, (1000 - 619) / 2 = 190.5,
            ' which CInt rounds to even, giving 190.
            lLeft = CInt((Me.Parent.ClientSize.Width - Me.Width) / 2)
            lTop = CInt((Me.Parent.ClientSize.Height - Me.Height) / 2)
            lWidth = Me.Width
            lHeight = Me.Height
            Me.myReg = New clsBQHRRegistry(Me)
            ' The centred position and the current size are passed as the second argument of each
            ' lookup. The size read back here is overwritten two lines down.
            Me.SetBounds(myReg.gf_GetRegSetting("Left", lLeft), myReg.gf_GetRegSetting("Top", lTop), myReg.gf_GetRegSetting("Width", lWidth), myReg.gf_GetRegSetting("height", lHeight))
            ' Width and Height are forced after SetBounds, so only the saved Left and Top take
            ' effect and the panel always opens at 619 x 286.
            Me.Width = 619
            Me.Height = 286
            ImgEmployee.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "employee.png"))
            ImgJournal.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeJournal.png"))
            ImgAssignBenefits.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "Employee_Benefit_Assignment.png"))
            ImgBenefitUsage.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeBenefitUsage.png"))
            ImgIncidents.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeIncident.png"))
            ImgReview.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeReview.png"))
            ImgSalary.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "SalaryHistory.png"))
            BQHRRefresh()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub BQHRRefresh()
        ' Any theme value other than these three leaves the header image and the Infragistics
        ' style as they were.
        Select Case My.Forms.frmPrefrences.gp_GlobalprefOptionsTab("OPTstheme")
            Case "Blue"
                TopPanel.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "Top_Pnl1.jpg"))
                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXBlue.isl")
            Case "Black"
                TopPanel.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "Top_Pnl1_Black.jpg"))
                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXBlack.isl")
            Case "Silver"
                TopPanel.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "Top_Pnl1_Silver.jpg"))
                Infragistics.Win.AppStyling.StyleManager.Load(AppPath & "\GARLENIXSilver.isl")
        End Select
        ' Lets pending paint messages run so the new header image and style show before this
        ' returns.
        Application.DoEvents()
    End Sub

    Private Sub ImgEmployee_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgEmployee.MouseMove
        ' Tag holds "0" or "1" as a string and is compared as a number. Loading the glow image
        ' only on the 0 to 1 change keeps repeated MouseMove events from reopening the file on
        ' every pixel.
        If ImgEmployee.Tag = 0 Then
            ImgEmployee.Tag = "1"
            ImgEmployee.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "employee_glow.png"))
            lblEmployee.ForeColor = Color.OliveDrab
            Application.DoEvents()
        End If
        ' Set on every move so the next MouseMove on pnlMain knows at least one icon may need
        ' resetting.
        fb_GlowOn = True
    End Sub

    Private Sub ImgJournal_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgJournal.MouseMove
        If ImgJournal.Tag = 0 Then
            ImgJournal.Tag = "1"
            ImgJournal.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeJournal_Glow.png"))
            lblJournal.ForeColor = Color.OliveDrab
            Application.DoEvents()
        End If
        fb_GlowOn = True
    End Sub

    Private Sub ImgAssignBenefits_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgAssignBenefits.MouseMove
        If ImgAssignBenefits.Tag = 0 Then
            ImgAssignBenefits.Tag = "1"
            ImgAssignBenefits.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "Employee_Benefit_Assignment_Glow.png"))
            lblAssignBenefits.ForeColor = Color.OliveDrab
            Application.DoEvents()
        End If
        fb_GlowOn = True
    End Sub

    Private Sub ImgBenefitUsage_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgBenefitUsage.MouseMove
        If ImgBenefitUsage.Tag = 0 Then
            ImgBenefitUsage.Tag = "1"
            ImgBenefitUsage.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeBenefitUsage_Glow.png"))
            lblBenefitUsage.ForeColor = Color.OliveDrab
            Application.DoEvents()
        End If
        fb_GlowOn = True
    End Sub

    Private Sub ImgIncidents_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgIncidents.MouseMove
        If ImgIncidents.Tag = 0 Then
            ImgIncidents.Tag = "1"
            ImgIncidents.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeIncident_Glow.png"))
            lblIncidents.ForeColor = Color.OliveDrab
            Application.DoEvents()
        End If
        fb_GlowOn = True
    End Sub

    Private Sub ImgReview_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgReview.MouseMove
        If ImgReview.Tag = 0 Then
            ImgReview.Tag = "1"
            ImgReview.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeReview_Glow.png"))
            lblReview.ForeColor = Color.OliveDrab
            Application.DoEvents()
        End If
        fb_GlowOn = True
    End Sub

    Private Sub ImgSalary_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgSalary.MouseMove
        If ImgSalary.Tag = 0 Then
            ImgSalary.Tag = "1"
            ImgSalary.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "SalaryHistory_Glow.png"))
            lblSalary.ForeColor = Color.OliveDrab
            Application.DoEvents()
        End If
        fb_GlowOn = True
    End Sub

    ''' <summary>
    ''' This fires only while the pointer is over pnlMain's own surface, not over an icon panel. So
    ''' moving off an icon onto the background is what clears its glow.
    ''' </summary>
    Private Sub pnlMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMain.MouseMove
        If fb_GlowOn Then
            ' Only enabled icons with Tag 1 are reset. A disabled icon keeps whatever image it
            ' had.
            If ImgEmployee.Enabled And ImgEmployee.Tag = 1 Then
                ImgEmployee.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "employee.png"))
                lblEmployee.ForeColor = Color.MediumSeaGreen
                ImgEmployee.Tag = 0
            End If
            If ImgJournal.Enabled And ImgJournal.Tag = 1 Then
                ImgJournal.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeJournal.png"))
                lblJournal.ForeColor = Color.MediumSeaGreen
                ImgJournal.Tag = 0
            End If
            If ImgAssignBenefits.Enabled And ImgAssignBenefits.Tag = 1 Then
                ImgAssignBenefits.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "Employee_Benefit_Assignment.png"))
                lblAssignBenefits.ForeColor = Color.MediumSeaGreen
                ImgAssignBenefits.Tag = 0
            End If
            If ImgBenefitUsage.Enabled And ImgBenefitUsage.Tag = 1 Then
                ImgBenefitUsage.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeBenefitUsage.png"))
                lblBenefitUsage.ForeColor = Color.MediumSeaGreen
                ImgBenefitUsage.Tag = 0
            End If
            If ImgIncidents.Enabled And ImgIncidents.Tag = 1 Then
                ImgIncidents.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeIncident.png"))
                lblIncidents.ForeColor = Color.MediumSeaGreen
                ImgIncidents.Tag = 0
            End If
            If ImgReview.Enabled And ImgReview.Tag = 1 Then
                ImgReview.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "EmployeeReview.png"))
                lblReview.ForeColor = Color.MediumSeaGreen
                ImgReview.Tag = 0
            End If
            If ImgSalary.Enabled And ImgSalary.Tag = 1 Then
                ImgSalary.BackgroundImage = Image.FromFile(IO.Path.Combine(AppPath, "Misc", "SalaryHistory.png"))
                lblSalary.ForeColor = Color.MediumSeaGreen
                ImgSalary.Tag = 0
            End If
            Application.DoEvents()
            fb_GlowOn = False
        End If
        ' Drag step that works in screen coordinates. _StartXY is updated on every move, so each
        ' delta is incremental. From (100,100) to (105,98), the form moves 5 right and 2 up.
        If _MouseDown Then
            Dim lDeltaX As Integer = Control.MousePosition.X - _StartXY.X
            Dim lDeltaY As Integer = Control.MousePosition.Y - _StartXY.Y
            _StartXY = Control.MousePosition
            Me.SuspendLayout()
            Me.Left = Me.Left + lDeltaX
            Me.Top = Me.Top + lDeltaY
            Me.ResumeLayout()
        End If
    End Sub

    Private Sub ImgEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        ImgEmployee.Click, lblEmployee.Click
        ' The key string is passed to fp_openForms exactly as written. The keys below vary in
        ' first-letter case and some contain spaces.
        fp_ShowForm("kEmployee")
    End Sub

    Private Sub ImgJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgJournal.Click, lblJournal.Click
        fp_ShowForm("kEmployeeJournal")
    End Sub

    Private Sub ImgAssignBenefits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgAssignBenefits.Click, lblAssignBenefits.Click
        fp_ShowForm("KAssignBenefits")
    End Sub

    Private Sub ImgBenefitUsage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgBenefitUsage.Click, lblBenefitUsage.Click
        fp_ShowForm("KBenefit Usage")
    End Sub

    Private Sub ImgIncidents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgIncidents.Click, lblIncidents.Click
        fp_ShowForm("KEmployee Incidents")
    End Sub

    Private Sub ImgReview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgReview.Click, lblReview.Click
        fp_ShowForm("kEmpReviews")
    End Sub

    Private Sub ImgSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgSalary.Click, lblSalary.Click
        fp_ShowForm("KSalaryHistory")
    End Sub

    Private Sub fp_ShowForm(ByVal mnuItem As String)
        ' The wait cursor covers the time frmMain spends opening the chosen screen and is reset
        ' afterwards.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Me.SuspendLayout()
        frmMain.DefInstance.fp_openForms(mnuItem)
        Me.ResumeLayout()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        Me.Close()
        ' Disposing after Close makes DefInstance see IsDisposed and build a fresh form on its
        ' next read.
        Me.Dispose()
    End Sub

    Private Sub pnlMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlMain.MouseLeave
        ' Leaving the panel ends any drag. A later MouseMove only moves the form again after a new
        ' MouseDown.
        _MouseDown = False
    End Sub

    Private Sub pnlMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMain.MouseUp
        _MouseDown = False
    End Sub

    Private Sub pnlMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMain.MouseDown
        _StartXY = Control.MousePosition
        _MouseDown = True
    End Sub

    ''' <summary>
    ''' Uses its own registry object instead of myReg, so this runs even when Load never reached the
    ''' point that sets myReg.
    ''' </summary>
    Private Sub frmNavigator_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim oReg As clsBQHRRegistry
        oReg = New clsBQHRRegistry(Me)
        oReg.SetReg()
        oReg = Nothing
    End Sub

    Private Sub LinkLabel1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        LinkLabel5.MouseLeave, LinkLabel4.MouseLeave, LinkLabel3.MouseLeave, LinkLabel2.MouseLeave, LinkLabel1.MouseLeave, lnk1.MouseLeave
        Dim lnkLabel As LinkLabel = CType(sender, LinkLabel)
        lnkLabel.LinkColor = Color.RoyalBlue
        ' Restores the 8 pt size used before hovering, keeping the font family and style.
        lnkLabel.Font = New System.Drawing.Font(lnkLabel.Font.FontFamily, 8.0F, lnkLabel.Font.Style)
    End Sub

    Private Sub LinkLabel1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        LinkLabel5.MouseHover, LinkLabel4.MouseHover, LinkLabel3.MouseHover, LinkLabel2.MouseHover, LinkLabel1.MouseHover, lnk1.MouseHover
        Dim lnkLabel As LinkLabel = CType(sender, LinkLabel)
        lnkLabel.LinkColor = Color.Blue
        ' Enlarges to 9 pt on hover. The Leave handler above puts it back to 8 pt.
        lnkLabel.Font = New System.Drawing.Font(lnkLabel.Font.FontFamily, 9.0F, lnkLabel.Font.Style)
    End Sub

    Private Sub pnlHeader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseDown
        _StartXY = Control.MousePosition
        _MouseDown = True
        ' Grabbing the header of a maximized form first restores it to normal size so it can be
        ' dragged.
        If WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub pnlHeader_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopPanel.MouseLeave
        _MouseDown = False
    End Sub

    Private Sub pnlHeader_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseMove
        If _MouseDown Then
            Dim lDeltaX As Integer = Control.MousePosition.X - _StartXY.X
            Dim lDeltaY As Integer = Control.MousePosition.Y - _StartXY.Y
            _StartXY = Control.MousePosition
            Me.SuspendLayout()
            Me.Left = Me.Left + lDeltaX
            Me.Top = Me.Top + lDeltaY
            Me.ResumeLayout()
        End If
    End Sub

    Private Sub pnlHeader_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseUp
        _MouseDown = False
    End Sub

    Private Sub lnk1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk1.LinkClicked
        ' No browser opens on every system; a link that cannot open does nothing.
        On Error Resume Next
        Dim psi As New ProcessStartInfo("http:\\www.hrsuite.example")
        Process.Start(psi)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Dim psi As New ProcessStartInfo("http://www.hrsuite.example/Support.asp")
        Process.Start(psi)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        Dim psi As New ProcessStartInfo("http://www.hrsuite.example/ProductPages/products.asp")
        Process.Start(psi)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        Dim psi As New ProcessStartInfo("http://www.hrsuite.example/Consulting/Consulting.htm")
        Process.Start(psi)
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        Dim psi As New ProcessStartInfo("http://www.vendor.example/Trainingportal/traininglist.aspx")
        Process.Start(psi)
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        Dim psi As New ProcessStartInfo("http://www.vendor.example/ProductPages/HR.htm")
        Process.Start(psi)
    End Sub

    Private Sub TopPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TopPanel.Paint
    End Sub
End Class
