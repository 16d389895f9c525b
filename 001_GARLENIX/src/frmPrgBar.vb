' Keeps one shared progress-bar form that callers reach through a property, which rebuilds the
' form whenever it is missing or closed.
Imports Infragistics.Win.UltraWinProgressBar

Public Class frmPrgBar

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmPrgBar
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmPrgBar
        Get
            ' A disposed form cannot be shown again, so it is replaced with a new one, while a
            ' live form is brought to the front.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPrgBar()
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPrgBar)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

End Class
