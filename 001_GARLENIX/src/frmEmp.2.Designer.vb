Partial Class frmEmp
     Inherits System.Windows.Forms.Form

    Friend WithEvents lblRemovePic As System.Windows.Forms.LinkLabel
    Friend WithEvents lblNewPicture As System.Windows.Forms.LinkLabel
    Friend WithEvents _frmEmp_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmp_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmp_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmp_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ttEmp As System.Windows.Forms.ToolTip
    Friend WithEvents selcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents Inscmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents updcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents delcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmbEmpMgr As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents grdEmployee As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmbDateAsOf As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblBenefitsAsOf As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdEmpDocuments As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents selEmpDocuments As System.Data.OleDb.OleDbCommand
    Friend WithEvents InsEmpDocuments As System.Data.OleDb.OleDbCommand
    Friend WithEvents updEmpDocuments As System.Data.OleDb.OleDbCommand
    Friend WithEvents delEmpDocuments As System.Data.OleDb.OleDbCommand
    Friend WithEvents daEmpDocuments As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkActiveOnly As System.Windows.Forms.CheckBox
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents lblGetEmployees As System.Windows.Forms.Label
End Class
