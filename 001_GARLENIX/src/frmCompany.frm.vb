' Edits the single company record in the BQHRCompany table and the product license row in a
' separate Lic table. On load, subInitializeForm fills ds_BQHRCompany through an OleDb adapter
' with a command builder and binds the text boxes to its columns; fp_fillDataset then loads
' license rows into dsCompany through daMyLicKey. Saves go through cmdUpdate_Click, which stamps
' LastUpdated and sends added or modified rows, while logo changes are written to the CompanyLogo
' blob at once. Column events on f_dTable raise fb_CoNameChanged when the company name changes,
' and the Closed handler then reruns the license check and refreshes the main form's status bar.
' Window size, toolbar dock position and grid layout are kept in the registry between sessions.
Option Strict Off
Option Explicit On
Public Class frmCompany

    ''' <summary>
    ''' Set to the path of the company information report when that report is chosen from the
    ''' toolbar.
    ''' </summary>
    Public gs_ReportDir As String
    ''' <summary>
    ''' Registry helper tied to this form: subInitializeForm reads the toolbar dock position from
    ''' it, and the Closed handler writes window size, dock position and grid layout back.
    ''' </summary>
    Dim CompanyRegSetting As New clsBQHRRegistry(Me)

    ''' <summary>
    ''' Replaced by setConnection; load uses it to fill the company table, so it is expected to be
    ''' set before the form loads, otherwise the fill fails and subInitializeForm swallows the
    ''' exception.
    ''' </summary>
    Dim conn As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Replaced in subInitializeForm; the command builder attached there generates the INSERT,
    ''' UPDATE and DELETE statements used by cmdUpdate_Click, CmdChange_Click and cmdRemove_Click.
    ''' </summary>
    Dim da_BQHRCompany As New System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds the BQHRCompany data table and, from FillSchema, a second table named CompSch with the
    ''' source schema.
    ''' </summary>
    Dim ds_BQHRCompany As New DataSet
    Dim dbcmd As New System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' Tracks the bound company row; its Position picks the row stamped and saved in
    ''' cmdUpdate_Click, and EndCurrentEdit pushes pending text box values into that row.
    ''' </summary>
    Dim CompCrcyMgr As CurrencyManager
    ''' <summary>
    ''' Set by f_dTable_ColumnChanged when CoName changes and cleared when the user declines to
    ''' save; the Closed handler reruns the license check only while it is True.
    ''' </summary>
    Dim fb_CoNameChanged As Boolean = False
    ''' <summary>
    ''' Rows of the Lic table whose ProductCode is BQHR08E; fp_fillDataset and cmdValidate_Click
    ''' each refill it and use only the first element.
    ''' </summary>
    Dim drLicKey() As DataRow
    Dim fi_updateclick As Integer

    Dim dAdapterCo As OleDb.OleDbDataAdapter
    Dim dAdapterLic As OleDb.OleDbDataAdapter
    Dim cmdBldr As OleDb.OleDbCommandBuilder
    Dim cmdBldrLic As OleDb.OleDbCommandBuilder

    ''' <summary>
    ''' Holds the Lic table filled by daMyLicKey, kept apart from the company data in
    ''' ds_BQHRCompany.
    ''' </summary>
    Dim dsCompany As New DataSet
    Dim dRowNew As DataRow 'new row

    ''' <summary>
    ''' Declared WithEvents so the ColumnChanging and ColumnChanged handlers below fire; after
    ''' initialization it is the same table object as ds_BQHRCompany.Tables("BQHRCompany").
    ''' </summary>
    Private WithEvents f_dTable As DataTable 'make global datatable
    Dim fb_UserChangedCoName As Boolean 'flag to identify if user changed company name

    ''' <summary>
    ''' Created by fp_GetReg during load and released in FormClosed, which saves settings and
    ''' toolbar position through it.
    ''' </summary>
    Dim myReg As clsBQHRRegistry

    ''' <summary>
    ''' Takes Object, so under Option Strict Off the value is converted to OleDbConnection when
    ''' assigned; it opens the connection only when its state is Closed, and leaves any other state
    ''' as passed.
    ''' </summary>
    Public WriteOnly Property setConnection() As Object
        Set(ByVal Value As Object)
            'set the dbconnection object
            conn = Value

            'open the dbconnection if it is closed
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The wait cursor set here stays until subInitializeForm restores the default cursor in its
    ''' Finally block.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Cursor.Current = Cursors.WaitCursor
        'The Windows Form Designer requires this call.
        InitializeComponent()
    End Sub

    Private Shared m_InitializingDefInstance As Boolean
    Private Shared m_vb6FormDefInstance As frmCompany
    ''' <summary>
    ''' Lazily creates a new form whenever none is cached or the cached one was disposed;
    ''' m_InitializingDefInstance is True only while that constructor runs. When fbAllowRead is
    ''' False the cache is cleared and Nothing is returned.
    ''' </summary>
    Public Shared Property DefInstance() As frmCompany
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCompany()
                m_InitializingDefInstance = False
            End If
            If Not fbAllowRead Then
                m_vb6FormDefInstance = Nothing
                ' Inside a property Get, assigning to the property name sets the return value; it
                ' does not call the setter.
                DefInstance = m_vb6FormDefInstance
            Else
                DefInstance = m_vb6FormDefInstance
            End If
        End Get
        Set(ByVal Value As frmCompany)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    Private Shared fbAllowRead As Boolean = True

#Region "fp_binding"
    ''' <summary>
    ''' Binds each control's Text to a column of BQHRCompany through the form's BindingContext, so
    ''' the CurrencyManager fetched afterwards in subInitializeForm is the one that tracks these
    ''' controls. Binding the same Text property of a control twice throws, so this runs once per
    ''' form instance.
    ''' </summary>
    Private Sub fp_binding()

        txtCoName.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoName")
        txtCoAddress.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoAddress")
        txtCoAddress2.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoAddress2")
        txtCoCity.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoCity")
        txtCoState.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoState")
        txtCoCountry.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoCountry")
        txtCoZip.DataBindings.Add("text", ds_BQHRCompany.Tables("BQHRCompany"), "CoZip")
        mskCoPhone.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoPhone")
        mskCoFax.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoFax")
        txtCoEmail.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoEmail")
        txtCoURL.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoURL")
        txtCoTaxID.DataBindings.Add("text", ds_BQHRCompany.Tables("BQHRCompany"), "CoTaxID")
        txtCoEmployerID.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoEmployerID")
        txtOther1.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "Other1")
        txtOther2.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "Other2")
        txtOther3.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "Other3")
        txtOther4.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "Other4")
        txtOther5.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "Other5")
        ' The dates reach the pickers in their own display format (Mono's picker reads only that).
        txtCoFYBeginDate.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoFYBeginDate", True, DataSourceUpdateMode.OnValidation, "", "dd MMMM yyyy")
        txtCoFYEndDate.DataBindings.Add("Text", ds_BQHRCompany.Tables("BQHRCompany"), "CoFYEndDate", True, DataSourceUpdateMode.OnValidation, "", "dd MMMM yyyy")
        Dim mstream As System.IO.MemoryStream
        ' The logo is read only when the table has a row and its CompanyLogo is not null; the
        ' bytes are decoded by Image.FromStream and shown centered with a sunken border.
        If Not ds_BQHRCompany.Tables("BQHRCompany").Rows.Count <= 0 Then
            If Not IsDBNull(ds_BQHRCompany.Tables("BQHRCompany").Rows(0).Item("CompanyLogo")) Then
                Dim data() As Byte

                data = ds_BQHRCompany.Tables("BQHRCompany").Rows(0).Item("CompanyLogo")
                mstream = New System.IO.MemoryStream(data)
                With logopic
                    .Image = System.Drawing.Image.FromStream(mstream)
                    .SizeMode = PictureBoxSizeMode.CenterImage
                    .BorderStyle = BorderStyle.Fixed3D
                    .BringToFront()
                    .Visible = True
                End With
                mstream.Close()
            End If
        End If

    End Sub
#End Region
#Region "OpenFile"
    ' This function is a general function that can be called from anywhere in the application
    ' to open a file using the OpenFileDialog.
    Private Function fp_OpenFile(Optional ByVal defType As Integer = 0) As String
        ' Returns FileName, which is an empty string when the dialog is dismissed, so
        ' CmdChange_Click treats a cancel as doing nothing; the later CheckFileExists = True
        ' overrides the earlier False, so only existing files are accepted.
        Dim fd As New OpenFileDialog()
        Try
            fd.DefaultExt = "bmp"
            fd.Filter = "Only Bitmaps(*.bmp)|*.bmp"
            fd.CheckPathExists = True
            fd.CheckFileExists = False
            fd.Title = "Company "
            fd.ValidateNames = True
            fd.CheckFileExists = True
            fd.ShowReadOnly = False
            fd.FilterIndex = 2
            fd.ShowDialog()

            Return fd.FileName

        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
#End Region
#Region "fp_initializeForm"
    ''' <summary>
    ''' Restores the toolbar dock, loads the company table, binds the controls and, for an empty
    ''' table, starts a new record; any exception is discarded and the cursor is always reset.
    ''' </summary>
    Private Sub subInitializeForm()

        Cursor.Current = Cursors.WaitCursor
        Dim strSQL As String

        Try
            If CompanyRegSetting.gf_GetRegSetting("DockedPosition", "0") = "1" Then
                TB.Toolbars(0).DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
            End If

            ' Lets the form repaint while the wait cursor shows before the database round trip.
            Application.DoEvents()

            strSQL = "select * from BQHRCompany"
            dbcmd.CommandText = strSQL
            dbcmd.Connection = conn
            da_BQHRCompany.SelectCommand = dbcmd
            da_BQHRCompany = New System.Data.OleDb.OleDbDataAdapter("select * from BQHRCompany", conn)
            cmdBldr = New System.Data.OleDb.OleDbCommandBuilder(da_BQHRCompany)

            With da_BQHRCompany
                ' FillSchema writes the source schema into a table named CompSch, and Fill then
                ' loads the data into a separate table named BQHRCompany.
                .FillSchema(ds_BQHRCompany, SchemaType.Source, "CompSch")
                ' With AddWithKey, Fill adds the source's primary key and column constraints to
                ' BQHRCompany when it creates that table.
                .MissingSchemaAction = MissingSchemaAction.AddWithKey
                .Fill(ds_BQHRCompany, "BQHRCompany")
            End With
            Application.DoEvents()

            f_dTable = ds_BQHRCompany.Tables("BQHRCompany")

            gridLic.DataSource = ds_BQHRCompany.Tables("BQHRCompany")

            fp_binding()

            gp_SetTabs(SSTab1, False)

            ' Fetched from the BindingContext with the same table object used in fp_binding, so it
            ' is the manager those bound controls share.
            CompCrcyMgr = CType(Me.BindingContext(ds_BQHRCompany.Tables("BQHRCompany")), CurrencyManager)

            ' For an empty table AddNew opens a new row in the bound view; it joins the table only
            ' when an edit is ended, which is why cmdUpdate_Click later finds it as an Added row.
            If ds_BQHRCompany.Tables("BQHRCompany").Rows.Count < 1 Then
                CompCrcyMgr.AddNew()

                txtCoName.Focus()
            End If

            gp_MakeEnterActLikeTab(gridLic)
        Catch ex As Exception
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region
#Region "fp_SetMaxLength"
    ''' <summary>
    ''' Copies each column's MaxLength from the CompSch table in dsCompany onto the matching text
    ''' box; any exception, including a missing table, is swallowed and leaves the limits as they
    ''' were.
    ''' </summary>
    Private Sub fp_SetMaxLength()
        Dim GLTable As DataTable
        Try
            GLTable = dsCompany.Tables("CompSch")
            txtCoName.MaxLength = GLTable.Columns("coName").MaxLength
            txtCoAddress.MaxLength = GLTable.Columns("coAddress").MaxLength
            txtCoAddress2.MaxLength = GLTable.Columns("coAddress2").MaxLength
            txtCoCity.MaxLength = GLTable.Columns("coCity").MaxLength
            txtCoEmail.MaxLength = GLTable.Columns("coEmail").MaxLength
            txtCoURL.MaxLength = GLTable.Columns("coURL").MaxLength
            GLTable = Nothing
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "CmdClose"
    ''' <summary>
    ''' Closing raises FormClosing, which runs a prompted save and can cancel the close.
    ''' </summary>
    Private Sub cmdClose_Click()
        Me.Close()
    End Sub
#End Region
#Region "cmdUpdate"
    ''' <summary>
    ''' Returns 1 when the save succeeded, nothing needed saving or the user chose not to save;
    ''' returns 0 when the name is empty, the user cancels, or an exception occurs, since the
    ''' function then falls off its end with the default 0. FormClosing treats 0 as a reason to
    ''' cancel the close.
    ''' </summary>
    Private Function cmdUpdate_Click(Optional ByVal bPrompt As Boolean = False) As Integer
        Dim ans As DialogResult
        Dim strMsg As String
        Dim dRow As DataRow
        Try
            ' Returns 0 with focus on the name box before any pending edit is committed to the
            ' row.
            If Me.txtCoName.Text.Trim = String.Empty And Me.txtCoName.Text.Trim = "" Then
                strMsg = " Company Name is a required field. Cannot save record without this field." & vbLf
                txtCoName.Focus()
                Return 0
            End If
            ' Commits values typed in the bound controls into the current row; without it
            ' HasChanges would not see edits still pending in the controls.
            CompCrcyMgr.EndCurrentEdit()

            If ds_BQHRCompany Is Nothing Then
                Return 1
            End If
            If ds_BQHRCompany.HasChanges Then

                If txtCoName.Text.Trim = String.Empty Then
                    strMsg = " Company Name is a required field. Cannot save record without this field." & vbLf
                    MsgBox(strMsg, vbExclamation + MsgBoxStyle.OkOnly, "Warning")
                    ' Rolls every row of the table back to its original values, which also removes
                    ' a row that was newly added.
                    ds_BQHRCompany.Tables("BQHRCompany").RejectChanges()
                    txtCoName.Focus()
                    Return 0
                End If

                ' Only FormClosing passes True; the Save tool calls with the default False and
                ' saves without asking. Answering No returns 1 without saving and clears the name
                ' flag so the Closed handler skips the license check; Cancel returns 0 and keeps
                ' the form open.
                If bPrompt Then
                    ans = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
                    If ans = Windows.Forms.DialogResult.No Then
                        fb_CoNameChanged = False
                        Return 1
                    ElseIf ans = Windows.Forms.DialogResult.Cancel Then
                        Return 0
                    End If
                End If

                ' Added rows are checked before modified ones, and the Select on
                ' DataViewRowState.Added hands only new rows to Update, which uses the builder's
                ' INSERT.
                If ds_BQHRCompany.HasChanges(System.Data.DataRowState.Added) Then

                    ' The row at the manager's position is stamped with the local clock converted
                    ' to UTC.
                    dRow = ds_BQHRCompany.Tables("BQHRCompany").Rows(CompCrcyMgr.Position)

                    If ds_BQHRCompany.HasChanges Then

                        dRow.BeginEdit()
                        dRow.Item("LastUpdated") = System.TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                        dRow.EndEdit()

                        da_BQHRCompany.Update(ds_BQHRCompany.Tables("BQHRCompany").Select(Nothing, Nothing, DataViewRowState.Added))
                        gp_ShowConfirmMessage("Update Successful", True)
                        Return 1
                    End If

                ElseIf ds_BQHRCompany.HasChanges(System.Data.DataRowState.Modified) Then

                    ' Same stamping for an existing row; the ModifiedCurrent filter passes only
                    ' rows whose current values differ from their originals, which Update sends
                    ' with the builder's UPDATE.
                    dRow = ds_BQHRCompany.Tables("BQHRCompany").Rows(CompCrcyMgr.Position)

                    If ds_BQHRCompany.HasChanges Then
                        dRow.BeginEdit()
                        dRow.Item("LastUpdated") = System.TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                        dRow.EndEdit()

                        da_BQHRCompany.Update(ds_BQHRCompany.Tables("BQHRCompany").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
                        gp_ShowConfirmMessage("Update Successful", True)
                        Return 1
                    End If

                End If

            End If

            ' Reached when nothing changed, so closing the form goes ahead.
            Return 1

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Copies the controls into row 0, or into a new row when the table is empty, trimming text and
    ''' storing blanks as DBNull; any exception, such as date text the column cannot take, is
    ''' swallowed.
    ''' </summary>
    Private Sub fp_AsssignFieldValues()
        'Assign value to datafield

        Dim dRow As DataRow

        Try

            If f_dTable.Rows.Count < 1 Then
                dRow = f_dTable.NewRow 'reference to newly created row
            Else
                dRow = f_dTable.Rows(0)
            End If

            dRow.BeginEdit()

            dRow.Item("CoName") = txtCoName.Text

            If txtCoAddress.Text.Trim = "" Then 'set all blank fields to null
                dRow.Item("CoAddress") = DBNull.Value
            Else
                dRow.Item("CoAddress") = txtCoAddress.Text.Trim 'trims any leading or trailing space
            End If
            If txtCoAddress2.Text.Trim = "" Then 'set all blank fields to null
                dRow.Item("CoAddress2") = DBNull.Value
            Else
                dRow.Item("CoAddress2") = txtCoAddress2.Text.Trim
            End If
            If txtCoCity.Text.Trim = "" Then 'set all blank fields to null
                dRow.Item("CoCity") = DBNull.Value
            Else
                dRow.Item("CoCity") = txtCoCity.Text.Trim
            End If
            dRow.Item("CoState") = DBNull.Value
            If txtCoCountry.Text.Trim = "" Then 'set all blank fields to null
                dRow.Item("CoCountry") = DBNull.Value
            Else
                dRow.Item("CoCountry") = txtCoCountry.Text.Trim
            End If
            dRow.Item("CoZip") = DBNull.Value
            dRow.Item("CoPhone") = DBNull.Value
            dRow.Item("CoFax") = DBNull.Value
            If txtCoEmail.Text.Trim = "" Then 'set all blank fields to null
                dRow.Item("CoEmail") = DBNull.Value
            Else
                dRow.Item("CoEmail") = txtCoEmail.Text.Trim
            End If
            If txtCoURL.Text.Trim = "" Then 'set all blank fields to null
                dRow.Item("CoURL") = DBNull.Value
            Else
                dRow.Item("CoURL") = txtCoURL.Text.Trim
            End If

            dRow.Item("CoEmployerID") = DBNull.Value

            dRow.Item("CoTaxID") = DBNull.Value

            dRow.Item("LastUpdated") = System.TimeZone.CurrentTimeZone.ToUniversalTime(Now)

            dRow.Item("CoFYBeginDate") = txtCoFYBeginDate.Text
            dRow.Item("CoFYEndDate") = txtCoFYEndDate.Text
            dRow.EndEdit()

            ' NewRow does not put the row in the table, so the count is still 0 here exactly when
            ' a new row was created above, and only then is it added.
            If f_dTable.Rows.Count < 1 Then
                f_dTable.Rows.Add(dRow) 'add new row to table
            End If

        Catch ex As Exception
        End Try

    End Sub
#End Region
#Region "gridLic_AfterCellUpdate"
    ''' <summary>
    ''' When column 1 (the license key) is edited, AfterCellUpdate is switched off so the write to
    ''' cell 2 below does not re-enter this handler; it is switched back on afterwards.
    ''' </summary>
    Private Sub gridLic_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridLic.AfterCellUpdate

        Dim strCoName As String = ""

        Try
            If e.Cell.Column.Index = 1 Then
                gridLic.EventManager.SetEnabled(Infragistics.Win.UltraWinGrid.GridEventIds.AfterCellUpdate, False)
                If strCoName = "0" Then
                    strCoName = "0"
                    Exit Sub
                End If
                fb_UserChangedCoName = False
            End If
            gridLic.ActiveRow.Cells(2).Value = strCoName
            gridLic.EventManager.SetEnabled(Infragistics.Win.UltraWinGrid.GridEventIds.AfterCellUpdate, True)
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "cmdValidate_Click"
    ''' <summary>
    ''' Runs only when the time-lock object has a company name and the key box is not empty;
    ''' otherwise it returns bValid's default False. The key is checked against the trimmed company
    ''' name and fixed product code and version strings.
    ''' </summary>
    Private Function cmdValidate_Click() As Boolean
        Dim strMsg As String
        Dim bValid As Boolean
        If mdlBQHRConstants.BQHRTimeLock.gs_CoName <> "" Then
            strMsg = "VelroVio HR cannot validate the authorized number of" & vbLf
            strMsg = strMsg & "licenses for the selected product. Please run the" & vbLf
            strMsg = strMsg & "application and verify your license key from there." & vbLf & vbLf
            If Not (txtLickKey.Text = "" Or txtLickKey.Text = String.Empty) Then

                ' The key is placed in the shared gs_LicKey before validation, and that shared
                ' value, not the text box, is what gets stored in the Lic row on success.
                clsTimeLockCheck.gs_LicKey = txtLickKey.Text

                bValid = mdlBQHRConstants.BQHRTimeLock.gf_ValidateLicenseKey(txtCoName.Text.Trim, "BQHR08E", "VelroVio HR", "2008V200", txtLickKey.Text)
                If bValid Then
                    ' On success the BQHR08E row gets the key, the licensed user count and a local
                    ' timestamp, and the whole Lic table is saved before the user label and
                    ' assigned-user check are refreshed.
                    drLicKey = dsCompany.Tables("Lic").Select("ProductCode='BQHR08E'")
                    drLicKey(0).BeginEdit()
                    drLicKey(0).Item("LicKey") = clsTimeLockCheck.gs_LicKey
                    drLicKey(0).Item("NumofUsers") = mdlBQHRConstants.BQHRTimeLock.gi_TotNumOfUsers
                    drLicKey(0).Item("LastUpdated") = Now
                    drLicKey(0).EndEdit()
                    daMyLicKey.Update(dsCompany.Tables("Lic"))

                    lblNoOfUsers.Text = mdlBQHRConstants.BQHRTimeLock.gi_TotNumOfUsers
                    fp_resetNoOfAssignedUsers()
                    Return True
                ElseIf bValid = False Then
                    MessageBox.Show(strMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If

            End If
        End If
        Return bValid
    End Function
    ''' <summary>
    ''' Acts only when fewer users are licensed than assigned: with 5 licensed and 7 assigned it
    ''' warns, deletes every BQHRSecurity row, sets BQUser to 0 for every Emp row and zeroes the
    ''' assigned count; with 7 licensed and 5 assigned it does nothing.
    ''' </summary>
    Private Sub fp_resetNoOfAssignedUsers()
        If mdlBQHRConstants.BQHRTimeLock.gi_TotNumOfUsers < mdlBQHRConstants.BQHRTimeLock.gi_AssignedNoOfUsers Then

            Dim strMsg As String

            strMsg = "Number of VelroVio HR users is greater than the purchased" + vbCrLf
            strMsg = strMsg + "licensed users, all the VelroVio HR users will be reset." + vbCrLf
            strMsg = strMsg + " If you would like to purchase additional licenses, please call " + vbLf
            strMsg = strMsg + "            BRINOMEX Software at 555-555-0100.  " + vbLf
            MessageBox.Show(strMsg, "Maximum licenses in use", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Try

                'Reset BQUser field in emp table
                Dim strSQL As String
                Dim cmd As System.Data.OleDb.OleDbCommand

                strSQL = "Delete from BQHRSecurity"

                cmd = New System.Data.OleDb.OleDbCommand
                cmd.CommandText = strSQL
                cmd.Connection = mdlBQHRConstants.BQHRConnectionObject.BQHRConnection
                ' Both statements run on the shared application connection, not on conn. Errors
                ' are swallowed, so if the delete succeeds and the update fails the assigned count
                ' is left unchanged.
                cmd.ExecuteNonQuery()

                strSQL = "update Emp set BQUser=0"
                cmd.CommandText = strSQL
                cmd.Connection = mdlBQHRConstants.BQHRConnectionObject.BQHRConnection
                cmd.ExecuteNonQuery()

                mdlBQHRConstants.BQHRTimeLock.gi_AssignedNoOfUsers = 0

            Catch ex As Exception

            End Try
        End If
    End Sub
#End Region
#Region "frmCompany_Closed"
    ''' <summary>
    ''' Runs after the form has closed: saves window geometry, dock position and grid layout,
    ''' releases the data objects and clears DefInstance so the next request builds a fresh form.
    ''' </summary>
    Private Sub frmCompany_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Application.DoEvents()

        ' Size and top are saved only in the Normal state and State = 2 only when maximized, so a
        ' minimized form saves neither.
        If Me.WindowState = FormWindowState.Normal Then
            CompanyRegSetting.gf_SaveRegSetting("Top", Me.Top)
            CompanyRegSetting.gf_SaveRegSetting("Width", Me.Width)
            CompanyRegSetting.gf_SaveRegSetting("Height", Me.Height)

        ElseIf Me.WindowState = FormWindowState.Maximized Then

            CompanyRegSetting.gf_SaveRegSetting("State", "2")
        End If
        ' Read back by subInitializeForm, which docks the toolbar at the bottom when the stored
        ' setting is "1".
        CompanyRegSetting.gf_SaveRegSetting("DockedPosition", TB.Toolbars(0).DockedPosition)

        Me.Visible = False
        Application.DoEvents()

        ' Grid layout is saved only when the grid has rows; the column count passed is the index
        ' of the last column in band 0.
        If gridLic.Rows.Count > 0 Then

            Call CompanyRegSetting.gp_RegistrySetColWidths(gridLic, gridLic.DisplayLayout.Bands(0).Columns.Count - 1)

            Call CompanyRegSetting.gp_RegistrySetRowHeight(gridLic)

            Call CompanyRegSetting.gp_RegistrySetColPos(gridLic, 4)

        End If

        Try
            dAdapterCo = Nothing
            dAdapterLic = Nothing
            cmdBldr = Nothing
            cmdBldrLic = Nothing
            dsCompany = Nothing
            dRowNew = Nothing
            ' Clearing the shared reference makes the next DefInstance read create a new form.
            DefInstance = Nothing
        Catch ex As Exception

        Finally

        End Try

        ' After a name change a new time-lock object is built on the shared connection and
        ' replaces the global one, because the license key check depends on the company name.
        If fb_CoNameChanged Then

            Me.Visible = False
            Cursor.Current = Cursors.Default

            Dim cls_TimeLockCheck As New clsTimeLockCheck(mdlBQHRConstants.BQHRConnectionObject.BQHRConnection)
            mdlBQHRConstants.BQHRTimeLock = cls_TimeLockCheck
            Dim strResult As clsTimeLockCheck.appRegStatus

            strResult = mdlBQHRConstants.BQHRTimeLock.gf_LicKeyCheckRA()

            Select Case strResult
                Case clsTimeLockCheck.appRegStatus.IN_EVALUATION_MODE

                Case clsTimeLockCheck.appRegStatus.PRE_EVALUATION_MODE

                Case clsTimeLockCheck.appRegStatus.POST_EVALUATION_MODE

                ' An expired result exits the application; every other status falls through to
                ' refresh the main form's status bar with the company name and database path.
                Case clsTimeLockCheck.appRegStatus.EXPIRED
                    Application.Exit()
                    Exit Sub

            End Select

            frmMain.DefInstance.sbfrmMain.Panels.Item(1).Text = mdlBQHRConstants.BQHRTimeLock.gs_CoName & " " & BQHRConnectionObject.sBQHRDBPath

        End If

    End Sub
#End Region
#Region "gridLic_InitializeLayout"
    ''' <summary>
    ''' Blocks row deletion and column moving, captions the first three columns, makes columns 0 and
    ''' 2 read-only, and hides every column from index 3 on, so a table with 10 columns shows 3.
    ''' </summary>
    Private Sub gridLic_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridLic.InitializeLayout

        Dim c As Integer
        With e.Layout
            With .Override
                .AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
                .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
            End With

            With .Bands(0)
                .Columns(0).Header.Caption = "Product Code"
                .Columns(0).CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                .Columns(1).Header.Caption = "License Key"
                .Columns(1).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns(1).Width = 325

                .Columns(2).Header.Caption = "Users"
                .Columns(2).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns(2).CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                For c = 3 To .Columns.Count - 1
                    .Columns(c).Hidden = True
                Next
            End With
        End With
        gp_SetColorScheme(sender, False, False, True, True, 10, 0)
    End Sub
#End Region
#Region "f_dTable_ColumnChanged"
    ''' <summary>
    ''' ColumnChanging opens an edit and this handler ends it, so each single column assignment is
    ''' committed to the row at once, which also ends any edit a caller opened with BeginEdit. The
    ''' caption comparison ignores case, so coName and CONAME both set the flag.
    ''' </summary>
    Private Sub f_dTable_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles f_dTable.ColumnChanged
        e.Row.EndEdit()
        If e.Column.Caption.ToUpper = "coName".ToUpper Then
            fb_CoNameChanged = True
        End If
    End Sub
#End Region
#Region "f_dTable_ColumnChanging"
    Private Sub f_dTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles f_dTable.ColumnChanging
        e.Row.BeginEdit()
    End Sub
#End Region
#Region "frmCompany_FormClosed"
    ''' <summary>
    ''' Saves form and toolbar settings through the helper created by fp_GetReg, then clears it and
    ''' the fCompany variable.
    ''' </summary>
    Private Sub frmCompany_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myReg.SetReg()
        myReg.SaveTBPosition(TB)

        myReg = Nothing
        fCompany = Nothing
    End Sub
#End Region
#Region "frmCompany_FormClosing"
    ''' <summary>
    ''' A 0 from the prompted save cancels the close. A blank company name on the global time-lock
    ''' object also cancels it with a warning, whatever the save returned.
    ''' </summary>
    Private Sub frmCompany_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If cmdUpdate_Click(True) = 0 Then

            e.Cancel = True
        End If
        If mdlBQHRConstants.BQHRTimeLock.gs_CoName.Trim = "" Then
            Dim strMsg As String
            strMsg = " Company Name is a required field. Cannot save record without this field." & vbLf
            MsgBox(strMsg, vbExclamation + MsgBoxStyle.OkOnly, "Warning")
            txtCoName.Focus()
            e.Cancel = True
            Exit Sub
        End If
    End Sub
#End Region
#Region "frmCompany_Load"
    ''' <summary>
    ''' Order matters: the company data is loaded and bound first; InitVar attaches selCmd, delCmd,
    ''' InsCmd and updCmd to conn before fp_fillDataset fills through daMyLicKey; registry settings
    ''' are applied last.
    ''' </summary>
    Private Sub frmCompany_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        subInitializeForm()
        InitVar()
        fp_fillDataset()
        fp_bindToolTip()
        fp_GetReg()
    End Sub
#End Region
#Region "gridLic_AfterRowUpdate"
    ''' <summary>
    ''' Each committed grid row saves the whole Lic table; errors are swallowed and the cursor is
    ''' restored in Finally.
    ''' </summary>
    Private Sub gridLic_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles gridLic.AfterRowUpdate
        Cursor.Current = Cursors.WaitCursor
        Try
            daMyLicKey.Update(dsCompany.Tables("Lic"))

        Catch ex As Exception

        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region
#Region "gridLic_KeyDown"
    Private Sub gridLic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridLic.KeyDown

        If gridLic.ActiveCell Is Nothing Then Exit Sub
        Try
            With gridLic
                If .ActiveRow Is .GetRow(Infragistics.Win.UltraWinGrid.ChildRow.Last) And (e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Return) AndAlso .ActiveCell.Column.Index = .ActiveCell.Column.GetRelatedVisibleColumn(Infragistics.Win.UltraWinGrid.VisibleRelation.Last).Index Then

                End If
            End With
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "frmCompany_Closing"
    Private Sub frmCompany_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub
#End Region
#Region "txtCoFYEndDate_Enter"
    ''' <summary>
    ''' Entering the end date replaces it with the begin date plus one year minus one day, so a year
    ''' beginning on the first of April ends on the thirty-first of March of the following year;
    ''' anything typed there before is overwritten.
    ''' </summary>
    Private Sub txtCoFYEndDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoFYEndDate.Enter
        txtCoFYEndDate.Value = DateAdd(DateInterval.Year, 1, CDate(txtCoFYBeginDate.Value))
        txtCoFYEndDate.Value = DateAdd(DateInterval.Day, -1, CDate(txtCoFYEndDate.Value))
    End Sub
#End Region
#Region "txtCoEmail_DoubleClick"
    Private Sub txtCoEmail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoEmail.DoubleClick
        Try
            ' Starts a mailto only when the trimmed text is not empty and an @ appears after the
            ' first character, so "@x" is rejected; sender is late bound under Option Strict Off,
            ' and launch failures are swallowed.
            If sender.Text.Trim <> "" And sender.Text.IndexOf("@") > 0 Then
                System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("mailto:" & sender.Text.Trim))
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "txtCoURL_DoubleClick"
    Private Sub txtCoURL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoURL.DoubleClick
        Try
            ' The trimmed text is handed to the shell as-is, which opens it with its default
            ' handler; launch failures are swallowed.
            If sender.Text.Trim <> "" Then
                System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(sender.Text.Trim))
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "txtCoName_Validating"
    Private Sub txtCoName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCoName.Validating
        Dim str As String, strRes As String
        str = ""
        strRes = ""
        If (strRes.Trim.ToUpper <> txtCoName.Text.Trim.ToUpper And strRes.Trim <> "" And str.Trim <> "") Then
            Dim strmsg As String
            strmsg = "VelroVio HR License Keys are generated based on your" & vbLf
            strmsg = strmsg + "Company name. You have modified your company name and" & vbLf
            strmsg = strmsg + "this may result in an unlicensed data file." & vbLf & vbLf
            strmsg = strmsg + "Are you sure you want modify your company name?" & vbLf

            ' Answering No cancels validation, keeping focus in the box, and sends Ctrl+Z to undo
            ' the typed change.
            If MessageBox.Show(strmsg, "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                SendKeys.Send("^Z")
                fb_UserChangedCoName = False

            Else
                fb_UserChangedCoName = True

            End If
        Else
            fb_UserChangedCoName = False
        End If
    End Sub
#End Region
#Region "Cmd1_Click"
    ''' <summary>
    ''' Saves a chosen bitmap as the company logo blob; an empty path from the dialog exits at once.
    ''' </summary>
    Private Sub CmdChange_Click()
        ' save the logo as a blob
        Dim bmpPath As String = fp_OpenFile()
        Dim errMsg As String
        Dim img1 As System.Drawing.Image
        Dim height1 As Integer
        Dim width1 As Integer
        If bmpPath = "" Then
            Exit Sub
        End If

        Try
            ' The image is opened only to read its size and is disposed straight away, releasing
            ' the file before it is loaded again below.
            img1 = System.Drawing.Image.FromFile(bmpPath)
            height1 = img1.Height
            width1 = img1.Width
            img1.Dispose()
            ' Either side above 125 pixels rejects the file: 125 by 100 is accepted, 126 by 10 is
            ' not.
            If height1 > 125 Or width1 > 125 Then
                errMsg = "You have selected the company logo with Width = " & width1 & "pixels and Height = " & height1 & "pixels." & vbCrLf
                errMsg = errMsg + "Please select the company logo with Width and Height less or equal to 125px."

                MessageBox.Show(errMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Strings() As String

            Strings = Split(bmpPath, "\")
            Array.Reverse(Strings)

            'Read the image and convert it to byte array
            Dim ms As New System.IO.MemoryStream()

            logopic.Image = System.Drawing.Image.FromFile(bmpPath)
            ' Saving in the image's RawFormat keeps the original encoding for the stored bytes.
            logopic.Image.Save(ms, logopic.Image.RawFormat)
            Dim byteImage() As Byte = ms.ToArray()
            ms.Close()

            Dim dRow As DataRow
            ' The logo bytes go into row 0, or a new row when the table is empty, only when the
            ' table has pending changes or exactly one row.
            If ds_BQHRCompany.HasChanges(System.Data.DataRowState.Added) Or ds_BQHRCompany.HasChanges(System.Data.DataRowState.Modified) Or f_dTable.Rows.Count = 1 Then
                If f_dTable.Rows.Count < 1 Then
                    dRow = ds_BQHRCompany.Tables("BQHRCompany").NewRow 'reference to newly created row
                Else
                    dRow = ds_BQHRCompany.Tables("BQHRCompany").Rows(0)
                End If
                With dRow
                    .BeginEdit()
                    dRow.Item("CompanyLogo") = byteImage
                    .EndEdit()
                End With
            End If

            ' Update sends every pending change in the table, so unsaved edits to other fields are
            ' written together with the logo.
            da_BQHRCompany.Update(ds_BQHRCompany, "BQHRCompany")
            lblLogofiller.Visible = False
            Application.DoEvents()

        Catch ex As System.BadImageFormatException
            MessageBox.Show("Please Select the correct Picture", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region
#Region "Cmd2_Click"
    ''' <summary>
    ''' Clears the logo in row 0, or in a new row when the table is empty, saves the table and shows
    ''' the filler label in place of the picture; like the logo save, Update also writes any other
    ''' pending edits, and errors are swallowed.
    ''' </summary>
    Private Sub cmdRemove_Click()
        Dim dRow As DataRow
        If f_dTable.Rows.Count < 1 Then
            dRow = f_dTable.NewRow 'reference to newly created row
        Else
            dRow = f_dTable.Rows(0)
        End If

        Try
            With dRow
                .BeginEdit()
                dRow.Item("CompanyLogo") = DBNull.Value
                .EndEdit()
            End With

            da_BQHRCompany.Update(ds_BQHRCompany, "BQHRCompany")
            logopic.Image = Nothing
            lblLogofiller.Visible = True
            lblLogofiller.BringToFront()
            Application.DoEvents()

        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "MainServiceTax_Leave"
    ''' <summary>
    ''' Replaces text that is not numeric with "0" when the box loses focus: "12.5" stays, while
    ''' "abc" or an empty box becomes "0".
    ''' </summary>
    Private Sub MainServiceTax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If Not IsNumeric(CType(eventSender, TextBox).Text.Trim) Then
            CType(eventSender, TextBox).Text = "0"
        End If
    End Sub
#End Region
#Region "LogoPic_Click"
    ''' <summary>
    ''' Clicking the picture runs the same logo selection as the Add tool.
    ''' </summary>
    Private Sub LogoPic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles logopic.Click
        CmdChange_Click()
    End Sub
#End Region

    ''' <summary>
    ''' The General tab enables Add and Remove and disables Validate; the Licenses tab does the
    ''' reverse; other tabs leave the tools as they were.
    ''' </summary>
    Private Sub SSTab1_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles SSTab1.SelectedTabChanged
        If SSTab1.SelectedTab Is SSTab1.Tabs("General") Then
            With TB
                .Tools("kValidate").SharedProps.Enabled = False
                .Tools("kRemove").SharedProps.Enabled = True
                .Tools("kAdd").SharedProps.Enabled = True
            End With
        ElseIf SSTab1.SelectedTab Is SSTab1.Tabs("Licenses") Then
            With TB
                .Tools("kValidate").SharedProps.Enabled = True
                .Tools("kRemove").SharedProps.Enabled = False
                .Tools("kAdd").SharedProps.Enabled = False
            End With

        End If
    End Sub

    ''' <summary>
    ''' Dispatches toolbar keys; Save calls cmdUpdate_Click without a prompt and ignores its result,
    ''' and the report tool prints the company report from the Reports folder under the startup path
    ''' with one-element empty parameter arrays.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick

        Dim strParamFieldsArray() As String
        Dim strValuesArray() As String
        Dim strTxt As String
        Select Case e.Tool.Key
            Case "kHelp"
                BQHRHelp(Me)

            Case "kPrint"

            Case "kSave"
                cmdUpdate_Click()

            Case "kClose"
                cmdClose_Click()

            Case "kAdd"
                CmdChange_Click()

            Case "kRemove"
                cmdRemove_Click()

            Case "kCompanyInformationRpt"
                ReDim strParamFieldsArray(0)
                ReDim strValuesArray(0)
                gs_ReportDir = Application.StartupPath & "\Reports\Company Information.rpt"
                strTxt = Application.StartupPath & "\Reports\Company Information.rpt"
                gp_PrintReport("PV", strTxt, "", 0, strParamFieldsArray, strValuesArray, "", False, "")

        End Select

    End Sub

    ''' <summary>
    ''' Maps the clicked menu item's caption to a help topic number; a caption not listed leaves it
    ''' at 0.
    ''' </summary>
    Private Sub mnuHowDoI1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHowDoI1.Click, mnuHowDoI2.Click, mnuHowDoI3.Click, mnuHowDoI4.Click, mnuHowDoI5.Click, mnuHowDoI6.Click, mnuHowDoI7.Click, mnuHowDoI8.Click, mnuHowDoI9.Click
        Dim iFixedHelpID As Short = 0

        Select Case DirectCast(sender, MenuItem).Text
            Case "Backup and Restore Database"
                iFixedHelpID = 90
                iFixedHelpID = 149
            Case "Compute taxes"
                iFixedHelpID = 94
            Case "Get started in VelroVio HR"
                iFixedHelpID = 203
            Case "Activate VelroVio HR"
                iFixedHelpID = 45
            Case "Use calendars"
                iFixedHelpID = 284
            Case "Create New Company Database"
                iFixedHelpID = 360
            Case "Change Labels"
                iFixedHelpID = 338
            Case "Setup VelroVio HR users"
                iFixedHelpID = 348
        End Select
        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub llblHowDoI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles llblHowDoI.MouseDown
        ' Shows the menu at an offset of 3 by 15 pixels from the label's top-left corner, just
        ' below its text.
        cmnuHowDoI.Show(llblHowDoI, New Point(3, 15))
    End Sub

    Private Sub fp_bindToolTip()
        ttComp.SetToolTip(txtCoEmail, "Double click to send email to this address.")
        ttComp.SetToolTip(txtCoURL, "Double click to visit the company website.")
    End Sub

    ''' <summary>
    ''' Entering any listed box resets the maximum lengths of all of them; the string literals
    ''' become Integers under Option Strict Off. A MaxLength only limits typing, so longer text
    ''' already bound into a box is kept.
    ''' </summary>
    Private Sub txtCoTaxID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoTaxID.Enter, txtCoEmployerID.Enter, txtOther1.Enter, txtOther2.Enter, txtOther3.Enter, txtOther4.Enter, txtOther5.Enter, txtCoName.Enter, txtCoAddress.Enter, txtCoAddress2.Enter, txtCoCity.Enter, txtCoCountry.Enter, txtCoState.Enter, txtCoZip.Enter, txtCoEmail.Enter, txtCoURL.Enter

        txtCoTaxID.MaxLength = "9"
        txtCoName.MaxLength = "90"
        txtCoAddress.MaxLength = "50"
        txtCoAddress2.MaxLength = "35"
        txtCoCity.MaxLength = "35"
        txtCoCountry.MaxLength = "35"
        txtCoEmail.MaxLength = "35"
        txtCoURL.MaxLength = "35"
        txtCoEmployerID.MaxLength = "9"
        txtOther1.MaxLength = "35"
        txtOther2.MaxLength = "35"
        txtOther3.MaxLength = "35"
        txtOther4.MaxLength = "35"
        txtOther5.MaxLength = "35"

    End Sub

    ''' <summary>
    ''' Upper-cases the state text through late binding on sender, so the text box ends up holding
    ''' the upper-case value.
    ''' </summary>
    Private Sub txtCoState_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCoState.Validating
        sender.text = sender.text.toupper
    End Sub

    ''' <summary>
    ''' Leaving the key box runs the license validation; its result is ignored, so an invalid key
    ''' does not keep focus in the box.
    ''' </summary>
    Private Sub txtLickKey_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLickKey.Validating
        Call cmdValidate_Click()
    End Sub

    ''' <summary>
    ''' Returns 1 when all four commands got the connection, or 0 after showing the error.
    ''' </summary>
    Private Function InitVar() As Integer
        Try
            selCmd.Connection = conn
            delCmd.Connection = conn
            InsCmd.Connection = conn
            updCmd.Connection = conn

            Return 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Loads the Lic table and shows the key of the first BQHR08E row, using an empty string for a
    ''' null key; an error reading the user count is swallowed so the key still shows.
    ''' </summary>
    Private Sub fp_fillDataset()
        daMyLicKey.Fill(dsCompany, "Lic")
        drLicKey = dsCompany.Tables("Lic").Select("ProductCode='BQHR08E'")
        If drLicKey.Length > 0 Then
            txtLickKey.Text = IIf(drLicKey(0).Item("LicKey") Is DBNull.Value, "", drLicKey(0).Item("LicKey"))
            Try
                lblNoOfUsers.Text = mdlBQHRConstants.BQHRTimeLock.gi_TotNumOfUsers
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub lnkPurchaseLicense_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPurchaseLicense.LinkClicked
        ' Any error while opening the vendor order page in the default browser is ignored.
        On Error Resume Next

        If sender.Text.Trim <> "" Then

            Dim startInfo As New ProcessStartInfo("https://www.vendor.example/Order_new.asp")
            Process.Start(startInfo)

        End If
    End Sub
    ''' <summary>
    ''' Must run before FormClosed, which uses myReg to save settings and the toolbar position.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.GetTBPosition(TB)
    End Sub
    Private Sub txtLickKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLickKey.TextChanged

    End Sub
End Class
