' Declares the report filter form's controls and the public settings that describe its date and
' value filters, and defines how the form is built and torn down. The constructor first lets
' InitializeComponent create the control fields declared here and only then calls
' subInitializeForm, so any setup there can rely on those controls existing. Dispose frees the
' designer component container and clears the Shared isLoaded flag before handing off to the base
' form. Captions, SQL strings, field names and visibility flags are Public fields, so code outside
' the class can set or read them.
#Region "Imports"
Imports System.Data.OleDb
Imports System.Data.SqlClient
#End Region
Partial Public Class frmRptFilter
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
    ''' <summary>
    ''' Controls ending in Tab2 repeat the types of the unsuffixed filter controls declared further
    ''' down, giving a second set of inputs. For example, cmb1aTab2 and cmb1a are both UltraCombo,
    ''' and cmbDate1aTab2 and cmbDate1a are both UltraDateTimeEditor. WithEvents lets Handles
    ''' clauses in this class attach event handlers to each of them.
    ''' </summary>
    Friend WithEvents TabGeneral As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ChkInActiveProjectsTab2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents cmb3bTab2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb3aTab2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents opt3AllTab2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Opt3FromTab2 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkActiveProjectsTab2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents cmb2bTab2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb2aTab2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents opt2AllTab2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Opt2FromTab2 As System.Windows.Forms.RadioButton
    Friend WithEvents chkUnApprovedTab2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents cmb1bTab2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb1aTab2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents opt1AllTab2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Opt1FromTab2 As System.Windows.Forms.RadioButton
    Friend WithEvents chkApprovedTab2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The Tab2 date inputs have only the "a" editor, with no matching "b" editor like cmbDate1b
    ''' and cmbDate2b on the unsuffixed side.
    ''' </summary>
    Friend WithEvents cmbDate2aTab2 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Opt2FromDateTab2 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkInActiveClientsTab2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ChkActiveClientsTab2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents cmbDate1aTab2 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Opt1FromDateTab2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label24 As System.Windows.Forms.Label

    ''' <summary>
    ''' Three DataTables, numbered like the three value filters (rsSQL1 to rsSQL3, cmb1a to cmb3b).
    ''' They are private to the form, so each instance holds its own copies.
    ''' </summary>
    Private dt1 As DataTable
    Private dt2 As DataTable
    Private dt3 As DataTable

    ''' <summary>
    ''' A connection string and an OleDbConnection kept per instance, separate from cnGlobal below.
    ''' </summary>
    Private fs_connectstring2 As String
    Private cnAR3 As OleDbConnection
    Private myReg As clsBQHRRegistry

    Private dAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Six INITIALIZELAYOUT fields, each named after one of the six filter combos cmb1a to cmb3b.
    ''' </summary>
    Private cmbInitilaizecmb1a As INITIALIZELAYOUT
    Private cmbInitilaizecmb1b As INITIALIZELAYOUT
    Private cmbInitializecmb2a As INITIALIZELAYOUT
    Private cmbInitializecmb2b As INITIALIZELAYOUT
    Private cmbInitializecmb3a As INITIALIZELAYOUT
    Private cmbInitializecmb3b As INITIALIZELAYOUT

    ''' <summary>
    ''' Two date captions against three filter captions: the date filters and value filters are
    ''' counted separately throughout these public settings.
    ''' </summary>
    Public dateCaption1 As String
    Public dateCaption2 As String
    Public filterCaption1 As String
    Public filterCaption2 As String
    Public filterCaption3 As String
    ''' <summary>
    ''' SQL text strings held as plain String fields, one per value filter.
    ''' </summary>
    Public rsSQL1 As String
    Public rsSQL2 As String
    Public rsSQL3 As String
    ''' <summary>
    ''' Booleans that default to False in Visual Basic. Any of them left unset by the caller stays
    ''' False.
    ''' </summary>
    Public dateVisible1 As Boolean
    Public dateVisible2 As Boolean
    Public filterVisible1 As Boolean
    Public filterVisible2 As Boolean
    Public filterVisible3 As Boolean
    ''' <summary>
    ''' Names of fields, kept separately for the date filters (dateField) and the value filters
    ''' (filterField and comboField).
    ''' </summary>
    Public dateField1 As String
    Public dateField2 As String
    Public filterField1 As String
    Public filterField2 As String
    Public filterField3 As String
    Public comboField1 As String
    Public comboField2 As String
    Public comboField3 As String
    Public fs_ReportName As String
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Private flag, False until assigned, since Boolean fields start as False.
    ''' </summary>
    Private fb_intDone As Boolean
    ''' <summary>
    ''' Visibility flags for the client, project, billable, billed and approved options.
    ''' strBillable, strBilled and strApproved below are their matching text settings.
    ''' </summary>
    Public blnClientsVisible As Boolean
    Public blnProjectsVisible As Boolean
    Public blnBillableVisible As Boolean
    Public blnBilledVisible As Boolean
    Public blnApprovedVisible As Boolean
    Public strBillable As String
    Public strBilled As String
    Public strApproved As String
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Opt1FromDate As System.Windows.Forms.RadioButton
    Friend WithEvents Opt1AllDate As System.Windows.Forms.RadioButton
    Friend WithEvents Opt2AllDate As System.Windows.Forms.RadioButton
    Friend WithEvents Opt2FromDate As System.Windows.Forms.RadioButton
    Friend WithEvents opt1All As System.Windows.Forms.RadioButton
    Friend WithEvents Opt1From As System.Windows.Forms.RadioButton
    Friend WithEvents opt2All As System.Windows.Forms.RadioButton
    Friend WithEvents Opt2From As System.Windows.Forms.RadioButton
    Friend WithEvents opt3All As System.Windows.Forms.RadioButton
    Friend WithEvents Opt3From As System.Windows.Forms.RadioButton
    Friend WithEvents cmbDate1a As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cmbDate1b As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cmbDate2a As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cmbDate2b As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cmbDate1 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbDate2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb1a As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb2a As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb3a As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb1b As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb2b As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb3b As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ChkActiveClients As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInActiveClients As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInActiveProjects As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActiveProjects As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnApproved As System.Windows.Forms.CheckBox
    Friend WithEvents chkApproved As System.Windows.Forms.CheckBox
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmRptFilter_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmRptFilter_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRptFilter_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRptFilter_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRptFilter_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents llblHowDoI As System.Windows.Forms.LinkLabel
    Friend WithEvents cmnuHowDoI As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuHowDoI1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHowDoI2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Shared, so one value serves every instance of the form rather than one per form.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmRptFilter
    Private Shared m_InitializingDefInstance As Boolean
#End Region
#Region "Global Declarations"
    ''' <summary>
    ''' Shared across all instances and reset by Dispose. Because of this, disposing any one
    ''' instance sets it False even if another instance still exists.
    ''' </summary>
    Public Shared isLoaded As Boolean = False
    ''' <summary>
    ''' The New initializer runs once per instance, after MyBase.New and before the rest of the
    ''' constructor body, so cnGlobal already exists when InitializeComponent and subInitializeForm
    ''' run.
    ''' </summary>
    Private cnGlobal As New OleDbConnection
    Private TabOption As ShowTab
#End Region

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is disposed only on the explicit-dispose path, where disposing is True. When
        ' disposing is False, managed objects are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is True, so isLoaded is cleared on every call into this
        ' override.
        isLoaded = False
        ' The base Form must still release its own resources, so this call comes last, after the
        ' form's own cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        ' The base form must be constructed before InitializeComponent can add controls to it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        subInitializeForm()
    End Sub


#End Region

End Class
