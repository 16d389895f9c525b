' Backs the employee form's toolbar and its employee record. It binds through empCrcyMannager to
' the Employee table in dsEmp, and also drives the detail grids and currency text boxes. Toolbar
' clicks are routed by tool key to search, new-record, picture, save and cancel routines. Adding
' and saving switch the toolbar between an editing state ("D") and a browsing state ("E") through
' fp_EnableDisableToolBar. After a save or delete, ds_G_Emp is rebuilt from dsEmp so the shared
' copy matches this form. Activating a row in grdEmployee re-filters the contact, benefit, journal
' and document grids to that employee's ID.
Imports System.Drawing.Color
Imports System.Drawing.Font
Imports System.Drawing.FontStyle
Imports System.Drawing.Image
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.IO
Imports System.Globalization.NumberStyles
Imports System.Data.OleDb

Partial Public Class frmEmp
    Inherits System.Windows.Forms.Form


    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        ''Handles the event when tools are clicked in the toolbar

        Dim oResult As VariantType
        Dim ex As Exception
        ' Percent signs are stripped from the search box on every tool click, not only on search,
        ' so later handlers never see them.
        CType(TB.Tools("kSearch"), TextBoxTool).Text = Replace(CType(TB.Tools("kSearch"), TextBoxTool).Text, "%", "")
        Select Case e.Tool.Key

            Case "kHelp"
                BQHRHelp(Me)
            Case "kPrint"

            Case "kClone"

            Case "kSave"
                ' A document row still being typed, also one just begun in the add row, is committed
                ' to its table first, as the journal screen does with its grid.
                grdEmpDocuments.PerformAction(UltraGridAction.CommitRow)
                ' The result of fp_SaveChanges is not checked, so ds_G_Emp is rebuilt from dsEmp
                ' whether the save succeeded, was refused or failed.
                oResult = fp_SaveChanges()
                ds_G_Emp.Clear()
                ds_G_Emp.Merge(dsEmp)
                
            Case "kDelete"
                Call cmdDelete_Click()
                ds_G_Emp.Clear()
                ds_G_Emp.Merge(dsEmp)

            Case "kGroup"

            Case "kNew"
                Call cmdNew_Click()

            Case "kClose"
                Me.Close()
            Case "kSearch"
                Call txtIDSearch_Validating()
            Case "kAutofit"

            Case "kFilters"

            Case "kCancel"
                Call fp_EnableDisableToolBar("E")

                ' Edits to the current bound employee are dropped after the toolbar returns to
                ' browsing mode.
                empCrcyMannager.CancelCurrentEdit()
                Try
                    ' Reactivates the first selected grid row; when nothing is selected the
                    ' indexing error is swallowed and the active row stays as it was.
                    grdEmployee.ActiveRow = grdEmployee.Selected.Rows(0)
                Catch ex
                End Try
            Case "kGo"
                Call txtIDSearch_Validating()
            Case "kEmployeeGrid"

                ' Brings back the docked employee grid and hides this button until the grid is
                ' shown again.
                dockableWindow.ShowAll()
                TB.Tools("kEmployeeGrid").SharedProps.Visible = False
            Case "kSetPassword"
                frmChangePwd.DefInstance.MdiParent = Me.MdiParent
                ' The password form gets this form's connection and the fixed user ID
                ' "SUPERVISOR", set before Show so they are in place when it opens.
                frmChangePwd.DefInstance.setConnection = myConn
                frmChangePwd.DefInstance.sUserID = "SUPERVISOR"
                frmChangePwd.DefInstance.Show()
            Case "KEmpMasterFile(Detail)Rpt"
                fp_openReport("KEmpMasterFile(Detail)Rpt")
            Case "KEmpListByHireDateRpt"
                fp_openReport("KEmpListByHireDateRpt")
            Case "KEmpListByBirthDateRpt"
                fp_openReport("KEmpListByBirthDateRpt")
        End Select
    End Sub



    Private Sub txtIDSearch_Validating()
        Dim activeRow As UltraGridRow
        Dim oResult As String


        ' An empty search box does nothing. A search also needs an active grid row, which is
        ' restored if the lookup fails.
        If CType(TB.Tools("kSearch"), TextBoxTool).Text = "" Then Exit Sub
        Try

            activeRow = grdEmployee.ActiveRow

            If activeRow Is Nothing Then Exit Sub
            activeRow.Selected = True
            ' On a miss the previous active row is reselected and its EmployeeId is written back
            ' into the search box, so the box keeps matching the visible record.
            If fp_FindRow() = False Then

                MessageBox.Show("That Employee doesn't appear listed in the currently viewable list", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                grdEmployee.ActiveRow = activeRow
                grdEmployee.ActiveRow.Selected = True
                If Not activeRow Is Nothing Then
                    grdEmployee.ActiveRow = activeRow
                    CType(TB.Tools("kSearch"), TextBoxTool).Text = activeRow.Cells("EmployeeId").Text & ""

                End If
                grdEmployee.ActiveRow.Selected = True
                Exit Sub
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message & vbCrLf & "(" & exp.StackTrace & ")" & vbCrLf, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    Private Sub fp_AddChangePic()
        Dim num() As String
        Dim length As Integer
        Dim img As System.Drawing.Image
        Dim oImg As System.IO.MemoryStream
        Dim oEmployee As DataRow
        Dim ImgByte As Byte()
        Dim iEmpIndex As Integer
        Dim res As DialogResult
        Dim filename As String
        Dim ret As VariantType

        Try
            filename = fp_OpenFile(0)
            If filename = "" Then
                Exit Sub
            End If
            ' The file is opened once only to read its size and is disposed at once, which
            ' releases the file before it is loaded again below.
            img = Image.FromFile(filename)
            Dim iHeight As Integer = img.Height
            Dim iWidth As Integer = img.Width
            img.Dispose()
            num = Split(filename, "\")
            Array.Reverse(num)
            oImg = New System.IO.MemoryStream
            picEmployee.Image = Image.FromFile(filename)
            ' Re-encoding into a MemoryStream in the image's own RawFormat gives the byte array
            ' stored in the EmpPicture column.
            picEmployee.Image.Save(oImg, picEmployee.Image.RawFormat)
            length = oImg.Capacity
            ImgByte = oImg.ToArray()
            oImg.Close()
            ' The picture box already shows the new image at this point, but nothing is written to
            ' the row until an Employee ID has been entered.
            If txtEmpID.Text.Trim = "" Then
                Dim sMsg As String
                sMsg = "Please enter Employee ID prior to adding the image."
                MessageBox.Show(sMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtEmpID.Focus()
                Exit Sub
            End If
            ' Committing the pending edit can raise NoNullAllowedException when a name is missing;
            ' the catch below turns that into a prompt for the missing name.
            empCrcyMannager.EndCurrentEdit()
            iEmpIndex = empCrcyMannager.Position

            ' The current bound item gives the row itself, whatever the order of the bound list.
            oEmployee = CType(empCrcyMannager.Current, System.Data.DataRowView).Row
            oEmployee.BeginEdit()
            oEmployee.Item("EmpPicture") = ImgByte
            oEmployee.EndEdit()
            picEmployee.BringToFront()
            
            picEmployee.Visible = True
            lblLogofiller.Visible = False
            lblLogofiller.SendToBack()
        Catch exp As Exception
            ' The exact message text picks out the first-name case. Any other null-column error is
            ' reported as a missing last name.
            If exp.GetType.FullName = "System.Data.NoNullAllowedException" Then
                If exp.Message.ToString = "Column 'EmpFName' does not allow nulls." Then
                    MessageBox.Show("Please enter  First Name and Last Name prior to adding the image.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    If txtFName.Text.Trim = "" Then
                        txtFName.Focus()
                    End If
                Else
                    MessageBox.Show("Please enter Last Name prior to adding the image.", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtLName.Focus()
                End If
            End If
            ' The listed Err numbers and ArgumentNullException are all reported the same way, as a
            ' bad picture choice.
            If (Err.Number) = 20 Or (Err.Number = 7) Or (exp.GetType().FullName = "System.ArgumentNullException") Then
               MessageBox.Show("Please Select the correct Picture", "VelroVio HR", MessageBoxButtons.OK, _
                      MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End If
        End Try
    End Sub

    Private Function fp_OpenFile(Optional ByVal defType As Integer = 0) As String
        Try
            Dim oOpenFile As New OpenFileDialog
            With oOpenFile
                .Filter = "Pictures (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|All files (*.*)|*.*"
                .FilterIndex = 2 'default to All files.
                .Title = "Select Employee Picture"
                .CheckFileExists = True
                .ShowReadOnly = False
                .Multiselect = False
                ' Cancelling the dialog, or any exception, gives String.Empty, which
                ' fp_AddChangePic treats as "no file chosen".
                If .ShowDialog() = DialogResult.OK Then
                    Return .FileName
                Else
                    Return String.Empty
                End If
            End With
        Catch exp As Exception
            Return String.Empty
        End Try
    End Function
    Public Sub cmdNew_Click()
        Dim iIndex As Integer
        Dim oResult As Integer
        Dim exp As Exception
        Dim sPictureName As String
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The toolbar goes into editing mode before the new row is added, so navigation,
            ' search, delete and the grid stay locked until a save or cancel.
            Call fp_EnableDisableToolBar("D")

            empCrcyMannager.AddNew()

            TBEmp.SelectedTab = TBEmp.Tabs("kGeneral")
            chkUser.Checked = False
            ' A new record starts with a birth date 18 years before the current moment.
            dtDOB.Value = Now.AddYears(-18)
            picEmployee.Image = Nothing
            sPictureName = ""
            Try
                ' Filtering the detail grids by an empty ID hides every detail row that belongs to
                ' an existing employee while the new one is entered.
                fp_getEmpContactDetail(sPictureName)
                fp_getEmpBenifitDetail(sPictureName)
                fp_getEmpJournalDetail(sPictureName)
                fp_getEmpDocumentDetail(sPictureName)
            Catch exp
                MessageBox.Show(exp.Message)
            End Try

            txtEmpID.Focus()
            Cursor.Current = Cursors.Default
        Catch exp
            MessageBox.Show(exp.Message)
        End Try

    End Sub
    Private Function fp_EnableDisableToolBar(ByVal sAction As String) As Integer

        Try
            ' "D" locks the form for editing and enables only Cancel; "E" reverses each setting.
            ' Any other value changes nothing. No Return is given, so the function yields 0.
            If sAction = "D" Then
                TB.Tools("kFilters").SharedProps.Enabled = False
                TB.Tools("kSearch").SharedProps.Enabled = False
                TB.Tools("kDelete").SharedProps.Enabled = False
                TB.Tools("kCancel").SharedProps.Enabled = True
                TB.Tools("kNew").SharedProps.Enabled = False
                TB.Tools("kClone").SharedProps.Enabled = False
                lblRemovePic.Enabled = False
                grdEmployee.Enabled = False
                cmbDateAsOf.Enabled = False
            ElseIf sAction = "E" Then

                TB.Tools("kFilters").SharedProps.Enabled = True
                TB.Tools("kSearch").SharedProps.Enabled = True
                TB.Tools("kDelete").SharedProps.Enabled = True
                TB.Tools("kCancel").SharedProps.Enabled = False
                TB.Tools("kNew").SharedProps.Enabled = True
                TB.Tools("kClone").SharedProps.Enabled = True
                lblRemovePic.Enabled = True
                grdEmployee.Enabled = True
                cmbDateAsOf.Enabled = True
            End If


        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns 0 when the prompt is cancelled, when a required-field or duplicate-ID error is
    ''' reported without prompting, or when any other exception is reported.
    ''' Every other path returns 1, including the reserved-ID and nothing-to-save exits.
    ''' </summary>
    Private Function fp_SaveChanges(Optional ByVal bPrompt As Boolean = False) As Integer
        Dim oChanges As DataSet
        Dim res As DialogResult
        Dim fname As String
        Dim sEmpID As String
        Dim oEmpRows() As DataRow
        Dim oEmpRow As DataRow
        Dim oSqlCmd As System.Data.SqlClient.SqlCommand
        Dim oSqlAdapter As System.Data.SqlClient.SqlDataAdapter
        Dim i As Integer
        Dim exp As Exception


        Try


            fp_EnableDisableToolBar("E")
            Try
                ' Commits the active control's own binding first, in case it belongs to a manager
                ' other than empCrcyMannager; any failure, including no active control, is
                ' ignored. ValidateChildren takes the changed fields, which EndCurrentEdit alone leaves under Mono.
                If Not ActiveControl.DataBindings.Count <= 0 Then
                    ValidateChildren()
                    ActiveControl.DataBindings(0).BindingManagerBase.EndCurrentEdit()
                End If
            Catch exp
            End Try
            empCrcyMannager.EndCurrentEdit()

            ' The toolbar was already switched to browsing mode above, so this early exit, and the
            ' one for an ID with no matching row below, leave it that way.
            If dsEmp Is Nothing Then
                Return 1
            End If
            ' The check trims and uppercases the ID, so " supervisor" is caught as "SUPERVISOR".
            ' The form is then put back into editing mode without saving.
            If txtEmpID.Text.Trim.ToUpper = "SUPERVISOR" Or txtEmpID.Text.Trim.ToUpper = "ADD NEW ..." Then 'if entered value contains SUPERVISOR instead of actual value
                Dim sMsg As String
                sMsg = txtEmpID.Text.Trim + " is a reserved word and cannot be used as Employee ID."
                MessageBox.Show(sMsg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtEmpID.Text = ""
                txtEmpID.Focus()
                fp_EnableDisableToolBar("D")
                Return (1)
            End If

            
            If dsEmp.HasChanges() Then
                ' Apostrophes are doubled for the Select filter syntax, so O'Neil becomes
                ' 'O''Neil'. Only the first matching row gets a LastUpdated stamp.
                oEmpRows = dsEmp.Tables("Employee").Select("EmployeeID ='" & Replace(txtEmpID.Text, "'", "''") & "'")
                If oEmpRows.Length > 0 Then
                    oEmpRows(0).BeginEdit()
                    ' LastUpdated is stored as universal time converted from the local clock.
                    oEmpRows(0).Item("LastUpdated") = TimeZone.CurrentTimeZone.ToUniversalTime(Now)
                    oEmpRows(0).EndEdit()
                Else
                    Return (1)
                End If
                ' With a prompt, No skips the save and returns 1, and Cancel returns 0. The
                ' default button is Cancel.
                If bPrompt Then
                    res = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button3)
                    If res = Windows.Forms.DialogResult.No Then
                        Return 1
                    ElseIf res = Windows.Forms.DialogResult.Cancel Then
                        Return 0
                    End If
                End If
            End If


            ' When rows are added, the whole tables are written so other edits and deletes are saved too.
            ' The modified branch writes the whole tables, so any deletes go through it.
            If dsEmp.HasChanges(DataRowState.Added) Then

                ' Both the added and the modified employee rows go through BQHRUserSetPwd before
                ' the table is written. GetChanges gives Nothing for a state with no rows.
                BQHRUserSetPwd(dsEmp.Tables("Employee").GetChanges(DataRowState.Added))
                BQHRUserSetPwd(dsEmp.Tables("Employee").GetChanges(DataRowState.Modified))
                daEmp.Update(dsEmp.Tables("Employee"))
                daEmpDocuments.Update(dsEmp.Tables("EmpDocuments"))
                gp_ShowConfirmMessage("Update Successful", True)
                MergeGlobalDataset()

                ' After an insert, the new ID is placed in the search box and gp_FindRow moves the
                ' grid onto the saved employee. The modified branch does not reposition.
                CType(TB.Tools("kSearch"), TextBoxTool).Text = txtEmpID.Text
                gp_FindRow(grdEmployee, CType(TB.Tools("kSearch"), TextBoxTool), "EmployeeID", "", "", "", "")
                fp_FillUnboundcombos()

                Return 1

            ElseIf dsEmp.HasChanges(DataRowState.Modified) Then

                BQHRUserSetPwd(dsEmp.Tables("Employee").GetChanges(DataRowState.Modified))
                daEmp.Update(dsEmp.Tables("Employee"))
                daEmpDocuments.Update(dsEmp.Tables("EmpDocuments"))
                gp_ShowConfirmMessage("Update Successful", True)
                MergeGlobalDataset()
                fp_FillUnboundcombos()
                Return 1
            Else

                Return 1
            End If

        Catch exp
            ' With bPrompt set, required-field and duplicate-ID errors return 1 without a message,
            ' so a prompting caller carries on.
            If exp.GetType.FullName = "System.Data.NoNullAllowedException" Then
                If bPrompt Then
                    Return 1
                End If
                MessageBox.Show("Employee ID, First Name & Last Name  are required fields", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtFName.Focus()
                ' Returning to editing mode keeps the unsaved record open so the user can fix it
                ' and save again.
                fp_EnableDisableToolBar("D")
                Return 0
            ElseIf exp.GetType.FullName = "System.Data.ConstraintException" Then
                If bPrompt Then
                    Return 1
                End If
                MessageBox.Show("Cannot Enter a Duplicate Employee ID", "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtEmpID.Focus()
                fp_EnableDisableToolBar("D")
                Return 0
            Else
                ' Other errors are shown and return 0, and the toolbar is left in browsing mode.
                MessageBox.Show(exp.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            End If
        End Try


    End Function
    Private Sub MergeGlobalDataset()
        ' Merge alone only adds or updates rows by key. Clearing first keeps rows deleted from
        ' dsEmp from staying in the shared copy.
        ds_G_Emp.Clear()
        ds_G_Emp.Merge(dsEmp)

    End Sub

    Private Sub grdEmployee_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEmployee.AfterRowActivate
        ''Change the pic every time the active row is changed
        Dim sEmpID As String
        Dim exp As Exception

        pic_Binding()
        Try
            ' A new row with no EmployeeID yet leaves the detail grids showing whatever filter
            ' they had before.
            If Not (grdEmployee.ActiveRow.Cells("EmployeeID").Value Is Nothing Or grdEmployee.ActiveRow.Cells("EmployeeID").Value Is DBNull.Value) Then
                sEmpID = grdEmployee.ActiveRow.Cells("EmployeeID").Value
                fp_getEmpContactDetail(sEmpID)
                fp_getEmpBenifitDetail(sEmpID)
                fp_getEmpJournalDetail(sEmpID)
                fp_getEmpDocumentDetail(sEmpID)
            End If
        Catch exp
            MessageBox.Show(exp.Message)
        End Try

    End Sub

    Private Sub fp_getEmpBenifitDetail(ByVal sEmpID As String)
        Dim exp As Exception
        Try

            ' Clearing before adding keeps the Equals conditions from piling up across row
            ' activations. Only this detail filter catches its own errors; the other three pass
            ' them to the caller.
            grdEmpBenifits.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
            grdEmpBenifits.DisplayLayout.Bands(0).ColumnFilters("EmployeeId").FilterConditions.Add(FilterComparisionOperator.Equals, sEmpID)
        Catch exp
            MessageBox.Show(exp.Message)
        End Try
    End Sub
    Private Sub fp_getEmpContactDetail(ByVal sEmpID As String)
        grdEmpContact.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
        grdEmpContact.DisplayLayout.Bands(0).ColumnFilters("EmployeeId").FilterConditions.Add(FilterComparisionOperator.Equals, sEmpID)
    End Sub
    Private Sub fp_getEmpJournalDetail(ByVal sEmpID As String)
        grdEmpJournal.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
        grdEmpJournal.DisplayLayout.Bands(0).ColumnFilters("EmployeeId").FilterConditions.Add(FilterComparisionOperator.Equals, sEmpID)
    End Sub
    Private Sub fp_getEmpDocumentDetail(ByVal sEmpID As String)
        grdEmpDocuments.DisplayLayout.Bands(0).ColumnFilters("EmployeeID").ClearFilterConditions()
        grdEmpDocuments.DisplayLayout.Bands(0).ColumnFilters("EmployeeId").FilterConditions.Add(FilterComparisionOperator.Equals, sEmpID)
    End Sub

    Private Function fp_FormatCurrency(ByRef obj As Object) As String

        ' obj is late-bound, so any control with a Text property works. The text is re-rendered
        ' with VB's named "Currency" format under the current culture.
        Return Microsoft.VisualBasic.Strings.Format(obj.Text, "Currency")




    End Function
    Private Sub mskBillRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskBillRate.Leave
        ' Each rate box is reformatted as currency when focus leaves it.
        mskBillRate.Text = fp_FormatCurrency(mskBillRate)
    End Sub

    Private Sub mskCostRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskCostRate.Leave
        mskCostRate.Text = fp_FormatCurrency(mskCostRate)
    End Sub

    Private Sub mskOTBillRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskOTBillRate.Leave
        mskOTBillRate.Text = fp_FormatCurrency(mskOTBillRate)
    End Sub

    Private Sub mskOTCostRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskOTCostRate.Leave
        mskOTCostRate.Text = fp_FormatCurrency(mskOTCostRate)
    End Sub
    ''Taken from MSDN as is
    Private Sub DecimalToCurrencyString(ByVal sender As System.Object, _
ByVal cevent As ConvertEventArgs)

        ' The method converts only to string type. Test this using the DesiredType.
        If Not cevent.DesiredType Is GetType(String) Then Exit Sub
        Try
            ' Use the ToString method to format the value as currency ("c").
            If Not IsDBNull(cevent.Value) Then
                ' Format side of a binding: a Decimal such as 1234.5 becomes "$1,234.50" under an
                ' en-US culture. DBNull is left as it is, and a value that is not Decimal stays
                ' unchanged because the cast error is swallowed.
                cevent.Value = CType(cevent.Value, Decimal).ToString("c")
            End If

        Catch ex As InvalidCastException

        End Try
    End Sub

    ' Method for the CurrencyStringToDecimal event of the Binding  
    ' object.  
    Private Sub CurrencyStringToDecimal(ByVal sender As System.Object, _
    ByVal cevent As ConvertEventArgs)

        ' The method converts only to Decimal type. Test this using the DesiredType.
        If Not cevent.DesiredType Is GetType(Decimal) Then Exit Sub

        ' Use the ToDecimal method to get the decimal value from the string.  
        Try
            ' Parse side of a binding: empty text becomes DBNull, so a cleared box stores a null
            ' instead of failing to parse.
            If cevent.Value = String.Empty Then
                cevent.Value = DBNull.Value
            End If
            If Not IsDBNull(cevent.Value) Then
                ' The Currency number style accepts symbols and group separators, so "$1,234.50"
                ' parses to 1234.5 under an en-US culture.
                cevent.Value = [Decimal].Parse(cevent.Value.ToString, System.Globalization.NumberStyles.Currency, Nothing)
            End If

        Catch ex As InvalidCastException

        End Try
    End Sub

    Public Sub gp_subSetCurrencyFormat(ByVal sender As Object, ByVal cEvent As ConvertEventArgs)
        Try
            If cEvent.DesiredType IsNot GetType(String) Then Exit Sub

            If Not IsDBNull(cEvent.Value) Then
                ' Values are shown with [Global].DecimalPlaces digits; with 2 places, 1234.5 shows
                ' as "$1,234.50" under an en-US culture.
                cEvent.Value = FormatCurrency(cEvent.Value, [Global].DecimalPlaces).ToString
            End If
        Catch ex As InvalidCastException
        End Try
    End Sub

    Private Sub fp_NumericObjects_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mskBillRate.KeyPress, mskZip.KeyPress, mskPhone.KeyPress, mskHPhone.KeyPress, mskCell.KeyPress, mskFax.KeyPress, mskPager.KeyPress, mskOTBillRate.KeyPress, mskOTCostRate.KeyPress, mskCostRate.KeyPress
        Dim ASCII As Short = Asc(e.KeyChar)
        ' Tab (code 9) passes through untouched and only code 0 is swallowed; every other key
        ' reaches the masked boxes unchanged.
        If ASCII = 9 Then
        ElseIf ASCII = 0 Then
            e.Handled = True
        End If
    End Sub

End Class
