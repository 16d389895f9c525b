Partial Class frmEmployeeJournal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmEmployeeJournal_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmEmployeeJournal_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmployeeJournal_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmployeeJournal_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmployeeJournal_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbJournalType As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbJournalStatus As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents txtJournalNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtAddNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmbRecBy As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents grdEmpJournals As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents grdEmp As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblDeptt As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents lblLogofiller As System.Windows.Forms.Label
    Friend WithEvents picEmployee As System.Windows.Forms.PictureBox
    Friend WithEvents cmbRecordDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbReportedBy As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents DockEmpJournal As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmEmployeeJournalUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmployeeJournalUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmployeeJournalUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmployeeJournalUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmployeeJournalAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents TbEmpJournal As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents da_EmpJournal As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Selcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents Inscmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents Updcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents Delcmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents da_JournalStaus As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Sel_JournalStatus_Cmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents da_JournalEntryTypes As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Sel_JournalEntryTypes_cmd As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
End Class
