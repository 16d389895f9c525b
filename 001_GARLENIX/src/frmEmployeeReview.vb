' Declares the employee review form: its toolbar, docking, tab, grid, combo, date-editor and label
' controls, plus OleDb adapters and commands for two sets of review data and a section list. The
' constructor builds the controls, and Dispose releases the component container before the base
' form cleans up. Private fields below hold the connection, dataset, currency manager, add-new
' flags and review ID. These fields form the state that the form's data loading and editing share.
' Option Strict Off allows late binding and implicit narrowing conversions throughout this file.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class frmEmployeeReview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, since every WithEvents control field below stays Nothing
    ''' until something assigns it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, meaning an explicit Dispose call
        ' rather than finalization. The Nothing check covers a form whose container was never
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not components existed, so the form's own handle and child
        ' controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses, and
    ''' reassigning a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nxtrevUltraDateTimeEditor As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblrevwdate As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each adapter here holds no connection or SQL of its own in this file, so its commands must
    ''' be configured before Fill or Update is called.
    ''' </summary>
    Friend WithEvents da_EmpRev As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Sel_EmpRev As System.Data.OleDb.OleDbCommand
    Friend WithEvents Ins_EmpRev As System.Data.OleDb.OleDbCommand
    Friend WithEvents Upd_EmpRev As System.Data.OleDb.OleDbCommand
    Friend WithEvents Del_EmpRev As System.Data.OleDb.OleDbCommand
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmEmployeeReview_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmEmployeeReview_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmployeeReview_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmployeeReview_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmEmployeeReview_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents TBEmpReview As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents grdEmployee As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents selEmpReviewDetail As System.Data.OleDb.OleDbCommand
    Friend WithEvents InsEmpReviewDetail As System.Data.OleDb.OleDbCommand
    Friend WithEvents UpdEmpReviewDetail As System.Data.OleDb.OleDbCommand
    Friend WithEvents delEmpReviewDetail As System.Data.OleDb.OleDbCommand
    Friend WithEvents daEmpReviewDetail As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents lblLogofiller As System.Windows.Forms.Label
    Friend WithEvents picEmployee As System.Windows.Forms.PictureBox
    Friend WithEvents DockEmpReview As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmEmployeeReviewUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmployeeReviewUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmployeeReviewUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmployeeReviewUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmEmployeeReviewAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents grdEmpReview As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmbReviewerID As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents dtReviewDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dtNextReviewDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents cmbReviewType As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents lblLastReviews As System.Windows.Forms.Label
    Friend WithEvents cmbPrevoiusReviews As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbSectionList As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbGradedBy As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents daReviewSectionList As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents selReviewSectionList As System.Data.OleDb.OleDbCommand
    Friend WithEvents lblEmpTitle As System.Windows.Forms.Label

    ''' <summary>
    ''' One command object is created with the form and kept in a field, so it is meant to be reused
    ''' rather than recreated.
    ''' </summary>
    Dim dbcmd As New OleDb.OleDbCommand
    Dim dsEmpRev As New DataSet
    ''' <summary>
    ''' The CurrencyManager tracks the current row position of a bound list. It is Nothing until
    ''' assigned, so using it before binding fails.
    ''' </summary>
    Dim EmpRevCrcyMgr As CurrencyManager
    ''' <summary>
    ''' The add-new flags all start False, so a freshly opened form begins in edit mode, not insert
    ''' mode.
    ''' </summary>
    Dim blnAddNew As Boolean = False

    Dim ObjCmd As New System.Data.OleDb.OleDbCommand
    Dim drReader As System.Data.OleDb.OleDbDataReader

    Dim ls_Setting As String
    Dim drEmpReview As System.Data.DataRow
    Dim fbAddNewEmpReview As Boolean = False
    Dim fbAddNewEmpReview_ByUser As Boolean = False
    Dim fguid_EmpReviewID As System.Guid

    Dim myReg As clsBQHRRegistry
    ''' <summary>
    ''' Because this field is Shared, one value is seen by every instance of the form. It starts
    ''' True, and a change made through one open form affects all of them.
    ''' </summary>
    Dim Shared fbAllowRead As Boolean = True


    ''' <summary>
    ''' These Shared fields hold a single form reference and an initialising flag common to all
    ''' instances. They start as Nothing and False.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmEmployeeReview
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' The connection is created with no connection string, so one must be set before Open
    ''' succeeds.
    ''' </summary>
    Dim myConn As New OleDb.OleDbConnection
    Dim dtEmp As New DataTable

End Class
