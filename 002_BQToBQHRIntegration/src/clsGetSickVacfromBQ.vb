''' <summary>
''' Copies posted sick and vacation time entries from the BQ database into the BQHR EmpBenefitUsage
''' table, and the whole transfer runs inside the constructor. It attaches commands to the two
''' connections, fills a shared DataSet with employees and existing benefit rows, then shows
''' frmGetFromBQ modally so the user picks employees, a date range and a benefit filter. After a
''' selection, fp_GetTimeEntry loads the matching time entries and fp_GetDetails turns each into a
''' benefit row keyed by its TEID, inserting new rows and updating existing ones before one adapter
''' Update. The three-argument constructor runs the dialog only when the given ID is in the BQ
''' Employee table, and reports the result through DoesEmpExist.
''' </summary>
Public Class clsGetSickVacfromBQ
	Dim _BQHRConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection
	Dim _BQConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection
	''' <summary>
	''' Replaced wholesale by the dialog's EmployeeID array; fp_GetDetails stops at the first empty
	''' or Nothing entry.
	''' </summary>
	Dim sEmployeeID(999) As String
	Dim startDate, endDate As Date
	''' <summary>
	''' Activity ID of sick time, read from BQSTable or defaulted; used both to filter the query and
	''' to classify each row.
	''' </summary>
	Dim sSick As String
	Dim sVac As String
	''' <summary>
	''' Chosen in the dialog; picks which activity IDs fp_GetTimeEntry queries.
	''' </summary>
	Dim GetBenefit As GetBenefitOnly
	''' <summary>
	''' Passed to the dialog as EmployeeIDPassed; it stays empty with the two-argument constructor.
	''' </summary>
	Dim strEmpIDSINGLE As String = ""
	''' <summary>
	''' Stays at its default YES (0) when the two-argument constructor is used, since only
	''' fp_chkIDExists assigns it.
	''' </summary>
	Dim bEmpExits As EmployeeIDExist
	''' <summary>
	''' Built by InitializeComponent and given connections by IniTVar, which is why the constructors
	''' call them in that order.
	''' </summary>
	Friend WithEvents selEmpBenefit As System.Data.OleDb.OleDbCommand
	Friend WithEvents InsEmpBenefit As System.Data.OleDb.OleDbCommand
	Friend WithEvents updEmpBenefit As System.Data.OleDb.OleDbCommand
	Friend WithEvents delEmpBenefit As System.Data.OleDb.OleDbCommand
	Friend WithEvents daBQHREmpBenefit As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents daBQHREmp As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents selBQHREmp As System.Data.OleDb.OleDbCommand
	Friend WithEvents SelBQTimeEntry As System.Data.OleDb.OleDbCommand
	Friend WithEvents daBQTimeEntry As System.Data.OleDb.OleDbDataAdapter
	''' <summary>
	''' fp_GetDetails reads the Shared fields through the type name, so replacing this instance does
	''' not change the divisor it uses.
	''' </summary>
	Dim myBQHRBenefitAccruedConstants As BQHRBenefitAccruedConstants = New BQHRBenefitAccruedConstants
	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	Set the value of BQHRConnection
	'	Inputs:	
	'	outputs:	an object of OleDbConnection
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Public WriteOnly Property BQHRConnection() As OleDb.OleDbConnection
		Set(ByVal Value As OleDb.OleDbConnection)
			' Commands receive their connection in IniTVar during construction, so setting this
			' afterwards changes only the field.
			_BQHRConnection = Value
		End Set
	End Property

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	Set the value of BQConnection
	'	Inputs:	
	'	outputs:	an object of OleDbConnection
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Public WriteOnly Property BQConnection() As OleDb.OleDbConnection
		Set(ByVal Value As OleDb.OleDbConnection)
			' As with BQHRConnection, this does not reach commands that were already wired in the
			' constructor.
			_BQConnection = Value
		End Set
	End Property

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	Set the value of setBQHRBenefitAccruedConstants
	'	Inputs:	
	'	outputs:	an object of BQHRBenefitAccruedConstants
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Public WriteOnly Property setBQHRBenefitAccruedConstants() As BQHRBenefitAccruedConstants
		Set(ByVal Value As BQHRBenefitAccruedConstants)
			myBQHRBenefitAccruedConstants = Value
		End Set
	End Property

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Public Sub New(ByVal myBQHRConnection As OleDb.OleDbConnection, ByVal myBQConnection As OleDb.OleDbConnection)
		' Commands must exist before IniTVar gives them connections, and both must happen before
		' the fills; fp_FillEmpGrid blocks on the dialog, so construction ends only after the
		' transfer.
		MyBase.New()
		_BQHRConnection = myBQHRConnection
		_BQConnection = myBQConnection
		InitializeComponent()
		Call IniTVar()
		Call fp_fillDataset()
		Call fp_FillEmpGrid()
	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Public Sub New(ByVal myBQHRConnection As OleDb.OleDbConnection, ByVal myBQConnection As OleDb.OleDbConnection, ByVal sEmpID As String)
		MyBase.New()
		_BQHRConnection = myBQHRConnection
		_BQConnection = myBQConnection
		InitializeComponent()
		Call IniTVar()
		Call fp_fillDataset()
		' An unknown ID returns here without showing the dialog, leaving DoesEmpExist at NO and
		' nothing transferred.
		If fp_chkIDExists(sEmpID) Then
			Call fp_FillEmpGrid()
		Else
			Exit Sub
		End If

	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.selEmpBenefit = New System.Data.OleDb.OleDbCommand
		Me.InsEmpBenefit = New System.Data.OleDb.OleDbCommand
		Me.updEmpBenefit = New System.Data.OleDb.OleDbCommand
		Me.delEmpBenefit = New System.Data.OleDb.OleDbCommand
		Me.daBQHREmpBenefit = New System.Data.OleDb.OleDbDataAdapter
		Me.selBQHREmp = New System.Data.OleDb.OleDbCommand
		Me.selBQEmp = New System.Data.OleDb.OleDbCommand
		Me.daBQHREmp = New System.Data.OleDb.OleDbDataAdapter
		Me.SelBQTimeEntry = New System.Data.OleDb.OleDbCommand
		Me.daBQTimeEntry = New System.Data.OleDb.OleDbDataAdapter
		'
		'selBQEmp
		'
		Me.selBQEmp.CommandText = "Select EmployeeID from Employee"
		'
		'selBQHREmp
		'
		Me.selBQHREmp.CommandText = "SELECT BQUser, EmpBillRate, EmpBirthDate, EmpCellPhone, EmpCity, EmpCompany, Emp" & _
		"CostRate, EmpCountry, EmpDateHired, EmpDateReleased, EmpDepartment, EmpEmail, Em" & _
		"pFax, EmpFName, EmpHPhone, EmpLName, EmployeeID, EmpManager, EmpMemo, EmpMI, Emp" & _
		"OTBillRate, EmpOTCostRate, EmpPager, EmpPhone, EmpPicture, EmpReview1Freq, EmpRe" & _
		"view2Freq, EmpSalt, EmpSSN, EmpState, EmpStreet, EmpStreet2, EmpTitle, EmpURL," & _
		" EmpZip, LastUpdated, Status FROM Emp"
		'
		'selEmpBenefit
		'
		Me.selEmpBenefit.CommandText = "SELECT ApprovedBy, BenefitTypeID, BenefitUsageID, Description, EmployeeID, EndDa" & _
		"te, LastUpdated, Notes, StartDate, TotalDaysOff FROM EmpBenefitUsage"
		'
		'InsEmpBenefit
		'
		Me.InsEmpBenefit.CommandText = "INSERT INTO EmpBenefitUsage(ApprovedBy, BenefitTypeID, BenefitUsageID, Descriptio" & _
		"n, EmployeeID, EndDate, LastUpdated, Notes, StartDate, TotalDaysOff) VALUES (?, " & _
		"?, ?, ?, ?, ?, ?, ?, ?, ?)"
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("ApprovedBy", System.Data.OleDb.OleDbType.VarWChar, 65, "ApprovedBy"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "BenefitTypeID"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitUsageID", System.Data.OleDb.OleDbType.Guid, 0, "BenefitUsageID"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 250, "Description"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("EndDate", System.Data.OleDb.OleDbType.[DBDate], 0, "EndDate"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.[DBDate], 0, "LastUpdated"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("StartDate", System.Data.OleDb.OleDbType.[DBDate], 0, "StartDate"))
		Me.InsEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalDaysOff", System.Data.OleDb.OleDbType.[Double], 0, "TotalDaysOff"))
		'
		'updEmpBenefit
		'
		Me.updEmpBenefit.CommandText = "UPDATE EmpBenefitUsage SET ApprovedBy = ?, BenefitTypeID = ?, BenefitUsageID = ?," & _
		" Description = ?, EmployeeID = ?, EndDate = ?, LastUpdated = ?, Notes = ?, Start" & _
		"Date = ?, TotalDaysOff = ? WHERE (BenefitUsageID = ?) AND (ApprovedBy = ? OR ? I" & _
		"S NULL AND ApprovedBy IS NULL) AND (BenefitTypeID = ? OR ? IS NULL AND BenefitTy" & _
		"peID IS NULL) AND (Description = ? OR ? IS NULL AND Description IS NULL) AND (Em" & _
		"ployeeID = ?) AND (EndDate = ? OR ? IS NULL AND EndDate IS NULL) AND (LastUpdate" & _
		"d = ? OR ? IS NULL AND LastUpdated IS NULL) AND (StartDate = ? OR ? IS NULL AND " & _
		"StartDate IS NULL) AND (TotalDaysOff = ? OR ? IS NULL AND TotalDaysOff IS NULL)"
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("ApprovedBy", System.Data.OleDb.OleDbType.VarWChar, 65, "ApprovedBy"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "BenefitTypeID"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitUsageID", System.Data.OleDb.OleDbType.Guid, 0, "BenefitUsageID"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 250, "Description"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("EndDate", System.Data.OleDb.OleDbType.[DBDate], 0, "EndDate"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.[DBDate], 0, "LastUpdated"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("StartDate", System.Data.OleDb.OleDbType.[DBDate], 0, "StartDate"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalDaysOff", System.Data.OleDb.OleDbType.[Double], 0, "TotalDaysOff"))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitUsageID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitUsageID", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ApprovedBy", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ApprovedBy", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ApprovedBy1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ApprovedBy", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitTypeID", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitTypeID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitTypeID", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 250, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 250, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EndDate", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EndDate1", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StartDate", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StartDate1", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotaDaysOff", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalDaysOff", System.Data.DataRowVersion.Original, Nothing))
		Me.updEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotaDaysOff1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalDaysOff", System.Data.DataRowVersion.Original, Nothing))
		'
		'delEmpBenefit
		'
		Me.delEmpBenefit.CommandText = "DELETE FROM EmpBenefitUsage WHERE (BenefitUsageID = ?) AND (ApprovedBy = ? OR ? I" & _
		"S NULL AND ApprovedBy IS NULL) AND (BenefitTypeID = ? OR ? IS NULL AND BenefitTy" & _
		"peID IS NULL) AND (Description = ? OR ? IS NULL AND Description IS NULL) AND (Em" & _
		"ployeeID = ?) AND (EndDate = ? OR ? IS NULL AND EndDate IS NULL) AND (LastUpdate" & _
		"d = ? OR ? IS NULL AND LastUpdated IS NULL) AND (StartDate = ? OR ? IS NULL AND " & _
		"StartDate IS NULL) AND (TotalDaysOff = ? OR ? IS NULL AND TotalDaysOff IS NULL)"
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitUsageID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitUsageID", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ApprovedBy", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ApprovedBy", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ApprovedBy1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ApprovedBy", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitTypeID", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitTypeID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitTypeID", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 250, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 250, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EndDate", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EndDate1", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StartDate", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StartDate1", System.Data.OleDb.OleDbType.[DBDate], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotaDaysOff", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalDaysOff", System.Data.DataRowVersion.Original, Nothing))
		Me.delEmpBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotaDaysOff1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalDaysOff", System.Data.DataRowVersion.Original, Nothing))
		'
		'daBQHREmpBenefit
		'
		Me.daBQHREmpBenefit.DeleteCommand = Me.delEmpBenefit
		Me.daBQHREmpBenefit.InsertCommand = Me.InsEmpBenefit
		Me.daBQHREmpBenefit.SelectCommand = Me.selEmpBenefit
		Me.daBQHREmpBenefit.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpBenefitUsage", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ApprovedBy", "ApprovedBy"), New System.Data.Common.DataColumnMapping("BenefitTypeID", "BenefitTypeID"), New System.Data.Common.DataColumnMapping("BenefitUsageID", "BenefitUsageID"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("TotalDaysOff", "TotalDaysOff")})})
		Me.daBQHREmpBenefit.UpdateCommand = Me.updEmpBenefit
		'
		'selBQHREmp
		'
		Me.selBQHREmp.CommandText = "SELECT EmployeeID, LastUpdated, Status FROM Emp"
		'
		'daBQHREmp
		'
		Me.daBQHREmp.SelectCommand = Me.selBQHREmp
		'
		'daBQTimeEntry
		'
		Me.daBQTimeEntry.SelectCommand = Me.SelBQTimeEntry

	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub fp_fillDataset()
		' The three fills run in this order because each table is needed later. A failure is
		' thrown on, so construction stops and the caller shows its message.
		Try
			' daBQEmp is created without a select command, so the connected selBQEmp is attached
			' just before its fill.
			daBQEmp.SelectCommand = selBQEmp
			daBQEmp.Fill(dsBQtoBQHRVacSick, "BQEmployee")
			daBQHREmp.Fill(dsBQtoBQHRVacSick, "BQHREmployee")
			daBQHREmpBenefit.Fill(dsBQtoBQHRVacSick, "BQHREmpBenefit")
		Catch ex As Exception
			Throw
		End Try
	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub fp_FillEmpGrid()

		' The grid lists the BQHR Emp rows loaded by fp_fillDataset.
		frmGetFromBQ.DefInstance.grdEmployee.DataSource = dsBQtoBQHRVacSick.Tables("BQHREmployee")
		frmGetFromBQ.DefInstance.EmployeeIDPassed = strEmpIDSINGLE
		frmGetFromBQ.DefInstance.ShowDialog()
		' Status is only assigned on this path; after a selection it keeps its earlier value.
		If (frmGetFromBQ.DefInstance.Status = frmGetFromBQ.FRMSTATUS.CLOSED_WITHOUTSELCTION) Then
			Status = clsGetSickVacfromBQ.FRMSTATUS.CLOSED_WITHOUTSELCTION
			Exit Sub
		ElseIf (frmGetFromBQ.DefInstance.Status = frmGetFromBQ.FRMSTATUS.VALUE_SELECTED) Then
			sEmployeeID = frmGetFromBQ.DefInstance.EmployeeID
			startDate = frmGetFromBQ.DefInstance.StartDate
			endDate = frmGetFromBQ.DefInstance.EndDate
			GetBenefit = frmGetFromBQ.DefInstance.getOnly
			' fp_GetTimeEntry must run first: it sets sSick and sVac and fills BQTimeEntry, and
			' fp_GetDetails reads all three.
			fp_GetTimeEntry()
			fp_GetDetails()
		End If
	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub IniTVar()
		' BQHR-side commands use _BQHRConnection and BQ-side commands use _BQConnection.
		selBQHREmp.Connection = _BQHRConnection
		selEmpBenefit.Connection = _BQHRConnection
		delEmpBenefit.Connection = _BQHRConnection
		InsEmpBenefit.Connection = _BQHRConnection
		updEmpBenefit.Connection = _BQHRConnection
		selBQEmp.Connection = _BQConnection
		SelBQTimeEntry.Connection = _BQConnection
	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub fp_GetTimeEntry()
		Dim daBQProjectSetup As New OleDb.OleDbDataAdapter
		Dim sSQL As String = "Select * from BQSTable"
		Dim dc As New OleDb.OleDbCommand
		dc.Connection = _BQConnection
		dc.CommandText = sSQL
		daBQProjectSetup.SelectCommand = dc
		daBQProjectSetup.Fill(dsBQtoBQHRVacSick, "BQSTable")

		If dsBQtoBQHRVacSick.Tables("BQSTable").Rows.Count > 0 Then
			Try
				' Select returns an empty array when no row matches, so indexing (0) throws and
				' the catch falls back to the default ID; a null ParamValue also lands in the
				' catch.
				sSick = dsBQtoBQHRVacSick.Tables("BQSTable").Select("ParamName='ACTIVITY_SICK'")(0)("ParamValue")
			Catch ex As Exception
				sSick = "GEN:SICK"
			End Try
			Try
				sVac = dsBQtoBQHRVacSick.Tables("BQSTable").Select("ParamName='ACTIVITY_VAC'")(0)("ParamValue")
			Catch ex As Exception
				sVac = "GEN:VAC"
			End Try
		Else
			sSick = "GEN:SICK"
			sVac = "GEN:VAC"
		End If

		' The command is reused, and OLE DB parameters bind by position, so they are cleared and
		' re-added in the order of the ? markers.
		SelBQTimeEntry.Parameters.Clear()
		Select Case GetBenefit
			' Only entries with TEPosted = -1 are read.
			Case clsGetSickVacfromBQ.GetBenefitOnly.Both
				SelBQTimeEntry.CommandText = "SELECT ActivityID, aHours, ApprovalStatus, ApprovedBy, EmployeeID, isSub, Last" & _
				"Updated, TEDate, TEDescription,TEHours,TEMemo, TEID FROM TimeEntry" & _
				" WHERE (ActivityID=? OR ActivityID=?) AND (TEPosted = -1)"
				SelBQTimeEntry.Parameters.Add("ActivityID", OleDb.OleDbType.VarWChar).Value = sSick
				SelBQTimeEntry.Parameters.Add("ActivityID2", OleDb.OleDbType.VarWChar).Value = sVac
			Case clsGetSickVacfromBQ.GetBenefitOnly.VAC
				SelBQTimeEntry.CommandText = "SELECT ActivityID, aHours, ApprovalStatus, ApprovedBy, EmployeeID, isSub, Last" & _
			   "Updated, TEDate, TEDescription,TEHours,TEMemo, TEID FROM TimeEntry" & _
			   " WHERE (ActivityID=?)  AND (TEPosted = -1)"
				SelBQTimeEntry.Parameters.Add("ActivityID", OleDb.OleDbType.VarWChar).Value = sVac
			Case clsGetSickVacfromBQ.GetBenefitOnly.SICK
				SelBQTimeEntry.CommandText = "SELECT ActivityID, aHours, ApprovalStatus, ApprovedBy, EmployeeID, isSub, Last" & _
			  "Updated, TEDate, TEDescription,TEHours,TEMemo, TEID FROM TimeEntry" & _
			  " WHERE (ActivityID=?) AND (TEPosted = -1)"
				SelBQTimeEntry.Parameters.Add("ActivityID", OleDb.OleDbType.VarWChar).Value = sSick

		End Select
		'Put the BillDate Between part
		If _BQConnection.Provider.IndexOf("Jet") > 0 Then
			' Jet takes date literals between # marks, while other providers get quoted strings;
			' both use the month/day/year text from MakeUSDATE.
			SelBQTimeEntry.CommandText += " AND TEDate BETWEEN #" & MakeUSDATE(startDate) & "# AND #" & MakeUSDATE(endDate) & "#;"
		Else
			SelBQTimeEntry.CommandText += " AND TEDate BETWEEN '" & MakeUSDATE(startDate) & "' AND '" & MakeUSDATE(endDate) & "';"
		End If
		' The rows are filled into the BQTimeEntry table, which fp_GetDetails filters per
		' employee.
		daBQTimeEntry.Fill(dsBQtoBQHRVacSick, "BQTimeEntry")

	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Private Sub fp_GetDetails()
		Dim blnConstraintFlag As Boolean = False
		Dim sSQL As String
		Dim dr As DataRow
		Dim drBQTime() As DataRow
		Dim cn As Integer
		Dim cm As Integer
		Dim strErrorMessage As String

		'Set constants for BQHR
		setLocalBenefitsAccruedConstants()
		'Check employees and fill in details
		Dim AllPrimaryKeys(1) As DataColumn
		' Keying on BenefitUsageID makes Rows.Add throw ConstraintException for a TEID already
		' loaded, which routes that entry to the update branch.
		AllPrimaryKeys(0) = dsBQtoBQHRVacSick.Tables("BQHREmpBenefit").Columns("BenefitUsageID")
		dsBQtoBQHRVacSick.Tables("BQHREmpBenefit").PrimaryKey = AllPrimaryKeys

		' Walks the selected IDs until the first empty entry or the array's end.
		For cn = 0 To sEmployeeID.Length - 1
			If sEmployeeID(cn) = "" Then
				Exit For
			End If
			'Get time entries ejust a day before and a day and after just to make sure
			sSQL = ("EmployeeID='" & sEmployeeID(cn).Replace("'", "''") & "'" & " AND TEDate > '" & startDate.AddDays(-1) & "' AND TEDate < '" & endDate.AddDays(1) & "'")

			' The filter's bounds are exclusive, so widening by a day each way keeps both end
			' days; for example, start day 10 and end day 12 accept TEDate greater than day 9 and
			' less than day 13.
			drBQTime = dsBQtoBQHRVacSick.Tables("BQTimeEntry").Select(sSQL)

			'Check insert
			If drBQTime.Length > 0 Then
				For cm = 0 To drBQTime.Length - 1
					'Check to make sure the entry is not there already
					dr = dsBQtoBQHRVacSick.Tables("BQHREmpBenefit").NewRow()
					Try
						' The time entry's TEID becomes the benefit row's key, so the same entry
						' always maps to the same row.
						dr.Item("BenefitUsageID") = drBQTime(cm).Item("TEID")
						dr.Item("EmployeeID") = drBQTime(cm).Item("EmployeeID")
						dr.Item("ApprovedBy") = drBQTime(cm).Item("ApprovedBy")
						' Hours become days by dividing by Day, set to 8 above: 4 hours gives 0.5
						' and 12 hours gives 1.5.
						dr.Item("TotalDaysOff") = drBQTime(cm).Item("aHours") / BQHRBenefitAccruedConstants.Day
						dr.Item("StartDate") = drBQTime(cm).Item("TEDate")
						dr.Item("EndDate") = drBQTime(cm).Item("TEDate")
						dr.Item("Notes") = drBQTime(cm).Item("TEMemo")
						dr.Item("Description") = drBQTime(cm).Item("TEDescription")

						' An ActivityID matching neither sSick nor sVac leaves BenefitTypeID
						' unset.
						If drBQTime(cm).Item("ActivityID") = sSick Then
							dr.Item("BenefitTypeID") = BenefitType.SICK
						ElseIf drBQTime(cm).Item("ActivityID") = sVac Then
							dr.Item("BenefitTypeID") = BenefitType.VAC
						End If
						dr.Item("LastUpdated") = Now
						' An added row is marked Added, so the later Update sends it through
						' InsEmpBenefit.
						dsBQtoBQHRVacSick.Tables("BQHREmpBenefit").Rows.Add(dr)
					Catch ex1 As Exception
						' Only a duplicate key is handled here. Any other exception skips this
						' time entry and shows its message.
						If ex1.GetType.FullName = "System.Data.ConstraintException" Then
							dr = Nothing
							' Finds the row already holding this TEID and overwrites its fields;
							' the edit marks it Modified, so Update sends it through
							' updEmpBenefit.
							dr = dsBQtoBQHRVacSick.Tables("BQHREmpBenefit").Select("BenefitUsageID='" & drBQTime(cm).Item("TEID").ToString & "'")(0)
							dr.Item("EmployeeID") = drBQTime(cm).Item("EmployeeID")
							dr.Item("ApprovedBy") = drBQTime(cm).Item("ApprovedBy")
							dr.Item("TotalDaysOff") = drBQTime(cm).Item("aHours") / BQHRBenefitAccruedConstants.Day
							dr.Item("StartDate") = drBQTime(cm).Item("TEDate")
							dr.Item("EndDate") = drBQTime(cm).Item("TEDate")
							dr.Item("Notes") = drBQTime(cm).Item("TEMemo")
							dr.Item("Description") = drBQTime(cm).Item("TEDescription")

							If drBQTime(cm).Item("ActivityID") = sSick Then
								dr.Item("BenefitTypeID") = BenefitType.SICK
							ElseIf drBQTime(cm).Item("ActivityID") = sVac Then
								dr.Item("BenefitTypeID") = BenefitType.VAC
							End If
							dr.Item("LastUpdated") = Now
							dr.EndEdit()
						Else
							MessageBox.Show(ex1.Message)
						End If
					End Try
				Next
			Else
				blnConstraintFlag = True
				Continue For
			End If

		Next
		' A single call writes every added and changed row; the update and delete WHERE clauses
		' match each row's original values.
		daBQHREmpBenefit.Update(dsBQtoBQHRVacSick, "BQHREmpBenefit")

		' The flag is raised when any selected employee had no entries, and the message is shown
		' once after the write.
		If blnConstraintFlag = False Then
		ElseIf blnConstraintFlag = True Then
			strErrorMessage = "No VAC or SICK hours Transferred for this employee." & ControlChars.CrLf
			strErrorMessage += " Please check whether the Employee(s) exist in VelroVio or any VAC or SICK entry exist  "
			MessageBox.Show(strErrorMessage, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

		End If
	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Private Function fp_chkIDExists(ByVal sEMPID As String) As Boolean
		' Doubling single quotes keeps an ID containing ' from breaking the Select filter.
		If dsBQtoBQHRVacSick.Tables("BQEmployee").Select("EmployeeID='" & sEMPID.Replace("'", "''") & "'").Length > 0 Then
			' The ID is stored whether or not it is found, so the dialog receives it either way.
			Me.strEmpIDSINGLE = sEMPID
			bEmpExits = EmployeeIDExist.YES
			Return True

		Else
			strEmpIDSINGLE = sEMPID
			bEmpExits = EmployeeIDExist.NO
			Return False

		End If
	End Function

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	'
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Public Sub setLocalBenefitsAccruedConstants()
		' These fields are Shared, so the values are seen by every instance; Day = 8 is the
		' hours-per-day divisor used in fp_GetDetails.
		BQHRBenefitAccruedConstants.Hours = 1
		BQHRBenefitAccruedConstants.Day = 8
		BQHRBenefitAccruedConstants.Month = 30
		BQHRBenefitAccruedConstants.Week = 7
		BQHRBenefitAccruedConstants.Year = 365
	End Sub

	'////////////////////////////////////////////////////////////////////////////////////////////////
	' Purpose:	
	'	Inputs:	
	'	outputs:	
	'	
	' Algorithm:	
	' This method accepts a date value and returns a string in US date format. The regions
	' short date format is ignored because this could lead to issues in date comparisons when
	' interfacing with SQL.
	'////////////////////////////////////////////////////////////////////////////////////////////////
	Public Function MakeUSDATE(ByVal inDate As System.DateTime) As String
		On Error Resume Next
		' The month and day are not zero-padded, so single-digit months and days stay one digit;
		' if building the string raises an error, the fixed fallback text is returned.
		Dim ss As String = inDate.Month & "/" & inDate.Day & "/" & inDate.Year
		If Err.Number <> 0 Then
			ss = "01/01/100"
		End If
		Return ss

	End Function

	'--------------------------ENUMERATORS----------------------------------------------------------------
	Public Enum GetBenefitOnly
		''' <summary>
		''' Both is 0, so it is the value of an unset GetBenefitOnly.
		''' </summary>
		Both 'Default
		VAC
		SICK
	End Enum
	''' <summary>
	''' These values are written to BenefitTypeID: VAC is 1 and SICK is 2.
	''' </summary>
	Public Enum BenefitType
		VAC = 1
		SICK
	End Enum
	Public Enum EmployeeIDExist
		YES
		NO
	End Enum

	'--------------------------STRUCTURES-----------------------------------------------------------------
	Public Structure BQHRBenefitAccruedConstants
		Friend member As Double
		Friend Shared Hours As Double
		Friend Shared Day As Double
		Friend Shared Week As Double
		Friend Shared Month As Double  '30 DAYS
		Friend Shared Year As Double  '365 DAYS
	End Structure

	''' <summary>
	''' The names and values 1 and 2 mirror frmGetFromBQ.FRMSTATUS, which fp_FillEmpGrid compares
	''' against.
	''' </summary>
	Public Shadows Enum FRMSTATUS
		CLOSED_WITHOUTSELCTION = 1
		VALUE_SELECTED = 2
	End Enum
	''' <summary>
	''' The setter discards its value, so only fp_chkIDExists changes what this returns.
	''' </summary>
	Public Property DoesEmpExist() As EmployeeIDExist
		Get
			DoesEmpExist = bEmpExits
		End Get
		Set(ByVal Value As EmployeeIDExist)
		End Set
	End Property

	''' <summary>
	''' Holds the BQEmployee, BQHREmployee, BQHREmpBenefit, BQSTable and BQTimeEntry tables that the
	''' methods share.
	''' </summary>
	Private WithEvents dsBQtoBQHRVacSick As DataSet = New DataSet
	Private WithEvents daBQEmp As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
	Private WithEvents selBQEmp As OleDb.OleDbCommand
	Private _Status As FRMSTATUS
	''' <summary>
	''' Set to CLOSED_WITHOUTSELCTION when the dialog closes without a selection.
	''' </summary>
	Public Property Status() As FRMSTATUS
		Get
			Return _Status
		End Get
		Set(ByVal Value As FRMSTATUS)
			_Status = Value
		End Set
	End Property
End Class
