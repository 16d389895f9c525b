Public Class frmSplash

    ''' <summary>
    ''' Startup is the splash that main shows while it connects; About is the Help menu's box,
    ''' shown modally and closed with OK.
    ''' </summary>
    Public Enum Role
        Startup = 0
        About = 1
    End Enum

    Private m_Role As Role = Role.Startup

    Public Sub New()
        InitializeComponent()
        lblVersion.Text = "Version " & Application.ProductVersion
    End Sub

    Public Property CalledAS() As Role
        Get
            Return m_Role
        End Get
        Set(ByVal Value As Role)
            m_Role = Value
            ' The About box has a frame, no progress bar and an OK button.
            cmdOK.Visible = (Value = Role.About)
            pbLoad.Visible = (Value = Role.Startup)
            lblProgress.Visible = (Value = Role.Startup)
            If Value = Role.About Then
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
                Me.Text = "About VelroVio HR"
                Me.ShowInTaskbar = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
            End If
        End Set
    End Property

End Class
