' Handles the update window's toolbar and links: links open through the shell, and the download
' button hides the window, runs gp_GetUpdates(False), then closes it.
Option Strict Off
Option Explicit On

Public Class frmUpdate
    #Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region

    Private Sub lblLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked
        ' The target comes from the label's Tag, not the clicked link text, and is converted late
        ' to a string under Option Strict Off.
        Dim OProcessStartInfo As New ProcessStartInfo(sender.Tag)
        Process.Start(OProcessStartInfo)
    End Sub


    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick

        Select Case e.Tool.Key
            Case "kHelp"
                ' Any error from the help call is ignored for the rest of this handler.
                On Error Resume Next
                mdlBQHRConstants.BQHRHelp(Me)
            Case "kDownload"
                ' The window stays hidden while the update call runs and is closed only after it
                ' returns.
                Me.Visible = False
                gp_GetUpdates(False)
                Me.Close()
            Case "kClose"
                Me.Close()
        End Select
    End Sub

    Private Sub txtMessage_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles txtMessage.LinkClicked
        System.Diagnostics.Process.Start(e.LinkText)

    End Sub

End Class
