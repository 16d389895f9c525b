''' <summary>
''' A dialog that centers itself on the primary screen when loaded and, on Cancel, hides itself to
''' ask for confirmation, either setting the shared gb_CancelPressed flag or showing itself again. A
''' shared default instance is created on first use, and again whenever the held one has been
''' disposed, so callers reach one live form.
''' </summary>
Public Class msgForm
#Region " Default Instance Member "
    '------------------------------------------------------------------------------
    ' Default Instance Member
    '------------------------------------------------------------------------------
    Private Shared m_vb6FormDefInstance As msgForm
    Private Shared m_InitializingDefInstance As Boolean

    Public Shared Property DefInstance() As msgForm
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New msgForm()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As msgForm)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub msgForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Integer division centers the form; a 1080-pixel-high screen and a 300-pixel form give
        ' Top = 390.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) \ 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) \ 2
        Me.Refresh()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            Me.Visible = False
            ' DoEvents lets the hide repaint before the modal confirmation box blocks the message
            ' loop.
            System.Windows.Forms.Application.DoEvents()
            ' Button2 is the default, so pressing Enter answers No and keeps the form.
            If MessageBox.Show("Are you sure you want to Cancel?", "Cancel Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                gb_CancelPressed = True
                Me.Visible = False
                System.Windows.Forms.Application.DoEvents()
            Else
                Me.Visible = True
                System.Windows.Forms.Application.DoEvents()
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
