' Lists employees in one grid and keeps their incident records in the EmpIncidents table of a
' dataset, with detail controls bound to that table. The caller sets the connection and the
' employee table through the write-only properties before the form loads. Load then gives the
' adapter commands the connection, fills the dataset, binds the controls and fills the combos in
' that order. New adds a row and locks the grids. Save ends pending edits, stamps the current row,
' writes added or modified rows through da_EmpInc, unlocks the grids and refilters the incident
' grid to the active employee. Delete writes removed incident rows at once.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Partial Public Class frmIncident
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one shared form instance. A new one is built when none exists or the last one was
    ''' disposed, with m_InitializingDefInstance set to True only during construction. Otherwise
    ''' reading the property also brings the existing form to the front and activates it.
    ''' </summary>
    Public Shared Property DefInstance() As frmIncident
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmIncident()
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
                m_vb6FormDefInstance.Activate()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmIncident)
            m_vb6FormDefInstance = value
        End Set
    End Property

    ''' <summary>
    ''' Opens a closed connection before storing it, so the adapter commands and the reader in
    ''' fp_FillUnboundcombos get an open connection. A Nothing value throws at the State check.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDb.OleDbConnection
        Set(ByVal value As OleDb.OleDbConnection)
            If value.State = ConnectionState.Closed Then
                value.Open()
            End If
            myConn = value
        End Set
    End Property

    ''' <summary>
    ''' dtEmp feeds the employee grid, the reported-by combo and the picture bytes in pic_Binding,
    ''' so it must be set before the form loads.
    ''' </summary>
    Public WriteOnly Property setEmpTable() As DataTable
        Set(ByVal value As DataTable)
            dtEmp = value
        End Set
    End Property
    Public WriteOnly Property setIncTable() As DataTable
        Set(ByVal value As DataTable)
            dtInc = value

        End Set
    End Property


    ''' <summary>
    ''' The order matters. The commands need the connection before the fill, and the bindings need
    ''' the filled EmpIncidents table. An exception in any step skips the steps after it and only
    ''' shows its message.
    ''' </summary>
    Private Sub frmIncident_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            fp_Initilizeconnection()
            fp_FillDataSet()
            fp_InitializeBinding()
            fp_FillreportedByCombo()
            fp_FillUnboundcombos()
            fp_FillCombos()
            gp_SetTabs(TBEmp, False)

            myReg = New clsBQHRRegistry(Me)
            fp_GetReg()

            ' Shows only employees whose Status equals "Active", then makes the first visible row
            ' active. The check on the next line covers a filter that leaves no rows.
            grdEmplyee.DisplayLayout.Bands(0).ColumnFilters("Status").FilterConditions.Add(FilterComparisionOperator.Equals, "Active")
            grdEmplyee.ActiveRow = grdEmplyee.Rows.GetRowAtVisibleIndex(0)
            If Not grdEmplyee.ActiveRow Is Nothing Then grdEmplyee.ActiveRow.Selected = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try


    End Sub
    ''' <summary>
    ''' Sets captions, positions and one width for the six employee columns and hides every other
    ''' column of the band.
    ''' </summary>
    Private Sub grdEmplyee_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdEmplyee.InitializeLayout
        Dim band As UltraGridBand = e.Layout.Bands(0)
        With band.Columns("EmployeeId")
            .Header.Caption = "ID"
            .Header.VisiblePosition = 0
            .Width = 70
        End With

        With band.Columns("EmpLname")
            .Header.Caption = "Last Name"
            .Header.VisiblePosition = 1
        End With

        With band.Columns("EmpMI")
            .Header.Caption = "MI"
            .Header.VisiblePosition = 2
        End With
        With band.Columns("EmpFname")
            .Header.Caption = "First Name"
            .Header.VisiblePosition = 3
        End With
        With band.Columns("EmpTitle")
            .Header.Caption = "Title"
            .Header.VisiblePosition = 4

        End With

        With band.Columns("EmpDepartment")
            .Header.Caption = "Department"
            .Header.VisiblePosition = 5

        End With

        ' A column stays visible only when its key matches one of the six listed keys. The empty
        ' Then branch makes every other column hidden.
        Dim i As Integer
        For i = 0 To band.Columns.Count - 1
            If band.Columns(i).Key = "EmployeeID" Or band.Columns(i).Key = "EmpLName" Or band.Columns(i).Key = "EmpFName" Or band.Columns(i).Key = "EmpTitle" Or band.Columns(i).Key = "EmpDepartment" Or band.Columns(i).Key = "EmpMI" Then
            Else
                band.Columns(i).Hidden = True
            End If
        Next
        band = Nothing

        ' Makes the employee grid read-only with single-row selection. A click selects the whole
        ' row and header clicks sort on several columns.
        With grdEmplyee.DisplayLayout.Override
            .SelectTypeRow = SelectType.Single
            .HeaderClickAction = HeaderClickAction.SortMulti
            .HeaderAppearance.TextHAlign = HAlign.Left
            .RowSelectors = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
        End With
        gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        frmPrefrences.gp_globprefGridCombo(frmPrefrences.FormNames.EmployeeIncident.ToString, grdEmplyee)
    End Sub
    ''' <summary>
    ''' Fills the name label and the photo from the active employee row. With no active row, the
    ''' silver placeholder label replaces the picture.
    ''' </summary>
    Private Sub pic_Binding()
        'Load a  Pic Into the Pic Box
        If grdEmplyee.ActiveRow Is Nothing Then
            lblEmp.Text = "Emp Name"
            lblEmp.ForeColor = Color.Silver
            picEmployee.Image = Nothing
            lblLogofiller.Visible = True
            lblLogofiller.BringToFront()
            picEmployee.Visible = False
            picEmployee.SendToBack()
        Else
            Dim x As Integer
            Dim img() As Byte
            ' ListIndex is used as a row index into dtEmp, so the picture comes from the dtEmp row
            ' at the same position as the grid row's place in its bound list.
            x = grdEmplyee.ActiveRow.ListIndex

            Try
                ' Any failure here, such as a DBNull picture that cannot become a Byte array or
                ' bytes that are no image, falls to the catch and shows the placeholder label
                ' instead.
                img = dtEmp.Rows(x)("EmpPicture")
                Dim mstream As New System.IO.MemoryStream(img)

                picEmployee.Image = System.Drawing.Bitmap.FromStream(mstream)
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

            ' Joins salutation, first name, middle initial and last name with single spaces. An
            ' empty part leaves a double space: with no middle initial the result is "Mr John
            ' Smith".
            lblEmp.Text = iiifStr(grdEmplyee.ActiveRow.Cells("EmpSalt").Value) & " " & iiifStr(grdEmplyee.ActiveRow.Cells("EmpFName").Value) & " " & iiifStr(grdEmplyee.ActiveRow.Cells("EmpMI").Value) & " " & iiifStr(grdEmplyee.ActiveRow.Cells("EmpLName").Value)
            lblEmp.ForeColor = System.Drawing.Color.Black

        End If
    End Sub

    ''' <summary>
    ''' Turns DBNull and empty text into String.Empty and anything else into its CStr text. This
    ''' keeps null cells out of the string concatenation in pic_Binding.
    ''' </summary>
    Private Function iiifStr(ByVal ob As Object) As Object
        Try
            If ob Is DBNull.Value Then
                iiifStr = String.Empty
                Exit Function
            Else
                If CStr(ob) = "" Then
                    iiifStr = String.Empty
                    Exit Function
                End If
                iiifStr = CStr(ob)
            End If
        Catch ex As Exception
            iiifStr = CStr(ob)
        End Try
    End Function
    ''' <summary>
    ''' Gives the insert, delete, select and update commands the shared connection. Returns 1 on
    ''' success, or 0 after showing the error; Load does not read the result.
    ''' </summary>
    Private Function fp_Initilizeconnection() As Integer
        ' try to establish connection to database
        Try


            Ins_EmpInc.Connection = myConn

            Del_EmpInc.Connection = myConn
            Sel_EmpInc.Connection = myConn
            Upd_EmpInc.Connection = myConn


            fp_Initilizeconnection = 1

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            fp_Initilizeconnection = 0
        End Try


    End Function

    ''' <summary>
    ''' Restores saved settings. The docking area width is read with the current width as default,
    ''' followed by both grid layouts and the toolbar position.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        WindowDockingArea1.Width = myReg.gf_GetRegSetting("gridWidth", WindowDockingArea1.Width)
        myReg.RetrieveGridSettings(grdEmplyee)
        myReg.RetrieveGridSettings(grdIncident)

        'Set Toolbar Position
        myReg.GetTBPosition(TB)
        ' Selecting row 0 throws on an empty grid, which the empty catch swallows.
        Try
            grdEmplyee.Rows(0).Selected = True
            grdEmplyee.ActiveRow = grdEmplyee.Rows(0)
        Catch ex As Exception

        End Try
    End Sub


    Private Function fp_FillDataSet() As Integer
        Try


            ' The three defaults make a row created by AddNew start with type code 0, which is
            ' Accident in fp_FillCombos, and unchecked Closed and Work Related boxes.
            da_EmpInc.Fill(dsEmpInc, "EmpIncidents")
            grdEmplyee.DataSource = dtEmp

            dsEmpInc.Tables("EmpIncidents").Columns("IncidentType").DefaultValue = 0
            dsEmpInc.Tables("EmpIncidents").Columns("IsInActive").DefaultValue = 0
            dsEmpInc.Tables("EmpIncidents").Columns("isExternal").DefaultValue = 0

        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try

    End Function
    Private Sub fp_FillreportedByCombo()
        Try


            ' Clearing DataSource first makes the combo rebind to dtEmp even if that table was
            ' already its source.
            cmbreportedby.DataSource = Nothing
            cmbreportedby.DataSource = dtEmp
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The grid and every detail control bind to the same table object, so they share the one
    ''' currency manager kept in empIncCrcyMannager. Moving the position moves all detail controls
    ''' together.
    ''' </summary>
    Private Sub fp_InitializeBinding()

        Try


            grdIncident.DataSource = dsEmpInc.Tables("EmpIncidents")

            empIncCrcyMannager = BindingContext.Item(dsEmpInc.Tables("EmpIncidents"))
            txtmisc1.DataBindings.Add("Text", dsEmpInc.Tables("EmpIncidents"), "Misc1")
            txtmisc2.DataBindings.Add("Text", dsEmpInc.Tables("EmpIncidents"), "Misc2")
            txtnotes.DataBindings.Add("text", dsEmpInc.Tables("EmpIncidents"), "Description")
            cmbInctype.DataBindings.Add("Value", dsEmpInc.Tables("EmpIncidents"), "IncidentType")
            cmbreportedby.DataBindings.Add("Value", dsEmpInc.Tables("EmpIncidents"), "ReportedBy")
            cmblocation.DataBindings.Add("Text", dsEmpInc.Tables("EmpIncidents"), "Location")
            dtIncidentDate.DataBindings.Add("Text", dsEmpInc.Tables("EmpIncidents"), "IncidentDate")

            dtReportDate.DataBindings.Add("Text", dsEmpInc.Tables("EmpIncidents"), "ReportDate")

            ' The time pickers use explicit Binding objects so gp_subSetTimeOnly can convert each
            ' value on its way to the control.
            Dim BindingIncidentTime As New Binding("Value", dsEmpInc.Tables("EmpIncidents"), "IncidentTime")
            Dim BindingReporttime As New Binding("value", dsEmpInc.Tables("EmpIncidents"), "ReportTime")
            AddHandler BindingIncidentTime.Format, AddressOf gp_subSetTimeOnly
            AddHandler BindingReporttime.Format, AddressOf gp_subSetTimeOnly
            dtIncidentTime.DataBindings.Add(BindingIncidentTime)
            dtReportTime.DataBindings.Add(BindingReporttime)

            'chkClosed Binding
            Dim ClosedBinding As New Binding("Checked", dsEmpInc.Tables("EmpIncidents"), "IsInActive")

            ' Without this handler a DBNull IsInActive value would reach the Checked property; the
            ' handler gives it 0 instead.
            AddHandler ClosedBinding.Format, AddressOf CheckBoxNullHandler
            chkClosed.DataBindings.Add(ClosedBinding)

            'chkWorkRelated Binding
            Dim WorkRelatedBinding As New Binding("Checked", dsEmpInc.Tables("EmpIncidents"), "isExternal")

            AddHandler WorkRelatedBinding.Format, AddressOf CheckBoxNullHandler
            chkWorkRelated.DataBindings.Add(WorkRelatedBinding)

        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Converts a non-null bound value to a Date with CDate, so a stored text such as "10:30"
    ''' reaches the picker as a Date. An invalid cast is swallowed and leaves the value unchanged.
    ''' </summary>
    Public Sub gp_subSetTimeOnly(ByVal sender As Object, ByVal cEvent As System.Windows.Forms.ConvertEventArgs)
        Try
            If Not IsDBNull(cEvent.Value) Then
                Dim ld_DateTimeToParseToTime As Date
                ld_DateTimeToParseToTime = CDate(cEvent.Value)
                cEvent.Value = ld_DateTimeToParseToTime
            End If
        Catch IcEx As InvalidCastException

        End Try
    End Sub
    ''' <summary>
    ''' Replaces DBNull with 0 and passes every other value through unchanged.
    ''' </summary>
    Private Sub CheckBoxNullHandler(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        Try
            If IsDBNull(cevent.Value) Then
                cevent.Value = 0
            End If

        Catch exc As InvalidCastException

        End Try

    End Sub

    ''' <summary>
    ''' Builds the incident type lookup, mapping codes 0 to 4 to their names. The columns are added
    ''' without a type, so both hold strings.
    ''' </summary>
    Private Sub fp_FillCombos()
        Dim MytmpTable As DataTable

        Dim i As DataRow


        Try
            MytmpTable = New DataTable
            MytmpTable.Columns.Add("IncidentType")
            MytmpTable.Columns.Add("Val")

            i = MytmpTable.NewRow
            i("IncidentType") = 0
            i("Val") = "Accident"
            MytmpTable.Rows.Add(i)

            i = MytmpTable.NewRow
            i("IncidentType") = 1
            i("Val") = "Injury"
            MytmpTable.Rows.Add(i)
            i = MytmpTable.NewRow
            i("IncidentType") = 2
            i("Val") = "Arrest"
            MytmpTable.Rows.Add(i)
            i = MytmpTable.NewRow
            i("IncidentType") = 3
            i("Val") = "Driving Under Influence"
            MytmpTable.Rows.Add(i)

            i = MytmpTable.NewRow
            i("IncidentType") = 4
            i("Val") = "Theft"
            MytmpTable.Rows.Add(i)


            cmbInctype.DataSource = Nothing
            ' Any failure while building the lookup is silently ignored and leaves the combo as it
            ' was.
            cmbInctype.DataSource = MytmpTable
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Disables both grids and New and Delete, and enables Cancel. AddNew then appends a row and
    ''' moves the shared position to it, so the detail controls edit the new row.
    ''' </summary>
    Public Sub cmdNew_Click()

        Try
            Cursor.Current = Cursors.WaitCursor
            fp_EnableDisableToolBar("D")
            empIncCrcyMannager.AddNew()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns 1 when the save finished, when a required field was missing, or when the dataset is
    ''' Nothing. Returns 0 only after an exception, when the table's pending changes are rejected.
    ''' </summary>
    Private Function fp_SaveChanges() As Integer
        Dim i As DataRow
        Dim empid As String
        Try

            Try
                ' Commits the pending edit of whichever bound control has focus. Errors such as no
                ' active control are ignored.
                If Me.ActiveControl.DataBindings.Count > 0 Then
                    Me.ActiveControl.DataBindings.Item(0).BindingManagerBase.EndCurrentEdit()
                End If
            Catch ex As Exception

            End Try

            If dsEmpInc Is Nothing Then
                Return 1
            End If

            empIncCrcyMannager.EndCurrentEdit()
            Try
                ' Copies the selected row's code into the combo value and commits it. When no row
                ' is selected, SelectedRow is Nothing and the catch falls back to the first row,
                ' code 0 (Accident).
                If Not IsDBNull(cmbInctype.SelectedRow.Cells("IncidentType").Value) Then
                    cmbInctype.Value = cmbInctype.SelectedRow.Cells("IncidentType").Value
                    Me.cmbInctype.DataBindings.Item(0).BindingManagerBase.EndCurrentEdit()
                End If
            Catch ex As Exception
                cmbInctype.SelectedRow = cmbInctype.Rows(0)
                cmbInctype.Value = cmbInctype.SelectedRow.Cells("IncidentType").Value
                Me.cmbInctype.DataBindings.Item(0).BindingManagerBase.EndCurrentEdit()
            End Try

            If dsEmpInc.HasChanges = True Then

                ' A blank type rejects every pending change in the table, not only the current
                ' row, and the method still returns 1.
                If cmbInctype.Text.Trim = String.Empty Then
                    Dim Str As String = " Incident type is a required field. Cannot save record without this field." & Chr(10)
                    MsgBox(Str, MsgBoxStyle.Exclamation, "Warning")
                    dsEmpInc.Tables("EmpIncidents").RejectChanges()

                    Return 1
                End If
                ' Every save with pending changes stamps the row at the current position with the
                ' active employee's EmployeeID and a UTC LastUpdate, and a new row also with a
                ' fresh IncidentID. BeginEdit and EndEdit make the assignments one row edit.
                i = dsEmpInc.Tables("EmpIncidents").Rows(empIncCrcyMannager.Position)
                i.BeginEdit()
                If i.RowState = DataRowState.Added Then i("IncidentID") = System.Guid.NewGuid
                i("EmployeeID") = grdEmplyee.ActiveRow.Cells("EmployeeID").Value
                i("LastUpdate") = TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                i.EndEdit()
            Else
                ' With no pending changes, the current edit, such as an untouched AddNew row, is
                ' cancelled.
                empIncCrcyMannager.CancelCurrentEdit()
            End If
            ' Unlocks the grids and re-enables New and Delete before writing to the database.
            fp_EnableDisableToolBar("E")
            ' The first branch passes the added and the edited rows, the second only edited rows,
            ' so Update runs the insert or the update command for each.
            If dsEmpInc.HasChanges(DataRowState.Added) = True Then
                da_EmpInc.Update(dsEmpInc.Tables("EmpIncidents").Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent))
                gp_ShowConfirmMessage("Update Successful", True)
                ' AcceptChanges after Update marks the written rows unchanged, so a later
                ' HasChanges check no longer sees them.
                dsEmpInc.AcceptChanges()
            ElseIf dsEmpInc.HasChanges(DataRowState.Modified) = True Then
                da_EmpInc.Update(dsEmpInc.Tables("EmpIncidents").Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
                gp_ShowConfirmMessage("Update Successful", True)
                dsEmpInc.AcceptChanges()
            End If
            ' Reloads the location list from the database so a newly saved location appears in it.
            fp_FillUnboundcombos()

            empid = grdEmplyee.ActiveRow.Cells("EmployeeID").Value
            ' Clearing first keeps a single equality condition, so the incident grid shows only
            ' the active employee's records.
            grdIncident.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
            grdIncident.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").FilterConditions.Add(FilterComparisionOperator.Equals, empid)
            Return 1

        Catch exc As Exception
            MessageBox.Show(exc.Message)
            ' Any failure rejects all pending changes in the table, which drops the unsaved new or
            ' edited row.
            dsEmpInc.Tables("EmpIncidents").RejectChanges()
            Return 0

        End Try

    End Function

    Private Sub cmdDelete_Click()
        ' Stops with a prompt when no incident row is selected.
        If grdIncident.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select a record for deletion", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Try
            'Delete the selected records from  database
            If MessageBox.Show("Are you sure you want to Delete this Record? ", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                ' Passing False deletes the rows without the grid's own prompt. Update then sends
                ' every pending change in the table, not only the deletions.
                grdIncident.DeleteSelectedRows(False)
                If dsEmpInc.HasChanges(DataRowState.Deleted) = True Then
                    da_EmpInc.Update(dsEmpInc.Tables("EmpIncidents"))
                End If

            End If
            setValueForSelectedGrid()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
    End Sub
    Public Sub cmd_close()
        Me.Close()
    End Sub
    ''' <summary>
    ''' "D" disables Delete and New, enables Cancel and locks both grids. "E" reverses each of those
    ''' settings, and any other string changes nothing. No value is returned.
    ''' </summary>
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer

        Try

            If sAction = "D" Then
                TB.Tools("kDelete").SharedProps.Enabled = False
                TB.Tools("kCancel").SharedProps.Enabled = True
                TB.Tools("kNew").SharedProps.Enabled = False
                grdEmplyee.Enabled = False


                grdIncident.Enabled = False


            ElseIf sAction = "E" Then
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                TB.Tools("kNew").SharedProps.Enabled = True
                grdEmplyee.Enabled = True

                grdIncident.Enabled = True


            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message)
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Fills the location combo with each distinct non-null, non-empty location in EmpIncidents.
    ''' The combo items are cleared only after the reader opens, so a failed query leaves the old
    ''' list.
    ''' </summary>
    Private Sub fp_FillUnboundcombos()
        Try
            Dim sSQL As String
            sSQL = "SELECT DISTINCT EmpIncidents.location FROM EmpIncidents WHERE location Is Not Null and  location <> '';"

            Dim command As OleDb.OleDbCommand
            Dim reader As OleDb.OleDbDataReader
            command = New OleDb.OleDbCommand(sSQL, myConn)
            reader = command.ExecuteReader()
            cmblocation.Items.Clear()
            While reader.Read()
                cmblocation.Items.Add(reader(0))

            End While
            reader.Close()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
    End Sub


End Class
