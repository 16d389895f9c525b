' Saves and restores per-user UI state under HKEY_CURRENT_USER: window bounds and state, toolbar
' docking, and UltraGrid column widths, column positions, row height and sort. Values sit under
' the application key plus a section subkey; grid values go one level deeper, in a subkey named
' after the grid. SetReg/GetReg and SetGridSettings/RetrieveGridSettings are paired save and
' restore entry points that call the lower-level gf_/gp_ helpers, so a restore only finds data
' after a save, and missing keys fall back to defaults. Methods that read BQHRForm need the form
' constructor. The class also writes an encoded password file next to a database file.
Option Explicit On
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports FileIO = Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports System.IO
Public Class clsBQHRRegistry
    Implements IDisposable

#Region " Constructor "

    ''' <summary>
    ''' Root prefix that gf_GetRegSetting and gf_SaveRegSetting join with the app name and section.
    ''' </summary>
    Private Const BRINOMEXKeyName As String = "SOFTWARE\BRINOMEX\"
    ''' <summary>
    ''' Full application key, read directly by the one-argument gf_GetfromReg rather than through a
    ''' section.
    ''' </summary>
    Private Const BQHRKeyName As String = "Software\BRINOMEX\GARLENIX"
    ''' <summary>
    ''' Section subkey that scopes gf_GetRegSetting and gf_SaveRegSetting; it is empty after the
    ''' parameterless constructor.
    ''' </summary>
    Dim BQHRSectionName As String
    Const BQHRAppName As String = "GARLENIX"
    ''' <summary>
    ''' Form whose name keys the grid settings and whose bounds SetReg and GetReg save and apply;
    ''' only the form constructor sets it.
    ''' </summary>
    Dim BQHRForm As System.Windows.Forms.Form


    ''' <summary>
    ''' The section equals the form name here, which keeps gf_SaveRegSetting paths in line with the
    ''' BQHRForm.Name paths used by gf_RegistryRetrieveItem.
    ''' </summary>
    Public Sub New(ByRef fBQHRForm As Windows.Forms.Form)

        BQHRSectionName = fBQHRForm.Name
        BQHRForm = fBQHRForm
    End Sub
    ''' <summary>
    ''' Only the section is set, so any method that touches BQHRForm throws a NullReferenceException
    ''' when this constructor is used.
    ''' </summary>
    Public Sub New(ByVal fBQHRSectionName As String)
        BQHRSectionName = fBQHRSectionName

    End Sub

    Public Sub New()
    End Sub


#End Region





    ''' <summary>
    ''' Opens the section key read-only. If the key is absent, DefaultValue comes back untrimmed;
    ''' otherwise the stored value or the default comes back trimmed. On an exception a message is
    ''' shown and Nothing is returned. Example: GetReg asks for "Left" with default 0, and on first
    ''' run it gets 0.
    ''' </summary>
    Public Function gf_GetRegSetting(ByRef KeyName As String, ByRef DefaultValue As String) As Object
        Try

            Dim strRegKeyName As String
            Dim vText As String
            Dim vKeyName As String
            vKeyName = Trim(KeyName)
            strRegKeyName = BRINOMEXKeyName & "\" & BQHRAppName & "\" & Trim(BQHRSectionName)
            Dim objRegKey As RegistryKey
            objRegKey = Registry.CurrentUser.OpenSubKey(strRegKeyName)
            If objRegKey Is Nothing Then
                Return DefaultValue
            End If
            ' GetValue returns an Object, which late binding turns into the String vText, so a
            ' stored number arrives as its text.
            vText = objRegKey.GetValue(vKeyName, DefaultValue)
            If Not objRegKey Is Nothing Then objRegKey.Close()
            Return Trim(vText)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Stores the width of each visible band-0 column as a string value named by the column index,
    ''' under &lt;FORM&gt;\&lt;grid&gt;\COLWIDTH. An empty grid writes nothing, so earlier widths
    ''' survive, and hidden columns keep whatever was saved before. NumCols above the column count
    ''' makes the indexer throw.
    ''' </summary>
    Public Sub gp_RegistrySetColWidths(ByRef grid As UltraGrid, ByRef NumCols As Short)
        Dim FormKey As RegistryKey
        If grid.Rows.Count <= 0 Then
            Exit Sub
        End If
        Dim intCol As Short
        Dim strGridName, strKey As String

        strGridName = BQHRForm.Name
        strKey = grid.Name
        For intCol = 0 To NumCols - 1
            If Not grid.DisplayLayout.Bands(0).Columns(intCol).Hidden Then
                Dim strName, strValue As String
                ' The form name is upper-cased here but used as is by
                ' gf_RegistryRetrieveColWidths; registry key names ignore case, so both reach the
                ' same key.
                Dim KeyPath As String = "Software\BRINOMEX\GARLENIX\" & UCase(Trim(strGridName)) & "\" & strKey & "\COLWIDTH"
                ' CreateSubKey makes sure the path exists; the key is then reopened writable.
                ' Example: column 2 with width 120 becomes value "2" = "120".
                FormKey = Registry.CurrentUser.CreateSubKey(KeyPath)
                FormKey.Close()
                strName = intCol
                FormKey = Registry.CurrentUser.OpenSubKey(KeyPath, True)
                strValue = grid.DisplayLayout.Bands(0).Columns(intCol).Width
                FormKey.SetValue(strName, strValue)
                FormKey.Close()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes a trimmed string value under the section key, or under
    ''' &lt;section&gt;\&lt;grdname&gt; when a grid name is given, creating keys as needed. Numeric
    ''' arguments such as those from SetReg reach it converted to text, so they are stored as
    ''' strings. Errors only show a message box.
    ''' </summary>
    Public Sub gf_SaveRegSetting(ByRef KeyName As String, ByRef KeyValue As String, Optional ByVal grdname As String = "")

        Try

            Dim strRegKeyName As String
            Dim vKeyName, vKeyValue As String
            If grdname = "" Then
                strRegKeyName = BRINOMEXKeyName & BQHRAppName & "\" & Trim(BQHRSectionName)
            Else
                strRegKeyName = BRINOMEXKeyName & BQHRAppName & "\" & Trim(BQHRSectionName) & "\" & grdname
            End If

            Dim objRegKey As RegistryKey
            objRegKey = Registry.CurrentUser.CreateSubKey(strRegKeyName)
            vKeyName = Trim(KeyName)
            vKeyValue = Trim(KeyValue)
            objRegKey.SetValue(vKeyName, vKeyValue)
            objRegKey.Close()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Reads a value straight from the application key, ignoring the section. A missing key gives
    ''' "", while a missing value gives Nothing because GetValue returns null for it.
    ''' </summary>
    Public Function gf_GetfromReg(ByRef KeyValue As String) As String
        Dim strRegKeyName As String
        strRegKeyName = BQHRKeyName
        Dim objRegKey As RegistryKey
        Dim KeyText As String
        objRegKey = Registry.CurrentUser.OpenSubKey(strRegKeyName)
        If objRegKey Is Nothing Then
            Return ""
        End If
        KeyText = objRegKey.GetValue(KeyValue)
        If Not objRegKey Is Nothing Then objRegKey.Close()
        Return KeyText
    End Function
    ''' <summary>
    ''' Writes one string value under any caller-supplied HKEY_CURRENT_USER path, creating the path
    ''' first.
    ''' </summary>
    Public Sub gp_WritetoReg(ByRef BufferString As String, ByRef TheKey As String, ByRef TheKeyValue As String)
        Dim KeyPath As String = BufferString
        Dim FormKey As RegistryKey
        FormKey = Registry.CurrentUser.CreateSubKey(BufferString)
        If Not FormKey Is Nothing Then
            FormKey.SetValue(TheKey, TheKeyValue)
            FormKey.Close()
        End If

    End Sub
    ''' <summary>
    ''' Stores the first row's height as ROWHEIGHT directly under the upper-cased form key, or "20"
    ''' when the grid has no rows. With no grid subkey, all grids on a form share one row height,
    ''' which gp_GetPreferences reads back.
    ''' </summary>
    Public Sub gp_RegistrySetRowHeight(ByRef grid As UltraGrid)
        Dim FormKey As RegistryKey
        Dim strGridname, strKey, strKeyPath, strName, strValue As String
        strGridname = BQHRForm.Name
        strKeyPath = "Software\BRINOMEX\GARLENIX\" & UCase(Trim(strGridname))
        FormKey = Registry.CurrentUser.CreateSubKey(strKeyPath)
        strName = "ROWHEIGHT"
        If grid.Rows.Count > 0 Then
            strValue = grid.Rows(0).Height
        Else
            strValue = "20"
        End If
        FormKey.SetValue(strName, strValue)
        FormKey.Close()
    End Sub
    ''' <summary>
    ''' Mirrors gp_RegistrySetColWidths but saves Header.VisiblePosition under COLPOS. Example:
    ''' column 0 shown third is stored as "0" = "2". With no rows, nothing is written.
    ''' </summary>
    Public Sub gp_RegistrySetColPos(ByRef grid As UltraGrid, ByRef NumCols As Short)
        Dim FormKey As RegistryKey
        Dim intCol As Short
        Dim strKey As String = grid.Name
        If grid.Rows.Count > 0 Then
            Dim strGridName, strName, strKeyPath, strValue As String
            strGridName = BQHRForm.Name
            Dim KeyPath As String
            For intCol = 0 To NumCols - 1
                If Not grid.DisplayLayout.Bands(0).Columns(intCol).Hidden Then
                    KeyPath = "Software\BRINOMEX\GARLENIX\" & UCase(Trim(strGridName)) & "\" & strKey & "\COLPOS"
                    FormKey = Registry.CurrentUser.CreateSubKey(KeyPath)
                    FormKey.Close()
                    FormKey = Registry.CurrentUser.OpenSubKey(KeyPath, True)
                    strName = intCol
                    strValue = grid.DisplayLayout.Bands(0).Columns(intCol).Header.VisiblePosition
                    FormKey.SetValue(strName.ToString, strValue.ToString)
                    FormKey.Close()
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Applies the sort that SaveGridSort saved as "Source" (column key) and "Sort" (direction)
    ''' under &lt;form&gt;\&lt;grid&gt;. An empty direction becomes ASC. An empty source becomes
    ''' sortCol, or the key of column 0 when sortCol is also empty. Any direction other than ASC, in
    ''' any case, gives descending. An unknown column key throws, and the empty Catch leaves the
    ''' grid unsorted.
    ''' </summary>
    Public Sub gp_SortFromRegistry(ByRef GridtoSort As UltraGrid, Optional ByVal sortCol As String = "")
        Dim SrtOrder As String
        Dim SrtSource As String

        Try

            Dim strGridName As String = BQHRForm.Name
            Dim RecordSource, RecordSort As String

            Dim sortDirection As Infragistics.Win.UltraWinGrid.SortIndicator
            Dim sortColumn As String

            RecordSource = "Source"

            RecordSort = "Sort"
            SrtSource = ""
            SrtOrder = "ASC"
            ' gf_RegistryRetrieveItem returns a String, "" or Nothing, so this test passes and the
            ' empty-value defaults below handle missing data.
            If Not IsDBNull(gf_RegistryRetrieveItem(RecordSource, GridtoSort.Name)) Then
                SrtSource = gf_RegistryRetrieveItem(RecordSource, GridtoSort.Name)
                If Not IsDBNull(gf_RegistryRetrieveItem(RecordSort, GridtoSort.Name)) Then
                    SrtOrder = gf_RegistryRetrieveItem(RecordSort, GridtoSort.Name)
                End If
                If SrtOrder = "" Then
                    SrtOrder = "ASC"
                End If
                If Trim(SrtSource) = "" Then
                    If sortCol = "" Then
                        SrtSource = GridtoSort.DisplayLayout.Bands(0).Columns(0).Key
                    Else
                        SrtSource = sortCol
                    End If
                End If

                If UCase(SrtOrder) = "ASC" Then
                    GridtoSort.DisplayLayout.Bands(0).Columns(SrtSource).SortIndicator = SortIndicator.Ascending
                Else
                    GridtoSort.DisplayLayout.Bands(0).Columns(SrtSource).SortIndicator = SortIndicator.Descending
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads value name `value` from &lt;form&gt; or &lt;form&gt;\&lt;key&gt;, trimming the form
    ''' name without upper-casing it. A missing key or value yields "", and an exception shows a
    ''' message and yields Nothing.
    ''' </summary>
    Public Function gf_RegistryRetrieveItem(ByRef value As String, Optional ByVal key As String = "") As Object
        Try
            Dim strKeyPath As String
            Dim strName As String
            Dim strDefault As Object = value
            Dim strValue As String
            If key = "" Then
                strKeyPath = "Software\BRINOMEX\GARLENIX\" & Trim(BQHRForm.Name)
            Else
                strKeyPath = "Software\BRINOMEX\GARLENIX\" & Trim(BQHRForm.Name) & "\" & key.Trim
            End If
            Dim FormKey As RegistryKey
            FormKey = Registry.CurrentUser.OpenSubKey(strKeyPath)
            If FormKey Is Nothing Then
                Return ""
            End If

            strValue = FormKey.GetValue(value, "")
            FormKey.Close()

            Return strValue
        Catch
            MessageBox.Show(Err.Description)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes the encoded password to a file named from the database path with ".mdb" replaced by
    ''' ".pwd"; for example, C:\data\app.mdb gives C:\data\app.pwd. An empty path or password writes
    ''' nothing.
    ''' </summary>
    Public Sub gp_writePwdToFile(ByVal pDBDir As String, ByVal pPwd As String)
        Dim testFile As FileInfo
        Dim encryptPwd As String
        Dim decryptPwd As String
        Dim counter As Integer
        Dim sw As StreamWriter
        ' did not choose database earlier. 
        If pDBDir = String.Empty Then
            Exit Sub
        End If
        If pPwd = String.Empty Then
            Exit Sub
        End If
        ' write password to file. 
        Try
            Dim lsDBFileName As String = pDBDir.Replace(".mdb", ".pwd")
            'create the FileInfo object
            testFile = New FileInfo((lsDBFileName))
            ' write encrypted password to file.
            ' now making sure encrypt will decrypt back to same password.
            Do
                ' Each pass calls gf_crypt with "E" on the trimmed password and then with "D" on
                ' that result. The loop repeats until the round trip equals the trimmed password,
                ' for at most 101 passes, because counter runs from 1 and the loop continues while
                ' counter <= 100. The last encoded text is written even if no pass matched.
                encryptPwd = gf_crypt("E", "BRINOMEX", pPwd.Trim)
                decryptPwd = gf_crypt("D", "BRINOMEX", encryptPwd)
                counter += 1
            Loop While decryptPwd <> pPwd.Trim AndAlso counter <= 100

            ' CreateText overwrites an existing file. Errors are shown and Finally closes the
            ' writer if it was opened.
            sw = testFile.CreateText
            'write to the file
            sw.WriteLine(encryptPwd)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not IsNothing(sw) Then
                sw.Close()
            End If
        End Try

    End Sub


#Region " Implementation of IDisposable "
    ''' <summary>
    ''' Does nothing; no registry key or file is kept in a field between calls.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose

    End Sub
#End Region

    ''' <summary>
    ''' Shows a message box with the name of each child of each top-level control on the form; the
    ''' top-level controls themselves and deeper levels are not shown.
    ''' </summary>
    Public Sub clsLoopThroControls()
        Dim ctls As Windows.Forms.Form.ControlCollection
        Dim mdiChildren As Windows.Forms.Form.ControlCollection = BQHRForm.Controls
        Dim i, x As Integer
        For i = 0 To mdiChildren.Count - 1
            ctls = mdiChildren.Item(i).Controls
            For x = 0 To ctls.Count - 1
                MsgBox(ctls.Item(x).Name)
            Next
        Next
    End Sub



    ''' <summary>
    ''' Restores width and visible position for columns 0 to NumofCols-1 from the COLWIDTH and
    ''' COLPOS keys, then the form-level ROWHEIGHT. Any exception, for example a non-numeric stored
    ''' value or too large a column count, is swallowed and leaves the remaining settings unapplied.
    ''' </summary>
    Public Sub gp_GetPreferences(ByRef frmname As String, ByRef gridname As UltraGrid, ByRef NumofCols As Short, Optional ByVal AdjustWidths As Boolean = False, Optional ByVal AutoFitColumns As Boolean = False)
        Try
            Dim vReturn, vKey, indx As String
            Dim gfont As System.Drawing.Font

            Dim intCol As Short
            Dim strKey As String

            vReturn = ""
            strKey = gridname.Name

            gridname.BeginUpdate()
            If Not gfont Is Nothing Then
                With gridname.DisplayLayout.Override.RowAppearance.FontData
                    If gfont.Italic = True Then
                        .Italic = Infragistics.Win.DefaultableBoolean.True
                    Else
                        .Italic = Infragistics.Win.DefaultableBoolean.False
                    End If
                    If gfont.Bold = True Then
                        .Bold = Infragistics.Win.DefaultableBoolean.True
                    Else
                        .Bold = Infragistics.Win.DefaultableBoolean.False
                    End If
                    .SizeInPoints = gfont.Size
                    .Name = gfont.Name
                End With
            End If

            gridname.EndUpdate()
            For intCol = 0 To NumofCols - 1
                ' Appending "" turns a DBNull from a missing key, or Nothing from a missing value,
                ' into "", so both are skipped by the test below.
                vKey = gf_RegistryRetrieveColWidths(frmname, intCol, strKey) & ""

                If Trim(vKey) <> "" Then
                    gridname.DisplayLayout.Bands(0).Columns(intCol).Width = vKey
                End If

                vKey = gf_RegistryRetrieveColPos(frmname, intCol, strKey) & ""

                If Trim(vKey) <> "" Then
                    gridname.DisplayLayout.Bands(0).Columns(intCol).Header.VisiblePosition = vKey
                End If

            Next intCol

            ' Passing no grid key makes gf_RegistryRetrieveItem read the form key, where
            ' gp_RegistrySetRowHeight stored ROWHEIGHT.
            vKey = gf_RegistryRetrieveItem("ROWHEIGHT") & ""

            If Trim(vKey) <> "" Then
                gridname.DisplayLayout.Override.DefaultRowHeight = vKey
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns DBNull when the COLWIDTH key is missing; otherwise it returns the text stored under
    ''' the column index, or Nothing if that value is missing.
    ''' </summary>
    Public Function gf_RegistryRetrieveColWidths(ByRef frmName As String, ByRef ColNum As Short, ByVal gridName As String) As Object

        Dim strKeyPath As String
        Dim strName As String
        Dim strValue As String
        strName = ColNum

        Dim FormKey As RegistryKey
        strKeyPath = "Software\BRINOMEX\GARLENIX\" & Trim(frmName) & "\" & gridName & "\COLWIDTH"
        FormKey = Registry.CurrentUser.OpenSubKey(strKeyPath)
        If FormKey Is Nothing Then
            Return DBNull.Value
        End If
        strValue = FormKey.GetValue(strName)
        If Not FormKey Is Nothing Then FormKey.Close()
        Return strValue
    End Function
    ''' <summary>
    ''' Same contract as gf_RegistryRetrieveColWidths, reading the COLPOS key.
    ''' </summary>
    Public Function gf_RegistryRetrieveColPos(ByRef frmName As String, ByRef ColNum As Short, ByVal gridName As String) As Object
        Dim strKeyPath As String
        Dim strName As String
        Dim strValue As String
        strName = ColNum
        Dim FormKey As RegistryKey
        strKeyPath = "Software\BRINOMEX\GARLENIX\" & Trim(frmName) & "\" & gridName & "\COLPOS"
        FormKey = Registry.CurrentUser.OpenSubKey(strKeyPath)
        If FormKey Is Nothing Then
            Return DBNull.Value
        End If
        strValue = FormKey.GetValue(strName)
        If Not FormKey Is Nothing Then FormKey.Close()
        Return strValue
    End Function

    ''' <summary>
    ''' Overload that reads a value from a caller-supplied path instead of the application key, with
    ''' the same "" versus Nothing results.
    ''' </summary>
    Public Function gf_GetfromReg(ByRef keybuffer As String, ByRef KeyValue As String) As String
        Dim strRegKeyName As String
        strRegKeyName = keybuffer
        Dim objRegKey As RegistryKey
        Dim KeyText As String

        objRegKey = Registry.CurrentUser.OpenSubKey(strRegKeyName)
        If objRegKey Is Nothing Then
            Return ""
        End If

        KeyText = objRegKey.GetValue(KeyValue)
        If Not objRegKey Is Nothing Then objRegKey.Close()
        Return KeyText
    End Function
    ''' <summary>
    ''' Saves the first sorted column's direction under RecordSort and its key under RecordSource in
    ''' &lt;section&gt;\&lt;grid&gt;. With the form constructor, this is the same path that
    ''' gp_SortFromRegistry reads. An indicator that is neither ascending nor descending stores "",
    ''' which gp_SortFromRegistry later treats as ASC. Errors are ignored.
    ''' </summary>
    Public Sub SaveGridSort(ByVal gridsort As UltraGrid, ByVal frmName As String, ByVal RecordSort As String, ByVal RecordSource As String, Optional ByVal sortCol As String = "")
        Dim SrtOrder As String

        Dim SrtSource As String

        Try
            SrtSource = String.Empty
            If gridsort.DisplayLayout.Bands(0).SortedColumns.Count > 0 Then
                If gridsort.DisplayLayout.Bands(0).SortedColumns.Item(0).SortIndicator = SortIndicator.Ascending Then
                    SrtSource = "ASC"
                ElseIf gridsort.DisplayLayout.Bands(0).SortedColumns.Item(0).SortIndicator = SortIndicator.Descending Then
                    SrtSource = "DESC"
                End If
            Else
                SrtSource = "ASC"
            End If
            gf_SaveRegSetting(RecordSort, SrtSource.Trim, gridsort.Name)
            ' With no sorted column, the key of sortCol or column 0 is stored, matching the
            ' fallback in gp_SortFromRegistry.
            If gridsort.DisplayLayout.Bands(0).SortedColumns.Count > 0 Then
                SrtSource = gridsort.DisplayLayout.Bands(0).SortedColumns.Item(0).Key
            ElseIf sortCol = "" Then
                SrtSource = gridsort.DisplayLayout.Bands(0).Columns(0).Key
            Else
                SrtSource = sortCol
            End If
            gf_SaveRegSetting(RecordSource, SrtSource.Trim, gridsort.Name)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In the Normal state, saves bounds and State "0". In the Maximized state, saves only State
    ''' "2", which keeps the last normal bounds for later. A minimized form saves nothing.
    ''' </summary>
    Public Sub SetReg()
        If BQHRForm.WindowState = FormWindowState.Normal Then
            gf_SaveRegSetting("Top", BQHRForm.Top)
            gf_SaveRegSetting("Height", BQHRForm.Height)
            gf_SaveRegSetting("Width", BQHRForm.Width)
            gf_SaveRegSetting("Left", BQHRForm.Left)
            gf_SaveRegSetting("State", FormWindowState.Normal)
        ElseIf BQHRForm.WindowState = FormWindowState.Maximized Then

            gf_SaveRegSetting("State", FormWindowState.Maximized)
        End If

    End Sub
    ''' <summary>
    ''' grd is late-bound and must be an UltraGrid; the band-0 column count is passed so that every
    ''' column is saved. The sort is saved last, under the names that RetrieveGridSettings reads.
    ''' </summary>
    Public Sub SetGridSettings(ByRef grd As Object)

        gp_RegistrySetColWidths(grd, grd.DisplayLayout.Bands(0).Columns.Count)
        gp_RegistrySetRowHeight(grd)
        gp_RegistrySetColPos(grd, grd.DisplayLayout.Bands(0).Columns.Count)
        SaveGridSort(grd, BQHRForm.Name, "Sort", "Source")
    End Sub
    ''' <summary>
    ''' The sort is applied before the layout; the two do not share registry values, so the order
    ''' only affects when the grid redraws.
    ''' </summary>
    Public Sub RetrieveGridSettings(ByRef grd As Object)
        gp_SortFromRegistry(grd)
        gp_GetPreferences(BQHRForm.Name, grd, grd.DisplayLayout.Bands(0).Columns.Count, True)
    End Sub
    ''' <summary>
    ''' The stored State text is compared with FormWindowState.Maximized. Default "0" means a first
    ''' run places the form at 0,0 and keeps its current size. Bounds are applied without any
    ''' on-screen checks.
    ''' </summary>
    Public Sub GetReg()
        If gf_GetRegSetting("State", "0") <> FormWindowState.Maximized Then
            BQHRForm.Left = gf_GetRegSetting("Left", 0)
            BQHRForm.Top = gf_GetRegSetting("Top", 0)
            BQHRForm.Width = gf_GetRegSetting("Width", BQHRForm.Width)
            BQHRForm.Height = gf_GetRegSetting("Height", BQHRForm.Height)
        Else
            BQHRForm.WindowState = FormWindowState.Maximized
        End If

    End Sub
    ''' <summary>
    ''' Stores the first toolbar's DockedPosition enum as its numeric text.
    ''' </summary>
    Public Sub SaveTBPosition(ByVal TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
        gf_SaveRegSetting("DockedPosition", TB.Toolbars(0).DockedPosition)
    End Sub
    ''' <summary>
    ''' Only the stored text "1" triggers docking at the top; any other value leaves the current
    ''' docking unchanged.
    ''' </summary>
    Public Sub GetTBPosition(ByVal TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
        If gf_GetRegSetting("DockedPosition", "0") = "1" Then
            TB.Toolbars(0).DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        End If
    End Sub

    ''' <summary>
    ''' Reads saved bounds into the ByRef arguments and clamps them but does not apply them to the
    ''' form; the caller does that. Missing height or width uses the given defaults.
    ''' </summary>
    Public Sub gp_GetSetFormBounds(ByRef myForm As Windows.Forms.Form, _
                                       ByRef li_Left As Integer, _
                                       ByRef li_Top As Integer, _
                                       ByRef li_Height As Integer, _
                                       ByRef li_Width As Integer, _
                                       ByVal li_DefaultHeight As Integer, _
                                       ByVal li_DefaultWidth As Integer)


        li_Left = gf_GetRegSetting("Left", "0")
        li_Top = gf_GetRegSetting("Top", "0")
        li_Height = gf_GetRegSetting("Height", li_DefaultHeight)
        li_Width = gf_GetRegSetting("Width", li_DefaultWidth)

        ' frmMain is checked against the primary screen. Checks run in order, so later tests see
        ' values that earlier ones reset. Example: on a 1920-wide screen, Left 1500 and Width 600
        ' pass the first tests, but 2100 > 1920 resets Left to 0 and Width to MinimumSize.Width.
        If myForm.Name = "frmMain" Then
            If li_Left < Screen.PrimaryScreen.Bounds.Left Then
                li_Left = 0
            End If

            If li_Left > Screen.PrimaryScreen.Bounds.Right - 10 Then
                li_Left = 0
            End If

            If li_Top < Screen.PrimaryScreen.Bounds.Top Then
                li_Top = 0
            End If

            If li_Top > Screen.PrimaryScreen.Bounds.Bottom - 10 Then
                li_Top = 0
            End If

            If li_Height > Screen.PrimaryScreen.Bounds.Height - 10 Then
                li_Height = myForm.MinimumSize.Height
                li_Top = 0
            End If

            If li_Width > Screen.PrimaryScreen.Bounds.Width - 10 Then
                li_Width = myForm.MinimumSize.Width
                li_Left = 0
            End If

            If li_Left + li_Width > Screen.PrimaryScreen.Bounds.Right Then
                li_Left = 0
                li_Width = myForm.MinimumSize.Width
            End If

            If li_Top + li_Height > Screen.PrimaryScreen.Bounds.Bottom Then
                li_Top = 0
                li_Height = myForm.MinimumSize.Height
            End If
        Else

            ' The ParentForm client area is used here in place of the screen, with the same 10-pixel
            ' margins and minimum-size fallbacks.
            If li_Left < 0 Then
                li_Left = 0
            End If

            ' This branch reads myForm.ParentForm, so a form without a parent form throws here.
            If li_Left > (myForm.ParentForm.ClientSize.Width - 10) Then
                li_Left = 0
            End If

            If li_Top < 0 Then
                li_Top = 0
            End If

            If li_Top > myForm.ParentForm.ClientSize.Height - 10 Then
                li_Top = 0
            End If

            If li_Height > myForm.ParentForm.ClientSize.Height - 10 Then
                li_Height = myForm.MinimumSize.Height
                li_Top = 0
            End If

            If li_Width > myForm.ParentForm.ClientSize.Width - 10 Then
                li_Width = myForm.MinimumSize.Width
                li_Left = 0
            End If

            ' Example: a client area 1000 wide with Left 700 and Width 400 gives 1100 > 1000, so
            ' the form moves to 0 and shrinks to its minimum width.
            If li_Left + li_Width > myForm.ParentForm.ClientSize.Width Then
                li_Left = 0
                li_Width = myForm.MinimumSize.Width
            End If

            If li_Top + li_Height > myForm.ParentForm.ClientSize.Height Then
                li_Top = 0
                li_Height = myForm.MinimumSize.Height
            End If
        End If
    End Sub

End Class
