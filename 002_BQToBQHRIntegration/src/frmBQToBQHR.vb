''' <summary>
''' Progress window of the employee transfer from the VelroVio payroll datafile
''' (clsGetBQToBQHREmployees): the "i/N" status line and a bar from 0 to 100.
''' </summary>
Public Class frmBQToBQHR
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public WithEvents lblTransferStatus As System.Windows.Forms.Label
    Public WithEvents prgEmpStatus As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTransferStatus = New System.Windows.Forms.Label
        Me.prgEmpStatus = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'lblTransferStatus
        '
        Me.lblTransferStatus.Location = New System.Drawing.Point(8, 16)
        Me.lblTransferStatus.Name = "lblTransferStatus"
        Me.lblTransferStatus.Size = New System.Drawing.Size(368, 23)
        Me.lblTransferStatus.TabIndex = 0
        '
        'prgEmpStatus
        '
        Me.prgEmpStatus.Location = New System.Drawing.Point(8, 48)
        Me.prgEmpStatus.Name = "prgEmpStatus"
        Me.prgEmpStatus.Size = New System.Drawing.Size(368, 23)
        Me.prgEmpStatus.TabIndex = 1
        '
        'frmBQToBQHR
        '
        Me.ClientSize = New System.Drawing.Size(384, 90)
        Me.Controls.Add(Me.lblTransferStatus)
        Me.Controls.Add(Me.prgEmpStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBQToBQHR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VelroVio HR"
        Me.ResumeLayout(False)

    End Sub

    Private Shared m_vb6FormDefInstance As frmBQToBQHR
    Public Shared Property DefInstance() As frmBQToBQHR
        Get
            ' A form closed by the user is disposed, so the next read after Close builds a new
            ' form instead of returning the dead one. A form assigned through the setter is handed
            ' out until it is disposed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New frmBQToBQHR()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmBQToBQHR)
            m_vb6FormDefInstance = Value
        End Set
    End Property
End Class
