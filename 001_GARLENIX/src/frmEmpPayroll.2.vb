' Employee payroll form. On load it wires commands to the shared connection, fills the payroll
' dataset and binds the employee grid to the employee table, then fills the combo lists and
' restores saved layout from the registry helper, and finally filters the grid to active
' employees. fp_getEmpPayroll finds one employee's payroll row, inserting a row holding only the
' ID when none exists, and copies each field into the editors while fb_hasChngdEvent is raised.
' pic_Binding shows the active employee's picture and name labels, or placeholders when there is
' no active row. Callers must supply the connection and employee table through setConnection and
' setEmpTable before load, because InitVar and fp_FillDataSet read myConn and dtEmp.
#Region "Compilation Parameters"
#Const cSMTP = False

#End Region

#Region "Imports"
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Color
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.Common
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.Printing
Imports Infragistics.Win
Imports Infragistics.Shared

#End Region

Partial Public Class frmEmpPayroll

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Setup steps run in this order inside one Try, so an exception in any step skips every later
    ''' step and only its message is shown.
    ''' </summary>
    Private Sub frmEmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            gp_SetTabs(CType(TBPayRoll, Object), True)
            ' The ID box cannot be typed into; fp_getEmpPayroll fills it from the payroll row.
            txtEmpID.ReadOnly = True
            txtEmpID.BackColor = System.Drawing.Color.AliceBlue
            InitVar()
            fp_FillDataSet()
            fp_FillCombos()
            fp_FillUnBoundcombos()
            fp_GetReg()
            ' Only rows whose Status equals "Active" stay visible. fp_GetReg already made Rows(0)
            ' active, and that row may now be filtered out, so the active row is reset to the
            ' first visible row next.
            grdEmp.DisplayLayout.Bands(0).ColumnFilters.Item("Status").FilterConditions.Add(FilterComparisionOperator.Equals, "Active")
            ' GetRowAtVisibleIndex returns Nothing when the filter leaves no visible rows.
            grdEmp.ActiveRow = grdEmp.Rows.GetRowAtVisibleIndex(0)
            If Not grdEmp.ActiveRow Is Nothing Then grdEmp.ActiveRow.Selected = True
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Creates the registry helper for this form, restores the toolbar position, docking-area width
    ''' and grid settings, then selects the first row and turns on all grid events.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.GetTBPosition(CType(Me.TB, Object))

        ' The current width is passed along with the key, and the returned setting is converted to
        ' Integer.
        WindowDockingArea1.Width = CType(myReg.gf_GetRegSetting("gridWidth", Me.WindowDockingArea1.Width), Integer)

        myReg.RetrieveGridSettings(grdEmp)

        With Me.grdEmp
            .Refresh()
            If .Rows.Count > 0 Then
                .Rows(0).Selected = True
                .ActiveRow = .Rows(0)
            End If
            .EventManager.AllEventsEnabled = True
        End With

    End Sub
#Region "Defining of Instance - New frmEmpPayroll"
    ''' <summary>
    ''' Keeps one form instance. A new form is built when none is cached or the cached one is
    ''' disposed, for example after it was closed. Otherwise the live form is brought to the front
    ''' and activated, so every Get on a live instance also focuses it.
    ''' </summary>
    Public Shared Property DefInstance() As frmEmpPayroll
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is True only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmEmpPayroll()
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
                m_vb6FormDefInstance.Activate()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmEmpPayroll)
            ' Replaces the cached form without disposing the old one. Setting Nothing makes the
            ' next Get build a fresh form.
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
#Region "Declarations"

    Private myConfig As ConfigData
    Private myCodes As BQCodes.BQCode_HR.HRCodes
    Private myTBCodes As BQCodes.BQCode_HR.HRTBCodes
    ''' <summary>
    ''' Only a Closed connection is opened here, and a connection in any other state is stored as it
    ''' is. Value must not be Nothing, because its State is read.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property
    ''' <summary>
    ''' The table stored here becomes the grid's data source, and pic_Binding reads picture bytes
    ''' from it.
    ''' </summary>
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal Value As DataTable)
            dtEmp = Value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Sets captions and an order for the six listed columns and hides every other column.
    ''' </summary>
    Private Sub Grdemp_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmp.InitializeLayout
        With e.Layout.Bands(0)
            'change headers
            .Columns("EmployeeId").Header.Caption = "ID"
            .Columns("EmployeeId").Header.VisiblePosition = 0
            .Columns("EmployeeId").Width = 70
            .Columns("EmpLname").Header.Caption = "Last Name"
            .Columns("EmpLname").Header.VisiblePosition = 1
            .Columns("EmpMI").Header.Caption = "MI"
            .Columns("EmpMI").Header.VisiblePosition = 2
            .Columns("EmpFname").Header.Caption = "First Name"
            .Columns("EmpFname").Header.VisiblePosition = 3
            .Columns("EmpTitle").Header.Caption = "Title"
            .Columns("EmpTitle").Header.VisiblePosition = 4
            .Columns("EmpDepartment").Header.Caption = "Department"
            .Columns("EmpDepartment").Header.VisiblePosition = 5
            Dim IX As Integer
            ' Each column whose key is not in the Case list below is hidden.
            For IX = 0 To .Columns.Count - 1
                Select Case (.Columns(IX).Key)
                    Case "EmployeeID", "EmpLName", "EmpFName", "EmpTitle", "EmpDepartment", "EmpMI"
                    Case Else
                        .Columns(IX).Hidden = True
                End Select
            Next
        End With
        ' The grid is read-only: one row can be selected at a time, a cell click selects the whole
        ' row, and header clicks sort on several columns.
        With grdEmp.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = DefaultableBoolean.False
            .AllowUpdate = DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = DefaultableBoolean.False
            .TipStyleScroll = TipStyle.Show
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        ' Form-level grid preferences are applied after the overrides above.
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeePayroll.ToString, grdEmp)
    End Sub
    ''' <summary>
    ''' Returns 1 when the commands got the connection and 0 after showing the error. The Load
    ''' handler ignores this result.
    ''' </summary>
    Private Function InitVar() As Integer
        Try
            selCmd.Connection = myConn
            insCmd.Connection = myConn
            updCmd.Connection = myConn

            Return 1
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Shows the current employee's picture and labels. With no active row, the labels show silver
    ''' placeholder text and the filler label replaces the picture.
    ''' </summary>
    Private Sub pic_Binding()

        If Not grdEmp.ActiveRow Is Nothing Then
            Dim vOrderID As Integer = grdEmp.ActiveRow.Index
            Dim picByte() As Byte
            Try

                ' The bytes come from dtEmp at the currency manager's position, not at the grid
                ' row index. A DBNull value fails the Byte() cast, and bad image data fails
                ' FromStream, so both land in the Catch below and show the filler label.
                picByte = CType(dtEmp.Rows(PayrollCrcyMannager.Position).Item("EmpPicture"), Byte())
                Dim stmBLOBData As New MemoryStream(picByte)
                picEmployee.Image = Drawing.Image.FromStream(stmBLOBData)
                lblLogofiller.Visible = False
                lblLogofiller.SendToBack()
                picEmployee.Visible = True
                picEmployee.BringToFront()

            Catch ex As Exception
                picEmployee.Image = Nothing
                lblLogofiller.Visible = True
                lblLogofiller.BringToFront()
                picEmployee.Visible = False
                picEmployee.SendToBack()
            End Try
            ' Joins salutation, first name, middle initial and last name with single spaces.
            lblEmp.Text = iiifStr(grdEmp.ActiveRow.Cells("EmpSalt").Value) & " " & iiifStr(grdEmp.ActiveRow.Cells("EmpFName").Value) & " " & iiifStr(grdEmp.ActiveRow.Cells("EmpMI").Value) & " " & iiifStr(grdEmp.ActiveRow.Cells("EmpLName").Value)
            lblEmp.ForeColor = System.Drawing.Color.Black
            lblTitle.Text = iiifStr(grdEmp.ActiveRow.Cells("EmpTitle").Value)
            lblTitle.ForeColor = System.Drawing.Color.Black
            lblDeptt.Text = iiifStr(grdEmp.ActiveRow.Cells("EmpDepartment").Value)
            lblDeptt.ForeColor = System.Drawing.Color.Black
        Else
            lblEmp.Text = ("Emp Name")
            lblEmp.ForeColor = System.Drawing.Color.Silver
            lblTitle.Text = ("Emp Title")
            lblTitle.ForeColor = System.Drawing.Color.Silver
            lblDeptt.Text = ("Emp Department")
            lblDeptt.ForeColor = System.Drawing.Color.Silver
            picEmployee.Image = Nothing
            lblLogofiller.Visible = True
            lblLogofiller.BringToFront()
            picEmployee.Visible = False
            picEmployee.SendToBack()
        End If
    End Sub

    ''' <summary>
    ''' Fills the EmpPayroll table in dsPayroll, while the grid binds to dtEmp. The currency manager
    ''' for dtEmp supplies the position that pic_Binding uses to read the picture.
    ''' </summary>
    Private Function fp_FillDataSet() As Integer
        'Fills EMployee Payroll table in the dataset

        Try
            daPayroll.Fill(dsPayroll, "EmpPayroll")
            grdEmp.DataSource = dtEmp
            PayrollCrcyMannager = CType(Me.BindingContext(dtEmp), CurrencyManager)


        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Loads the payroll fields for one employee. fb_hasChngdEvent stays True for the whole load
    ''' and is cleared in Finally, even after an error.
    ''' </summary>
    Private Sub fp_getEmpPayroll(ByVal sEmpID As String)
        Try

            fb_hasChngdEvent = True
            'get the payroll record for EmpID
            drEmpPayrollTable = dsPayroll.Tables("EmpPayroll").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "'")
            ' When no payroll row matches, a row holding only the employee ID is inserted, the
            ' adapter refills the local table, and the same select runs again.
            If drEmpPayrollTable Is Nothing Or drEmpPayrollTable.Length < 1 Then

                mskSalary.Text = ""
                'add record to Empayroll table
                Dim sSql As String = "INSERT INTO EmpPayroll(EmployeeID)" _
                & "VALUES (?)"
                Dim dComm As New OleDbCommand
                dComm.Connection = myConn
                dComm.CommandText = sSql
                ' OleDb binds the ? placeholder by position, so the parameter name is only a
                ' label.
                dComm.Parameters.AddWithValue("@EmployeeID", If(sEmpID, String.Empty))
                dComm.ExecuteNonQuery()

                daPayroll.Fill(dsPayroll, "EmpPayroll")
                drEmpPayrollTable = dsPayroll.Tables("EmpPayroll").Select("EmployeeID='" & sEmpID.Replace("'", "''") & "'")

            End If
            ' If there is still no matching row, indexing element 0 throws. The outer handler
            ' shows the message and leaves the remaining editors unchanged.
            txtEmpID.Text = CType(drEmpPayrollTable(0)("employeeid"), String)
            ' Fields are grouped into separate Try blocks. A bad value stops only the rest of its
            ' own group, and the later groups still load.
            Try
                ' The "C" format uses the current culture, so 1234.5 shows as $1,234.50 under
                ' en-US.
                mskSalary.Text = Format(iiif(drEmpPayrollTable(0)("EPSalary")), "C")
                txtFedWithholding.Text = Format(iiif(drEmpPayrollTable(0)("EPFedExtra")), "C")
                txtPenAmt.Text = Format(iiif(drEmpPayrollTable(0)("EmpPensionAmt")), "C")
                txtDefPymtAmt.Text = Format(iiif(drEmpPayrollTable(0)("EmpDefPymt")), "C")
                txtMedAmt.Text = Format(iiif(drEmpPayrollTable(0)("EmpMedAmt")), "C")
                txtCafAmt.Text = Format(iiif(drEmpPayrollTable(0)("EmpCafeteriaAmt")), "C")
                txtDentAmt.Text = Format(iiif(drEmpPayrollTable(0)("EmpDentAmt")), "C")
                txtMisc1Amt.Text = Format(iiif(drEmpPayrollTable(0)("EmpOtherDeduct1Amt")), "C")
                txtMisc2Amt.Text = Format(iiif(drEmpPayrollTable(0)("EmpOtherDeduct2Amt")), "C")
                txtVisAmt.Text = Format(iiif(drEmpPayrollTable(0)("EmpVisAmt")), "C")
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
            Try
                txtStateExtraWithholding.Text = CType(iiifStr(drEmpPayrollTable(0)("EPStatesWH")), String)
                txtPIStateDI.Text = iiifStr(drEmpPayrollTable(0)("EPPayItemsStateDI"))
                txtPIStateUI.Text = iiifStr(drEmpPayrollTable(0)("EPPayItemsSUI"))
                txtPIStateWithholding.Text = iiifStr(drEmpPayrollTable(0)("EPPayItemsWH"))
                txtEPStateMisc.Text = iiifStr(drEmpPayrollTable(0)("EPStateMisc"))
                txtAccount.Text = iiifStr(drEmpPayrollTable(0)("EmpBankAcct"))
                txtRouting.Text = iiifStr(drEmpPayrollTable(0)("EmpBankRtng"))
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)

            End Try

            Try
                ' These percentages, hours and allowances are shown as plain numbers, with no
                ' currency format.
                txtPenPerc.Text = CType(iiif(drEmpPayrollTable(0)("EmpPensionPerc")), String)
                txtStanHrsDaily.Text = CType(iiif(drEmpPayrollTable(0)("StandardDayHours")), String)
                txtStanHrsWeekly.Text = CType(iiif(drEmpPayrollTable(0)("StandardWeekHours")), String)
                txtFedAllow.Text = CType(iiif(drEmpPayrollTable(0)("EPFedAllow")), String)
                txtStateAllow.Text = CType(iiif(drEmpPayrollTable(0)("EPStateAllow")), String)
                txtLocalAllowances.Text = CType(iiif(drEmpPayrollTable(0)("EPLocalAllow")), String)
                txtDefPymtPerc.Text = CType(iiif(drEmpPayrollTable(0)("EmpDefPymtPerc")), String)
                txtMedPerc.Text = CType(iiif(drEmpPayrollTable(0)("EmpMedPerc")), String)
                txtCafPerc.Text = CType(iiif(drEmpPayrollTable(0)("EmpCafeteriaPerc")), String)
                txtDentPerc.Text = CType(iiif(drEmpPayrollTable(0)("EmpDentPerc")), String)
                txtMisc1Perc.Text = CType(iiif(drEmpPayrollTable(0)("EmpOtherDeduct1Perc")), String)
                txtMisc2Perc.Text = CType(iiif(drEmpPayrollTable(0)("EmpOtherDeduct2Perc")), String)
                txtVisPerc.Text = CType(iiif(drEmpPayrollTable(0)("EmpVisPerc")), String)
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)

            End Try
            Try
                ' The Integer is converted to Boolean when assigned to Checked: 0 gives unchecked
                ' and any nonzero value gives checked.
                chkAutoOT.Checked = CType(iiif(drEmpPayrollTable(0)("AutoOTCheck")), Integer)
                chkDeferred.Checked = CType(iiif(drEmpPayrollTable(0)("EPDeferred")), Integer)
                chkFUTA.Checked = CType(iiif(drEmpPayrollTable(0)("EPFuta")), Integer)
                chkFedTax.Checked = CType(iiif(drEmpPayrollTable(0)("EPFedTax")), Integer)
                chkMedicare.Checked = CType(iiif(drEmpPayrollTable(0)("EPMCare")), Integer)
                chkSS.Checked = CType(iiif(drEmpPayrollTable(0)("EPSSec")), Integer)
                chkPension.Checked = CType(iiif(drEmpPayrollTable(0)("EPPension")), Integer)
                ChkAutoDep.Checked = CType(iiif(drEmpPayrollTable(0)("EmpAutoDeposit")), Integer)
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try

            ' These combo assignments have no inner Try, so a failure here skips the remaining
            ' combos and the raise date and goes to the outer handler.
            cmbPayPeriod.Text = iiifStr(drEmpPayrollTable(0)("EPPayPeriod"))
            cmbFedStatus.Text = iiifStr(drEmpPayrollTable(0)("EPFedStatus"))
            cmbStateStatus.Text = iiifStr(drEmpPayrollTable(0)("EPStateStatus"))
            cmbLocalStatus.Text = iiifStr(drEmpPayrollTable(0)("EPLocalStatus"))
            cmbStateW2ID.Text = iiifStr(drEmpPayrollTable(0)("EPStateW2ID"))
            cmbStateDisability.Text = iiifStr(drEmpPayrollTable(0)("EPStateDI"))
            cmbStateUnemploy.Text = iiifStr(drEmpPayrollTable(0)("EPStatesUI"))
            cmbStateWithhold.Text = iiifStr(drEmpPayrollTable(0)("EPStatesWH"))
            cmbLocalW2ID.Text = iiifStr(drEmpPayrollTable(0)("EPLocalW2ID"))
            'check last raise date
            Try
                ' CDate throws on DBNull or on text it cannot read as a date, and the box is then
                ' left blank.
                ssDateLastRaise.Text = CDate(drEmpPayrollTable(0)("EPDateLastRaise"))
            Catch
                ssDateLastRaise.Text = ""
            End Try


        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            fb_hasChngdEvent = False
        End Try

    End Sub
    ''' <summary>
    ''' Fills the fixed pick lists. Any error is swallowed without a message.
    ''' </summary>
    Private Sub fp_FillCombos()
        Dim saPayPeriod() As String = {"Daily", "Weekly", "BiWeekly", "SemiMonthly", "Monthly", "Quarterly", "Yearly"}
        Dim saFedStatus() As String = {"SINGLE", "MARRIED", "HEADOFHOUSE"}
        ' Each status combo gets its own array. Combos bound to the same list in one
        ' BindingContext share a CurrencyManager, which would make their selections move together.
        Dim saStateStatus() As String = {"SINGLE", "MARRIED", "HEADOFHOUSE"}
        Dim saLocalStatus() As String = {"SINGLE", "MARRIED", "HEADOFHOUSE"}
        Try
            ' Clearing DataSource before assigning the array makes the combo rebind to the new
            ' list.
            cmbPayPeriod.DataSource = Nothing
            cmbPayPeriod.DataSource = saPayPeriod
            cmbFedStatus.DataSource = Nothing
            cmbFedStatus.DataSource = saFedStatus
            cmbStateStatus.DataSource = Nothing
            cmbStateStatus.DataSource = saStateStatus
            cmbLocalStatus.DataSource = Nothing
            cmbLocalStatus.DataSource = saLocalStatus
        Catch ex As Exception

        End Try
    End Sub


    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
#Region " Designer Generated Code "

    Protected myEmail As clsEmailClass
#End Region

End Class
