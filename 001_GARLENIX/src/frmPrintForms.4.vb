' Lists printable HR form documents by category on a tabbed form and lets the user open a form's
' file or change its stored path. On load the tab labels are filled from the forms table: each
' label's Text gets FormName and its Tag gets FilePath, so a link click opens the file named in
' the Tag. A category list box drives which tab is shown, and the shared tbIndex picks the
' starting category, both for a new instance and when the existing one is brought forward. Window
' and toolbar settings are read from the registry on load and saved on close. A path-change button
' opens frmNewPath modally and then reloads the current tab's labels.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class frmPrintForms
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	''' <summary>
	''' Stores the category index in shared state that DefInstance and the Load handler read, so it
	''' must be set before DefInstance is read for the new category to take effect.
	''' </summary>
	Public Shared WriteOnly Property setIndex() As Integer
		Set(ByVal Value As Integer)
			tbIndex = Value
		End Set
	End Property
	Public Shared Property DefInstance() As frmPrintForms
		Get
			' A closed form is disposed, so the instance is rebuilt both when none exists and when
			' the old one is disposed. The m_InitializingDefInstance flag is raised only around
			' the constructor call.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPrintForms()
				m_InitializingDefInstance = False
			Else
				' An existing instance is only re-pointed to tbIndex, which raises
				' SelectedIndexChanged and switches the tab. A new instance applies tbIndex in its
				' Load handler instead. A value outside the list's range (other than -1) throws
				' from SelectedIndex.
				m_vb6FormDefInstance.LstBoxFrmCategories.SelectedIndex = tbIndex
				m_vb6FormDefInstance.BringToFront()
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPrintForms)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region


	Public WriteOnly Property setConnection() As System.Data.OleDb.OleDbConnection
		Set(ByVal Value As System.Data.OleDb.OleDbConnection)
			' Only a Closed connection is opened; a connection in any other state is stored as it
			' is. A Nothing value throws on the State check.
			If Value.State = ConnectionState.Closed Then
				Value.Open()
			End If
			myConn = Value
		End Set
	End Property


	Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBoxFrmCategories.SelectedIndexChanged
		' Both sides are upper-cased, so the match ignores case but otherwise needs the item text
		' to be exact. With no selection, CStr(Nothing) gives an empty string, no case matches and
		' the tab stays where it is.
		Select Case CStr(LstBoxFrmCategories.SelectedItem).ToUpper
			Case "Recruiting Forms".ToUpper
				' Tab order is fixed by these cases: Recruiting 0, Hiring 1, Payroll 2, Employee
				' Relation 3, Termination 4, Compensation 5, Employee Benefit 6.
				UltraTabControl1.Tabs(0).Selected = True
			Case "Hiring Forms".ToUpper
				UltraTabControl1.Tabs(1).Selected = True
			Case "Payroll Withholding Forms".ToUpper
				UltraTabControl1.Tabs(2).Selected = True
			Case "Employee Relation Forms".ToUpper
				UltraTabControl1.Tabs(3).Selected = True
			Case "Termination Forms".ToUpper
				UltraTabControl1.Tabs(4).Selected = True
            Case "Compensation Forms".ToUpper
                UltraTabControl1.Tabs(5).Selected = True
                'the following line add issue number : 3608
            Case "Employee Benefit Forms".ToUpper
                UltraTabControl1.Tabs(6).Selected = True

		End Select
	End Sub

	Private Sub frmPrintForms_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' The Catch below reuses this local instead of declaring its own.
		Dim ex As Exception

		' One Try covers every step, so an exception in any step skips every step after it, and
		' its message is shown.
		Try

			' Replaces any connection given through setConnection with the shared one.
			myConn = BQHRConnectionObject.BQHRConnection
			Call gp_SetTabs(Me.UltraTabControl1, True)
			Call fp_GetReg()
			UltraTabControl1.Style = CType(8, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
			' Opened before the category queries below, which need an open connection.
			If myConn.State = ConnectionState.Closed Then myConn.Open()
			' Setting this raises SelectedIndexChanged, which selects the matching tab.
			LstBoxFrmCategories.SelectedIndex = tbIndex
			' Only categories 1 to 5 (tabs 0 to 4) are filled here; tabs 5 and 6 get no labels
			' from this code.
			fp_assignValuesRec()
			fp_AssignValuesHiring()
			fp_AssignValuesPay()
			fp_AssignValuesEmpRel()
			fp_AssignValuesTermination()

		Catch ex
			MessageBox.Show(ex.Message)

		End Try

	End Sub

	Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
		Dim TempText As String

		' Every toolbar click, whichever tool it is, first removes each "%" from the search box
		' text and writes the result back.
		TempText = CType(TB.Tools("kSearch"), TextBoxTool).Text

		TempText = Replace(TempText, "%", "")

		CType(Me.TB.Tools("kSearch"), TextBoxTool).Text = TempText

		' Keys are compared case-sensitively. "kPrint" matches but does nothing.
		Select Case e.Tool.Key
			Case "kHelp"
				Call BQHRHelp(Me)
			Case "kPrint"
			Case "kClose"
				Me.Close()
		End Select
	End Sub

	Private Sub callForms(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRecFrms0.LinkClicked, lblRecFrms1.LinkClicked, lblRecFrms10.LinkClicked, lblRecFrms11.LinkClicked, lblRecFrms12.LinkClicked, lblRecFrms13.LinkClicked, lblRecFrms14.LinkClicked, lblRecFrms15.LinkClicked, lblRecFrms2.LinkClicked, lblRecFrms3.LinkClicked, lblRecFrms4.LinkClicked, lblRecFrms5.LinkClicked, lblRecFrms6.LinkClicked, lblRecFrms7.LinkClicked, lblRecFrms8.LinkClicked, lblRecFrms9.LinkClicked, lblHireFrms0.LinkClicked, lblHireFrms1.LinkClicked, lblHireFrms2.LinkClicked, lblHireFrms3.LinkClicked, lblPayFrms0.LinkClicked, lblPayFrms1.LinkClicked, lblPayFrms10.LinkClicked, lblPayFrms11.LinkClicked, lblPayFrms12.LinkClicked, lblPayFrms13.LinkClicked, lblPayFrms14.LinkClicked, lblPayFrms15.LinkClicked, lblPayFrms16.LinkClicked, lblPayFrms17.LinkClicked, lblPayFrms18.LinkClicked, lblPayFrms19.LinkClicked, lblPayFrms2.LinkClicked, lblPayFrms20.LinkClicked, lblPayFrms21.LinkClicked, lblPayFrms22.LinkClicked, lblPayFrms23.LinkClicked, lblPayFrms24.LinkClicked, lblPayFrms25.LinkClicked, lblPayFrms26.LinkClicked, lblPayFrms27.LinkClicked, lblPayFrms3.LinkClicked, lblPayFrms4.LinkClicked, lblPayFrms5.LinkClicked, lblPayFrms6.LinkClicked, lblPayFrms7.LinkClicked, lblPayFrms8.LinkClicked, lblPayFrms9.LinkClicked, lblEmpRelFrms0.LinkClicked, lblEmpRelFrms1.LinkClicked, lblEmpRelFrms10.LinkClicked, lblEmpRelFrms11.LinkClicked, lblEmpRelFrms12.LinkClicked, lblEmpRelFrms13.LinkClicked, lblEmpRelFrms14.LinkClicked, lblEmpRelFrms15.LinkClicked, lblEmpRelFrms16.LinkClicked, lblEmpRelFrms2.LinkClicked, lblEmpRelFrms3.LinkClicked, lblEmpRelFrms4.LinkClicked, lblEmpRelFrms5.LinkClicked, lblEmpRelFrms6.LinkClicked, lblEmpRelFrms7.LinkClicked, lblEmpRelFrms8.LinkClicked, lblEmpRelFrms9.LinkClicked, lblTerFrms0.LinkClicked, lblTerFrms1.LinkClicked, lblTerFrms2.LinkClicked, LinkLabel69.LinkClicked, LinkLabel75.LinkClicked, LinkLabel76.LinkClicked, LinkLabel71.LinkClicked, LinkLabel72.LinkClicked, LinkLabel73.LinkClicked, LinkLabel74.LinkClicked, LinkLabel77.LinkClicked, LinkLabel78.LinkClicked, LinkLabel79.LinkClicked, LinkLabel80.LinkClicked, LinkLabel81.LinkClicked, LinkLabel82.LinkClicked, LinkLabel83.LinkClicked, LinkLabel84.LinkClicked, LinkLabel70.LinkClicked
		' The Tag holds the FilePath stored by the fill methods. The sender is late-bound, so Tag
		' is resolved at run time. A DBNull or missing tag makes CStr throw an
		' InvalidCastException.
		Call fp_openFile(CStr(sender.tag))
	End Sub

	Private Sub fp_GetReg()
		' The close handler saves through myReg only when this has created it.
		myReg = New clsBQHRRegistry(Me)
		' Settings are read before the toolbar position is restored from them.
		Call myReg.GetReg()
		Call myReg.GetTBPosition(TB)
	End Sub

	Private Sub frmPrintForms_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		' Saves the settings and toolbar position, then clears the field so a later close does not
		' save again.
		If myReg IsNot Nothing Then
			Call myReg.SetReg()
			Call myReg.SaveTBPosition(TB)
			myReg = Nothing
		End If
	End Sub

	''' <summary>
	''' Fills the 16 recruiting labels in FormID order, one row per label. The result of Read is
	''' ignored. With fewer than 16 rows, the first Item access after a failed Read throws. The
	''' message is shown, earlier labels keep their new values and later ones keep their old ones.
	''' Rows past the sixteenth are never read.
	''' </summary>
	Private Sub fp_assignValuesRec()
		Dim dr As OleDbDataReader = Nothing

		Try
			' sSQl and cmd are form-level fields that every fill method overwrites.
			sSQl = "SELECT FormName,FilePath FROM forms WHERE CategoryID=1 ORDER BY FormID"
			cmd = New OleDbCommand(sSQl, myConn)
			dr = cmd.ExecuteReader

			dr.Read()
			' CStr throws on a DBNull FormName. The Tag takes the raw value, which may be DBNull.
			lblRecFrms0.Text = CStr(dr.Item("FormName"))
			lblRecFrms0.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms1.Text = CStr(dr.Item("FormName"))
			lblRecFrms1.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms2.Text = CStr(dr.Item("FormName"))
			lblRecFrms2.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms3.Text = CStr(dr.Item("FormName"))
			lblRecFrms3.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms4.Text = CStr(dr.Item("FormName"))
			lblRecFrms4.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms5.Text = CStr(dr.Item("FormName"))
			lblRecFrms5.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms6.Text = CStr(dr.Item("FormName"))
			lblRecFrms6.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms7.Text = CStr(dr.Item("FormName"))
			lblRecFrms7.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms8.Text = CStr(dr.Item("FormName"))
			lblRecFrms8.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms9.Text = CStr(dr.Item("FormName"))
			lblRecFrms9.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms10.Text = CStr(dr.Item("FormName"))
			lblRecFrms10.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms11.Text = CStr(dr.Item("FormName"))
			lblRecFrms11.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms12.Text = CStr(dr.Item("FormName"))
			lblRecFrms12.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms13.Text = CStr(dr.Item("FormName"))
			lblRecFrms13.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms14.Text = CStr(dr.Item("FormName"))
			lblRecFrms14.Tag = dr.Item("FilePath")
			dr.Read()
			lblRecFrms15.Text = CStr(dr.Item("FormName"))
			lblRecFrms15.Tag = dr.Item("FilePath")
			dr.Close()

		Catch ex As Exception
			MessageBox.Show(ex.Message)
		Finally
			' Also closes the reader when an exception skipped the Close above. Closing a reader
			' that is already closed is allowed.
			If dr IsNot Nothing Then dr.Close()
		End Try

	End Sub

	''' <summary>
	''' Fills the four hiring labels (category 2) in FormID order. Unlike the recruiting fill, any
	''' exception here is swallowed silently, so missing rows just leave the remaining labels
	''' unchanged.
	''' </summary>
	Private Sub fp_AssignValuesHiring()
		Dim dr As OleDbDataReader = Nothing
		Try
			sSQl = "SELECT FormName,FilePath FROM forms WHERE CategoryID=2 ORDER BY FormID"
			cmd = New OleDbCommand(sSQl, myConn)
			dr = cmd.ExecuteReader
			dr.Read()
			' With Option Strict Off, the object is converted to String implicitly, and a DBNull
			' value still throws, which the empty Catch absorbs.
			lblHireFrms0.Text = dr.Item("FormName")
			lblHireFrms0.Tag = dr.Item("FilePath")
			dr.Read()
			lblHireFrms1.Text = dr.Item("FormName")
			lblHireFrms1.Tag = dr.Item("FilePath")
			dr.Read()
			lblHireFrms2.Text = dr.Item("FormName")
			lblHireFrms2.Tag = dr.Item("FilePath")
			dr.Read()
			lblHireFrms3.Text = dr.Item("FormName")
			lblHireFrms3.Tag = dr.Item("FilePath")
			dr.Close()
		Catch ex As Exception

		Finally
			If dr IsNot Nothing Then dr.Close()
		End Try
	End Sub
	''' <summary>
	''' Fills the 28 payroll labels (0 to 27, category 3) row by row in FormID order. A shortage of
	''' rows stops the fill silently at the first label without a row.
	''' </summary>
	Private Sub fp_AssignValuesPay()
		Dim dr As OleDbDataReader = Nothing
		Try
			sSQl = "SELECT FormName,FilePath FROM forms WHERE CategoryID=3 ORDER BY FormID"
			cmd = New OleDbCommand(sSQl, myConn)
			dr = cmd.ExecuteReader
			dr.Read()
			lblPayFrms0.Text = dr.Item("FormName")
			lblPayFrms0.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms1.Text = dr.Item("FormName")
			lblPayFrms1.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms2.Text = dr.Item("FormName")
			lblPayFrms2.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms3.Text = dr.Item("FormName")
			lblPayFrms3.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms4.Text = dr.Item("FormName")
			lblPayFrms4.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms5.Text = dr.Item("FormName")
			lblPayFrms5.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms6.Text = dr.Item("FormName")
			lblPayFrms6.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms7.Text = dr.Item("FormName")
			lblPayFrms7.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms8.Text = dr.Item("FormName")
			lblPayFrms8.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms9.Text = dr.Item("FormName")
			lblPayFrms9.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms10.Text = dr.Item("FormName")
			lblPayFrms10.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms11.Text = dr.Item("FormName")
			lblPayFrms11.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms12.Text = dr.Item("FormName")
			lblPayFrms12.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms13.Text = dr.Item("FormName")
			lblPayFrms13.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms14.Text = dr.Item("FormName")
			lblPayFrms14.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms15.Text = dr.Item("FormName")
			lblPayFrms15.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms16.Text = dr.Item("FormName")
			lblPayFrms16.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms17.Text = dr.Item("FormName")
			lblPayFrms17.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms18.Text = dr.Item("FormName")
			lblPayFrms18.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms19.Text = dr.Item("FormName")
			lblPayFrms19.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms20.Text = dr.Item("FormName")
			lblPayFrms20.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms21.Text = dr.Item("FormName")
			lblPayFrms21.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms22.Text = dr.Item("FormName")
			lblPayFrms22.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms23.Text = dr.Item("FormName")
			lblPayFrms23.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms24.Text = dr.Item("FormName")
			lblPayFrms24.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms25.Text = dr.Item("FormName")
			lblPayFrms25.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms26.Text = dr.Item("FormName")
			lblPayFrms26.Tag = dr.Item("FilePath")
			dr.Read()
			lblPayFrms27.Text = dr.Item("FormName")
			lblPayFrms27.Tag = dr.Item("FilePath")
			dr.Close()
		Catch ex As Exception

		Finally
			If dr IsNot Nothing Then dr.Close()
		End Try
	End Sub
	''' <summary>
	''' Fills the 17 employee-relation labels (0 to 16, category 4) in FormID order, stopping
	''' silently at the first failure.
	''' </summary>
	Private Sub fp_AssignValuesEmpRel()
		Dim dr As OleDbDataReader = Nothing
		Try
			sSQl = "SELECT FormName,FilePath FROM forms WHERE CategoryID=4 ORDER BY FormID"
			cmd = New OleDbCommand(sSQl, myConn)
			dr = cmd.ExecuteReader
			dr.Read()
			lblEmpRelFrms0.Text = dr.Item("FormName")
			lblEmpRelFrms0.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms1.Text = dr.Item("FormName")
			lblEmpRelFrms1.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms2.Text = dr.Item("FormName")
			lblEmpRelFrms2.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms3.Text = dr.Item("FormName")
			lblEmpRelFrms3.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms4.Text = dr.Item("FormName")
			lblEmpRelFrms4.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms5.Text = dr.Item("FormName")
			lblEmpRelFrms5.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms6.Text = dr.Item("FormName")
			lblEmpRelFrms6.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms7.Text = dr.Item("FormName")
			lblEmpRelFrms7.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms8.Text = dr.Item("FormName")
			lblEmpRelFrms8.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms9.Text = dr.Item("FormName")
			lblEmpRelFrms9.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms10.Text = dr.Item("FormName")
			lblEmpRelFrms10.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms11.Text = dr.Item("FormName")
			lblEmpRelFrms11.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms12.Text = dr.Item("FormName")
			lblEmpRelFrms12.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms13.Text = dr.Item("FormName")
			lblEmpRelFrms13.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms14.Text = dr.Item("FormName")
			lblEmpRelFrms14.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms15.Text = dr.Item("FormName")
			lblEmpRelFrms15.Tag = dr.Item("FilePath")
			dr.Read()
			lblEmpRelFrms16.Text = dr.Item("FormName")
			lblEmpRelFrms16.Tag = dr.Item("FilePath")
			dr.Close()
		Catch ex As Exception

		Finally
			If dr IsNot Nothing Then dr.Close()
		End Try
	End Sub

	''' <summary>
	''' Fills the three termination labels from category 5, stopping silently at the first failure.
	''' </summary>
	Private Sub fp_AssignValuesTermination()
		Dim dr As OleDbDataReader = Nothing
		Try
			' There is no ORDER BY, so which row lands on which label depends on the order the
			' provider returns.
			sSQl = "SELECT FormName,FilePath FROM forms WHERE CategoryID=5"
			cmd = New OleDbCommand(sSQl, myConn)
			dr = cmd.ExecuteReader
			dr.Read()
			lblTerFrms0.Text = dr.Item("FormName")
			lblTerFrms0.Tag = dr.Item("FilePath")
			dr.Read()
			lblTerFrms1.Text = dr.Item("FormName")
			lblTerFrms1.Tag = dr.Item("FilePath")
			dr.Read()
			lblTerFrms2.Text = dr.Item("FormName")
			lblTerFrms2.Tag = dr.Item("FilePath")
			dr.Close()
		Catch ex As Exception

		Finally
			If dr IsNot Nothing Then dr.Close()
		End Try
	End Sub

	Private Sub BtnRec0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRec0.Click, _
	  BtnRec1.Click, _
	  BtnRec10.Click, _
	  BtnRec11.Click, _
	  BtnRec12.Click, _
	  BtnRec13.Click, _
	  BtnRec14.Click, _
	  BtnRec15.Click, _
	  BtnRec2.Click, _
	  BtnRec3.Click, _
	  BtnRec4.Click, _
	  BtnRec5.Click, _
	  BtnRec6.Click, _
	  BtnRec7.Click, _
	  BtnRec8.Click, _
	  BtnRec9.Click, _
	  BtnHiring0.Click, _
	  BtnHiring1.Click, _
	  BtnHiring2.Click, _
	  BtnHiring3.Click, _
	  BtnPay0.Click, _
	  BtnPay1.Click, _
	  BtnPay10.Click, _
	  BtnPay11.Click, _
	  BtnPay12.Click, _
	  BtnPay13.Click, _
	  BtnPay14.Click, _
	  BtnPay15.Click, _
	  BtnPay16.Click, _
	  BtnPay17.Click, _
	  BtnPay18.Click, _
	  BtnPay19.Click, _
	  BtnPay2.Click, _
	  BtnPay20.Click, _
	  BtnPay21.Click, _
	  BtnPay22.Click, _
	  BtnPay23.Click, _
	  BtnPay24.Click, _
	  BtnPay25.Click, _
	  BtnPay26.Click, _
	  BtnPay27.Click, _
	  BtnPay3.Click, _
	  BtnPay4.Click, _
	  BtnPay5.Click, _
	  BtnPay6.Click, _
	  BtnPay7.Click, _
	  BtnPay8.Click, _
	  BtnPay9.Click, _
	  BtnEmpRel0.Click, _
	  BtnEmpRel1.Click, _
	  BtnEmpRel10.Click, _
	  BtnEmpRel11.Click, _
	  BtnEmpRel12.Click, _
	  BtnEmpRel13.Click, _
	  BtnEmpRel14.Click, _
	  BtnEmpRel15.Click, _
	  BtnEmpRel16.Click, _
	  BtnEmpRel2.Click, _
	  BtnEmpRel3.Click, _
	  BtnEmpRel4.Click, _
	  BtnEmpRel5.Click, _
	  BtnEmpRel6.Click, _
	  BtnEmpRel7.Click, _
	  BtnEmpRel8.Click, _
	  BtnEmpRel9.Click, _
	  BtnTer0.Click, _
	  BtnTer1.Click, _
	  BtnTer2.Click
		' The button's Tag is passed as an Integer, and CInt throws if the tag is not numeric.
		' ShowDialog blocks until the path dialog closes, so the reload below sees its changes.
		frmNewPath.setConnection = myConn
		frmNewPath.LabelTag = CInt(sender.Tag)
		frmNewPath.ShowDialog()
		' Takes the shared connection again. It is not opened here, and the fill methods need it
		' open.
		myConn = BQHRConnectionObject.BQHRConnection
		' Reloads only the category of the tab now selected, so that tab's labels show the updated
		' names and paths. Tabs 5 and 6 have no case and are not reloaded.
		Select Case UltraTabControl1.SelectedTab.Index
			Case 0
				fp_assignValuesRec()
			Case 1
				fp_AssignValuesHiring()
			Case 2
				fp_AssignValuesPay()
			Case 3
				fp_AssignValuesEmpRel()
			Case 4
				fp_AssignValuesTermination()
		End Select
	End Sub

End Class
