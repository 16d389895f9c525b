' Loads employees, their contacts, journal entries, accrued benefits and documents over one OleDb
' connection into the shared dsEmp dataset, and binds them to grids and edit controls.
' setConnection must be assigned before the form loads, because every command, adapter and reader
' here uses myConn. Load then runs a fixed chain: attach the connection to the commands, fill the
' tables, fill the combo lists, add the control bindings, and restore saved layout. The money
' fields and the user checkbox use explicit Binding objects whose Format and Parse handlers
' convert between displayed text and stored values. DefInstance keeps one reusable form instance.
Partial Public Class frmEmp
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region "Controls"
#End Region

#Region "Field variables"
    ''' <summary>
    ''' Set in fp_FillDataSet to the same object as dsEmp's Employee table. Because it is declared
    ''' WithEvents, Handles clauses can receive that table's events.
    ''' </summary>
    Private WithEvents dtEmp As DataTable
    'binding for the user
    'Create a default instance for the Dialog
    'create a connection that are going to use by this form
#End Region

#Region "Properties"
    ''' <summary>
    ''' Returns a live form. A new instance is built when none exists or the stored one was
    ''' disposed, for example after the form was closed; otherwise the existing one is brought to
    ''' the front. m_InitializingDefInstance is True only while the constructor runs. The setter
    ''' stores whatever it is given, including Nothing.
    ''' </summary>
    Public Shared Property DefInstance() As frmEmp
        Get
            ' OrElse short-circuits, so IsDisposed is never read on Nothing.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmEmp
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmEmp)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    'set active connection
    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            ' Only a Closed connection is opened here; a connection in any other state is stored
            ' as it is. The connection must be open because fp_FillUnboundcombos calls
            ' ExecuteReader, which does not open it the way adapter Fill does. A Nothing value
            ' throws here.
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property
    'set wich form will be viewed
    Public WriteOnly Property _showThisForm() As String
        Set(ByVal Value As String)
            _frmShowThisForm = Value
        End Set
    End Property
#End Region

#End Region

#Region "Form load and initialize functions"
    
    ''' <summary>
    ''' The order matters: InitVar must run before any fill; the fills create the Employee table and
    ''' the combo lists before fp_BindData binds controls to them; fp_GetReg runs last so saved
    ''' layout applies to populated grids. Any exception shows its message and skips every later
    ''' step.
    ''' </summary>
    Private Sub frmEmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            gp_SetTabs(Me.TBEmp, True)
            gp_SetTabs(Me.TBEmpDetails, True)
            Call InitVar()
            fp_FillDataSet()
            fp_FillEmpManagerCombo()
            fp_FillUnboundcombos()
            fp_FillCombos()
            Call fp_BindData()
            fp_bindToolTip()

            'if no employees defined, add a new employee
            If dsEmp.Tables("Employee").Rows.Count < 1 Then
                ' With no employee rows, a new record is started at once and the Cancel tool is
                ' disabled.
                Call cmdNew_Click()
                TB.Tools("kCancel").SharedProps.Enabled = False
            End If
            Call fp_GetReg()

            ' fp_FillDataSet has already read this control to compute benefits, so that first
            ' calculation uses the control's earlier value, not today.
            Me.cmbDateAsOf.DateTime = Date.Today
            ' GetRowAtVisibleIndex returns Nothing for an empty grid, which is why the next line
            ' checks before selecting.
            Me.grdEmployee.ActiveRow = Me.grdEmployee.Rows.GetRowAtVisibleIndex(0)
            If Not Me.grdEmployee.ActiveRow Is Nothing Then Me.grdEmployee.ActiveRow.Selected = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores saved layout: the docking width, falling back to its current width; column settings
    ''' for five grids; the active-only flag; and the toolbar position. Stored strings go through
    ''' CInt and CBool, so a malformed value throws out to the caller's Catch. The final row
    ''' selection has an empty Catch so that an empty grid does not fail.
    ''' </summary>
    Private Sub fp_GetReg()
        'get the registry information
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        WindowDockingArea1.Width = CInt(myReg.gf_GetRegSetting("gridWidth", WindowDockingArea1.Width))
        myReg.RetrieveGridSettings(Me.grdEmployee)
        myReg.RetrieveGridSettings(Me.grdEmpBenifits)
        myReg.RetrieveGridSettings(Me.grdEmpContact)
        myReg.RetrieveGridSettings(Me.grdEmpJournal)
        myReg.RetrieveGridSettings(Me.grdEmpDocuments)
        ' The default "True" leaves active-only checked when nothing has been saved yet.
        chkActiveOnly.Checked = CBool(myReg.gf_GetRegSetting("Active", "True"))
        myReg.GetTBPosition(Me.TB)
        Try
            Me.grdEmployee.Rows(0).Selected = True
            Me.grdEmployee.ActiveRow = Me.grdEmployee.Rows(0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Points the select, delete, insert and update commands for employees, contacts and documents
    ''' at the shared connection. Returns 1 on success and 0 after showing the error; the caller in
    ''' Load ignores the result.
    ''' </summary>
    Private Function InitVar() As Integer
        Try
            Me.selcmd.Connection = myConn
            Me.delcmd.Connection = myConn
            Me.Inscmd.Connection = myConn
            Me.updcmd.Connection = myConn
            Me.selEmpContact.Connection = myConn
            Me.delEmpContact.Connection = myConn
            Me.InsEmpContact.Connection = myConn
            Me.updEmpContact.Connection = myConn
            Me.selEmpDocuments.Connection = myConn
            Me.delEmpDocuments.Connection = myConn
            Me.InsEmpDocuments.Connection = myConn
            Me.updEmpDocuments.Connection = myConn
            Return 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' With pBenefitsOnly True, the employee, contact and journal loads and the Employee column
    ''' setup are skipped, and only benefits and documents are rebuilt. Only OleDbException is
    ''' caught here; any other exception reaches the caller. No value is returned explicitly, so the
    ''' function yields 0.
    ''' </summary>
    Private Function fp_FillDataSet(Optional ByVal pBenefitsOnly As Boolean = False) As Integer
        Try
            Dim strSelect As String
            Dim cb As Data.OleDb.OleDbCommandBuilder
            Dim da As Data.OleDb.OleDbDataAdapter
            Dim myEmpBenifits As clsCalcBenifitsAccrued
            If pBenefitsOnly = False Then
                Me.daEmp.Fill(Me.dsEmp, "Employee")
                Me.daEmpContact.Fill(Me.dsEmp, "EmployeeContact")
            End If
            'get join table
            strSelect = _
                "SELECT  Journal.*, JournalEntryTypes.EntryName,  JournalStatusList.StatusName  FROM" & _
                " ((Emp INNER JOIN Journal ON  Emp.EmployeeID = Journal.EmployeeID)  " & _
                "INNER JOIN JournalEntryTypes ON  Journal.EntryTypeID = JournalEntryTypes.EntryTypeID) " & _
                "INNER JOIN JournalStatusList ON Journal.Status = JournalStatusList.StatusID;"
            If pBenefitsOnly = False Then
                ' The inner joins keep only journal rows whose employee, entry type and status all
                ' exist, and they add EntryName and StatusName for display.
                da = New Data.OleDb.OleDbDataAdapter(strSelect, myConn)
                da.Fill(Me.dsEmp, "EmpJournal")
                Me.grdEmpJournal.DataSource = dsEmp.Tables("EmpJournal")
                Me.grdEmpContact.DataSource = Me.dsEmp.Tables("EmployeeContact")
                ' These defaults fill new rows, such as the one cmdNew_Click starts when the table
                ' is empty: BQUser 0, Status "Active" and the company name constant.
                dsEmp.Tables("Employee").Columns("BQUser").DefaultValue = 0
                dsEmp.Tables("Employee").Columns("Status").DefaultValue = "Active"
                dsEmp.Tables("Employee").Columns("EmpCompany").DefaultValue = mdlBQHRConstants.BQHRTimeLock.gs_CoName
                'get field Primary Key
                Dim PrimaryKey(1) As Data.DataColumn
                ' EmployeeID becomes the table key, so a later Fill into this table refreshes rows
                ' with matching IDs instead of adding them again.
                PrimaryKey(0) = dsEmp.Tables("Employee").Columns("EmployeeID")
                dsEmp.Tables("Employee").PrimaryKey = PrimaryKey
                'set AllowDBNull = false
                dsEmp.Tables("Employee").Columns("EmpFName").AllowDBNull = False
                ' Together with the previous line, a row without a first or last name is rejected
                ' by the DataTable when the row is committed.
                dsEmp.Tables("Employee").Columns("EmpLName").AllowDBNull = False
                Me.dtEmp = dsEmp.Tables("Employee")
            End If
            ' Benefits are computed as of the date in cmbDateAsOf. Each call builds a new
            ' calculator and rebinds the grid to its MyEmpBenfits table.
            myEmpBenifits = New clsCalcBenifitsAccrued(myConn, CDate(Me.cmbDateAsOf.DateTime))
            Me.grdEmpBenifits.DataSource = myEmpBenifits.Tables("MyEmpBenfits")
            strSelect = "Select * from EmpDocuments"
            ' A new select-only adapter replaces daEmpDocuments on each call.
            Me.daEmpDocuments = New Data.OleDb.OleDbDataAdapter(strSelect, myConn)
            daEmpDocuments.Fill(Me.dsEmp, "EmpDocuments")
            ' The command builder attaches to the adapter and generates its insert, update and
            ' delete commands from the select when Update runs. That needs the EmpDocuments select
            ' to return a key column.
            cb = New System.Data.OleDb.OleDbCommandBuilder(daEmpDocuments)
            grdEmpDocuments.DataSource = dsEmp.Tables("EmpDocuments")
        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Binds the employee grid and every edit control to the same Employee table through this
    ''' form's BindingContext, so all of them follow one current row. Adding a second binding to the
    ''' same control property throws, so this must run only once per form instance.
    ''' </summary>
    Private Function fp_BindData() As Integer
        Try
            grdEmployee.DataSource = dsEmp.Tables("Employee")
            ' This uses the same table key as the control bindings, so its Position is the row
            ' those controls show, and pic_Binding reads it.
            empCrcyMannager = CType(Me.BindingContext(dsEmp.Tables("Employee")), CurrencyManager)
            Me.txtEmpID.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmployeeId")
            Me.txtFName.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpFName")
            Me.txtMI.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpMI")
            Me.txtLName.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpLName")
            Me.txtSlt.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpSalt")
            Me.txtCompany.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpCompany")
            Me.txtStreet.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpStreet")
            Me.txtStreet2.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpStreet2")
            Me.txtCity.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpCity")
            Me.txtState.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpState")
            Me.mskZip.DataBindings.Add("Value", dsEmp.Tables("Employee"), "EmpZip")
            Me.txtCountry.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpCountry")
            Me.mskssn.DataBindings.Add("Value", dsEmp.Tables("Employee"), "EmpSSN")
            Me.txtTitle.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpTitle")
            Me.mskPhone.DataBindings.Add("Value", dsEmp.Tables("Employee"), "EmpPhone")
            Me.mskHPhone.DataBindings.Add("Value", dsEmp.Tables("Employee"), "EmpHPhone")
            Me.mskCell.DataBindings.Add("Value", dsEmp.Tables("Employee"), "EmpCellPhone")
            Me.mskPager.DataBindings.Add("Value", dsEmp.Tables("Employee"), "EmpPager")
            Me.mskFax.DataBindings.Add("Value", dsEmp.Tables("Employee"), "EmpFax")
            Me.txtEmail.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpEmail")
            Me.txtURL.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpURL")
            Me.txtDept.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpDepartment")
            Me.dtDOB.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpBirthDate")
            Me.dtDateHired.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpDateHired")
            Me.dtDateReleased.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpDateReleased")
            Me.cmbEmpMgr.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpManager")
            Me.cmbStatus.DataBindings.Add("Text", dsEmp.Tables("Employee"), "Status")
            Me.rtfMemo.DataBindings.Add("Text", dsEmp.Tables("Employee"), "EmpMemo")
            ' Adds the four rate fields and the chkUser Checked binding, each with its own
            ' conversion handlers.
            ff_CurrencyBinding()
            Try
                ' chkUser already has a Checked binding from ff_CurrencyBinding, so this Add
                ' throws. The empty Catch keeps the earlier binding and its DBNull handler.
                chkUser.DataBindings.Add("Checked", dsEmp.Tables("Employee"), "BQUser")
            Catch ex As Exception
            End Try
            ' Shows the picture for the current position at load time.
            pic_Binding()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    'fill only active combos
    Private Sub fp_FillEmpManagerCombo()
        ' Lists employees whose status is 'Active' or NULL, ordered by ID, as manager choices.
        Dim strSQLManager As String
        Dim ds As New DataSet
        Dim daManager As OleDb.OleDbDataAdapter
        Try
            strSQLManager = _
                "SELECT Emp.EmployeeID, Emp.EmpLName, Emp.EmpFName, Emp.EmpTitle FROM" & _
                "(Emp)WHERE Status = 'Active' OR Status Is NULL  " & _
                "ORDER BY Emp.EmployeeID;"
            daManager = New OleDb.OleDbDataAdapter(strSQLManager, myConn)
            ' ds is created new in this method, so this table is never present here.
            If Not ds.Tables("EmployeeMgr") Is Nothing Then ds.Tables("EmployeeMgr").Rows.Clear()
            daManager.Fill(ds, "EmployeeMgr")
            ' An empty result leaves the combo's previous data source in place.
            If ds.Tables("EmployeeMgr").Rows.Count > 0 Then
                ' Clearing DataSource first detaches the old list before the new table is bound.
                Me.cmbEmpMgr.DataSource = Nothing
                Me.cmbEmpMgr.DataSource = ds.Tables("EmployeeMgr")
            End If
            daManager.Dispose()
            ds.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
   
    End Sub

    ''' <summary>
    ''' Fixed lists for status and salutation. They are assigned before fp_BindData binds each
    ''' combo's Text to its column. Any error is silently ignored.
    ''' </summary>
    Private Sub fp_FillCombos()
        Try
            Dim Status() As String = {"Active", "Inactive", "Terminated"}
            Dim Salutation() As String = {"Mr.", "Mrs.", "Ms.", "Dr."}
            cmbStatus.DataSource = Nothing
            cmbStatus.DataSource = Status
            txtSlt.DataSource = Nothing
            txtSlt.DataSource = Salutation
        Catch ex As Exception

        End Try
    End Sub

    'fill Employee distinct values
    Private Sub fp_FillUnboundcombos()
        ' Fills the department, title and state drop-downs with distinct values already stored in
        ' Emp, leaving out NULL and empty strings. One command is reused, and each reader is
        ' closed before the next ExecuteReader, because an OleDb connection allows only one open
        ' reader at a time. Errors show the stack trace.
        Try
            Dim sqlstr As String
            Dim cmdC As OleDb.OleDbCommand
            Dim drC As OleDb.OleDbDataReader
            sqlstr = "SELECT DISTINCT Emp.EmpDepartment FROM Emp " & _
            "WHERE EmpDepartment Is Not Null and  EmpDepartment <> '';"
            cmdC = New OleDb.OleDbCommand(sqlstr, myConn)
            drC = cmdC.ExecuteReader
            txtDept.Items.Clear()
            Do While drC.Read()
                txtDept.Items.Add(drC(0))
            Loop
            ' This reader must be closed before the command runs again on the same connection.
            drC.Close()

            sqlstr = "SELECT Distinct Emp.EmpTitle  FROM Emp WHERE EmpTitle Is Not Null and  EmpTitle <> '';"
            cmdC.CommandText = sqlstr
            drC = cmdC.ExecuteReader
            txtTitle.Items.Clear()
            Do While drC.Read()
                txtTitle.Items.Add(drC(0))
            Loop
            drC.Close()

            sqlstr = "Select  distinct EmpState  FROM EmP WHERE EmpState Is Not Null and  EmpState <> '';"
            cmdC.CommandText = sqlstr
            drC = cmdC.ExecuteReader
            Me.txtState.Items.Clear()
            Do While drC.Read()
                txtState.Items.Add(drC(0))
            Loop
            drC.Close()
            cmdC.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 when all bindings are added and -1 on any error. That error is swallowed without a
    ''' message, so the remaining bindings are simply missing.
    ''' </summary>
    Private Function ff_CurrencyBinding() As Integer
        Try
            'the money fields have a "$" sign when entered because of the binding with moneypresentationstyle = true
            'remove the sign whn the bidning occures with the event associatetd with the binding
            'have to apply explicit binding and formatting logic
            'to do so create a binding object and handles binding parse
            'this binding remvoes the "$" and the event handlers associated with binding parese 
            'inserts the vales in the DB using straight currency
            Dim moneyBindingForFldSbillRate As New Binding("Text", Me.dsEmp.Tables("Employee"), "EmpBillRate")
            Dim moneyBindingForFldSOTbillRate As New Binding("Text", Me.dsEmp.Tables("Employee"), "EmpOTBillRate")
            Dim moneyBindingForFldScostRate As New Binding("Text", Me.dsEmp.Tables("Employee"), "EmpCostRate")
            Dim moneyBindingForFldSOTcostRate As New Binding("Text", Me.dsEmp.Tables("Employee"), "EmpOTCostRate")

            'Wire up the Format and Push handlers to the bidning object
            AddHandler moneyBindingForFldSbillRate.Format, AddressOf gp_subSetCurrencyFormat
            AddHandler moneyBindingForFldSOTbillRate.Format, AddressOf gp_subSetCurrencyFormat
            AddHandler moneyBindingForFldScostRate.Format, AddressOf gp_subSetCurrencyFormat
            AddHandler moneyBindingForFldSOTcostRate.Format, AddressOf gp_subSetCurrencyFormat

            AddHandler moneyBindingForFldSbillRate.Parse, AddressOf gp_subSetCurrencyToDecimal
            AddHandler moneyBindingForFldSOTbillRate.Parse, AddressOf gp_subSetCurrencyToDecimal
            AddHandler moneyBindingForFldScostRate.Parse, AddressOf gp_subSetCurrencyToDecimal
            AddHandler moneyBindingForFldSOTcostRate.Parse, AddressOf gp_subSetCurrencyToDecimal

            'add the binding object to the control
            Me.mskBillRate.DataBindings.Add(moneyBindingForFldSbillRate)
            Me.mskOTBillRate.DataBindings.Add(moneyBindingForFldSOTbillRate)
            Me.mskCostRate.DataBindings.Add(moneyBindingForFldScostRate)
            Me.mskOTCostRate.DataBindings.Add(moneyBindingForFldSOTcostRate)
            ' Checked is Boolean, so a DBNull BQUser would fail to format. CheckBoxNullHandler
            ' turns DBNull into False first.
            Dim cvt As New System.Windows.Forms.Binding("Checked", Me.dsEmp.Tables("Employee"), "BQUser")
            AddHandler cvt.Format, AddressOf CheckBoxNullHandler
            Me.chkUser.DataBindings.Add(cvt)
            Return 1
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Only DBNull is replaced. Any other value passes on to the binding's normal conversion.
    ''' </summary>
    Private Sub CheckBoxNullHandler(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        'This event is used to handle the CheckBox valueMember when data is DBNULL
        Try
            If IsDBNull(cevent.Value) Then
                cevent.Value = False
            End If
        Catch ex As System.InvalidCastException

        End Try
    End Sub

    ''' <summary>
    ''' Parse handler for the four rate bindings. With the current culture's currency symbol,
    ''' "$1,234.50" becomes 1234.50D, and "($5.00)" becomes -5D under NumberStyles.Currency. Text
    ''' that cannot be parsed raises FormatException, which this Catch does not handle.
    ''' </summary>
    Public Sub gp_subSetCurrencyToDecimal(ByVal sender As Object, ByVal cEvent As System.Windows.Forms.ConvertEventArgs)
        Try
            ' Only conversions back to a Decimal column are rewritten; an empty field is stored
            ' as DBNull and a DBNull value is passed through unchanged.
            If cEvent.DesiredType IsNot GetType(Decimal) Then Exit Sub
            ' Calling Equals on the literal avoids a method call on a Nothing value.
            If "".Equals(cEvent.Value) Then cEvent.Value = DBNull.Value
            If Not IsDBNull(cEvent.Value) Then
                'Convert back to a decimal value.
                cEvent.Value = Decimal.Parse(cEvent.Value.ToString(), Globalization.NumberStyles.Currency)
            End If
        Catch ex As InvalidCastException
        End Try
    End Sub

    ''' <summary>
    ''' Shows the EmpPicture bytes of the current row, or the filler label when no image can be
    ''' shown. A DBNull picture fails the Byte() cast, and an empty table gives Position -1, which
    ''' fails the row lookup. Bytes that are not an image fail FromStream. All of these land in the
    ''' Catch. The MemoryStream is not closed, because an Image from FromStream needs its stream to
    ''' stay open while the image is used.
    ''' </summary>
    Private Sub pic_Binding()
        Dim ms As System.IO.MemoryStream
        Dim bytPic() As Byte
        Dim nologo As Boolean
        Try
            bytPic = CType(dsEmp.Tables("Employee").Rows(empCrcyMannager.Position)("EmpPicture"), Byte())
            ms = New System.IO.MemoryStream(bytPic)
            Me.picEmployee.Image = System.Drawing.Image.FromStream(ms)
            nologo = False
            Me.lblLogofiller.Visible = nologo
            Me.lblLogofiller.SendToBack()
            Me.picEmployee.Visible = True
            Me.picEmployee.BringToFront()

        Catch ex As Exception
            Me.picEmployee.Image = Nothing
            nologo = True
            Me.lblLogofiller.Visible = nologo
            Me.lblLogofiller.BringToFront()
            Me.picEmployee.Visible = False
            Me.picEmployee.SendToBack()
        End Try
    End Sub

#Region " Grid Events "
    Private Sub grdEmployee_BeforeRowDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdEmployee.BeforeRowDeactivate
    End Sub

    ''' <summary>
    ''' Gives captions and order to the ID, name, MI, title and department columns, and hides every
    ''' other column. The grid is a read-only list for picking an employee; edits go through the
    ''' bound controls.
    ''' </summary>
    Private Sub grdEmployee_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmployee.InitializeLayout
        Dim i As Integer

        With e.Layout.Bands(0)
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
            For i = 0 To .Columns.Count - 1
                ' And evaluates every comparison. A column is hidden only when its key differs
                ' from all six names; the comparison is case-sensitive under the default binary
                ' compare.
                If .Columns(i).Key <> "EmployeeID" And _
                    .Columns(i).Key <> "EmpLName" And _
                    .Columns(i).Key <> "EmpFName" And _
                    .Columns(i).Key <> "EmpTitle" And _
                    .Columns(i).Key <> "EmpDepartment" And _
                    .Columns(i).Key <> "EmpMI" Then
                    .Columns(i).Hidden = True
                End If

            Next
        End With
        ' Single-row selection, multi-column sorting by header click, and no editing or deleting
        ' in the grid. Clicking a cell selects its whole row.
        With Me.grdEmployee.DisplayLayout.Override
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            .TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Show
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        ' The global grid preferences for the name of FormNames.EEmployee, the string "EEmployee",
        ' are applied last, after the color scheme and the settings above.
        frmPrefrences.gp_globprefGridCombo([Enum].GetName(GetType(frmPrefrences.FormNames), frmPrefrences.FormNames.EEmployee), Me.grdEmployee)
    End Sub

#End Region
#End Region
End Class
