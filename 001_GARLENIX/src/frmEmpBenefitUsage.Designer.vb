Partial Class frmEmpBenefitUsage
    Inherits System.Windows.Forms.Form

    Friend WithEvents _frmEmpBenefitUsageUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmpBenefitUsageAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents lblDeptt As System.Windows.Forms.Label
    Friend WithEvents lblVacHrsAvailable As System.Windows.Forms.Label
    Friend WithEvents lblVacHrsUsed As System.Windows.Forms.Label
    Friend WithEvents lblSickHrsAvailable As System.Windows.Forms.Label
    Friend WithEvents lblSickHrsUsed As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSickHrsEarned As System.Windows.Forms.Label
    Friend WithEvents lblVacHrsEarned As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbDateAsOf As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lnkGetFromVelroVio As System.Windows.Forms.LinkLabel
End Class
