' Declares part of a Windows Forms form that holds employee and incident data through an OleDb
' connection, two DataTables, a DataSet and a CurrencyManager, plus the controls it shows. The
' constructor calls the base Form constructor first and then InitializeComponent. Dispose releases
' the component container before the base form is disposed. Two shared fields are common to every
' instance of the form.
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmIncident
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so the whole class holds at most one reference here, whichever instance sets it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmIncident
    ''' <summary>
    ''' Shared flag that starts False, the Boolean default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Created per form with no connection string set here, so a connection string must be assigned
    ''' before it can be opened.
    ''' </summary>
    Dim myConn As New OleDbConnection
    ''' <summary>
    ''' dtEmp, dtInc and dsEmpInc are separate objects, and nothing here adds either table to the
    ''' DataSet.
    ''' </summary>
    Dim dtEmp As New DataTable
    Dim dtInc As New DataTable
    Dim dsEmpInc As New DataSet
    ''' <summary>
    ''' Stays Nothing until assigned, so any code that uses it has to assign it first.
    ''' </summary>
    Dim empIncCrcyMannager As CurrencyManager
    Dim myReg As clsBQHRRegistry
    Dim fb_CancelCrcyMgr As Boolean = False
    ''' <summary>
    ''' Shared and starting True, so a change made through one form instance is seen by every other
    ''' instance.
    ''' </summary>
    Private Shared fbAllowRead As Boolean = True

    Public Sub New()
        ' In Visual Basic the base constructor call has to come first, so the Form is fully built
        ' before InitializeComponent adds controls to it.
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, when disposing is
        ' True.
        If disposing Then
            ' The container can still be Nothing if the designer never created one, and this check
            ' avoids a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whatever the value of disposing, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to this toolbar manager's events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Form1_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VwBycombobox As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Incpanel As System.Windows.Forms.Panel
    Friend WithEvents tabInc As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents EmpInctxt As System.Windows.Forms.TextBox
    Friend WithEvents EmpIncBtn As System.Windows.Forms.Button
    Friend WithEvents incFltrbtn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblfilter As System.Windows.Forms.Label
    Friend WithEvents FltrUltraGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents IncfrltrUltraCheckEditor As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents fltInctxt As System.Windows.Forms.TextBox
    Friend WithEvents Empfltrbtn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCheckEditor1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents empfltrtxt As System.Windows.Forms.TextBox
    Friend WithEvents _Incident_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Incident_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Incident_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Incident_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents toUltraDateTimeEditor3 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents fromUltraDateTimeEditor As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents datefltrUltraCheckEditor1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents empincdrpdwngrd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents desclbl As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents empnme As System.Windows.Forms.Label
    Friend WithEvents Rpttime As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Inctime As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents ChkAct As System.Windows.Forms.CheckBox
    Friend WithEvents ChkExt As System.Windows.Forms.CheckBox
    Friend WithEvents TxtMsc2 As System.Windows.Forms.TextBox
    Friend WithEvents LblMsc2 As System.Windows.Forms.Label
    Friend WithEvents TxtMsc1 As System.Windows.Forms.TextBox

#End Region

End Class
