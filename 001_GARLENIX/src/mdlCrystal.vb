' Declares the Win32 and Crystal print-engine entry points, the fixed-layout structures they
' exchange, and the routine that opens a report file, points every table at a database connection,
' fills in formulas and the record selection, and sends the result to a printer or a preview
' window. gp_PrintReport drives the flow: gf_LoadCrystalLibrary must load the engine first, then a
' job is opened, configured through the PESet* calls, started and closed. The benefit functions
' build the strings that gp_PrintReport pushes into two named report formulas. Module-level state
' is shared across calls: the engine-loaded flag, the module handles, the user-printer switch and
' the PrintDocument whose settings supply printer name and copy count. gd_DateAsOFF is read to
' pick the benefit calculation date and is reset after each run.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Module mdlCrystal


	' Needed for Crystal Smart Viewer (print preview):
	Public Declare Function MoveWindow Lib "user32" (ByVal hwnd As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Integer) As Integer
	Public Declare Function GetWindow Lib "user32" (ByVal hwnd As Integer, ByVal wCmd As Integer) As Integer
	''' <summary>
	''' GW_CHILD is the GetWindow command that asks for the first child window of the given handle.
	''' </summary>
	Public Const GW_CHILD As Short = 5
	''' <summary>
	''' WS_VISIBLE is the window style gp_PrintReport passes to PEOutputToWindow, so the preview
	''' window is created already shown.
	''' </summary>
	Public Const WS_VISIBLE As Integer = &H10000000

	Public gs_ReportDir As String

	'Crystal Internal Constants, Structures and Functions
	'Structure to hold PEWindowsOptions, used as argument to PESetWindowOptions crystal Function

	Public Const PE_SIZEOF_WINDOW_OPTIONS As Short = 16 * PE_WORD_LEN

	Public Const PE_BYTE_LEN As Short = &H1s
	Public Const PE_WORD_LEN As Short = &H2s
	Public Const PE_LONG_LEN As Short = &H4s
	Public Const PE_DOUBLE_LEN As Short = &H8s

	''' <summary>
	''' Each flag is a Short that the engine reads as 1 for on and 0 for off. Any member left unset
	''' stays 0, so that control is off. StructSize must hold PE_SIZEOF_WINDOW_OPTIONS before the
	''' structure is passed to PESetWindowOptions.
	''' </summary>
	Public Structure PEWindowOptions
		Dim StructSize As Short


		Dim hasGroupTree As Short
		Dim canDrillDown As Short
		Dim hasNavigationControls As Short
		Dim hasCancelButton As Short
		Dim hasPrintButton As Short
		Dim hasExportButton As Short
		Dim hasZoomControl As Short
		Dim hasCloseButton As Short
		Dim hasProgressControls As Short
		Dim hasSearchButton As Short
		Dim hasPrintSetupButton As Short
		Dim hasRefreshButton As Short
		Dim showToolbarTips As Short
		Dim showDocumentTips As Short
		Dim hasLaunchButton As Short

	End Structure


	' Declaration of function needed under crystal for printing of the report
	Public Declare Function PEOpenEngine Lib "crpe32.dll" () As Short
	Public Declare Sub PECloseEngine Lib "crpe32.dll" ()
	Public Declare Function PECanCloseEngine Lib "crpe32.dll" () As Short
	Public Declare Function PEOpenPrintJob Lib "crpe32.dll" (ByVal RptName As String) As Short
	Public Declare Function PEStartPrintJob Lib "crpe32.dll" (ByVal printJob As Short, ByVal WaitOrNot As Short) As Short
	Public Declare Function PEClosePrintJob Lib "crpe32.dll" (ByVal printJob As Short) As Short
	Public Declare Function PEGetErrorText Lib "crpe32.dll" (ByVal printJob As Short, ByRef TextHandle As Integer, ByRef TextLength As Short) As Short
	Public Declare Sub PECancelPrintJob Lib "crpe32.dll" (ByVal printJob As Short)
	Public Declare Function PEGetErrorCode Lib "crpe32.dll" (ByVal printJob As Short) As Short


	''' <summary>
	''' Title and position describe the preview window the engine creates inside the parent window
	''' PWindow. style is a Win32 window style such as WS_VISIBLE.
	''' </summary>
	Public Declare Function PEOutputToWindow Lib "crpe32.dll" (ByVal printJob As Short, ByVal Title As String, ByVal Left_Renamed As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal height As Integer, ByVal style As Integer, ByVal PWindow As Integer) As Short
	Public Declare Function PEOutputToPrinter Lib "crpe32.dll" (ByVal printJob As Short, ByVal nCopies As Short) As Short
	''' <summary>
	''' Options is passed ByRef, so the engine reads the caller's structure directly, and its
	''' StructSize must be filled in first.
	''' </summary>
	Public Declare Function PESetWindowOptions Lib "crpe32.dll" (ByVal printJob As Short, ByRef Options As PEWindowOptions) As Short

	'detail copy functions
	Public Declare Function PESetNDetailCopies Lib "crpe32.dll" (ByVal printJob As Short, ByVal NDetailCopies As Short) As Short
	Public Declare Function PEGetNDetailCopies Lib "crpe32.dll" (ByVal printJob As Short, ByRef NDetailCopies As Short) As Short

	Public Const PE_SERVERNAME_LEN As Short = 128
	Public Const PE_DATABASENAME_LEN As Short = 128
	Public Const PE_USERID_LEN As Short = 128
	Public Const PE_PASSWORD_LEN As Short = 128
	''' <summary>
	''' Four 128-byte text buffers plus the two-byte StructSize give 4 * 128 + 2 = 514 bytes.
	''' </summary>
	Public Const PE_SIZEOF_LOGON_INFO As Short = 4 * PE_SERVERNAME_LEN + PE_WORD_LEN


	''' <summary>
	''' Declare calls marshal strings as ANSI by default, so each ByValTStr field becomes an inline
	''' buffer of exactly SizeConst bytes. A longer value is cut short to fit its buffer, including
	''' the terminating null.
	''' </summary>
	Public Structure PELogOnInfo
		Dim StructSize As Short
		<VBFixedString(PE_SERVERNAME_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_SERVERNAME_LEN)> Public ServerName As String
		<VBFixedString(PE_DATABASENAME_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_DATABASENAME_LEN)> Public DatabaseName As String
		<VBFixedString(PE_USERID_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_USERID_LEN)> Public UserID As String
		<VBFixedString(PE_PASSWORD_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_PASSWORD_LEN)> Public Password As String
	End Structure

	Public Const PE_SRI_UNDEFINED As Short = -1
	Public Const PE_SRI_ONOPENJOB As Short = 0
	Public Const PE_SRI_ONFUNCTIONCALL As Short = 1
	Public Const PE_SUBREPORT_NAME_LEN As Short = 128


	''' <summary>
	''' gp_PrintReport sets StructSize with Len() on a fresh instance before each PEGetSubreportInfo
	''' call, then reads only name from the result to open the subreport.
	''' </summary>
	Public Structure PESubreportInfo
		Dim StructSize As Short
		<VBFixedString(PE_SUBREPORT_NAME_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_SUBREPORT_NAME_LEN)> Public name As String
		Dim NLinks As Short


		Dim isOnDemand As Short


		Dim external As Short
		Dim reimportOption As Short

	End Structure

	Public Declare Function PEOpenSubreport Lib "crpe32.dll" (ByVal parentJob As Short, ByVal subreportName As String) As Short
	Public Declare Function PECloseSubreport Lib "crpe32.dll" (ByVal printJob As Short) As Short
	Public Declare Function PEGetSubreportInfo Lib "crpe32.dll" (ByVal printJob As Short, ByVal subreportHandle As Integer, ByRef subreportInfo As PESubreportInfo) As Short
	Public Declare Function PEReimportSubreport Lib "crpe32.dll" (ByVal printJob As Short, ByVal subreportHandle As Integer, ByRef linkChanged As Integer, ByRef reimported As Integer) As Short
	Public Declare Function PEGetNSubreportsInSection Lib "crpe32.dll" (ByVal printJob As Short, ByVal sectionCode As Short) As Short
	Public Declare Function PEGetNthSubreportInSection Lib "crpe32.dll" (ByVal printJob As Short, ByVal sectionCode As Short, ByVal subreportN As Short) As Integer
	Public Declare Function PEGetNSections Lib "crpe32.dll" (ByVal printJob As Short) As Short
	Public Declare Function PEGetNSectionsInArea Lib "crpe32.dll" (ByVal printJob As Short, ByVal areaCode As Short) As Short
	Public Declare Function PEGetSectionCode Lib "crpe32.dll" (ByVal printJob As Short, ByVal sectionN As Short) As Short
	''' <summary>
	''' The caller allocates Buffer at the needed length before the call, and the engine copies at
	''' most BufferLength characters of the text behind TextHandle into it.
	''' </summary>
	Public Declare Function PEGetHandleString Lib "crpe32.dll" (ByVal TextHandle As Integer, ByVal Buffer As String, ByVal BufferLength As Short) As Short
	''' <summary>
	''' This wrapper turns an engine text handle of strLength characters into a BString.
	''' gp_PrintReport pre-sizes the target string with nulls to that length before calling it.
	''' </summary>
	Public Declare Function crvbHandleToBStr Lib "crwrap32.dll" (<MarshalAs(UnmanagedType.BStr)> ByRef BString As String, ByVal strHandle As Integer, ByVal strLength As Short) As Short
	''' <summary>
	''' The name and the text come back as two separate handle and length pairs, which must then be
	''' turned into strings with crvbHandleToBStr or PEGetHandleString.
	''' </summary>
	Public Declare Function PEGetNthFormula Lib "crpe32.dll" (ByVal printJob As Short, ByVal FormulaN As Short, ByRef nameHandle As Integer, ByRef nameLength As Short, ByRef TextHandle As Integer, ByRef TextLength As Short) As Short
	Public Declare Function PEGetFormula Lib "crpe32.dll" (ByVal printJob As Short, ByVal formulaName As String, ByRef TextHandle As Integer, ByRef TextLength As Short) As Short
	Public Declare Function PECheckFormula Lib "crpe32.dll" (ByVal printJob As Short, ByVal formulaName As String) As Short
	Public Declare Function PEGetSelectionFormula Lib "crpe32.dll" (ByVal printJob As Short, ByRef TextHandle As Integer, ByRef TextLength As Short) As Short
	Public Declare Function PESetSelectionFormula Lib "crpe32.dll" (ByVal printJob As Short, ByVal formulaString As String) As Short
	Public Declare Function PECheckSelectionFormula Lib "crpe32.dll" (ByVal printJob As Short) As Short
	Public Declare Function PEGetGroupSelectionFormula Lib "crpe32.dll" (ByVal printJob As Short, ByRef TextHandle As Integer, ByRef TextLength As Short) As Short
	Public Declare Function PESetGroupSelectionFormula Lib "crpe32.dll" (ByVal printJob As Short, ByVal formulaString As String) As Short
	Public Declare Function PECheckGroupSelectionFormula Lib "crpe32.dll" (ByVal printJob As Short) As Short
	Public Declare Function PESetFormula Lib "crpe32.dll" (ByVal printJob As Short, ByVal formulaName As String, ByVal formulaString As String) As Short


	Public Const PE_DT_STANDARD As Short = 1
	Public Const PE_DT_SQL As Short = 2
	Public Const PE_DT_SQL_STORED_PROCEDURE As Short = 3
	Public Const PE_DLL_NAME_LEN As Short = 64
	Public Const PE_FULL_NAME_LEN As Short = 256


	Public Structure PETableType
		Dim StructSize As Short
		<VBFixedString(PE_DLL_NAME_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_DLL_NAME_LEN)> Public DLLName As String
		<VBFixedString(PE_FULL_NAME_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_FULL_NAME_LEN)> Public DescriptiveName As String
		Dim DBType As Short

	End Structure
	' table location definition

	Public Declare Function PEGetNthTableLocation Lib "crpe32.dll" (ByVal printJob As Short, ByVal TableN As Short, ByRef Location As PETableLocation) As Short
	Public Declare Function PESetNthTableLocation Lib "crpe32.dll" (ByVal printJob As Short, ByVal TableN As Short, ByRef Location As PETableLocation) As Short

	Public Const PE_TABLE_LOCATION_LEN As Short = 256
	Public Const PE_CONNECTION_BUFFER_LEN As Short = 512


	''' <summary>
	''' gp_PrintReport keeps Location and SubLocation as the engine reports them and replaces only
	''' ConnectBuffer, so each table keeps its name but reads from another connection.
	''' </summary>
	Public Structure PETableLocation
		Dim StructSize As Short
		<VBFixedString(PE_TABLE_LOCATION_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_TABLE_LOCATION_LEN)> Public Location As String
		<VBFixedString(PE_TABLE_LOCATION_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_TABLE_LOCATION_LEN)> Public SubLocation As String
		<VBFixedString(PE_CONNECTION_BUFFER_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_CONNECTION_BUFFER_LEN)> Public ConnectBuffer As String
	End Structure
	Public Declare Function PEGetNTables Lib "crpe32.dll" (ByVal printJob As Short) As Short

	'Structure to hold PEPrintOptions, used as argument to PESetPrintOptions crystal Function
	Public Declare Function PESetPrintOptions Lib "crpe32.dll" (ByVal printJob As Short, ByRef Options As PEPrintOptions) As Short

	''' <summary>
	''' Five Short fields (10 bytes) plus the 512-byte outputFileName buffer give 10 + 512 = 522
	''' bytes.
	''' </summary>
	Public Const PE_SIZEOF_PRINT_OPTIONS As Integer = 522
	Public Const PE_MAXPAGEN As Integer = 65535
	Public Const PE_FILE_PATH_LEN As Short = 512 ' must be at least 32 + 3 (extension) + 1
	Public Const PE_UNCOLLATED As Short = &H0s
	Public Const PE_COLLATED As Short = &H1s
	Public Const PE_DEFAULTCOLLATION As Short = &H2s


	''' <summary>
	''' StartPageN and stopPageN bound the pages to print, nReportCopies sets the copy count, and
	''' collation takes one of the PE_UNCOLLATED, PE_COLLATED or PE_DEFAULTCOLLATION values.
	''' </summary>
	Public Structure PEPrintOptions
		Dim StructSize As Short
		Dim StartPageN As Short
		Dim stopPageN As Short
		Dim nReportCopies As Short
		Dim collation As Short
		<VBFixedString(PE_FILE_PATH_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_FILE_PATH_LEN)> Public outputFileName As String
	End Structure
	' 128 username + 128 password + 4 session Handle
	Public Const PE_SESS_USERID_LEN As Short = 128
	Public Const PE_SESS_PASSWORD_LEN As Short = 128

	''' <summary>
	''' 2 bytes of StructSize, plus 128 + 128 for the user and password buffers, plus the 4-byte
	''' handle, make 262.
	''' </summary>
	Public Const PE_SIZEOF_SESSION_INFO As Short = 262


	Public Structure PESessionInfo
		Dim StructSize As Short


		<VBFixedString(PE_SESS_USERID_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_SESS_USERID_LEN)> Public UserID As String
		<VBFixedString(PE_SESS_PASSWORD_LEN), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=PE_SESS_PASSWORD_LEN)> Public Password As String

		Dim SessionHandle As Integer
	End Structure

	Public Declare Function PEGetNFormulas Lib "crpe32.dll" (ByVal printJob As Short) As Short
	Public Declare Function crPESelectPrinter Lib "crwrap32.dll" (ByVal printJob As Short, ByVal driverName As String, ByVal PrinterName As String, ByVal PortName As String, ByRef crmode As crDEVMODE) As Short
	''' <summary>
	''' The alias maps this name onto the wrapper's own export. The three strings are BSTRs that the
	''' wrapper fills in, and crmode receives the printer's current settings.
	''' </summary>
	Public Declare Function crPEGetSelectedPrinter Lib "crwrap32.dll" Alias "crvbPEGetSelectedPrinter" (ByVal printJob As Short, <MarshalAs(UnmanagedType.BStr)> ByRef driverName As String, <MarshalAs(UnmanagedType.BStr)> ByRef PrinterName As String, <MarshalAs(UnmanagedType.BStr)> ByRef PortName As String, ByRef crmode As crDEVMODE) As Short

	''' <summary>
	''' dmFields is a bit mask made from the DM_* constants below, naming which members the engine
	''' should apply. For example, DM_ORIENTATION Or DM_COPIES = &amp;H101 applies orientation and
	''' copies and ignores the other members.
	''' </summary>
	Public Structure crDEVMODE
		Dim dmDriverVersion As Short
		'    dmFields                            Combined bit flags indicating optionally settable members of this structure
		Dim dmFields As Integer
		Dim dmOrientation As Short
		Dim dmPaperSize As Short
		Dim dmPaperLength As Short
		Dim dmPaperWidth As Short
		Dim dmScale As Short
		Dim dmCopies As Short
		Dim dmDefaultSource As Short
		Dim dmPrintQuality As Short
		Dim dmColor As Short
		Dim dmDuplex As Short
		Dim dmYResolution As Short
		Dim dmTTOption As Short
	End Structure
	' combined bit flags which indicate which members are settable
	' dmOrientation
	Public Const DM_ORIENTATION As Integer = &H1
	Public Const DM_PAPERSIZE As Integer = &H2
	Public Const DM_PAPERLENGTH As Integer = &H4
	Public Const DM_PAPERWIDTH As Integer = &H8
	Public Const DM_SCALE As Integer = &H10
	Public Const DM_COPIES As Integer = &H100
	Public Const DM_DEFAULTSOURCE As Integer = &H200
	Public Const DM_PRINTQUALITY As Integer = &H400
	Public Const DM_COLOR As Integer = &H800
	Public Const DM_DUPLEX As Integer = &H1000
	Public Const DM_YRESOLUTION As Integer = &H2000
	Public Const DM_TTOPTION As Integer = &H4000

	' orientation selections
	Public Const DMORIENT_PORTRAIT As Integer = 1
	Public Const DMORIENT_LANDSCAPE As Integer = 2

	'load library and free library declarations
	Public Declare Function LoadLibrary Lib "kernel32"  Alias "LoadLibraryA"(ByVal lpLibFileName As String) As Integer
	Public Declare Function FreeLibrary Lib "kernel32" (ByVal hLibModule As Integer) As Integer

	'flag and module handles for the loaded crystal libraries
	Public gb_IsCrystalLibraryLoaded As Boolean
	Public hCRPEMod As Long
	Public hCRWRAPMod As Long
	''' <summary>
	''' When gb_UserPrinter is True, gp_PrintReport sends the job to the printer chosen in
	''' VelroVioPrinter rather than the one stored in the report.
	''' </summary>
	Public gb_UserPrinter As Boolean = False
	''' <summary>
	''' This shared PrintDocument is read for the printer name and copy count in every print run,
	''' whether or not the user printer is selected.
	''' </summary>
	Public VelroVioPrinter As New System.Drawing.Printing.PrintDocument


	''' <summary>
	''' Returns the first path under RootDir's immediate subdirectories where the file exists, or
	''' String.Empty when none matches. Nested subdirectories and RootDir itself are not searched.
	''' </summary>
	Public Function gf_GetCorrectPath(ByVal RootDir As String, ByVal FileName As String) As String
		Dim ls_FoundFileName As String = ""
		Dim lb_FileFound As Boolean = False


		For Each dirs As String In System.IO.Directory.GetDirectories(RootDir)
			' FileName is appended directly to the subdirectory path with no separator added, so a
			' match only occurs when FileName carries its own leading backslash.
			ls_FoundFileName = dirs & FileName
			lb_FileFound = System.IO.File.Exists(ls_FoundFileName)


			If lb_FileFound Then
				Exit For
			End If
		Next

		If lb_FileFound Then
			Return ls_FoundFileName
		Else
			Return String.Empty
		End If
	End Function
	''' <summary>
	''' PRorPV chooses the output: "PR" prints and "PV" previews, matched case-insensitively after
	''' trimming. Formula names and values are paired by index up to li_FormulaCount.
	''' ls_SelectionFormula may be replaced, because it is passed ByRef. A non-empty
	''' fs_ArchiveConnectString sends every table to that connection instead of the application's.
	''' </summary>
	Public Sub gp_PrintReport(ByRef PRorPV As String, ByRef ls_ReportFile As String, ByRef ls_SelectionFormula As String, ByRef li_FormulaCount As Short, ByRef ls_formulaName() As String, ByRef ls_formulaValue() As String, ByRef emailString As String, ByRef lb_AppendFormula As Boolean, Optional ByVal fs_ArchiveConnectString As String = "")
		Dim li_CRPEiJobNumber As Short
		Dim li_SubRptJobNumber As Short
		Dim lsubiJobNumber As Short
		Dim li_result As Short
		Dim li_FileNameLen As Short
		Dim li_SelectionFormula As Integer
		Dim li_TabLoc As Short
		Dim li_SectionCount As Short
		Dim li_SectionNumber As Short
		Dim li_AreaCode As Short
		Dim li_SubreportCount As Short
		Dim li_SubreportLoop As Short
		Dim ll_SubIndex As Integer
		Dim ls_ErrorMessage As String = ""
		Dim lstruc_SubreportInfo As PESubreportInfo
		Dim gstruc_Options As PEWindowOptions
		Dim gstruc_DevMode As crDEVMODE
		Dim ls_driverName As String
		Dim li_FormulaNameHandle As Integer
		Dim ls_CurFormulaName As String
		Dim li_FormulaNameLength As Short
		Dim li_FormulaTextHandle As Integer
		Dim ls_FormulaText As String
		Dim li_FormulaTextLength As Short
		Dim ls_PrinterName As String
		Dim ls_PortName As String
		Dim ls_NewSelectionFormula As String
		Dim li_EndTabLoc As Short
		Dim li_FileTabLoc As Short
		Dim ls_FileName As String
		Dim ls_FileExt As String
		Dim li_PrintCounter As Short
		Dim lstruc_PrintOptions As PEPrintOptions
		Dim li_TableIndex As Short
		Dim lstruc_TableLoc As PETableLocation
		Dim ll_CRPEiSubJobNumber As Short
		' Every failure, whether an engine result or a .NET exception, goes to the one trap below,
		' which reports the engine's last error for the job and closes it.
		On Error GoTo ErrorTrap_gp_PrintReport


		' Check for the BQHRReportSourceFile existing
		If Not System.IO.File.Exists(ls_ReportFile) Then
			System.Windows.Forms.MessageBox.Show("VelroVio HR Cannot Locate The Selected Report File." & vbCrLf & "Make Sure that the Reports Folder Path in the Settings Form is Corrrect." & vbCrLf & "Thank You..", "Warning!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
			Exit Sub
		End If

        ' The engine library must be loaded and opened before PEOpenPrintJob, which otherwise
        ' cannot find its entry point.
        gf_LoadCrystalLibrary(True)


        ' Open Print Job
		li_CRPEiJobNumber = PEOpenPrintJob(ls_ReportFile)
		If li_CRPEiJobNumber < 1 Then GoTo ErrorTrap_gp_PrintReport


		'When output is to the user's printer, read the selected printer settings,
		'set the orientation in the DEVMODE structure and call
		'crPESelectPrinter to set the printer.
		gstruc_DevMode = New crDEVMODE
		ls_driverName = ""
		ls_PrinterName = ""
		ls_PortName = ""
		' The printer settings are applied only when the user printer is enabled and the
		' PrintDocument names an installed printer. Otherwise the printer saved in the report is
		' used.
		If gb_UserPrinter = True Then
			If VelroVioPrinter.PrinterSettings.IsValid = True Then
				li_result = crPEGetSelectedPrinter(li_CRPEiJobNumber, ls_driverName, ls_PrinterName, ls_PortName, gstruc_DevMode)
				' Setting dmFields to DM_ORIENTATION alone tells the engine to take only the
				' orientation from this structure and keep the printer's other settings.
				gstruc_DevMode.dmFields = DM_ORIENTATION
				' Any orientation value other than 2 is treated as portrait. For example, a value
				' of 0 becomes DMORIENT_PORTRAIT (1).
				If gstruc_DevMode.dmOrientation = 2 Then
					gstruc_DevMode.dmOrientation = DMORIENT_LANDSCAPE
				Else
					gstruc_DevMode.dmOrientation = DMORIENT_PORTRAIT
				End If
				' The printer name is null-terminated. Driver and port are passed as a single null
				' each, so only the printer name is supplied.
				ls_PrinterName = VelroVioPrinter.PrinterSettings.PrinterName & Chr(0)
				li_result = crPESelectPrinter(li_CRPEiJobNumber, Chr(0), ls_PrinterName, Chr(0), gstruc_DevMode)
			End If
		End If

		'Set Print Options: the number of copies comes from the printer settings
		gstruc_Options = New PEWindowOptions
		lstruc_PrintOptions = New PEPrintOptions
		With lstruc_PrintOptions
			' StructSize must match the engine's expected 522 bytes, or the options are rejected.
			.StructSize = PE_SIZEOF_PRINT_OPTIONS
			' The copy count comes from the shared PrintDocument even when gb_UserPrinter is
			' False.
			.nReportCopies = VelroVioPrinter.PrinterSettings.Copies
			.StartPageN = 1
			.stopPageN = -1 ' PE_MAXPAGEN
			.collation = 1
		End With

		li_result = PESetPrintOptions(li_CRPEiJobNumber, lstruc_PrintOptions)

		lstruc_TableLoc = New PETableLocation ' initializes the structure

		' Len() of the fresh structure gives its marshalled size. This value stays in place while
		' the same structure is reused for the main report's tables and for every subreport's
		' tables.
		lstruc_TableLoc.StructSize = Len(lstruc_TableLoc)
		' Table indexes are zero-based, so a report with 3 tables is visited as 0, 1 and 2. With
		' no tables, the loop body never runs.
		For li_TableIndex = 0 To PEGetNTables(li_CRPEiJobNumber) - 1
			li_result = PEGetNthTableLocation(li_CRPEiJobNumber, li_TableIndex, lstruc_TableLoc)
			If li_result = 0 Then
				GoTo ErrorTrap_gp_PrintReport
			End If
			' Only the connection buffer changes, so every table, in the main report and in the
			' subreports, reads from one and the same connection.
			If fs_ArchiveConnectString <> "" Then
				lstruc_TableLoc.ConnectBuffer = fs_ArchiveConnectString
			Else
				lstruc_TableLoc.ConnectBuffer = mdlBQHRConstants.BQHRConnectionObject.BQHRConnection.ConnectionString
			End If

			li_result = PESetNthTableLocation(li_CRPEiJobNumber, li_TableIndex, lstruc_TableLoc)
			If li_result <> 1 Then
				GoTo ErrorTrap_gp_PrintReport
			End If

		Next

		' A count of -1 skips both setting the formulas and reading them back.
		If li_FormulaCount = -1 Then

		Else
			If li_FormulaCount > 0 Then
				'Loop through the declared formulas and assign values to them.
				For li_PrintCounter = 0 To li_FormulaCount - 1
					' Formula names are null-terminated before the call. Values go in as given, so
					' a string value must already carry its own quotes to reach the report as
					' text.
					li_result = PESetFormula(li_CRPEiJobNumber, ls_formulaName(li_PrintCounter) & Chr(0), ls_formulaValue(li_PrintCounter))
					If li_result <> 1 Then
					End If
				Next li_PrintCounter
			End If

			'Get number of formulas and the formula info.
			li_FormulaCount = PEGetNFormulas(li_CRPEiJobNumber)
			If li_FormulaCount = -1 Then

			Else
				If li_FormulaCount > 0 Then
					For li_TabLoc = 0 To li_FormulaCount - 1
						'Get length of formula name.
						li_result = PEGetNthFormula(li_CRPEiJobNumber, li_TabLoc, li_FormulaNameHandle, li_FormulaNameLength, li_FormulaTextHandle, li_FormulaTextLength)
						If li_result <> 1 Then

						End If
						' The name buffer is pre-filled with li_FormulaNameLength nulls so
						' crvbHandleToBStr has room for the whole name.
						ls_CurFormulaName = New String(Chr(0), li_FormulaNameLength)
						'Convert handle to actual name string.
						li_result = crvbHandleToBStr(ls_CurFormulaName, li_FormulaNameHandle, li_FormulaNameLength)
						If li_result <> 1 Then

						End If

						'Check for particular formulas that need to be set
						Select Case UCase(ls_CurFormulaName)
							Case "HR_BENEFITUSAGESTRING"

								Dim CalcDate As Date
								' Date.MinValue in gd_DateAsOFF means no as-of date was chosen, so
								' the benefits are computed for today.
								If gd_DateAsOFF = Date.MinValue Then
									CalcDate = Today
								Else
									CalcDate = gd_DateAsOFF
								End If
								' The computed list is wrapped in double quotes so the engine
								' receives it as a string literal. For example, Vacation;12=40$$
								' arrives as "Vacation;12=40$$".
								li_result = PESetFormula(li_CRPEiJobNumber, "HR_BENEFITUSAGESTRING" & Chr(0), """" & gf_GetEmpBenefitsUsed(CalcDate) & """")

							Case "HR_BENEFITACCUREDSTRING"

								Dim CalcDate As Date
								If gd_DateAsOFF = Date.MinValue Then
									CalcDate = Today
								Else
									CalcDate = gd_DateAsOFF
								End If
								li_result = PESetFormula(li_CRPEiJobNumber, "HR_BENEFITACCUREDSTRING" & Chr(0), """" & gf_GetEmpBenefitsAccrued(CalcDate) & """")

						End Select
					Next
				End If
			End If
		End If
		'Set the record selection for the report.
		If ls_SelectionFormula <> "" Then

			' When appending, the report's stored selection is read back and combined with the
			' caller's formula rather than replaced by it.
			If lb_AppendFormula = True Then
				ls_NewSelectionFormula = ""
                ' li_SelectionFormula receives the text handle and li_TabLoc receives the text
                ' length. Both are reused here as scratch variables.
                li_result = PEGetSelectionFormula(li_CRPEiJobNumber, li_SelectionFormula, li_TabLoc)
				If li_result <> 1 Then
					GoTo ErrorTrap_gp_PrintReport
				End If
				' The buffer is one character longer than the text, and the padding spaces are
				' trimmed away just below.
				ls_FileName = New String(" ", li_TabLoc + 1)
				li_result = PEGetHandleString(li_SelectionFormula, ls_FileName, li_TabLoc)
				If li_result <> 1 Then
					GoTo ErrorTrap_gp_PrintReport
				End If

				ls_FileName = Trim(ls_FileName) & Chr(0)
				If ls_FileName <> " " Then
					ls_NewSelectionFormula = ls_FileName & Chr(0)
					' Line feeds, then carriage returns, then nulls are each replaced by a space,
					' one at a time until none is left. For example, {a} = 1 followed by CR LF and
					' AND {b} becomes {a} = 1, two spaces, AND {b}, so the whole formula fits on
					' one line inside the parentheses below.
					Do
						li_FileTabLoc = InStr(ls_NewSelectionFormula, Chr(10))
						If li_FileTabLoc <> 0 Then
							ls_NewSelectionFormula = Left(ls_NewSelectionFormula, li_FileTabLoc - 1) & " " & Right(ls_NewSelectionFormula, Len(ls_NewSelectionFormula) - li_FileTabLoc)
						End If
					Loop Until li_FileTabLoc = 0
					Do
						li_FileTabLoc = InStr(ls_NewSelectionFormula, Chr(13))
						If li_FileTabLoc <> 0 Then
							ls_NewSelectionFormula = Left(ls_NewSelectionFormula, li_FileTabLoc - 1) & " " & Right(ls_NewSelectionFormula, Len(ls_NewSelectionFormula) - li_FileTabLoc)
						End If
					Loop Until li_FileTabLoc = 0
					Do
						li_FileTabLoc = InStr(ls_NewSelectionFormula, Chr(0))
						If li_FileTabLoc <> 0 Then
							ls_NewSelectionFormula = Left(ls_NewSelectionFormula, li_FileTabLoc - 1) & " " & Right(ls_NewSelectionFormula, Len(ls_NewSelectionFormula) - li_FileTabLoc)
						End If
					Loop Until li_FileTabLoc = 0
				End If
				If (Trim(ls_NewSelectionFormula) <> "" And Trim(ls_NewSelectionFormula) <> Chr(0)) Then
					If Len(ls_SelectionFormula) > 0 Then
						' For example, a caller formula {E.ID} = 5 and a stored formula {E.Active}
						' combine into {E.ID} = 5 AND ({E.Active}  ). The trailing spaces come
						' from the replaced nulls.
						ls_SelectionFormula = ls_SelectionFormula & " AND (" & ls_NewSelectionFormula & ")"
					Else
						ls_SelectionFormula = ls_NewSelectionFormula
					End If
				End If
			End If

			' The final formula replaces the report's record selection. If the engine rejects it,
			' the trap shows the engine's error text.
			li_result = PESetSelectionFormula(li_CRPEiJobNumber, ls_SelectionFormula)
			If li_result <> 1 Then
				GoTo ErrorTrap_gp_PrintReport
			End If

		End If

		'Get number of sections from the report.
		li_SectionCount = PEGetNSections(li_CRPEiJobNumber)

		'Loop to get section info. and the number of subreports
		'from each section.
		For li_SectionNumber = 1 To li_SectionCount
			li_AreaCode = PEGetSectionCode(li_CRPEiJobNumber, li_SectionNumber)
			li_SubreportCount = PEGetNSubreportsInSection(li_CRPEiJobNumber, li_AreaCode)
			If li_SubreportCount > 0 Then
				' lsubiJobNumber is -1 while subreports are being processed. The error trap checks
				' this to label its message as coming from a subreport.
				lsubiJobNumber = -1
				For li_SubreportLoop = 0 To li_SubreportCount - 1
					lstruc_SubreportInfo = New PESubreportInfo ' initializes the structure
					lstruc_SubreportInfo.StructSize = Len(lstruc_SubreportInfo)
					ll_SubIndex = PEGetNthSubreportInSection(li_CRPEiJobNumber, li_AreaCode, li_SubreportLoop)
					li_result = PEGetSubreportInfo(li_CRPEiJobNumber, ll_SubIndex, lstruc_SubreportInfo)
					If li_result <> 1 Then
                        GoTo ErrorTrap_gp_PrintReport
					Else
						' A subreport opens as its own job by name. Its tables are then pointed at
						' the same connection as the main report, since the engine does not pass
						' that setting down from the parent.
						ll_CRPEiSubJobNumber = PEOpenSubreport(li_CRPEiJobNumber, lstruc_SubreportInfo.name)
						If ll_CRPEiSubJobNumber < 1 Then
                            GoTo ErrorTrap_gp_PrintReport
						End If
						'set the subreport table locations
                        For li_TableIndex = 0 To PEGetNTables(ll_CRPEiSubJobNumber) - 1
							li_result = PEGetNthTableLocation(ll_CRPEiSubJobNumber, li_TableIndex, lstruc_TableLoc)
							If li_result = 0 Then
								GoTo ErrorTrap_gp_PrintReport
							End If
							If fs_ArchiveConnectString <> "" Then
								lstruc_TableLoc.ConnectBuffer = fs_ArchiveConnectString
							Else
								lstruc_TableLoc.ConnectBuffer = mdlBQHRConstants.BQHRConnectionObject.BQHRConnection.ConnectionString
							End If
							li_result = PESetNthTableLocation(ll_CRPEiSubJobNumber, li_TableIndex, lstruc_TableLoc)
							If li_result <> 1 Then
								GoTo ErrorTrap_gp_PrintReport
							End If
						Next
					End If
				Next
				lsubiJobNumber = 0
			End If
		Next

		'Print and present the report.
		'Set the print report option before starting the print job
		Select Case UCase(Trim(PRorPV))
			Case "PR"
				' The copy count passed here is 1. The copies from the printer settings were
				' already given to the engine through PESetPrintOptions.
				If PEOutputToPrinter(li_CRPEiJobNumber, 1) <> 1 Then
					GoTo ErrorTrap_gp_PrintReport
				Else
					GoTo StartThePrintJob
				End If
			Case "PV"
				' The preview is hosted in a new MDI child of the main form. The child is titled
				' with the report path, and its handle becomes the engine window's parent.
				Dim Printing As Child
				Printing = New Child
				Printing.MdiParent = frmMain.DefInstance
				Printing.Show()
				Printing.WindowState = FormWindowState.Normal
				Printing.Text = ls_ReportFile
				gstruc_Options = New PEWindowOptions
				' Unset flags stay 0, so the close button, launch button and document tips are off
				' in the preview.
				gstruc_Options.StructSize = PE_SIZEOF_WINDOW_OPTIONS
				gstruc_Options.hasPrintSetupButton = 1
				gstruc_Options.hasCancelButton = 1
				gstruc_Options.hasCloseButton = 0
				gstruc_Options.hasExportButton = 1
				gstruc_Options.hasNavigationControls = 1
				gstruc_Options.hasPrintButton = 1
				gstruc_Options.hasProgressControls = 1
				gstruc_Options.hasRefreshButton = 1
				gstruc_Options.hasSearchButton = 1
				gstruc_Options.hasZoomControl = 1
				gstruc_Options.showToolbarTips = 1
				gstruc_Options.hasGroupTree = 1
				gstruc_Options.canDrillDown = 1

				li_result = PESetWindowOptions(li_CRPEiJobNumber, gstruc_Options)

				' The engine window is placed at the child's top-left corner and made 5 pixels
				' narrower and 25 pixels shorter than the form.
				li_result = PEOutputToWindow(li_CRPEiJobNumber, ls_ReportFile, 0, 0, Printing.Width - 5, Printing.Height - 25, WS_VISIBLE, Printing.Handle.ToInt32)

				If li_result = 0 Then
					GoTo ErrorTrap_gp_PrintReport
				Else
					GoTo StartThePrintJob
				End If
			Case "EMAIL"

			Case "PDF"

		End Select

' PEStartPrintJob runs only when the preceding output call returned 1. The job is closed straight
' after a successful start.
StartThePrintJob:

		'Start print Job.

		If li_result = 1 Then
			' The -1 argument is VB's True for the WaitOrNot parameter.
			li_result = PEStartPrintJob(li_CRPEiJobNumber, -1)

			If li_result = 1 Then
				'Close the report.
				PEClosePrintJob(li_CRPEiJobNumber)
				' A later report that takes no as-of date is calculated for today.
				gd_DateAsOFF = Date.MinValue
				' From here on, errors are ignored rather than sent to the trap. For example, a
				' file name shorter than four characters makes Substring throw, and that error is
				' skipped.
				On Error Resume Next
				' The name after the last backslash is taken, and its last four characters,
				' lower-cased, are compared with .rpt before the suffixes are removed.
				li_SectionNumber = ls_ReportFile.LastIndexOf("\")
				ls_FileName = ls_ReportFile.Substring(li_SectionNumber + 1)
				ls_FileExt = ls_FileName.Substring(ls_FileName.Length - 4, 4).ToLower
				If ls_FileExt = ".rpt" Then
					ls_FileName = ls_FileName.Replace(".rpt", "")
					ls_FileName = ls_FileName.Replace(".rpc", "")
					ls_FileName = ls_FileName.Replace(".rpl", "")
					ls_FileName = ls_FileName.Replace("(SQL)", "")
				End If

				Exit Sub
			Else
				GoTo ErrorTrap_gp_PrintReport
			End If
		End If

' Reached on any engine failure or exception. The error code and text are read from the subreport
' job or the main job before the job is closed.
ErrorTrap_gp_PrintReport:
		If lsubiJobNumber = -1 Then
			li_FileNameLen = PEGetErrorCode(li_SubRptJobNumber)
			li_result = PEGetErrorText(li_SubRptJobNumber, li_FormulaTextHandle, li_FormulaTextLength)
			ls_ErrorMessage = "Error Message from Sub Report" & vbCrLf
		Else
			li_FileNameLen = PEGetErrorCode(li_CRPEiJobNumber)
			li_result = PEGetErrorText(li_CRPEiJobNumber, li_FormulaTextHandle, li_FormulaTextLength)
		End If
		' 507 File not found
		If li_FileNameLen = 507 Then
			ls_ErrorMessage = " VelroVio HR could  not locate the following file" & vbLf & vbLf
			ls_ErrorMessage = ls_ErrorMessage & ls_ReportFile & vbLf & vbLf
			ls_ErrorMessage = ls_ErrorMessage & " Please make sure the Project or System settings are pointing" & vbLf
			ls_ErrorMessage = ls_ErrorMessage & " to the correct file." & vbLf & vbLf
		Else
			ls_ErrorMessage = ls_ErrorMessage & "Error #:" & li_FileNameLen & " - "
			' The buffer is one character longer than the error text, following the same pattern
			' as the selection-formula read above.
			ls_FileName = New String(" ", li_FormulaTextLength + 1)
			li_result = PEGetHandleString(li_FormulaTextHandle, ls_FileName, li_FormulaTextLength)
			ls_ErrorMessage = ls_ErrorMessage & ls_FileName & ".  Please contact your software vendor." & " Source - gp_PrintReport"
		End If

		MsgBox(ls_ErrorMessage, MsgBoxStyle.Exclamation, "WARNING")
		' The job is closed and the as-of date is cleared on this path too, so a failed run leaves
		' the same shared state as a successful one.
		PEClosePrintJob(li_CRPEiJobNumber)
		Cursor.Current = Cursors.Default
		gd_DateAsOFF = Date.MinValue

	End Sub
	''' <summary>
	''' Builds one entry per row of the MyEmpBenfits table, formatted as
	''' BenefitName;EmployeeID=BenefitHrsAccrued$$. For example, two rows give
	''' Vacation;12=40$$Sick;12=8$$, and an empty table gives an empty string.
	''' </summary>
	Public Function gf_GetEmpBenefitsAccrued(ByVal dDate As Date) As String

		'********************************************************************************
		'* This function populates a string that will be sent to the report that        *
		'* functions as the employee's current year Benefits accrued.                   *
		'********************************************************************************
		Dim lo_CalculateBenefitsAccured As clsCalcBenifitsAccrued
		Dim dt_Employee As DataTable
		Dim ls_AccuredString As String = ""
		Dim li_CountBenefits As Integer


		' The calculation object is built from the shared application connection and the as-of
		' date, and the rows are read from its MyEmpBenfits table.
		lo_CalculateBenefitsAccured = New clsCalcBenifitsAccrued(mdlBQHRConstants.BQHRConnectionObject.BQHRConnection, dDate)

		dt_Employee = lo_CalculateBenefitsAccured.Tables("MyEmpBenfits")

		For li_CountBenefits = 0 To dt_Employee.Rows.Count - 1
			ls_AccuredString = ls_AccuredString & dt_Employee.Rows(li_CountBenefits).Item("BenefitName").ToString & ";"
			ls_AccuredString = ls_AccuredString & dt_Employee.Rows(li_CountBenefits).Item("EmployeeID").ToString & "="
			ls_AccuredString = ls_AccuredString & dt_Employee.Rows(li_CountBenefits).Item("BenefitHrsAccrued").ToString
			ls_AccuredString = ls_AccuredString & "$$"
		Next
		Return ls_AccuredString

	End Function
	''' <summary>
	''' Reads the same calculation as gf_GetEmpBenefitsAccrued but takes BenefitUsedHrs, so the two
	''' strings line up entry by entry with the same names and IDs.
	''' </summary>
	Public Function gf_GetEmpBenefitsUsed(ByVal dDate As Date) As String

		'********************************************************************************
		'* This function populates a string that will be sent to the report that        *
		'* functions as the employee's Benefits used since the start of the year.       *
		'********************************************************************************
		Dim lo_CalculateBenefitsAccured As clsCalcBenifitsAccrued
		Dim dt_Employee As DataTable
		Dim ls_UsedString As String = ""
		Dim li_CountBenefits As Integer

		lo_CalculateBenefitsAccured = New clsCalcBenifitsAccrued(mdlBQHRConstants.BQHRConnectionObject.BQHRConnection, dDate)

		dt_Employee = lo_CalculateBenefitsAccured.Tables("MyEmpBenfits")

		' Each entry ends with $$, so the report can split entries on $$, split name from the rest
		' on ;, and split ID from hours on =.
		For li_CountBenefits = 0 To dt_Employee.Rows.Count - 1
			ls_UsedString = ls_UsedString & dt_Employee.Rows(li_CountBenefits).Item("BenefitName").ToString & ";"
			ls_UsedString = ls_UsedString & dt_Employee.Rows(li_CountBenefits).Item("EmployeeID").ToString & "="
			ls_UsedString = ls_UsedString & dt_Employee.Rows(li_CountBenefits).Item("BenefitUsedHrs").ToString
			ls_UsedString = ls_UsedString & "$$"
		Next
		Return ls_UsedString

	End Function
	''' <summary>
	''' With doLoad True, it loads both engine libraries and opens the engine, then returns True.
	''' With doLoad False, it closes the engine and frees the libraries. It returns False only when
	''' closing fails or when open jobs block a close that is not forced.
	''' </summary>
	Public Function gf_LoadCrystalLibrary(ByVal doLoad As Boolean, Optional ByVal ForceClose As Boolean = False) As Boolean
		Dim engineNumber As Integer
		Dim ApplPath32 As String
		Dim lresult As Boolean
		If doLoad = True Then


			If gb_IsCrystalLibraryLoaded = False Then

				' The libraries are loaded by full path from the common program files folder. The
				' Declare statements name them only by file name and bind on first call, so they
				' use the modules already loaded here.
				ApplPath32 = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)


				'load the crystal libraries
				hCRPEMod = LoadLibrary(ApplPath32 & "\Crystal Decisions\2.0\bin\crpe32.dll")
				hCRWRAPMod = LoadLibrary(ApplPath32 & "\Crystal Decisions\2.0\bin\crwrap32.dll")

				' The engine is opened only on first load. A second load request goes to the Else
				' branch and does not open it again.
				engineNumber = PEOpenEngine()
				gb_IsCrystalLibraryLoaded = True
				lresult = True ' module is loaded
				' Indicate them open
				Return True
			Else
				'Need to see are any jobs open
				Try
					' Calling into crpe32 shows whether the library can still be reached. If the
					' call fails, the libraries are loaded again in the handlers below.
					PECanCloseEngine()
					lresult = True

				Catch ex As System.DllNotFoundException
					' Can not load the crpe32.DLL - not in the path ???
					' just load it again and then open an engine
					ApplPath32 = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
					'load the crystal libraries
					hCRPEMod = LoadLibrary(ApplPath32 & "\Crystal Decisions\2.0\bin\crpe32.dll")
					hCRWRAPMod = LoadLibrary(ApplPath32 & "\Crystal Decisions\2.0\bin\crwrap32.dll")
					' When crpe32 could not be found, it is loaded again and the engine is
					' reopened as well, so that print jobs can be opened afterwards.
					engineNumber = PEOpenEngine()
					lresult = True

				Catch ex As System.Exception
					' May have not loaded the DLL 1st
					' for now just load it again
					ApplPath32 = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
					'load the crystal libraries
					hCRPEMod = LoadLibrary(ApplPath32 & "\Crystal Decisions\2.0\bin\crpe32.dll")
					hCRWRAPMod = LoadLibrary(ApplPath32 & "\Crystal Decisions\2.0\bin\crwrap32.dll")
					' For any other failure, the libraries are loaded again but the engine is not
					' reopened.
					lresult = True

				End Try

			End If
		Else
			Try
				' A forced close skips the open-jobs check. DoEvents then lets pending window
				' messages run before the libraries are freed.
				If ForceClose Then
					PECloseEngine()
                    System.Windows.Forms.Application.DoEvents()
                ElseIf PECanCloseEngine() Then
                    ' Without ForceClose, the engine closes only when PECanCloseEngine returns
                    ' nonzero. Otherwise the function returns False and leaves both libraries
                    ' loaded.
                    PECloseEngine()
                Else
					'can not close engine yet, there must be open jobs
					Return False
				End If
				' A failure while freeing the modules is caught in its own handler and reported as
				' False.
				Try
					FreeLibrary(hCRPEMod)
					FreeLibrary(hCRWRAPMod)
					lresult = True
				Catch ex1 As System.Exception
					lresult = False
				End Try
			Catch ex12 As System.Exception
				'Error attempting to close the Engine
				lresult = False

			End Try


		End If
		' lresult is True on every successful load or unload path and False only when closing or
		' freeing failed.
		Return lresult
	End Function
End Module
