' Declares the controls of a Windows Forms screen: a list box with its label, an Infragistics tab
' control with its pages, and many labels, link labels and buttons, along with shared and
' per-instance fields for state and an OLE DB connection. The constructor builds the control tree
' through InitializeComponent. Dispose releases the components container before the base form's
' cleanup. Option Strict Off lets the class use late binding and implicit narrowing conversions,
' while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports BQHRIntegration

Partial Public Class frmPrintForms
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so methods with Handles clauses bind to whatever
    ''' instance the field holds, and assigning a new control to the field moves those handlers onto
    ''' it.
    ''' </summary>
    Friend WithEvents frmPrintForms_Fill_Panel As System.Windows.Forms.Panel
    ''' <summary>
    ''' This list box is Public while every other control here is Friend, so code outside the
    ''' assembly can also reach it.
    ''' </summary>
    Public WithEvents LstBoxFrmCategories As System.Windows.Forms.ListBox
    Friend WithEvents lblFrmCategories As System.Windows.Forms.Label
    ''' <summary>
    ''' The tab control groups its pages, and the shared-controls page holds controls that are shown
    ''' on every tab.
    ''' </summary>
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Link labels with a numeric suffix form groups such as lblTerFrms0 and 1, and lblRecFrms0
    ''' through 15, where the numbers show each item's place in its group.
    ''' </summary>
    Friend WithEvents lblTerFrms0 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel69 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel70 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel71 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel72 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel73 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel74 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel75 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel76 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel77 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel78 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel79 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel80 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel81 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel82 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel83 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel84 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TBForms As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The lblRecFrms group is declared out of numeric order, but all sixteen indices from 0 to 15
    ''' are present between here and lblRecFrms7.
    ''' </summary>
    Friend WithEvents lblRecFrms3 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms0 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms4 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms5 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblEmpRelFrms5 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms6 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms9 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms8 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms12 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms11 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms10 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms14 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms13 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms15 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRecFrms7 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHireFrms2 As System.Windows.Forms.LinkLabel
    Friend WithEvents BtnPay23 As System.Windows.Forms.Button
    ''' <summary>
    ''' BtnEmpRel16 down to BtnEmpRel0 make seventeen buttons, and BtnTer2 down to BtnTer0 make
    ''' three more, numbered the same way as the link labels.
    ''' </summary>
    Friend WithEvents BtnEmpRel16 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel15 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel14 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel13 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel12 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel11 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel10 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel9 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel8 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel7 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel6 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel5 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel4 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel3 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel2 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel1 As System.Windows.Forms.Button
    Friend WithEvents BtnEmpRel0 As System.Windows.Forms.Button
    Friend WithEvents BtnTer2 As System.Windows.Forms.Button
    Friend WithEvents BtnTer1 As System.Windows.Forms.Button
    Friend WithEvents BtnTer0 As System.Windows.Forms.Button
    ''' <summary>
    ''' A single ToolTip component can give hover text to any number of these controls.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblTerFrms1 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Shared, so at most one reference of this form's own type is kept for all instances, and it
    ''' stays Nothing until something assigns it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmPrintForms
    ''' <summary>
    ''' Shared Boolean that defaults to False and is kept beside the shared form reference.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Shared and starting at True, so a change made through one instance is seen by every other
    ''' instance for the life of the application domain.
    ''' </summary>
    Private Shared fbAllowRead As Boolean = True
    ''' <summary>
    ''' Shared Integer that starts at 0 and, like fbAllowRead, is common to all instances.
    ''' </summary>
    Private Shared tbIndex As Integer
    ''' <summary>
    ''' Stays Nothing until assigned, so using it before that throws a NullReferenceException.
    ''' </summary>
    Private myReg As clsBQHRRegistry
    ''' <summary>
    ''' A new connection object is created with each form instance but has no connection string and
    ''' is not opened at construction.
    ''' </summary>
    Private myConn As New OleDb.OleDbConnection
    ''' <summary>
    ''' Per-instance SQL text and command, both Nothing until assigned.
    ''' </summary>
    Private sSQl As String
    Private cmd As OleDb.OleDbCommand

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because until then every
    ''' control field is Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing when no designer component needed a container. disposing is
        ' False when the call comes from the finalizer, and managed objects are left alone in that
        ' case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base form still releases its window handle
        ' and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
