<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class msgForm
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

    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Pnl2 As System.Windows.Forms.Panel
    Friend WithEvents Text2 As System.Windows.Forms.Label
    Friend WithEvents pbconv As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents pbProg As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents Text1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtProg As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(msgForm))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Pnl2 = New System.Windows.Forms.Panel
        Me.txtProg = New System.Windows.Forms.Label
        Me.pbProg = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.Text2 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.Label
        Me.pbconv = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Pnl2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(200, 117)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 35)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel "
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Pnl2
        '
        Me.Pnl2.BackColor = System.Drawing.Color.Transparent
        Me.Pnl2.Controls.Add(Me.txtProg)
        Me.Pnl2.Controls.Add(Me.pbProg)
        Me.Pnl2.Controls.Add(Me.Text2)
        Me.Pnl2.Location = New System.Drawing.Point(76, 53)
        Me.Pnl2.Name = "Pnl2"
        Me.Pnl2.Size = New System.Drawing.Size(331, 58)
        Me.Pnl2.TabIndex = 3
        '
        'txtProg
        '
        Me.txtProg.BackColor = System.Drawing.Color.Transparent
        Me.txtProg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtProg.Location = New System.Drawing.Point(161, 37)
        Me.txtProg.Name = "txtProg"
        Me.txtProg.Size = New System.Drawing.Size(167, 14)
        Me.txtProg.TabIndex = 5
        Me.txtProg.Text = "0/0"
        '
        'pbProg
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.pbProg.Appearance = Appearance2
        Appearance1.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance1.BackColor2 = System.Drawing.Color.MidnightBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.pbProg.FillAppearance = Appearance1
        Me.pbProg.Location = New System.Drawing.Point(16, 15)
        Me.pbProg.Name = "pbProg"
        Me.pbProg.Size = New System.Drawing.Size(307, 14)
        Me.pbProg.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        Me.pbProg.TabIndex = 6
        Me.pbProg.Text = "[Formatted]"
        Me.pbProg.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.pbProg.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Text2
        '
        Me.Text2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text2.Location = New System.Drawing.Point(13, 36)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(135, 14)
        Me.Text2.TabIndex = 5
        Me.Text2.Text = "Records Processed:"
        Me.Text2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.Transparent
        Me.Text1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text1.Location = New System.Drawing.Point(17, 12)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(382, 14)
        Me.Text1.TabIndex = 4
        Me.Text1.Text = "Records Processed:"
        '
        'pbconv
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.pbconv.Appearance = Appearance4
        Appearance3.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance3.BackColor2 = System.Drawing.Color.MidnightBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.pbconv.FillAppearance = Appearance3
        Me.pbconv.Location = New System.Drawing.Point(17, 27)
        Me.pbconv.Name = "pbconv"
        Me.pbconv.Size = New System.Drawing.Size(390, 14)
        Me.pbconv.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        Me.pbconv.TabIndex = 5
        Me.pbconv.Text = "[Formatted]"
        Me.pbconv.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.pbconv.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Pnl2)
        Me.Panel1.Controls.Add(Me.Text1)
        Me.Panel1.Controls.Add(Me.pbconv)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(411, 183)
        Me.Panel1.TabIndex = 6
        '
        'msgForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(412, 184)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 110)
        Me.Name = "msgForm"
        Me.ShowInTaskbar = False
        Me.Tag = ""
        Me.Text = "VelroVio HR 2008"
        Me.TopMost = True
        Me.Pnl2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
