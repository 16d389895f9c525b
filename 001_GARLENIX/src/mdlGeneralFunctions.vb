' Shared helpers for Windows Forms screens: they style and drive Infragistics grids, combos and
' tabs, filter key presses, format text, and store per-employee module settings in the
' BQHRSecurity table. Most are stateless and are called from a control's event handlers, with the
' control passed in; the helpers that take Object rely on Option Strict Off for late binding.
' gp_SetColorScheme installs NoRowBorders_DrawFilter and gp_SetTabs installs NoFocusRect.
' gp_SpellCheckToolClick applies toolbar font choices to a RichTextBox, and gp_RTBSelectionChanged
' mirrors the selection back onto the same tool keys. gf_getSecuritySettings falls back to
' gf_getDefaultSecuritySettings when no row exists, and gf_setSecuritySettings inserts or updates
' that row.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTabbedMdi

Imports Microsoft.Win32
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors

Module mdlGeneralFunctions
	

    Public gb_CancelPressed As Boolean
    ''' <summary>
    ''' Used only as the flags member of the color dialog structure in gf_ColorCommonDialog; being
    ''' Private, nothing outside this module can change it.
    ''' </summary>
    Private Const colorOpenMode As Short = 2
    ''' <summary>
    ''' Public module state that any code can read or overwrite. It starts at 96, and nothing in
    ''' this module changes it.
    ''' </summary>
    Public gi_CurrentDpi As Short = 96

    Public gs_NewLinkID As String
    Public gi_PrintFormulasLoaded As Boolean = False

    ''' <summary>
    ''' VB array bounds are inclusive, so each of these two arrays has 101 slots, indices 0 through
    ''' 100.
    ''' </summary>
    Public gs_FormulaName(100) As String
    Public gs_FormulaValue(100) As String

    ''' <summary>
    ''' Pins the first row whose column intColIndex matches strToMatch to the top of the drop-down
    ''' and gives it an AntiqueWhite background, while every row stays listed. cboPassed is late
    ''' bound and must expose DisplayLayout and Rows as an Infragistics grid or combo does.
    ''' </summary>
    Public Sub gp_SetFirstRowStyle(ByRef cboPassed As Object, ByVal intColIndex As Integer, ByVal strToMatch As String)
		Dim intFirstRowIndex As Integer	'index of first row after columnfilter is applied
		Dim appCBO As New Infragistics.Win.Appearance
        With appCBO
            .BackColor = System.Drawing.Color.AntiqueWhite
            .ForeColor = System.Drawing.Color.Black
		End With
        ' Only one fixed row is allowed (FixedRowsLimit 1), and the separator is drawn under it.
        ' Rows fixed by an earlier call are not unfixed here, so the sort order keeps any extra
        ' fixed rows ordered.
        With cboPassed.DisplayLayout.Override
			'set the first row of the drop down combobox as sticky
			.FixedRowStyle = FixedRowStyle.Top
            .FixedRowIndicator = Infragistics.Win.UltraWinGrid.FixedRowIndicator.None
            .FixedRowSortOrder = FixedRowSortOrder.Sorted
            .FixedRowAppearance = appCBO
            .SpecialRowSeparator = SpecialRowSeparator.FixedRows
            .FixedRowsLimit = 1
        End With

        ' Existing filters are dropped first so that only this pattern decides which row counts as
        ' the first match.
        cboPassed.Rows.ColumnFilters.ClearAllFilters()
        ' strToMatch is used as a Like pattern, so the caller supplies any wildcards. The filter
        ' only locates the first match and is cleared again below, whether or not a row matches.
        ' When nothing matches, no row is fixed.
        cboPassed.Rows.ColumnFilters(intColIndex).FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Like, strToMatch)

        'see if the filter exists
		If cboPassed.Rows.FilteredInRowCount > 0 Then
			'get the index of the first row
			intFirstRowIndex = cboPassed.Rows.GetRowAtVisibleIndex(0).Index

			'clear out the filter so all the rows appear
			cboPassed.Rows.ColumnFilters.ClearAllFilters()

			'set the first row of the drop down combobox as sticky
            cboPassed.Rows(intFirstRowIndex).Fixed = True
		Else
			' With no match, the filter is still removed so the drop-down goes back to showing all
			' rows.
			cboPassed.Rows.ColumnFilters.ClearAllFilters()
		End If
	End Sub

    ''' <summary>
    ''' Meant for a key handler. It reacts only while the combo's text is exactly "Add New ..." (the
    ''' literal includes the space and three dots) and the key is Enter, Escape, Tab or Alt
    ''' (Keys.Menu). In that case it moves the selection off the top row.
    ''' </summary>
    Public Sub gp_HandleEnterTabBug(ByRef cboTemp As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
		'if ENTER was pressed with the "Add New ..." item selected in the dropdown
		'this is a bug in the combobox and I can't figure out a fix, so this is the workaround
		If (cboTemp.Text = "Add New ...") And ((e.KeyCode = System.Windows.Forms.Keys.Enter) Or (e.KeyCode = System.Windows.Forms.Keys.Escape) Or (e.KeyCode = System.Windows.Forms.Keys.Tab) Or (e.KeyCode = System.Windows.Forms.Keys.Menu)) Then
			'select a row other than the top to avoid the problem
			If cboTemp.Rows.Count > 1 Then
				' Rows(1) is the second row, and the Count check above guarantees it exists; with
				' one row or none, the selection is cleared instead.
				cboTemp.Rows(1).Selected = True
			Else
				cboTemp.SelectedRow = Nothing
			End If
		End If
	End Sub

    ''' <summary>
    ''' MouseMove-style handler that lets the user drag the bottom or right edge of a drop-down grid
    ''' within the given limits. The grid's current cursor decides the mode: SizeNS resizes the
    ''' height and SizeWE resizes the width, but only while the left button is held. The second
    ''' block switches the cursor when the pointer sits on the last pixel row or column.
    ''' </summary>
    Public Sub gp_DropDownResize(ByVal combo As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal MaxWidth As Integer, ByVal MaxHeight As Integer, ByVal MinWidth As Integer, ByVal MinHeight As Integer)

        ' Cursors are compared by reference with Is, which works because the Cursors properties
        ' return shared instances.
        If combo.Cursor Is Cursors.SizeNS And e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Out-of-range drags clamp just inside the limit and exit before the cursor logic
            ' runs. With MaxHeight 300 and e.Y 350 the height becomes 299; with MinHeight 50 and
            ' e.Y 20 it becomes 51.
            If e.Y > MaxHeight Then
                combo.Height = MaxHeight - 1
                Exit Sub
            ElseIf e.Y < MinHeight Then
                combo.Height = MinHeight + 1
                Exit Sub
            Else
                combo.Height = e.Y
            End If
        ElseIf combo.Cursor Is Cursors.SizeWE And e.Button = System.Windows.Forms.MouseButtons.Left Then
            If e.X > MaxWidth Then
                combo.Width = MaxWidth - 1
                Exit Sub
            ElseIf e.X < MinWidth Then
                combo.Width = MinWidth + 1
                Exit Sub
            Else
                combo.Width = e.X
            End If
        End If

        ' Only the exact last column (Width - 1) or last row (Height - 1) turns on a resize
        ' cursor, so the grab zone is one pixel wide. Elsewhere the cursor goes back to default
        ' unless a left-button drag is in progress, which keeps the drag mode alive while the
        ' pointer leaves the edge.
        If e.X = combo.Width - 1 Then
            combo.Cursor = Cursors.SizeWE
            combo.Refresh()
        ElseIf e.Y = combo.Height - 1 Then
            combo.Cursor = Cursors.SizeNS
            combo.Refresh()
        Else
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                combo.Cursor = Cursors.Default
            End If

        End If
    End Sub


    ''' <summary>
    ''' Returns True only when NewValue is non-blank and at least one row of the table has fldName
    ''' equal to it. Blank or whitespace-only values return False without a lookup, as do values not
    ''' in the list.
    ''' </summary>
    Public Function gf_ddValidate(ByRef NewValue As Object, ByRef dv As DataTable, ByRef fldName As String) As Boolean
		'validates values entered in a dropdown that are not in list
        Dim ddValidate As Boolean = True
        Dim drXX As DataRow()
        If Trim(NewValue) <> "" Then
            ' Apostrophes are doubled so the value stays inside the quoted filter literal: an
            ' entry of O'Neil becomes fldName = 'O''Neil'. fldName is inserted as is, so it must
            ' be a valid column name for DataTable.Select.
            drXX = dv.Select(fldName & " = '" & Replace(CStr(NewValue), "'", "''") & "'")
            If drXX.Length = 0 Then
                Return False
            End If
        Else
            Return False
        End If
        Return ddValidate
	End Function


    ''' <summary>
    ''' Doubles every apostrophe, one character at a time, so text can be embedded in a
    ''' single-quoted SQL or filter literal. For example, "it's" becomes "it''s". Other characters
    ''' pass through unchanged.
    ''' </summary>
    Public Function gf_CleanString(ByVal sInput As String) As String
		Dim I As Short
		Dim strTemp As String
		
		strTemp = ""
        ' The Short counter limits input to 32767 characters; converting a longer length to Short
        ' raises an overflow before the loop starts.
        For I = 1 To Len(sInput)
            If Mid(sInput, I, 1) = "'" Then
                strTemp = strTemp & "''"
            Else
                strTemp = strTemp & Mid(sInput, I, 1)
            End If
        Next
        gf_CleanString = strTemp
		
	End Function
	

    ''' <summary>
    ''' KeyPress filter for numeric text boxes that works on a key code passed ByRef: the key is
    ''' rejected by setting KeyAscii to 0. Control keys below 32 (such as backspace) always pass.
    ''' Digits, a single decimal point, a minus only at the caret's start position, and commas are
    ''' kept.
    ''' </summary>
    Public Sub gp_DoNumKeyPress(ByRef t As Object, ByRef KeyAscii As Short)

        If KeyAscii < 32 Then
            Exit Sub
        End If

        ' 46 is the ASCII code for "."; a second decimal point is rejected when the text already
        ' contains one, whatever the caret position.
        If KeyAscii = 46 Then
            Dim pos As Short = InStr(1, t.Text, ".")
            If pos > 0 Then
                KeyAscii = 0
                Exit Sub
            End If
        End If
        ' Each ElseIf below accepts one class of character by doing nothing. The last one zeroes
        ' any other key except the comma, so commas pass as thousands separators.
        If (KeyAscii >= Asc("0")) And (KeyAscii <= Asc("9")) Then
            'numbers
        ElseIf KeyAscii = Asc(".") Then
            'decimals
        ElseIf ((KeyAscii = Asc("-")) And (t.SelectionStart = 0)) Then
            'first digit negativesign
        ElseIf KeyAscii <> Asc(",") Then
            'letters and misc
            KeyAscii = 0
        End If

        ' Blocks typing in front of an existing minus sign. For text "-5" with the caret at 0 and
        ' no selection, Mid reads position 1, finds "-", and rejects the key, so a leading sign
        ' can't be pushed to the middle.
        If Mid(t.Text, t.SelectionStart + t.SelectionLength + 1, 1) = "-" Then
            KeyAscii = 0
        End If
    End Sub

	
	''' <summary>
	''' KeyUp helper for a grid cell that must always start with sPrefix. When the user types a
	''' printable key into a cell that lacks the prefix, the prefix is put in front of the cell's
	''' text and the caret is placed after the typed text.
	''' </summary>
	Public Sub gp_ddkeyup2(ByVal KeyCode As Integer, ByVal ddControlName As Infragistics.Win.UltraWinGrid.UltraDropDown, ByVal gridname As UltraGrid, ByVal sPrefix As String)
        Dim RetVal, sNewText As String
        Select Case KeyCode
            ' Only printable keys go on: space (32), top-row digits and letters (48–90), numeric
            ' keypad keys (96–111) and the OEM punctuation range (186–228). Navigation and
            ' modifier keys exit here.
            Case 32, 48 To 90, 96 To 111, 186 To 228

            Case Else
                Exit Sub
        End Select

        ' From here on, a failing statement, such as one reached when the grid has no active cell,
        ' is skipped and the next one runs.
        On Error Resume Next

        RetVal = gridname.ActiveCell.Text & ""

        If Not sPrefix = "" Then


            ' Once the text already starts with the prefix, nothing changes, so repeated key
            ' presses don't stack prefixes.
            If gridname.ActiveCell.Text.StartsWith(sPrefix) Then Exit Sub
            ' Grid events are switched off while Value is rewritten, so the change doesn't
            ' re-enter the caller's handlers; they are switched back on after the caret is placed.
            gridname.EventManager.AllEventsEnabled = False
            sNewText = gridname.ActiveCell.Text
            gridname.ActiveCell.Value = sPrefix & sNewText
            ' The caret lands one past the prefix: with prefix "AB" and a first keystroke "c", the
            ' value becomes "ABc" and SelStart is 3, right after the typed character.
            gridname.ActiveCell.SelStart = sPrefix.Length + 1

            gridname.ActiveCell.SelLength = 0
            gridname.EventManager.AllEventsEnabled = True

        Else
        End If
    End Sub

    ''' <summary>
    ''' Passes the file name and a flag value of 1 to mdlBQHRConstants.sndPlaySound and discards the
    ''' return code, so a missing sound file raises nothing here.
    ''' </summary>
    Public Sub gp_playSound(ByRef sndFile As String)
        Dim lngRC As Short
        Dim lngFlags As Short
        lngFlags = 1
        lngRC = mdlBQHRConstants.sndPlaySound(sndFile, lngFlags)
    End Sub

    ''' <summary>
    ''' Shows a folder picker with sPrompt as its description and the New Folder button enabled. It
    ''' returns the chosen path, or an empty string when the user cancels or the dialog throws.
    ''' </summary>
    Public Function fnBrowseForFolderNew(ByVal sPrompt As String) As String

        Try
            Dim FolderBrowserDialog1 As New FolderBrowserDialog
            With FolderBrowserDialog1
                .Description = sPrompt           ' Popup Light Text Title
                .ShowNewFolderButton = True            ' Allow Creation of New Folders
            End With
            Dim DialogResult As DialogResult
            Dim SelectedFolder As String
            SelectedFolder = ""
            DialogResult = FolderBrowserDialog1.ShowDialog()
            ' Only OK yields a path; any other result leaves SelectedFolder as the empty string
            ' set above.
            If DialogResult = DialogResult.OK Then
                SelectedFolder = FolderBrowserDialog1.SelectedPath
            End If
            Return SelectedFolder
        Catch ex As Exception
            Return String.Empty
        End Try

    End Function

    ''' <summary>
    ''' Opens the Win32 color picker owned by FormName and returns the chosen color as text, or an
    ''' empty string when the user cancels. It has no declared return type, so it returns Object
    ''' under Option Strict Off.
    ''' </summary>
    Function gf_ColorCommonDialog(ByRef FormName As System.Windows.Forms.Form)

        Dim lReturn As Short
        Dim udtChooseColor As CHOOSECOLOR

        udtChooseColor = New CHOOSECOLOR

        Dim lCustomColors(16) As Integer

        ' Len on a structure gives its size in bytes, which the dialog API expects in lStructSize.
        udtChooseColor.lStructSize = Len(udtChooseColor)
        udtChooseColor.hWndOwner = FormName.Handle.ToInt32
        udtChooseColor.flags = colorOpenMode
        ' The custom-colors buffer is filled with 64 null characters before the call.
        udtChooseColor.lpCustColors = New String(Chr(0), 64)

        lReturn = mdlBQHRConstants.CHOOSECOLOR_Renamed(udtChooseColor)

        ' A non-zero return means a color was chosen. Str puts a leading space before non-negative
        ' numbers, so rgbResult 255 comes back as " 255"; callers that parse the text must allow
        ' for that space.
        If lReturn <> 0 Then
            gf_ColorCommonDialog = Str(udtChooseColor.rgbResult)
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Meant for a grid's InitializeLayout handler. It makes the grid read-only (no delete, no
    ''' update), selects whole rows on click, left-aligns headers, sorts on a single clicked column
    ''' and hides row selectors.
    ''' </summary>
    Public Sub gp_SetGridlayout(ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        'sets default layout override settings
        'parms: EventArgs initializeLayoutEventArgs event

        With e.Layout.Override
            'do not allow users to delete rows
            .AllowDelete = DefaultableBoolean.False
            'do not allow users to modify data
            .AllowUpdate = DefaultableBoolean.False
            ' A click selects the row rather than entering a cell, which suits a grid the user
            ' can't edit.
            .CellClickAction = CellClickAction.RowSelect
            .HeaderAppearance.TextHAlign = HAlign.Left
            'sort by a single column when the header is clicked
            .HeaderClickAction = HeaderClickAction.SortSingle
            'hide the record selectors
            .RowSelectors = DefaultableBoolean.False
        End With
	End Sub
	
    ''' <summary>
    ''' Shows the drop-down if hidden and scrolls it to the first row whose first column starts with
    ''' the text typed in txtSelected. The filter only locates that row; it is removed again so the
    ''' full list stays visible.
    ''' </summary>
    Public Sub gp_SearchFilterDropDown(ByVal txtSelected As Object, ByVal dropDown As UltraGrid)
        If Not dropDown.Visible Then
            dropDown.BringToFront()
            dropDown.Visible = True
            dropDown.Refresh()
        End If
        ' Any wildcard the user types (such as * or ?) also acts as a pattern character, because
        ' the text feeds a Like filter.
        dropDown.Rows.ColumnFilters.ClearAllFilters()
        'with the display text column as the first, nothing special has to be done
        'to match what the user types with the dropdown - this scrolls to the first match
        dropDown.Rows.ColumnFilters(0).FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Like, txtSelected.Text & "*")
        'see if the filter exists
        If dropDown.Rows.FilteredInRowCount > 0 Then
            'get the index of the first row
            Dim intFirstRowIndex As Integer = dropDown.Rows.GetRowAtVisibleIndex(0).Index
            'clear out the filter so all the rows appear
            dropDown.Rows.ColumnFilters.ClearAllFilters()
            'make sure the scroll bar moves to the top
            dropDown.Rows(intFirstRowIndex).Activated = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps a filter text box and its check box in step with the grid's selection, using each
    ''' row's first cell as its display text. With several rows selected, the box shows a count,
    ''' e.g. 3 rows gives "3 Items Selected", and the check box is left as it was.
    ''' </summary>
    Public Sub gp_PopulateFilter(ByVal grid As UltraGrid, ByVal txtBox As TextBox, ByVal chkBox As CheckBox)
        If grid.Selected.Rows.Count > 1 Then
            txtBox.Text = grid.Selected.Rows.Count & " Items Selected"
            
        ElseIf grid.Selected.Rows.Count = 1 Then
            If Not grid.ActiveRow Is Nothing Then
                ' When the one selected row isn't the active row, the selection is moved to the
                ' active row, so the active row always wins. The rows are compared by their first
                ' cell's text, not by identity.
                If grid.ActiveRow.Cells(0).Text = grid.Selected.Rows(0).Cells(0).Text Then
                    txtBox.Text = grid.Selected.Rows(0).Cells(0).Text
                    chkBox.CheckState = CheckState.Checked

                Else
                    grid.Selected.Rows(0).Selected = False
                    grid.ActiveRow.Selected = True
                    txtBox.Text = grid.ActiveRow.Cells(0).Text
                    chkBox.CheckState = CheckState.Checked

                End If
            End If
        Else
            ' With nothing selected, an active row is adopted only if the text box already holds
            ' something; an empty box just unchecks. Without an active row, both controls are
            ' cleared.
            If Not grid.ActiveRow Is Nothing Then
                If txtBox.Text <> "" Then
                    txtBox.Text = grid.ActiveRow.Cells(0).Text
                    grid.ActiveRow.Selected = True
                    chkBox.CheckState = CheckState.Checked

                Else
                    chkBox.CheckState = CheckState.Unchecked
                End If
            Else
                txtBox.Text = ""
                chkBox.CheckState = CheckState.Unchecked
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every mapping bound to Tab into a new mapping bound to Enter, with the same action
    ''' and state and special-key requirements, so Enter moves through cells the way Tab does. Each
    ''' call adds the copies again, so it is meant to run once per grid.
    ''' </summary>
    Public Sub gp_MakeEnterActLikeTab(ByVal Grid As UltraGrid)

        For Each gridKeyActionMap As GridKeyActionMapping In Grid.KeyActionMappings
            If (gridKeyActionMap.KeyCode = Keys.Tab) Then
                Dim newMapping As New GridKeyActionMapping(Keys.Enter, gridKeyActionMap.ActionCode, _
                                                           gridKeyActionMap.StateDisallowed, _
                                                           gridKeyActionMap.StateRequired, _
                                                           gridKeyActionMap.SpecialKeysDisallowed, _
                                                           gridKeyActionMap.SpecialKeysRequired)

                ' The new mapping is added to the same collection being enumerated; only mappings
                ' whose key is Tab are copied.
                Grid.KeyActionMappings.Add(newMapping)
            End If
        Next gridKeyActionMap
    End Sub

    'for ultracombos
    Public Sub gp_ddkeyup3(ByRef e As System.Windows.Forms.KeyEventArgs, ByRef ddControlName As Infragistics.Win.UltraWinGrid.UltraCombo, Optional ByVal pDoValidate As Boolean = True)
        ' KeyUp helper for an UltraCombo. On a printable key (the same code ranges as gp_ddkeyup2)
        ' it opens the list on the first row. When validation is on and typed text matches no row,
        ' it selects row 1 and shows its second cell (index 1).
        Select Case e.KeyValue
            Case 32, 48 To 90, 96 To 111, 186 To 228
            Case Else
                Exit Sub
        End Select


        ' The drop-down is opened and moved to the first row only when it is closed, so later
        ' keystrokes don't reset the position.
        If Not (ddControlName.IsDroppedDown) Then
            ddControlName.PerformAction(Infragistics.Win.UltraWinGrid.UltraComboAction.Dropdown)
            ddControlName.PerformAction(Infragistics.Win.UltraWinGrid.UltraComboAction.FirstRowInTheList)
        End If
        If pDoValidate Then
            ' Not applies only to the blank test; the Rows.Count check makes sure Rows(1) exists
            ' before it is used below.
            If Not (ddControlName.Text.Trim = "") And (ddControlName.Rows.Count > 1) Then
                If ddControlName.SelectedRow Is Nothing Then
                    e.Handled = True
                    ddControlName.Rows(1).Selected = True
                    ' Cells(1) is the second column; gp_ddkeyup is the same routine but shows the
                    ' first column, Cells(0).
                    ddControlName.Text = ddControlName.Rows(1).Cells(1).Text & ""
                Else
                End If
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' Same flow as gp_ddkeyup3, except the replacement text comes from the first cell (index 0) of
    ''' row 1. e.Handled is set only when that replacement happens.
    ''' </summary>
    Public Sub gp_ddkeyup(ByRef e As System.Windows.Forms.KeyEventArgs, ByRef ddControlName As Infragistics.Win.UltraWinGrid.UltraCombo, Optional ByVal pDoValidate As Boolean = True)
        Select Case e.KeyValue
            Case 32, 48 To 90, 96 To 111, 186 To 228
            Case Else
                Exit Sub
        End Select


        If Not (ddControlName.IsDroppedDown) Then
            ddControlName.PerformAction(Infragistics.Win.UltraWinGrid.UltraComboAction.Dropdown)
            ddControlName.PerformAction(Infragistics.Win.UltraWinGrid.UltraComboAction.FirstRowInTheList)
        End If
        If pDoValidate Then
            If Not (ddControlName.Text.Trim = "") And (ddControlName.Rows.Count > 1) Then
                If ddControlName.SelectedRow Is Nothing Then
                    e.Handled = True
                    ddControlName.Rows(1).Selected = True
                    ddControlName.Text = ddControlName.Rows(1).Cells(0).Text & ""
                Else
                End If
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' Accepts a mask only when it is non-empty and every character is one of ( ) - . : 9 &amp; ?.
    ''' Spaces are not in the list, so "(999) 999-9999" is rejected while "(999)999-9999" passes.
    ''' </summary>
    Private Function gf_isMaskValid(ByVal mask As String) As Boolean
        'Verify the given string is a valid mask.  Return FALSE if no mask or if invalid characters (anything but ()-.:9&? )
        Dim I As Integer
        ' Or evaluates both sides. For an empty string the second test returns False before the
        ' loop.
        If IsDBNull(mask) Or mask = String.Empty Then
            ' Data is null or the empty string.
            Return False
        Else
            'check each character to see if it fits within the bounds of legal formats
            For I = 0 To mask.Length - 1 Step 1
                Select Case mask.Chars(I)
                    Case "(", ")", "-", ".", ":", "9", "&", "?"
                        ' Characters are legal
                    Case Else
                        ' String contains illegal characters.
                        Return False
                End Select
            Next
        End If
        ' Data is in all the correct bounds.
        Return True
    End Function


    ''' <summary>
    ''' Searches the top-level rows for the first one where any given field contains the textbox
    ''' text, ignoring case. It makes that row active and selected and returns True; it returns
    ''' False when nothing matches.
    ''' </summary>
    Public Function gp_FindRow(ByRef gridName As UltraGrid, ByRef objTextBox As Object, ByVal SearchField1 As String, ByVal SearchField2 As String, Optional ByVal SearchField3 As String = "", Optional ByVal SearchField4 As String = "", Optional ByVal pSQL As String = "") As Boolean
        'for searching multiple combinations, to permute all searchfields, keep checking them against the text in the textbox till a match is found
        Dim RowX As UltraGridRow
        Dim SearchFieldNo As Integer
        Dim I As Integer
        Dim SearchField As String

        SearchFieldNo = 1
        ' Fields are tried in order 1 to 4, and each field scans every row before the next field
        ' is tried. A match in SearchField1 on a late row therefore beats a match in SearchField2
        ' on an earlier row.
        For SearchFieldNo = 1 To 4
            Select Case SearchFieldNo
                Case 1
                    SearchField = SearchField1
                Case 2
                    SearchField = SearchField2
                Case 3
                    SearchField = SearchField3
                Case 4
                    SearchField = SearchField4
            End Select
            ' Blank field names are skipped, which is how the optional third and fourth fields
            ' drop out.
            If SearchField = "" Then Continue For

            For I = 0 To gridName.Rows.Count - 1
                RowX = gridName.Rows(I)
                ' Only band-0 rows are compared. The test is a substring match on lower-cased
                ' text: typing "smi" matches "Smith" and also "Blacksmith", whichever comes first.
                If (RowX.Band.Index = 0) Then
                    'Strings are case sensitive - had to use .ToLower for case-insensitive string comparison
                    If CType(RowX.Cells(SearchField).Value, Object).ToString().ToLower().Contains(objTextBox.Text.ToString().ToLower()) Then
                        ' The first match ends the whole search, so later rows and fields are
                        ' never looked at.
                        gridName.ActiveRow = RowX
                        gridName.ActiveRow.Selected = True
                        Return True
                    End If
                End If
            Next
        Next

        Return False

    End Function

    ''' <summary>
    ''' Applies the shared grid look to an UltraGrid or UltraCombo passed as Object: flat mode, no
    ''' row or cell borders, Verdana 8pt, alternating row styling and multi-column header sorting.
    ''' Bands 0 through MaxBandNumber are styled, so each of those bands must exist. isEditable
    ''' False locks the grid to read-only single-row selection.
    ''' </summary>
    Public Sub gp_SetColorScheme(ByVal ctrl As Object, Optional ByVal AutoFitColumns As Boolean = False, _
                                Optional ByVal DoResize As Boolean = False, Optional ByVal ShowRowSelector As Boolean = True, _
                                Optional ByVal isEditable As Boolean = True, Optional ByVal CellHighlight As Int16 = 10, _
                                Optional ByVal MaxBandNumber As Int16 = 0)
		Dim isCombo As Boolean
		Dim BandNo As Infragistics.Win.UltraWinGrid.UltraGridColumn
        ' The draw filter takes over cell border drawing and leaves only a right-hand border per
        ' cell.
        ctrl.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        ctrl.DrawFilter = New NoRowBorders_DrawFilter()
        ctrl.UseOsThemes = Infragistics.Win.DefaultableBoolean.True

        isCombo = False

        ' Combos get extra border and display fixes at the end, after the shared layout settings.
        If TypeOf ctrl Is Infragistics.Win.UltraWinGrid.UltraCombo Then
            'formatting of the drop down grid
            isCombo = True

        End If
        
        With ctrl.DisplayLayout
            'don't label any of the grid lines
            .Override.BorderStyleRow = UIElementBorderStyle.None
            .Override.BorderStyleCell = UIElementBorderStyle.None
            .Override.TemplateAddRowAppearance.BackColor = System.Drawing.Color.LightYellow

            ' The read-only branch also blocks add, delete and update, and makes a click select
            ' the whole row.
            If isEditable = False Then
                .Override.SelectTypeCell = SelectType.None
                .Override.SelectTypeRow = SelectType.Single
                .Override.SelectTypeCol = SelectType.None

                .Override.AllowAddNew = AllowAddNew.No
                .Override.AllowDelete = DefaultableBoolean.False
                .Override.AllowUpdate = DefaultableBoolean.False
                .Override.CellClickAction = CellClickAction.RowSelect
            End If


            'make the default background white with a Verdana font
            .Appearance.BackColor = System.Drawing.Color.White
            .Appearance.BackColorDisabled = System.Drawing.Color.WhiteSmoke
            .Appearance.FontData.Name = "Verdana"
            .Appearance.FontData.SizeInPoints = CSng(8)
            .Override.MinRowHeight = 16
            .Override.DefaultRowHeight = 18
            Dim resizeCharacter As Int16


            ' Loops run inclusively from 0 to MaxBandNumber; the default 0 touches band 0 only.
            For resizeCharacter = 0 To MaxBandNumber
                For Each BandNo In .Bands(resizeCharacter).Columns
                    BandNo.Header.Appearance.ThemedElementAlpha = 3

                Next

            Next
            'make all tab columns available for sorting
            'for column header sort
            'this actual sorts by band
            For resizeCharacter = 0 To MaxBandNumber

                .Bands(resizeCharacter).Override.HeaderClickAction = HeaderClickAction.SortMulti
                
            Next
            'don't allow regions or column headers to be sticky
            .UseFixedHeaders = False

            'give any editable cell a particular color
            If isEditable = True Then
                ' Only editable grids get the tinted, larger 10pt edit-cell appearance, so cells
                ' being edited stand out.
                .Override.EditCellAppearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
                .Override.EditCellAppearance.FontData.SizeInPoints = CSng(10)
            End If

            'set up the band row selection color scheme & Gridlines
            For resizeCharacter = 0 To MaxBandNumber
                'set the alternating row color scheme
                .Bands(resizeCharacter).Override.RowAlternateAppearance.BackColor = System.Drawing.Color.White
                .Bands(resizeCharacter).Override.RowAlternateAppearance.BackColor2 = System.Drawing.Color.GhostWhite
                .Bands(resizeCharacter).Override.RowAlternateAppearance.BackHatchStyle = BackHatchStyle.NarrowHorizontal
                .Bands(resizeCharacter).Override.RowAlternateAppearance.BorderColor = System.Drawing.Color.Transparent

                .Bands(resizeCharacter).Override.RowAppearance.BackColor = System.Drawing.Color.White
                .Bands(resizeCharacter).Override.RowAlternateAppearance.BackGradientStyle = GradientStyle.None
                .Bands(resizeCharacter).Override.RowAppearance.BorderColor = System.Drawing.Color.Gainsboro

            Next

            ' Row selectors follow ShowRowSelector directly, overriding whatever layout the grid
            ' had.
            If ShowRowSelector = True Then
                .Override.RowSelectors = DefaultableBoolean.True
            Else
                .Override.RowSelectors = DefaultableBoolean.False
            End If
            If (AutoFitColumns = True) Then

                .AutoFitStyle = AutoFitStyle.ResizeAllColumns
            End If
        End With

        'fix borders removed by IG due to OStheme issue with XP
        If isCombo = True Then
            ' For combos, the default border and the Office2007 display style are restored after
            ' theming, and the editor background is set to white.
            ctrl.BorderStyle = UIElementBorderStyle.Default
            ctrl.CharacterCasing = CharacterCasing.Normal
            ctrl.DisplayStyle = EmbeddableElementDisplayStyle.Office2007
            ctrl.Appearance.BackColor = System.Drawing.Color.White
        End If

    End Sub
    ''' <summary>
    ''' Adds Sum summaries for the listed band-0 columns, skipping hidden ones, and formats each
    ''' sum. Columns named in CurrencyColumnList use the currency format {0:c}; all others use
    ''' {0:0.00}. Existing band-0 summaries are cleared first, so each call replaces the set.
    ''' </summary>
    Public Sub gp_SetGridSummary(ByVal ColumnList As String, ByRef pGrid As UltraGrid, Optional ByVal HideSummariesIcon As Boolean = False, Optional ByVal CurrencyColumnList As String = "")
        'sets summary at the bottom of grid
        'parms: ColumnList - string with comma delim list of column keys to summarize
		Dim Cols() As String
        Dim CurrencyCols() As String
        Dim ctr As Short
		
		' ColumnList entries are trimmed before use, but currency entries are not. "Pay, Tax" as
		' the currency list yields " Tax", which won't match the column key "Tax", so the currency
		' list must have no spaces after its commas.
		If CurrencyColumnList <> "" Then
			
			'grab currency field list and put into array
			CurrencyCols = CurrencyColumnList.Split(",")
            If CurrencyCols.Length >= 0 Then
                ' The array is sorted so that the BinarySearch below can find keys; BinarySearch
                ' needs a sorted array.
                Array.Sort(CurrencyCols)
            End If
        End If
		
		'clear any existing summaries of band 0
		pGrid.DisplayLayout.Bands(0).Summaries.Clear()
		'show summary at footer
		With pGrid.DisplayLayout
			.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
			.Override.SummaryValueAppearance.BackColor = System.Drawing.Color.Khaki
			.Override.SummaryValueAppearance.BackColor2 = System.Drawing.Color.White
			.Override.SummaryValueAppearance.BackGradientStyle = GradientStyle.ForwardDiagonal
			.Override.SummaryValueAppearance.TextHAlign = HAlign.Right
		End With
		
		'grab field list and put into array
		Cols = ColumnList.Split(",")
		
		
		' Each key must exist in band 0, because the Hidden test looks it up before anything else.
		For ctr = 0 To Cols.Length - 1
			'make the summary icon visible to improve functionality
			If pGrid.DisplayLayout.Bands(0).Columns(Cols(ctr).Trim).Hidden = False Then
                If Not (HideSummariesIcon = True) Then
                    pGrid.DisplayLayout.Bands(0).Columns(Cols(ctr).Trim).AllowRowSummaries = AllowRowSummaries.True
                End If
                pGrid.DisplayLayout.Bands(0).Summaries.Add(SummaryType.Sum, pGrid.DisplayLayout.Bands(0).Columns(Cols(ctr).Trim))
			End If
		Next 
		If pGrid.DisplayLayout.Bands(0).Summaries.Count > 0 Then
			For ctr = 0 To pGrid.DisplayLayout.Bands(0).Summaries.Count - 1
                If Not CurrencyCols Is Nothing Then
                    If CurrencyCols.Length >= 0 Then
                        ' With ColumnList "Pay,Hours" and CurrencyColumnList "Pay", the Pay
                        ' summary shows {0:c} and Hours shows {0:0.00}. A negative BinarySearch
                        ' result means the key wasn't found.
                        If Array.BinarySearch(CurrencyCols, pGrid.DisplayLayout.Bands(0).Summaries(ctr).SourceColumn.Key) < 0 Then
                            pGrid.DisplayLayout.Bands(0).Summaries(ctr).DisplayFormat = "{0:0.00}"
                        Else
                            pGrid.DisplayLayout.Bands(0).Summaries(ctr).DisplayFormat = "{0:c}"
                        End If
                    Else
                        pGrid.DisplayLayout.Bands(0).Summaries(ctr).DisplayFormat = "{0:0.00}"
                    End If

                Else
                    pGrid.DisplayLayout.Bands(0).Summaries(ctr).DisplayFormat = "{0:0.00}"
                End If
            Next
		End If
		
	End Sub
	
    ''' <summary>
    ''' Flips a filter button between two states: "U" or "u" sets Tag "&lt;" and the bottom image,
    ''' and any other value sets Tag "&gt;" and the top image. Images are loaded from the Misc
    ''' folder under AppPath; a missing file is skipped by On Error Resume Next, leaving the old
    ''' image.
    ''' </summary>
    Public Sub gp_ToggleFilterButton(ByRef objButton As System.Windows.Forms.Button, ByVal UpDownValue As String)
        On Error Resume Next
        Select Case UpDownValue
            Case "U", "u"
                objButton.Tag = "<"
                objButton.Image = System.Drawing.Image.FromFile(AppPath & "\Misc\bottom.gif")
                ' DoEvents lets the button repaint with its new image at once.
                System.Windows.Forms.Application.DoEvents()
            Case Else
                objButton.Tag = ">"
                objButton.Image = System.Drawing.Image.FromFile(AppPath & "\Misc\top.gif")
                System.Windows.Forms.Application.DoEvents()
        End Select
    End Sub
	
	
    ''' <summary>
    ''' KeyPress overload that rejects a key by setting e.Handled. Unlike the ByRef KeyAscii
    ''' version, it doesn't stop a second decimal point and allows a minus anywhere, so it only
    ''' limits which characters can be typed.
    ''' </summary>
    Public Sub gp_DoNumKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
		Dim KeyAscii As Integer = AscW(e.KeyChar)
		If KeyAscii < 32 Then
			Exit Sub
		End If
        If (KeyAscii >= Asc("0")) And (KeyAscii <= Asc("9")) Then
            'numbers
        ElseIf (KeyAscii = Asc(".")) Then
            'decimals
        ElseIf (KeyAscii = Asc("-")) Then
            'negativesign
        ElseIf KeyAscii = Asc(",") Then
            'do nothing
        Else
            'letters and misc
            e.Handled = True
        End If

	End Sub

    ''' <summary>
    ''' Lets arrow keys leave a grid cell that is being edited, so the grid moves to a neighbouring
    ''' cell instead of moving the caret. It acts only while the grid is in edit mode and the cell's
    ''' drop-down is closed.
    ''' </summary>
    Public Sub gp_GridNavigation(ByRef objGrid As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        ' CurrentState is a bit set; masking with InEdit tests that one flag whatever other state
        ' bits are on.
        If Not (objGrid.CurrentState And UltraGridState.InEdit) = UltraGridState.InEdit Then Exit Sub
        If objGrid.ActiveCell.DroppedDown = True Then Exit Sub

        If e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub

        ' Each arrow first leaves edit mode, because the cell actions below require that. Left and
        ' Up follow with PrevCell, while Right uses only NextCellByTab.
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            objGrid.PerformAction(UltraGridAction.ExitEditMode, False, False)
            objGrid.PerformAction(UltraGridAction.PrevCellByTab, False, False)
            objGrid.PerformAction(UltraGridAction.PrevCell, False, False)
        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True
            objGrid.PerformAction(UltraGridAction.ExitEditMode, False, False)
            objGrid.PerformAction(UltraGridAction.NextCellByTab, False, False)
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            objGrid.PerformAction(UltraGridAction.ExitEditMode, False, False)
            objGrid.PerformAction(UltraGridAction.SelectPrevRowInAll, False, False)
            objGrid.PerformAction(UltraGridAction.PrevCell, False, False)
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            objGrid.PerformAction(UltraGridAction.ExitEditMode, False, False)
            objGrid.PerformAction(UltraGridAction.SelectNextRowInAll, False, False)
            objGrid.PerformAction(UltraGridAction.PrevCell, False, False)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Formats a digits-only number by its length. Ten characters such as "1234567890" become
    ''' PrefixText &amp; "(123) 456-7890", and seven such as "1234567" become PrefixText &amp;
    ''' "123-4567". Any other length comes back unchanged and without the prefix; an empty string
    ''' returns "".
    ''' </summary>
    Friend Function FormatPhoneNumber(ByVal ls_PhoneNumber As String, ByVal PrefixText As String) As String
        FormatPhoneNumber = ""
        On Error Resume Next
        If ls_PhoneNumber = "" Then Return FormatPhoneNumber

        ' Length is counted on the raw input, so any separators already present move it out of the
        ' 7 and 10 cases and leave the text as it was.
        Select Case ls_PhoneNumber.Length
            Case 10
                ls_PhoneNumber = PrefixText & "(" & Left(ls_PhoneNumber, 3) & ") " & Mid(ls_PhoneNumber, 4, 3) & "-" & Right(ls_PhoneNumber, 4)
            Case 7
                ls_PhoneNumber = PrefixText & Left(ls_PhoneNumber, 3) & "-" & Right(ls_PhoneNumber, 4)
            Case Else
        End Select

        FormatPhoneNumber = ls_PhoneNumber

    End Function

    ''' <summary>
    ''' Reselects grid rows from a comma-separated list of row indexes, e.g. "0,2,5" selects rows 0,
    ''' 2 and 5. Rows already selected stay selected.
    ''' </summary>
    Friend Sub gp_GridSelectSavedRows(ByRef MyGrid As UltraGrid, ByVal MyList As String)
        If MyList = "" Then Exit Sub

        On Error Resume Next

        Dim MyArray() As String
        Dim ctr As Short

        MyArray = Split(MyList, ",")

        For ctr = 0 To MyArray.Length - 1
            ' Entries that aren't numbers or are out of range are skipped one by one under On
            ' Error Resume Next.
            MyGrid.Rows(CInt(MyArray(ctr))).Selected = True
        Next ctr

    End Sub

    ''' <summary>
    ''' Builds month/day/year text without zero padding, so a single-digit month or day gives one
    ''' digit. The fixed fallback string is returned only if building the text raises an error.
    ''' </summary>
    Public Function MakeUSDATE(ByVal inDate As Date) As String
        On Error Resume Next
        'translate date to mm/dd/yyyy
        MakeUSDATE = CStr(inDate.Month) & "/" & CStr(inDate.Day) & "/" & CStr(inDate.Year)
        If Err.Number <> 0 Then
            MakeUSDATE = "01/01/100"
        End If
    End Function

    ''' <summary>
    ''' Asks for a file name and exports the grid with Infragistics' Excel exporter. It returns the
    ''' path written, or an empty string on an empty grid, on cancel, or on failure; only the empty
    ''' grid shows a message.
    ''' </summary>
    Public Function gp_SendToExcel(ByVal grd As UltraGrid) As String
        'opens save dialog, creates excel file, saves file
        Dim excelExport As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
        Dim SaveDialog As New System.Windows.Forms.SaveFileDialog

        Try
            'if there is nothing to do then leave
            If grd.Rows.Count = 0 Then
                System.Windows.Forms.MessageBox.Show("Nothing to Send!", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Return ""
            End If

            'get filename
            SaveDialog.Title = "Export To Excel..."
            SaveDialog.Filter = "Excel File (*.xls)|*.xls"
            SaveDialog.OverwritePrompt = True
            SaveDialog.ShowHelp = True
            SaveDialog.FilterIndex = 0
            SaveDialog.CheckFileExists = False
            SaveDialog.ShowHelp = False

            ' The dialog result isn't checked. Cancelling leaves FileName empty, and the
            ' empty-name test below catches that.
            SaveDialog.ShowDialog()

            'if the user pressed cancel, don't do anything
            If SaveDialog.FileName Is Nothing Then
                Return ""
            End If
            Dim filename As String
            filename = SaveDialog.FileName.Trim

            'if the user typed cancel, don't show any errors or do anything
            If filename = String.Empty Then
                Return ""
            End If

            ' Grid events are off during export so that rows being read don't fire the form's
            ' handlers. The Catch block turns them back on if Export throws.
            grd.EventManager.AllEventsEnabled = False
            excelExport.Export(grd, filename)
            grd.EventManager.AllEventsEnabled = True

            Return filename

        Catch ex As Exception
            ' Any export error is swallowed and reported only through the empty return value.
            grd.EventManager.AllEventsEnabled = True
            Return String.Empty

        Finally
            SaveDialog.Dispose()
            excelExport.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Sets the first column of band 0 to 110 pixels on a late-bound grid or combo; that column
    ''' must exist.
    ''' </summary>
    Public Sub gp_SetDefaultDDProperties(ByRef ObjDropdownCombo As Object)
        ObjDropdownCombo.DisplayLayout.Bands(0).Columns(0).Width = 110

    End Sub
	
	
	''' <summary>
	''' Example: with items "Apple" and "Apricot", typing "apr" gives "apricot" with "icot"
	''' selected. FindString ignores case, but the user's typed letters are kept as typed.
	''' </summary>
	Public Sub gp_AutoCompleteCombo(ByVal cbo As ComboBox, ByVal e As System.Windows.Forms.KeyEventArgs)
		' *************************************************************************
		' gp_AutoCompleteCombo() - Emulates the Access Combobox AutoComplete Property
		' *************************************************************************
		'   It is meant to be called from the Combobox KeyUp Event
		'   (Don't call it from the KeyPress Event because it won't work for deletions.)
		' *************************************************************************
        
        'to complicate things a little bit, access comboboxes will show the first matched value
        ' in a combo box as the text box's text properties.  An automatic scroll.
        'This function will attempt to do the same by updating the text property with the 
        ' matching item
        Select Case e.KeyCode
            ' These keys remove text or move the caret, so autofill is skipped for them.
            Case System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Delete 'if the user is taking away text, exit; we won't autofill for them
                Exit Sub
        End Select

        Dim strFindStr As String
        Dim intIdx As Integer
        Dim objFound As Object
        Dim strtext As String
        Dim strSelected As String
        'get the text the user has entered			
        strFindStr = cbo.Text

        'find the first item that starts with the string
        intIdx = cbo.FindString(strFindStr)
        ' FindString returns -1 when no item starts with the text, and then the text is left
        ' alone.
        If intIdx >= 0 Then 'is there a match?
            'get the matching item		
            objFound = cbo.Items(intIdx)
            'get the TEXT of the matching item For the DisplayMember property
            strSelected = cbo.GetItemText(objFound)
            'remove the typed text from the selected (matched) text
            strtext = strSelected.Substring(strFindStr.Length)
            'show the user's typed text with the selected text appended and selected
            cbo.Text = strFindStr & strtext
            ' Selecting only the appended part lets the next keystroke overwrite the suggestion.
            cbo.SelectionStart = strFindStr.Length 'select added text
            cbo.SelectionLength = strtext.Length
        End If
	End Sub
	
    ''' <summary>
    ''' Trims the name, drops \ / * ? " &lt; &gt; | and turns : into -, so "Q1: Report?" becomes
    ''' "Q1- Report". The ByRef argument is overwritten with the cleaned text as well as returned.
    ''' </summary>
    Public Function gf_CleanFileName(ByRef pFolderOrFileName As String) As String
        On Error Resume Next
        Dim strClean As String
        strClean = pFolderOrFileName.Trim
        strClean = strClean.Replace("\", "")
        strClean = strClean.Replace("/", "")
        strClean = strClean.Replace(":", "-")
        strClean = strClean.Replace("*", "")
        strClean = strClean.Replace("?", "")
        strClean = strClean.Replace("""", "")
        strClean = strClean.Replace("<", "")
        strClean = strClean.Replace(">", "")
        strClean = strClean.Replace("|", "")
        pFolderOrFileName = strClean
        Return pFolderOrFileName
    End Function


    ''' <summary>
    ''' Returns the date as an OLE Automation day number, e.g. 1.5 for noon on day 1. CStr uses the
    ''' current culture, so a comma decimal separator is turned into a point to give the same text
    ''' everywhere.
    ''' </summary>
    Public Function gf_GetDecimalDate(ByVal pDate As Date) As String
        gf_GetDecimalDate = ""
        On Error Resume Next
        Dim DecimalDate As String
        DecimalDate = CStr(pDate.ToOADate)
        DecimalDate = DecimalDate.Replace(",", ".")
        gf_GetDecimalDate = DecimalDate
    End Function
    ''' <summary>
    ''' ToolClick handler for a rich-text toolbar. Edit keys call the RichTextBox's clipboard and
    ''' undo methods. Style keys update the caller's fntStyle, which is passed ByRef so it persists
    ''' between clicks. Alignment and bullet keys change the selection directly.
    ''' </summary>
    Public Sub gp_SpellCheckToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs, ByRef txtMemo As System.Windows.Forms.RichTextBox, _
                                      ByRef TBSpell As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager, ByRef fntStyle As FontStyle, ByRef ls_fontName As String, _
                                      ByRef li_fontsize As Short)

        Dim bValue As Boolean = True
        Try
            If txtMemo.SelectedText.Trim Is Nothing Then
                Exit Sub
            End If
        Catch ex As Exception
        End Try


        Dim refresh_necessary As Boolean

        refresh_necessary = False

        ' The case labels must match the tool keys defined on the toolbar; unknown keys fall
        ' through and nothing happens.
        Select Case e.Tool.Key

            Case "kCut"
                txtMemo.Cut()

            Case "kCopy"
                txtMemo.Copy()

            Case "kPaste"
                txtMemo.Paste()

            Case "kUndo"
                txtMemo.Undo()
            Case "kRedo"
                txtMemo.Redo()
            Case "kBold"
                ' The button's Checked state after the click decides the action. For example, with
                ' fntStyle Bold Or Italic, unchecking kBold over bold text leaves Italic.
                Select Case CType(TBSpell.Tools("kBold"), StateButtonTool).Checked

                    Case False
                        If (Not (txtMemo.SelectionFont Is Nothing) AndAlso txtMemo.SelectionFont.Bold) Then
                            fntStyle = fntStyle And Not FontStyle.Bold
                            refresh_necessary = True
                        End If
                    Case bValue
                        If Not (txtMemo.SelectionFont Is Nothing) Then
                            If Not txtMemo.SelectionFont.Bold Then
                                fntStyle = fntStyle Or FontStyle.Bold
                                refresh_necessary = True
                            End If
                        Else
                            ' When the selection spans mixed fonts, SelectionFont is Nothing and
                            ' the style is reset to just the clicked style, dropping any others in
                            ' fntStyle.
                            fntStyle = FontStyle.Bold
                            refresh_necessary = True
                        End If
                    Case Else
                End Select

            Case "kItalics"
                Select Case CType(TBSpell.Tools("kItalics"), StateButtonTool).Checked

                    Case False
                        If (Not (txtMemo.SelectionFont Is Nothing) AndAlso txtMemo.SelectionFont.Italic) Then
                            fntStyle -= FontStyle.Italic
                            refresh_necessary = True
                        End If
                    Case bValue
                        If Not (txtMemo.SelectionFont Is Nothing) Then
                            If Not txtMemo.SelectionFont.Italic Then
                                fntStyle += FontStyle.Italic
                                refresh_necessary = True
                            End If
                        Else
                            fntStyle = FontStyle.Italic
                            refresh_necessary = True
                        End If
                    Case Else
                End Select

            Case "kUnderline"
                Select Case CType(TBSpell.Tools("kUnderline"), StateButtonTool).Checked

                    Case False
                        If (Not (txtMemo.SelectionFont Is Nothing) AndAlso txtMemo.SelectionFont.Underline) Then
                            fntStyle -= FontStyle.Underline
                            refresh_necessary = True
                        End If
                    Case bValue
                        If Not (txtMemo.SelectionFont Is Nothing) Then
                            If Not txtMemo.SelectionFont.Underline Then
                                fntStyle += FontStyle.Underline
                                refresh_necessary = True
                            End If
                        Else
                            fntStyle = FontStyle.Underline
                            refresh_necessary = True
                        End If
                    Case Else
                End Select

            Case "kStrikeout"
                Select Case CType(TBSpell.Tools("kStrikeout"), StateButtonTool).Checked

                    Case False
                        If (Not (txtMemo.SelectionFont Is Nothing) AndAlso txtMemo.SelectionFont.Strikeout) Then
                            fntStyle -= FontStyle.Strikeout
                            refresh_necessary = True
                        End If
                    Case bValue
                        If Not (txtMemo.SelectionFont Is Nothing) Then
                            If Not txtMemo.SelectionFont.Strikeout Then
                                fntStyle += FontStyle.Strikeout
                                refresh_necessary = True
                            End If
                        Else
                            fntStyle = FontStyle.Strikeout
                            refresh_necessary = True
                        End If
                    Case Else
                End Select

            Case "kLeft"
                txtMemo.SelectionAlignment = HorizontalAlignment.Left

            Case "kCenter"
                txtMemo.SelectionAlignment = HorizontalAlignment.Center

            Case "kRight"
                txtMemo.SelectionAlignment = HorizontalAlignment.Right

            Case "kBullet"
                If txtMemo.SelectionBullet = False Then
                    txtMemo.BulletIndent = 25
                    txtMemo.SelectionBullet = True
                Else
                    txtMemo.SelectionBullet = False
                End If

        End Select
        If refresh_necessary Then
            ' The new font always uses the caller's ls_fontName and li_fontsize, not the
            ' selection's own name and size.
            txtMemo.SelectionFont = New Font(ls_fontName, li_fontsize, fntStyle)
        Else
        End If
    End Sub
    ''' <summary>
    ''' SelectionChanged handler that makes the bold, italic, underline and strikeout buttons and
    ''' the size and font list tools show the current selection's font. It exits when the selection
    ''' has mixed fonts, because SelectionFont is then Nothing.
    ''' </summary>
    Public Sub gp_RTBSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs, ByRef txtMemo As System.Windows.Forms.RichTextBox, _
                                      ByRef TBSpell As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
        If sender.selectionfont Is Nothing Then
            Exit Sub
        End If

        TBSpell.BeginUpdate()

        ' AfterToolCheckedChange is switched off while the buttons are set here, so these changes
        ' aren't seen as user clicks; it is switched back on at the end.
        TBSpell.EventManager.SetEnabled(Infragistics.Win.UltraWinToolbars.ToolbarEventIds.AfterToolCheckedChange, False)

        ' The four toggles are cleared first; each is then set again to match the font below.
        CType(TBSpell.Tools("kBold"), StateButtonTool).Checked = False
        CType(TBSpell.Tools("kItalics"), StateButtonTool).Checked = False
        CType(TBSpell.Tools("kUnderline"), StateButtonTool).Checked = False
        CType(TBSpell.Tools("kStrikeout"), StateButtonTool).Checked = False

        With sender.SelectionFont
            If .Bold = True Then
                CType(TBSpell.Tools("kBold"), StateButtonTool).Checked = True
            Else
                CType(TBSpell.Tools("kBold"), StateButtonTool).Checked = False
            End If

            If .Italic = True Then
                CType(TBSpell.Tools("kItalics"), StateButtonTool).Checked = True
            Else
                CType(TBSpell.Tools("kItalics"), StateButtonTool).Checked = False
            End If

            If .Underline = True Then
                CType(TBSpell.Tools("kUnderline"), StateButtonTool).Checked = True
            Else
                CType(TBSpell.Tools("kUnderline"), StateButtonTool).Checked = False
            End If

            If .Strikeout = True Then
                CType(TBSpell.Tools("kStrikeout"), StateButtonTool).Checked = True
            Else
                CType(TBSpell.Tools("kStrikeout"), StateButtonTool).Checked = False
            End If
        End With
        ' Size and font name are pushed only to tools that are enabled. They come from txtMemo, so
        ' sender and txtMemo are expected to be the same box.
        If TBSpell.Tools("kFontSize").SharedProps.Enabled Then
            CType(TBSpell.Tools("kFontSize"), TextBoxTool).Text = txtMemo.SelectionFont.Size
        End If
        If TBSpell.Tools("kFontList").SharedProps.Enabled Then
            CType(TBSpell.Tools("kFontList"), FontListTool).Text = txtMemo.SelectionFont.Name
        End If

        TBSpell.EndUpdate()

        TBSpell.EventManager.SetEnabled(Infragistics.Win.UltraWinToolbars.ToolbarEventIds.AfterToolCheckedChange, True)
    End Sub

    ''' <summary>
    ''' Shows the column-chooser button in the row-selector header and hides the listed band-0
    ''' columns from the chooser. It returns early when band 0 has no columns.
    ''' </summary>
    Public Sub gp_SetColumnChooser(ByRef grd As UltraGrid, Optional ByVal HideColumnsInChooser As String = "")
        Dim ctr As Short
        Dim Cols() As String
        If grd.DisplayLayout.Bands(0).Columns.Count < 1 Then Exit Sub
        Try


            grd.DisplayLayout.ResetColumnChooserEnabled()

            ' Splitting an empty list gives one empty key. Any key that isn't found throws, and
            ' the Catch ends the loop, so later names are skipped. The header style set above
            ' still applies.
            Cols = HideColumnsInChooser.Split(",")

            'set column chooser
            grd.DisplayLayout.Override.RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton

            For ctr = 0 To Cols.Length - 1
                grd.DisplayLayout.Bands(0).Columns(Cols(ctr).Trim).ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BeforeColumnChooserDisplayed handler that sizes, titles and styles the chooser, then shows
    ''' it modally itself.
    ''' </summary>
    Public Sub gp_CustomizeColChooserDialog(ByRef e As Infragistics.Win.UltraWinGrid.BeforeColumnChooserDisplayedEventArgs)
        Try

            e.Dialog.Size = New System.Drawing.Size(250, 300)    ' Dialog size
            e.Dialog.Text = "Choose Columns to Hide/Show"        ' Modify the dialog Text Headline
            e.Dialog.DisposeOnClose = DefaultableBoolean.True    ' Memory Release Setting
            e.Dialog.ColumnChooserControl.MultipleBandSupport = MultipleBandSupport.Standard    ' Grid Tree Options
            e.Dialog.ColumnChooserControl.Style = ColumnChooserStyle.ColumnChooserList  ' Dialog Style Options

            e.Dialog.ShowDialog()

            ' Cancel stops the grid from showing its own chooser after this one closes.
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared tab look: hot tracking, Office2003 view style, gold active and hover
    ''' colors, and no focus rectangle through NoFocusRect.
    ''' </summary>
    Public Sub gp_SetTabs(ByVal ctrl As UltraTabControl, Optional ByVal bShowBtn As Boolean = True)
        ctrl.DrawFilter = New NoFocusRect
        With ctrl

            'EZ Hovering
            .UseHotTracking = DefaultableBoolean.True

            .Style = UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
            .UseOsThemes = DefaultableBoolean.True
            .ViewStyle = UltraWinTabControl.ViewStyle.Office2003

            'Set Active Tab Color (Yellow)
            .ActiveTabAppearance.BackColor = Color.FromArgb(251, 230, 148)
            .ActiveTabAppearance.BackColor2 = Color.FromArgb(238, 149, 21)
            .HotTrackAppearance.BackColor = Color.Gold
            .HotTrackAppearance.BackColor2 = Color.LemonChiffon

            'Set Header
            .TabHeaderAreaAppearance.BackColor = Color.WhiteSmoke

            'set style
            If bShowBtn = True Then
                ' Style is set again here, so bShowBtn decides the final style; the
                ' VisualStudio2005 value set above is overwritten.
                .Style = UltraTabControlStyle.VisualStudio2005
            Else
                .Style = UltraTabControlStyle.Standard
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens a file with its associated program through Process.Start. If that fails with the exact
    ''' "cannot find the file" message, it retries with just the file name under the Forms folder
    ''' beside the executable.
    ''' </summary>
    Public Sub fp_openFile(ByVal sFilename As String)
        Dim moduleName As String
        Dim fullPath As String
        Dim sv As String()
        Dim psi As System.Diagnostics.Process
        Try
            psi = System.Diagnostics.Process.Start(sFilename)
        Catch exp As Exception
            Try
                ' The retry depends on the exact message text. Any other failure or wording is
                ' swallowed with no retry, and only a failed retry shows an error box.
                If exp.Message = "The system cannot find the file specified" Then
                    sv = sFilename.Split("\")
                    moduleName = sv(sv.Length - 1)
                    fullPath = Application.StartupPath & "\Forms\" & moduleName
                    psi = System.Diagnostics.Process.Start(fullPath)
                End If
            Catch ex1 As Exception
                MessageBox.Show(ex1.Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Try
    End Sub


    ''' <summary>
    ''' Returns the built-in settings string for a module when none is stored: level "S" (trimmed,
    ''' any case) picks the first table, and any other level picks the second. Entries are 0/1
    ''' flags, each followed by "|".
    ''' </summary>
    Public Function gf_getDefaultSecuritySettings(ByVal empID As String, ByVal level As String, ByVal moduleID As Integer) As String
        If level.Trim.ToUpper = "S" Then
            Select Case moduleID
                Case 0
                    ' Only module 0 starts with the employee ID as its first field, and that is
                    ' the field gf_getSecuritySettings later splits off.
                    Return empID & "|0|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 1
                    Return "1|1|1|1|1|1|1|1|1|1|1|"
                Case 2
                    Return "1|1|1|1|1|"
                Case 3
                    Return "1|1|1|"
                Case 4
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 5
                    Return "1|1|1|1|1|1|1|1|"
                Case 6
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 7
                    Return "1|1|"
                Case 8
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 9
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 10
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 11
                    Return "1|1|1|1|1|1|"
                Case 12
                    Return "1|1|1|1|1|1|"
                Case 13
                    Return "1|1|1|1|1|1|1|1|1|1|"
                Case 14
                    Return "1|1|1|1|1|1|1|"
                Case 15
                    Return "1|1|"
                Case 16
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 17
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 18
                    Return "1|1|1|1|"
                Case 19
                    Return "1|1|1|1|"
                Case 20
                    Return "1|1|1|1|"
                Case 21
                    Return "1|1|1|1|1|1|1|1|1|1|1|"
                Case 22
                    Return "1|1|1|1|1|1|"
                Case 23
                    Return "1|1|1|1|1|1|1|"
                Case 24
                    Return "1|"
                Case 25
                    Return "1|"
                Case 26
                    Return "1|1|"
                Case 27
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 28
                    ' This entry, like module 28 in the other table, has no trailing "|";
                    ' gf_setSecuritySettings appends one whenever a string is saved.
                    Return "1|1|1|1|1"
                Case 29
                    Return "1|1|1|1|1|"
                Case 30
                    Return "1|1|"
                Case 31
                    Return "1|1|1|1|1|"
                Case 32
                    Return "1|1|1|1|1|1|"
                Case 33
                    Return "1|1|1|1|1|1|1|1|"
                ' Any module ID not listed, including negatives, gets four flags.
                Case Else
                    Return "1|1|1|1|"
            End Select
        Else
            'do user type settings
            Select Case moduleID
                ' Non-"S" defaults; module 0 again leads with the plain employee ID.
                Case 0
                    Return empID & "|1|1|1|0|1|1|1|0|1|1|1|1|1|1|1|1|1|1|0|0|0|1|0|1|0|0|0|1|1|1|0|0|0|1|1|1|1|1|"
                Case 1
                    Return "1|1|1|1|1|1|1|1|1|1|1|"
                Case 2
                    Return "1|1|1|1|1|"
                Case 3
                    Return "1|1|1|"
                Case 4
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 5
                    Return "1|1|1|1|1|1|1|1|"
                Case 6
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 7
                    Return "1|1|"
                Case 8
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|1|0|1|1|1|1|"
                Case 9
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 10
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|1|1|0|1|1|1|1|"
                Case 11
                    Return "1|1|1|1|1|1|"
                Case 12
                    Return "1|1|1|1|1|1|"
                Case 13
                    Return "1|1|1|1|1|1|1|1|1|"
                Case 14
                    Return "1|1|1|1|1|1|1|"
                Case 15
                    Return "1|1|"
                Case 16
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 17
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 18
                    Return "1|1|1|1|"
                Case 19
                    Return "1|1|1|1|"
                Case 20
                    Return "1|1|1|1|"
                Case 21
                    Return "1|1|1|1|1|1|1|1|1|1|1|"
                Case 22
                    Return "1|1|1|1|1|1|"
                Case 23
                    Return "1|1|1|1|1|1|1|"
                Case 24
                    Return "1|"
                Case 25
                    Return "1|"
                Case 26
                    Return "1|1|"
                Case 27
                    Return "1|1|1|1|1|1|1|1|1|1|1|1|1|"
                Case 28
                    Return "0|1|1|1|1"
                Case 29
                    Return "1|1|1|1|1| "
                Case 30
                    Return "1|1|"
                Case 31
                    Return "1|1|1|1|1|"
                Case 32
                    Return "1|1|1|1|1|1|"
                Case 33
                    Return "1|1|1|1|1|1|1|1|"
                Case Else
                    Return "1|1|1|1|"
            End Select
        End If
    End Function
    ''' <summary>
    ''' Stores a module's settings for an employee, updating the row if one exists and inserting it
    ''' otherwise. Returns 0 on success and 1 on failure, with the message and stack trace put in
    ''' strErrMsg. A trailing "|" is added when missing, so "1|0" is saved as "1|0|".
    ''' </summary>
    Public Function gf_setSecuritySettings(ByVal moduleID As Integer, ByVal EmpId As String, ByVal strSettings As String, ByRef strErrMsg As String) As Integer
        Dim retval As Integer
        Dim cmdWithSavedFields As OleDbCommand
        Dim rdrWithSavedFields As OleDbDataReader
        Dim sSQL As String
        Dim sUpdate As String
        Dim sNewEmpSQL As String
        If Not strSettings.EndsWith("|") Then
            strSettings += "|"
        End If
        ' moduleID is an Integer and is put into the SQL text directly, while the employee ID and
        ' settings go through ? parameters.
        sSQL = "Select * from BQHRSecurity where ModuleID="
        sSQL = sSQL & moduleID
        sSQL = sSQL & " and EmployeeId=?"
        sNewEmpSQL = "Insert into BQHRSecurity(ModuleID,EmployeeID,Settings) values("
        sNewEmpSQL = sNewEmpSQL & moduleID & ",?,?)"
        sUpdate = "Update BQHRSecurity set Settings=? where EmployeeId=? and ModuleID="
        sUpdate = sUpdate & moduleID & ""
        Try

            cmdWithSavedFields = New OleDbCommand(sSQL, BQHRConnectionObject.BQHRConnection)
            ' OleDb binds ? placeholders by position, not by name, so each AddWithValue call must
            ' follow the order of the ? marks in its statement.
            cmdWithSavedFields.Parameters.AddWithValue("@EmployeeId", EmpId & "")
            rdrWithSavedFields = cmdWithSavedFields.ExecuteReader()
            If rdrWithSavedFields.Read() Then
                ' The reader is closed before the command is reused, because a connection can't
                ' run another command while a reader is still open on it.
                rdrWithSavedFields.Close()
                'do update
                cmdWithSavedFields.CommandText = sUpdate
                cmdWithSavedFields.Parameters.Clear()
                ' Update order is Settings then EmployeeId, matching "set Settings=? where
                ' EmployeeId=?".
                cmdWithSavedFields.Parameters.AddWithValue("@Settings", strSettings)
                cmdWithSavedFields.Parameters.AddWithValue("@EmployeeId", EmpId & "")
                Try
                    cmdWithSavedFields.ExecuteNonQuery()

                    retval = 0

                Catch exp As Exception
                    retval = 1
                    strErrMsg = exp.Message & vbCrLf & "(" & exp.StackTrace & ")" & vbCrLf
                End Try
            Else
                rdrWithSavedFields.Close()
                cmdWithSavedFields.CommandText = sNewEmpSQL
                cmdWithSavedFields.Parameters.Clear()
                ' Insert order is EmployeeID then Settings, matching the column list of the insert
                ' statement.
                cmdWithSavedFields.Parameters.AddWithValue("@EmployeeId", EmpId & "")
                cmdWithSavedFields.Parameters.AddWithValue("@Settings", strSettings)
                Try
                    cmdWithSavedFields.ExecuteNonQuery()
                    retval = 0
                Catch exp As Exception
                    retval = 1
                    strErrMsg = exp.Message & vbCrLf & "(" & exp.StackTrace & ")" & vbCrLf
                End Try
            End If
            cmdWithSavedFields.Dispose()
            cmdWithSavedFields = Nothing
        Catch ex As Exception
            strErrMsg = ex.Message & vbCrLf & "(" & ex.StackTrace & ")" & vbCrLf
            Return 1
        End Try
        Return retval
    End Function
    ''' <summary>
    ''' Reads the stored settings for a module and employee into strResult and returns 0, or returns
    ''' 1 with an empty result and a message. When no row exists, the defaults are used instead.
    ''' </summary>
    Public Function gf_getSecuritySettings(ByVal moduleID As Integer, ByVal EmpID As String, ByRef strResult As String, ByRef strErrMsg As String) As Integer
        Dim cmdWithSavedFields As OleDbCommand
        Dim sSQL As String
        sSQL = "SELECT Settings FROM BQHRSecurity WHERE ModuleID="
        sSQL = sSQL & moduleID
        sSQL = sSQL & " AND EmployeeID=?;"
        Try
            cmdWithSavedFields = New OleDbCommand(sSQL, BQHRConnectionObject.BQHRConnection)
            cmdWithSavedFields.Parameters.AddWithValue("@EmployeeID", EmpID & "")
            ' ExecuteScalar returns Nothing when no row matches; Option Strict Off lets the Object
            ' be assigned to a String.
            strResult = cmdWithSavedFields.ExecuteScalar
            If strResult Is Nothing Then strResult = ""
            If strResult <> "" Then
                If moduleID = 0 Then
                    ' For module 0 the text up to the first "|" is passed through DoDecrypt and
                    ' the rest is kept with its leading pipe: "X|1|0|" gives DoDecrypt("X")
                    ' trimmed & "|1|0|". A stored value with no "|" makes Substring throw, so the
                    ' function returns 1.
                    Dim employeeId As String = strResult.Substring(0, strResult.IndexOf("|"))
                    Dim otherSettings As String = strResult.Remove(0, strResult.IndexOf("|"))
                    employeeId = DoDecrypt(employeeId)
                    strResult = employeeId.Trim + otherSettings.Trim
                End If
            Else
                ' Only an employee ID of SUPERVISOR (trimmed, any case) gets the "S" defaults;
                ' everyone else gets "H". Defaults for module 0 keep the plain employee ID.
                If EmpID.Trim.ToUpper = "SUPERVISOR" Then
                    'the supervisor gets full access by default
                    strResult = gf_getDefaultSecuritySettings(EmpID, "S", moduleID)
                Else
                    strResult = gf_getDefaultSecuritySettings(EmpID, "H", moduleID)
                End If
            End If
            cmdWithSavedFields = Nothing
            Return CInt(0)
        Catch ex As Exception
            strErrMsg = ex.Message & vbCrLf & "(" & ex.StackTrace & ")" & vbCrLf
            strResult = String.Empty
            Return CInt(1)
        End Try


    End Function
    ''' <summary>
    ''' Runs caller-supplied SQL that must return a Settings column, and splits the last row's value
    ''' on "|". "1|0|1|" becomes {"1","0","1",""}: the trailing pipe adds an empty last element.
    ''' Returns Nothing when the query fails or yields nothing.
    ''' </summary>
    Public Function gp_GetSecurity(ByVal sSQl As String) As Array
        On Error Resume Next
        Dim rdr As OleDbDataReader
        Dim cmd As OleDbCommand = New OleDbCommand()
        Dim Rights As String
        Dim arrRights As Array

        Rights = ""

        With cmd
            .Connection = BQHRConnectionObject.BQHRConnection
            .CommandText = sSQl
            rdr = .ExecuteReader
        End With
        If rdr Is Nothing Then
            Return Nothing
        End If
        ' Every row overwrites Rights, so with several rows only the last one counts.
        Do While rdr.Read
            Rights = rdr.Item("Settings")
        Loop
        rdr.Close()
        If Rights = String.Empty Then
            Return Nothing
        End If
        ' Split returns a String array, exposed here through the Array type.
        arrRights = Split(Rights, "|")

        Return arrRights
        
    End Function


#Region " Structures "
    ''' <summary>
    ''' Mirrors the field order of the Win32 CHOOSECOLOR structure that gf_ColorCommonDialog fills
    ''' and passes to mdlBQHRConstants.CHOOSECOLOR_Renamed; reordering the fields would break that
    ''' call.
    ''' </summary>
    Public Structure CHOOSECOLOR
        Dim lStructSize As Integer
        Dim hWndOwner As Integer
        Dim hInstance As Integer
        Dim rgbResult As Integer
        Dim lpCustColors As String
        Dim flags As Integer
        Dim lCustData As Integer
        Dim lpfnHook As Integer
        Dim lpTemplateName As String
    End Structure
#End Region

    ' Helper class that draws no borders around the rows except the right cell border
    Public Class NoRowBorders_DrawFilter
        Implements Infragistics.Win.IUIElementDrawFilter
        ' This function returns the phases to filter during the drawing of the
        ' element. Generally you would do a check on the element for which you
        ' want to filter the phases e.g. ' if(drawParams.Element Is CellUIElement)
        ' in this case we want to filter only the CellUIElement to remove the
        ' cell separator borders
        Public Function GetPhasesToFilter(ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Infragistics.Win.DrawPhase Implements Infragistics.Win.IUIElementDrawFilter.GetPhasesToFilter
            ' For any element other than a cell, the function ends without a Return, so it yields
            ' the default DrawPhase value and those elements draw normally.
            If TypeOf drawParams.Element Is Infragistics.Win.UltraWinGrid.CellUIElement Then
                'We want to invoke the DrawElement callback in the BeforeDrawBorders
                'phase as well as the AfterDrawElement stage for cell ui element
                Return Infragistics.Win.DrawPhase.BeforeDrawBorders Or _
                       Infragistics.Win.DrawPhase.AfterDrawElement
            End If
        End Function

        ' This is the interface method which will get called At the appropriate
        ' phase For the element on which we have requested filtering
        ' The drawphase will be either BeforeDrawBorders Or AfterDrawElement
        ' In BeforeDrawBorders phase we are simply filtering/removing the
        ' default borders of the cell
        ' In the AfterDrawElement phase we simply redraw the
        ' border using our code. In this sample, we are drawing only the right
        ' side border
        Public Function DrawElement(ByVal drawPhase As Infragistics.Win.DrawPhase, ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Boolean Implements Infragistics.Win.IUIElementDrawFilter.DrawElement
            'We are taking care of drawing the cell borders by ourselves
            Select Case drawPhase
                Case Infragistics.Win.DrawPhase.BeforeDrawBorders
                    ' Skip drawing border. The return value denotes whether
                    ' the particular draw phase for the element should be
                    ' skipped. Here we are skipping the base element renderer
                    ' from drawing the borders and then draw our own border So That
                    ' the row extends properly
                    Return True
                Case Infragistics.Win.DrawPhase.AfterDrawElement
                    ' Inflating the rectangle by one pixel at the top and bottom makes the right
                    ' borders of adjacent rows join into a continuous line.
                    Dim cell As Infragistics.Win.UltraWinGrid.CellUIElement = drawParams.Element

                    ' Draw cell right borders
                    drawParams.DrawBorders( _
                        Infragistics.Win.UIElementBorderStyle.Solid, _
                        System.Windows.Forms.Border3DSide.Right, _
                        Rectangle.Inflate(cell.Rect, 0, 1))

                    ' The cell has been rendered.
                    Return True
            End Select
        End Function
    End Class

    ' Draw filter that suppresses the focus rectangle
    Public Class NoFocusRect
        Implements Infragistics.Win.IUIElementDrawFilter

        ''' <summary>
        ''' Returning True skips the default drawing for the requested phase, so the focus rectangle
        ''' is never drawn.
        ''' </summary>
        Public Function DrawElement(ByVal drawPhase As Infragistics.Win.DrawPhase, ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Boolean Implements Infragistics.Win.IUIElementDrawFilter.DrawElement
            Return True
        End Function

        ''' <summary>
        ''' Only the focus phase is requested, for every element, so all other drawing is left
        ''' unchanged.
        ''' </summary>
        Public Function GetPhasesToFilter(ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Infragistics.Win.DrawPhase Implements Infragistics.Win.IUIElementDrawFilter.GetPhasesToFilter
            Return DrawPhase.BeforeDrawFocus
        End Function
    End Class


    ''' <summary>
    ''' True when a field of a new row holds something other than its blank or default value: the
    ''' user has typed in it.
    ''' </summary>
    Public Function gf_IsTyped(ByVal row As DataRowView) As Boolean
        For Each col As DataColumn In row.Row.Table.Columns
            Dim v As Object = row(col.ColumnName)
            ' A field counts as typed only when it is not DBNull, not an empty string, and not
            ' equal to its column's DefaultValue. For a column defaulting to 0, a value of 0 is
            ' untyped and 5 is typed. Equals compares boxed values, so the types must match too.
            If Not IsDBNull(v) AndAlso v.ToString() <> "" AndAlso Not v.Equals(col.DefaultValue) Then Return True
        Next
        Return False
    End Function

End Module
