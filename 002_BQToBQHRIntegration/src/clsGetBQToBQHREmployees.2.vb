Partial Public Class clsGetBQToBQHREmployees
    Inherits System.ComponentModel.Component

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.selBQEmp = New System.Data.OleDb.OleDbCommand()
        Me.SelBQHREmp = New System.Data.OleDb.OleDbCommand()
        Me.InsBQHREmp = New System.Data.OleDb.OleDbCommand()
        Me.UpdBQHREmp = New System.Data.OleDb.OleDbCommand()
        Me.delBQHREmp = New System.Data.OleDb.OleDbCommand()
        Me.daBQHREmp = New System.Data.OleDb.OleDbDataAdapter()
        Me.selBQHREmpPayroll = New System.Data.OleDb.OleDbCommand()
        Me.InsBQHREmpPayroll = New System.Data.OleDb.OleDbCommand()
        Me.updBQHREmpPayroll = New System.Data.OleDb.OleDbCommand()
        Me.delBQHREmpPayroll = New System.Data.OleDb.OleDbCommand()
        Me.daBQHREmpPayroll = New System.Data.OleDb.OleDbDataAdapter()
        Me.selBQHREmpContact = New System.Data.OleDb.OleDbCommand()
        Me.InsBQHREmpContact = New System.Data.OleDb.OleDbCommand()
        Me.updBQHREmpContact = New System.Data.OleDb.OleDbCommand()
        Me.delBQHREmpContact = New System.Data.OleDb.OleDbCommand()
        Me.daBQHREmpContact = New System.Data.OleDb.OleDbDataAdapter()
        '
        'selBQEmp
        '
        Me.selBQEmp.CommandText = "Select * from Employee WHERE IsSub <> -1"
        '
        'SelBQHREmp
        '
        Me.SelBQHREmp.CommandText = "SELECT BQUser, EmpBillRate, EmpBirthDate, EmpCellPhone, EmpCity, EmpCompany, Emp" & _
        "CostRate, EmpCountry, EmpDateHired, EmpDateReleased, EmpDepartment, EmpEmail, Em" & _
        "pFax, EmpFName, EmpHPhone, EmpLName, EmployeeID, EmpManager, EmpMemo, EmpMI, Emp" & _
        "OTBillRate, EmpOTCostRate, EmpPager, EmpPhone, EmpPicture, EmpReview1Freq, EmpRe" & _
        "view2Freq, EmpSalt, EmpSSN, EmpState, EmpStreet, EmpStreet2, EmpTitle, EmpURL, E" & _
        "mpZip, LastUpdated, Status FROM Emp"
        '
        'InsBQHREmp
        '
        Me.InsBQHREmp.CommandText = "INSERT INTO Emp(BQUser, EmpBillRate, EmpBirthDate, EmpCellPhone, EmpCity, EmpCompa" & _
        "ny, EmpCostRate, EmpCountry, EmpDateHired, EmpDateReleased, EmpDepartment, EmpEm" & _
        "ail, EmpFax, EmpFName, EmpHPhone, EmpLName, EmployeeID, EmpManager, EmpMemo, Emp" & _
        "MI, EmpOTBillRate, EmpOTCostRate, EmpPager, EmpPhone, EmpPicture, EmpReview1Freq" & _
        ", EmpReview2Freq, EmpSalt, EmpSSN, EmpState, EmpStreet, EmpStreet2, EmpTitle, Em" & _
        "pURL, EmpZip, LastUpdated, Status) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?" & _
        ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("BQUser", System.Data.OleDb.OleDbType.SmallInt, 0, "BQUser"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpBillRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpBillRate"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpBirthDate", System.Data.OleDb.OleDbType.DBDate, 0, "EmpBirthDate"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpCellPhone"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCity", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpCity"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCompany", System.Data.OleDb.OleDbType.VarWChar, 95, "EmpCompany"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCostRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpCostRate"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "EmpCountry"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDateHired", System.Data.OleDb.OleDbType.DBDate, 0, "EmpDateHired"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDateReleased", System.Data.OleDb.OleDbType.DBDate, 0, "EmpDateReleased"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDepartment", System.Data.OleDb.OleDbType.VarWChar, 50, "EmpDepartment"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpEmail", System.Data.OleDb.OleDbType.VarWChar, 75, "EmpEmail"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpFax", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpFax"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpFName", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpFName"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpHPhone"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpLName", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpLName"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpManager", System.Data.OleDb.OleDbType.VarWChar, 65, "EmpManager"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpMemo", System.Data.OleDb.OleDbType.VarWChar, 0, "EmpMemo"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpMI", System.Data.OleDb.OleDbType.VarWChar, 1, "EmpMI"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOTBillRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpOTBillRate"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOTCostRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpOTCostRate"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPager", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpPager"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpPhone"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPicture", System.Data.OleDb.OleDbType.VarBinary, 0, "EmpPicture"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpReview1Freq", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpReview1Freq"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpReview2Freq", System.Data.OleDb.OleDbType.Integer, 0, "EmpReview2Freq"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpSalt", System.Data.OleDb.OleDbType.VarWChar, 4, "EmpSalt"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpSSN", System.Data.OleDb.OleDbType.VarWChar, 9, "EmpSSN"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpState", System.Data.OleDb.OleDbType.VarWChar, 3, "EmpState"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "EmpStreet"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "EmpStreet2"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpTitle", System.Data.OleDb.OleDbType.VarWChar, 30, "EmpTitle"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpURL", System.Data.OleDb.OleDbType.VarWChar, 75, "EmpURL"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpZip", System.Data.OleDb.OleDbType.VarWChar, 10, "EmpZip"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"))
        Me.InsBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Status", System.Data.OleDb.OleDbType.VarWChar, 15, "Status"))
        '
        'UpdBQHREmp
        '
        Me.UpdBQHREmp.CommandText = "UPDATE Emp SET BQUser = ?, EmpBillRate = ?, EmpBirthDate = ?, EmpCellPhone = ?, E" & _
        "mpCity = ?, EmpCompany = ?, EmpCostRate = ?, EmpCountry = ?, EmpDateHired = ?, E" & _
        "mpDateReleased = ?, EmpDepartment = ?, EmpEmail = ?, EmpFax = ?, EmpFName = ?, E" & _
        "mpHPhone = ?, EmpLName = ?, EmployeeID = ?, EmpManager = ?, EmpMemo = ?, EmpMI =" & _
        " ?, EmpOTBillRate = ?, EmpOTCostRate = ?, EmpPager = ?, EmpPhone = ?, EmpPicture" & _
        " = ?, EmpReview1Freq = ?, EmpReview2Freq = ?, EmpSalt = ?, EmpSSN = ?, EmpState =" & _
        " ?, EmpStreet = ?, EmpStreet2 = ?, EmpTitle = ?, EmpURL = ?, EmpZip = ?, LastUpd" & _
        "ated = ?, Status = ? WHERE (EmployeeID = ?) AND (BQUser = ? OR ? IS NULL AND BQU" & _
        "ser IS NULL) AND (EmpBillRate = ? OR ? IS NULL AND EmpBillRate IS NULL) AND (Emp" & _
        "BirthDate = ? OR ? IS NULL AND EmpBirthDate IS NULL) AND (EmpCellPhone = ? OR ? " & _
        "IS NULL AND EmpCellPhone IS NULL) AND (EmpCity = ? OR ? IS NULL AND EmpCity IS N" & _
        "ULL) AND (EmpCompany = ? OR ? IS NULL AND EmpCompany IS NULL) AND (EmpCostRate =" & _
        " ? OR ? IS NULL AND EmpCostRate IS NULL) AND (EmpCountry = ? OR ? IS NULL AND Em" & _
        "pCountry IS NULL) AND (EmpDateHired = ? OR ? IS NULL AND EmpDateHired IS NULL) A" & _
        "ND (EmpDateReleased = ? OR ? IS NULL AND EmpDateReleased IS NULL) AND (EmpDepart" & _
        "ment = ? OR ? IS NULL AND EmpDepartment IS NULL) AND (EmpEmail = ? OR ? IS NULL " & _
        "AND EmpEmail IS NULL) AND (EmpFName = ? OR ? IS NULL AND EmpFName IS NULL) AND (" & _
        "EmpFax = ? OR ? IS NULL AND EmpFax IS NULL) AND (EmpHPhone = ? OR ? IS NULL AND " & _
        "EmpHPhone IS NULL) AND (EmpLName = ? OR ? IS NULL AND EmpLName IS NULL) AND (Emp" & _
        "MI = ? OR ? IS NULL AND EmpMI IS NULL) AND (EmpManager = ? OR ? IS NULL AND EmpM" & _
        "anager IS NULL) AND (EmpOTBillRate = ? OR ? IS NULL AND EmpOTBillRate IS NULL) A" & _
        "ND (EmpOTCostRate = ? OR ? IS NULL AND EmpOTCostRate IS NULL) AND (EmpPager = ? " & _
        "OR ? IS NULL AND EmpPager IS NULL) AND (EmpPhone = ? OR ? IS NULL AND EmpPhone I" & _
        "S NULL) AND (EmpReview1Freq = ? OR ? IS NULL AND EmpReview1Freq IS NULL) AND (Em" & _
        "pReview2Freq = ? OR ? IS NULL AND EmpReview2Freq IS NULL) AND (EmpSSN = ? OR ? I" & _
        "S NULL AND EmpSSN IS NULL) AND (EmpSalt = ? OR ? IS NULL AND EmpSalt IS NULL) AN" & _
        "D (EmpState = ? OR ? IS NULL AND EmpState IS NULL) AND (EmpStreet = ? OR ? IS NU" & _
        "LL AND EmpStreet IS NULL) AND (EmpStreet2 = ? OR ? IS NULL AND EmpStreet2 IS NUL" & _
        "L) AND (EmpTitle = ? OR ? IS NULL AND EmpTitle IS NULL) AND (EmpURL = ? OR ? IS " & _
        "NULL AND EmpURL IS NULL) AND (EmpZip = ? OR ? IS NULL AND EmpZip IS NULL) AND (L" & _
        "astUpdated = ? OR ? IS NULL AND LastUpdated IS NULL) AND (Status = ? OR ? IS NUL" & _
        "L AND Status IS NULL)"
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("BQUser", System.Data.OleDb.OleDbType.SmallInt, 0, "BQUser"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpBillRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpBillRate"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpBirthDate", System.Data.OleDb.OleDbType.DBDate, 0, "EmpBirthDate"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpCellPhone"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCity", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpCity"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCompany", System.Data.OleDb.OleDbType.VarWChar, 95, "EmpCompany"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCostRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpCostRate"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "EmpCountry"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDateHired", System.Data.OleDb.OleDbType.DBDate, 0, "EmpDateHired"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDateReleased", System.Data.OleDb.OleDbType.DBDate, 0, "EmpDateReleased"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDepartment", System.Data.OleDb.OleDbType.VarWChar, 50, "EmpDepartment"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpEmail", System.Data.OleDb.OleDbType.VarWChar, 75, "EmpEmail"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpFax", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpFax"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpFName", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpFName"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpHPhone"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpLName", System.Data.OleDb.OleDbType.VarWChar, 45, "EmpLName"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpManager", System.Data.OleDb.OleDbType.VarWChar, 65, "EmpManager"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpMemo", System.Data.OleDb.OleDbType.VarWChar, 0, "EmpMemo"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpMI", System.Data.OleDb.OleDbType.VarWChar, 1, "EmpMI"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOTBillRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpOTBillRate"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOTCostRate", System.Data.OleDb.OleDbType.Currency, 0, "EmpOTCostRate"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPager", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpPager"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "EmpPhone"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPicture", System.Data.OleDb.OleDbType.VarBinary, 0, "EmpPicture"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpReview1Freq", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpReview1Freq"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpReview2Freq", System.Data.OleDb.OleDbType.Integer, 0, "EmpReview2Freq"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpSalt", System.Data.OleDb.OleDbType.VarWChar, 4, "EmpSalt"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpSSN", System.Data.OleDb.OleDbType.VarWChar, 9, "EmpSSN"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpState", System.Data.OleDb.OleDbType.VarWChar, 3, "EmpState"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "EmpStreet"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "EmpStreet2"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpTitle", System.Data.OleDb.OleDbType.VarWChar, 30, "EmpTitle"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpURL", System.Data.OleDb.OleDbType.VarWChar, 75, "EmpURL"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpZip", System.Data.OleDb.OleDbType.VarWChar, 10, "EmpZip"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Status", System.Data.OleDb.OleDbType.VarWChar, 15, "Status"))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BQUser", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BQUser", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BQUser1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BQUser", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBillRate", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBillRate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBillRate1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBillRate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBirthDate", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBirthDate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBirthDate1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBirthDate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCellPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCellPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCellPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCity", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCity", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCity1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCity", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCompany", System.Data.OleDb.OleDbType.VarWChar, 95, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCompany", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCompany1", System.Data.OleDb.OleDbType.VarWChar, 95, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCompany", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCostRate", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCostRate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCostRate1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCostRate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCountry", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCountry", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCountry1", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCountry", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDateHired", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDateHired", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDateHired1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDateHired", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDateReleased", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDateReleased", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDateReleased1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDateReleased", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDepartment", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDepartment", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDepartment1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDepartment", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpEmail", System.Data.OleDb.OleDbType.VarWChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpEmail1", System.Data.OleDb.OleDbType.VarWChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpFName", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpFName", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpFName1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpFName", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpFax", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpFax", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpFax1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpFax", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpHPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpHPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpHPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpLName", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpLName", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpLName1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpLName", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMI", System.Data.OleDb.OleDbType.VarWChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMI", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMI1", System.Data.OleDb.OleDbType.VarWChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMI", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpManager", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpManager", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpManager1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpManager", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOTBillRate", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOTBillRate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOTBillRate1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOTBillRate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOTCostRate", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOTCostRate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOTCostRate1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOTCostRate", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPager", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPager", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPager1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPager", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpReview1Freq", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpReview1Freq", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpReview1Freq1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpReview1Freq", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpReview2Freq", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpReview2Freq", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpReview2Freq1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpReview2Freq", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpSSN", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpSSN", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpSSN1", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpSSN", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpSalt", System.Data.OleDb.OleDbType.VarWChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpSalt", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpSalt1", System.Data.OleDb.OleDbType.VarWChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpSalt", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpState", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpState", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpState1", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpState", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpStreet", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpStreet1", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpStreet2", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpStreet21", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpStreet2", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpTitle", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpTitle", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpTitle1", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpTitle", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpURL", System.Data.OleDb.OleDbType.VarWChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpURL", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpURL1", System.Data.OleDb.OleDbType.VarWChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpURL", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpZip", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpZip", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpZip1", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpZip", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Status", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Status", System.Data.DataRowVersion.Original, Nothing))
        Me.UpdBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Status1", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Status", System.Data.DataRowVersion.Original, Nothing))
        '
        'delBQHREmp
        '
        Me.delBQHREmp.CommandText = "DELETE FROM Emp WHERE (EmployeeID = ?) AND (BQUser = ? OR ? IS NULL AND BQUser IS" & _
        " NULL) AND (EmpBillRate = ? OR ? IS NULL AND EmpBillRate IS NULL) AND (EmpBirthD" & _
        "ate = ? OR ? IS NULL AND EmpBirthDate IS NULL) AND (EmpCellPhone = ? OR ? IS NUL" & _
        "L AND EmpCellPhone IS NULL) AND (EmpCity = ? OR ? IS NULL AND EmpCity IS NULL) A" & _
        "ND (EmpCompany = ? OR ? IS NULL AND EmpCompany IS NULL) AND (EmpCostRate = ? OR " & _
        "? IS NULL AND EmpCostRate IS NULL) AND (EmpCountry = ? OR ? IS NULL AND EmpCount" & _
        "ry IS NULL) AND (EmpDateHired = ? OR ? IS NULL AND EmpDateHired IS NULL) AND (Em" & _
        "pDateReleased = ? OR ? IS NULL AND EmpDateReleased IS NULL) AND (EmpDepartment =" & _
        " ? OR ? IS NULL AND EmpDepartment IS NULL) AND (EmpEmail = ? OR ? IS NULL AND Em" & _
        "pEmail IS NULL) AND (EmpFName = ? OR ? IS NULL AND EmpFName IS NULL) AND (EmpFax" & _
        " = ? OR ? IS NULL AND EmpFax IS NULL) AND (EmpHPhone = ? OR ? IS NULL AND EmpHPh" & _
        "one IS NULL) AND (EmpLName = ? OR ? IS NULL AND EmpLName IS NULL) AND (EmpMI = ?" & _
        " OR ? IS NULL AND EmpMI IS NULL) AND (EmpManager = ? OR ? IS NULL AND EmpManager" & _
        " IS NULL) AND (EmpOTBillRate = ? OR ? IS NULL AND EmpOTBillRate IS NULL) AND (Emp" & _
        "OTCostRate = ? OR ? IS NULL AND EmpOTCostRate IS NULL) AND (EmpPager = ? OR ? IS" & _
        " NULL AND EmpPager IS NULL) AND (EmpPhone = ? OR ? IS NULL AND EmpPhone IS NULL)" & _
        " AND (EmpReview1Freq = ? OR ? IS NULL AND EmpReview1Freq IS NULL) AND (EmpReview" & _
        "2Freq = ? OR ? IS NULL AND EmpReview2Freq IS NULL) AND (EmpSSN = ? OR ? IS NULL " & _
        "AND EmpSSN IS NULL) AND (EmpSalt = ? OR ? IS NULL AND EmpSalt IS NULL) AND (EmpS" & _
        "tate = ? OR ? IS NULL AND EmpState IS NULL) AND (EmpStreet = ? OR ? IS NULL AND " & _
        "EmpStreet IS NULL) AND (EmpStreet2 = ? OR ? IS NULL AND EmpStreet2 IS NULL) AND " & _
        "(EmpTitle = ? OR ? IS NULL AND EmpTitle IS NULL) AND (EmpURL = ? OR ? IS NULL AN" & _
        "D EmpURL IS NULL) AND (EmpZip = ? OR ? IS NULL AND EmpZip IS NULL) AND (LastUpda" & _
        "ted = ? OR ? IS NULL AND LastUpdated IS NULL) AND (Status = ? OR ? IS NULL AND S" & _
        "tatus IS NULL)"
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BQUser", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BQUser", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BQUser1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BQUser", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBillRate", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBillRate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBillRate1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBillRate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBirthDate", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBirthDate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBirthDate1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBirthDate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCellPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCellPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCellPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCity", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCity", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCity1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCity", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCompany", System.Data.OleDb.OleDbType.VarWChar, 95, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCompany", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCompany1", System.Data.OleDb.OleDbType.VarWChar, 95, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCompany", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCostRate", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCostRate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCostRate1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCostRate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCountry", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCountry", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCountry1", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCountry", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDateHired", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDateHired", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDateHired1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDateHired", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDateReleased", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDateReleased", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDateReleased1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDateReleased", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDepartment", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDepartment", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDepartment1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDepartment", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpEmail", System.Data.OleDb.OleDbType.VarWChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpEmail1", System.Data.OleDb.OleDbType.VarWChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpFName", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpFName", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpFName1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpFName", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpFax", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpFax", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpFax1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpFax", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpHPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpHPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpHPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpLName", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpLName", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpLName1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpLName", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMI", System.Data.OleDb.OleDbType.VarWChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMI1", System.Data.OleDb.OleDbType.VarWChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpManager", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpManager", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpManager1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpManager", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOTBillRate", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOTBillRate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOTBillRate1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOTBillRate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOTCostRate", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOTCostRate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOTCostRate1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOTCostRate", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPager", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPager", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPager1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPager", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpReview1Freq", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpReview1Freq", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpReview1Freq1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpReview1Freq", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpReview2Freq", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpReview2Freq", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpReview2Freq1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpReview2Freq", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpSSN", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpSSN", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpSSN1", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpSSN", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpSalt", System.Data.OleDb.OleDbType.VarWChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpSalt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpSalt1", System.Data.OleDb.OleDbType.VarWChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpSalt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpState", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpState", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpState1", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpState", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpStreet", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpStreet1", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpStreet2", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpStreet21", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpStreet2", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpTitle", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpTitle", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpTitle1", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpTitle", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpURL", System.Data.OleDb.OleDbType.VarWChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpURL", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpURL1", System.Data.OleDb.OleDbType.VarWChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpURL", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpZip", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpZip", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpZip1", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpZip", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Status", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Status", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Status1", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Status", System.Data.DataRowVersion.Original, Nothing))
        '
        'daBQHREmp
        '
        Me.daBQHREmp.DeleteCommand = Me.delBQHREmp
        Me.daBQHREmp.InsertCommand = Me.InsBQHREmp
        Me.daBQHREmp.SelectCommand = Me.SelBQHREmp
        Me.daBQHREmp.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Emp", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BQUser", "BQUser"), New System.Data.Common.DataColumnMapping("EmpBillRate", "EmpBillRate"), New System.Data.Common.DataColumnMapping("EmpBirthDate", "EmpBirthDate"), New System.Data.Common.DataColumnMapping("EmpCellPhone", "EmpCellPhone"), New System.Data.Common.DataColumnMapping("EmpCity", "EmpCity"), New System.Data.Common.DataColumnMapping("EmpCompany", "EmpCompany"), New System.Data.Common.DataColumnMapping("EmpCostRate", "EmpCostRate"), New System.Data.Common.DataColumnMapping("EmpCountry", "EmpCountry"), New System.Data.Common.DataColumnMapping("EmpDateHired", "EmpDateHired"), New System.Data.Common.DataColumnMapping("EmpDateReleased", "EmpDateReleased"), New System.Data.Common.DataColumnMapping("EmpDepartment", "EmpDepartment"), New System.Data.Common.DataColumnMapping("EmpEmail", "EmpEmail"), New System.Data.Common.DataColumnMapping("EmpFax", "EmpFax"), New System.Data.Common.DataColumnMapping("EmpFName", "EmpFName"), New System.Data.Common.DataColumnMapping("EmpHPhone", "EmpHPhone"), New System.Data.Common.DataColumnMapping("EmpLName", "EmpLName"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("EmpManager", "EmpManager"), New System.Data.Common.DataColumnMapping("EmpMemo", "EmpMemo"), New System.Data.Common.DataColumnMapping("EmpMI", "EmpMI"), New System.Data.Common.DataColumnMapping("EmpOTBillRate", "EmpOTBillRate"), New System.Data.Common.DataColumnMapping("EmpOTCostRate", "EmpOTCostRate"), New System.Data.Common.DataColumnMapping("EmpPager", "EmpPager"), New System.Data.Common.DataColumnMapping("EmpPhone", "EmpPhone"), New System.Data.Common.DataColumnMapping("EmpPicture", "EmpPicture"), New System.Data.Common.DataColumnMapping("EmpReview1Freq", "EmpReview1Freq"), New System.Data.Common.DataColumnMapping("EmpReview2Freq", "EmpReview2Freq"), New System.Data.Common.DataColumnMapping("EmpSalt", "EmpSalt"), New System.Data.Common.DataColumnMapping("EmpSSN", "EmpSSN"), New System.Data.Common.DataColumnMapping("EmpState", "EmpState"), New System.Data.Common.DataColumnMapping("EmpStreet", "EmpStreet"), New System.Data.Common.DataColumnMapping("EmpStreet2", "EmpStreet2"), New System.Data.Common.DataColumnMapping("EmpTitle", "EmpTitle"), New System.Data.Common.DataColumnMapping("EmpURL", "EmpURL"), New System.Data.Common.DataColumnMapping("EmpZip", "EmpZip"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("Status", "Status")})})
        Me.daBQHREmp.UpdateCommand = Me.UpdBQHREmp
        '
        'selBQHREmpPayroll
        '
        Me.selBQHREmpPayroll.CommandText = "SELECT AutoOTCheck, EmpAutoDeposit, EmpBankAcct, EmpBankRtng, EmpCafeteriaAmt, Em" & _
        "pCafeteriaPerc, EmpDefPymt, EmpDefPymtPerc, EmpDentAmt, EmpDentPerc, EmployeeID," & _
        " EmpMedAmt, EmpMedPerc, EmpOtherDeduct1Amt, EmpOtherDeduct1Perc, EmpOtherDeduct2" & _
        "Amt, EmpOtherDeduct2Perc, EmpPensionAmt, EmpPensionPerc, EmpVisAmt, EmpVisPerc, " & _
        "EPDateLastRaise, EPDeferred, EPFedAllow, EPFedExtra, EPFedStatus, EPFedTax, EPFu" & _
        "ta, EPLocalAllow, EPLocalStatus, EPLocalW2ID, EPMCare, EPPayItemsStateDI, EPPayI" & _
        "temsSUI, EPPayItemsWH, EPPayPeriod, EPPension, EPSalary, EPSSec, EPStateAllow, E" & _
        "PStateDI, EPStateExtra, EPStateMisc, EPStateStatus, EPStatesUI, EPStatesWH, EPSt" & _
        "ateW2ID, LastUpdated, StandardDayHours, StandardWeekHours FROM EmpPayroll"
        '
        'InsBQHREmpPayroll
        '
        Me.InsBQHREmpPayroll.CommandText = "INSERT INTO EmpPayroll(AutoOTCheck, EmpAutoDeposit, EmpBankAcct, EmpBankRtng, Emp" & _
        "CafeteriaAmt, EmpCafeteriaPerc, EmpDefPymt, EmpDefPymtPerc, EmpDentAmt, EmpDentP" & _
        "erc, EmployeeID, EmpMedAmt, EmpMedPerc, EmpOtherDeduct1Amt, EmpOtherDeduct1Perc," & _
        " EmpOtherDeduct2Amt, EmpOtherDeduct2Perc, EmpPensionAmt, EmpPensionPerc, EmpVisAm" & _
        "t, EmpVisPerc, EPDateLastRaise, EPDeferred, EPFedAllow, EPFedExtra, EPFedStatus, " & _
        "EPFedTax, EPFuta, EPLocalAllow, EPLocalStatus, EPLocalW2ID, EPMCare, EPPayItemsS" & _
        "tateDI, EPPayItemsSUI, EPPayItemsWH, EPPayPeriod, EPPension, EPSalary, EPSSec, E" & _
        "PStateAllow, EPStateDI, EPStateExtra, EPStateMisc, EPStateStatus, EPStatesUI, EP" & _
        "StatesWH, EPStateW2ID, LastUpdated, StandardDayHours, StandardWeekHours) VALUES " & _
        "(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
        "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoOTCheck", System.Data.OleDb.OleDbType.SmallInt, 0, "AutoOTCheck"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpAutoDeposit", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpAutoDeposit"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpBankAcct", System.Data.OleDb.OleDbType.VarWChar, 15, "EmpBankAcct"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpBankRtng", System.Data.OleDb.OleDbType.VarWChar, 15, "EmpBankRtng"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCafeteriaAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpCafeteriaAmt"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCafeteriaPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpCafeteriaPerc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDefPymt", System.Data.OleDb.OleDbType.Currency, 0, "EmpDefPymt"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDefPymtPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpDefPymtPerc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDentAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpDentAmt"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDentPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpDentPerc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpMedAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpMedAmt"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpMedPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpMedPerc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOtherDeduct1Amt", System.Data.OleDb.OleDbType.Currency, 0, "EmpOtherDeduct1Amt"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOtherDeduct1Perc", System.Data.OleDb.OleDbType.Double, 0, "EmpOtherDeduct1Perc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOtherDeduct2Amt", System.Data.OleDb.OleDbType.Currency, 0, "EmpOtherDeduct2Amt"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOtherDeduct2Perc", System.Data.OleDb.OleDbType.Double, 0, "EmpOtherDeduct2Perc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPensionAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpPensionAmt"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPensionPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpPensionPerc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpVisAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpVisAmt"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpVisPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpVisPerc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPDateLastRaise", System.Data.OleDb.OleDbType.DBDate, 0, "EPDateLastRaise"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPDeferred", System.Data.OleDb.OleDbType.SmallInt, 0, "EPDeferred"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFedAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFedAllow"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFedExtra", System.Data.OleDb.OleDbType.Currency, 0, "EPFedExtra"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFedStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPFedStatus"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFedTax", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFedTax"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFuta", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFuta"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPLocalAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPLocalAllow"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPLocalStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPLocalStatus"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPLocalW2ID", System.Data.OleDb.OleDbType.VarWChar, 8, "EPLocalW2ID"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPMCare", System.Data.OleDb.OleDbType.SmallInt, 0, "EPMCare"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPayItemsStateDI", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsStateDI"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPayItemsSUI", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsSUI"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPayItemsWH", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsWH"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPayPeriod", System.Data.OleDb.OleDbType.VarWChar, 11, "EPPayPeriod"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPension", System.Data.OleDb.OleDbType.SmallInt, 0, "EPPension"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPSalary", System.Data.OleDb.OleDbType.Currency, 0, "EPSalary"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPSSec", System.Data.OleDb.OleDbType.SmallInt, 0, "EPSSec"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPStateAllow"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateDI", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStateDI"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateExtra", System.Data.OleDb.OleDbType.Currency, 0, "EPStateExtra"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateMisc", System.Data.OleDb.OleDbType.VarWChar, 50, "EPStateMisc"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPStateStatus"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStatesUI", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStatesUI"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStatesWH", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStatesWH"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateW2ID", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStateW2ID"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("StandardDayHours", System.Data.OleDb.OleDbType.Double, 0, "StandardDayHours"))
        Me.InsBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("StandardWeekHours", System.Data.OleDb.OleDbType.SmallInt, 0, "StandardWeekHours"))
        '
        'updBQHREmpPayroll
        '
        Me.updBQHREmpPayroll.CommandText = "UPDATE EmpPayroll SET AutoOTCheck = ?, EmpAutoDeposit = ?, EmpBankAcct = ?, EmpBa" & _
        "nkRtng = ?, EmpCafeteriaAmt = ?, EmpCafeteriaPerc = ?, EmpDefPymt = ?, EmpDefPym" & _
        "tPerc = ?, EmpDentAmt = ?, EmpDentPerc = ?, EmployeeID = ?, EmpMedAmt = ?, EmpMe" & _
        "dPerc = ?, EmpOtherDeduct1Amt = ?, EmpOtherDeduct1Perc = ?, EmpOtherDeduct2Amt =" & _
        " ?, EmpOtherDeduct2Perc = ?, EmpPensionAmt = ?, EmpPensionPerc = ?, EmpVisAmt = ?" & _
        ", EmpVisPerc = ?, EPDateLastRaise = ?, EPDeferred = ?, EPFedAllow = ?, EPFedExtra" & _
        " = ?, EPFedStatus = ?, EPFedTax = ?, EPFuta = ?, EPLocalAllow = ?, EPLocalStatus " & _
        "= ?, EPLocalW2ID = ?, EPMCare = ?, EPPayItemsStateDI = ?, EPPayItemsSUI = ?, EPPa" & _
        "yItemsWH = ?, EPPayPeriod = ?, EPPension = ?, EPSalary = ?, EPSSec = ?, EPStateA" & _
        "llow = ?, EPStateDI = ?, EPStateExtra = ?, EPStateMisc = ?, EPStateStatus = ?, E" & _
        "PStatesUI = ?, EPStatesWH = ?, EPStateW2ID = ?, LastUpdated = ?, StandardDayHour" & _
        "s = ?, StandardWeekHours = ? WHERE (EmployeeID = ?) AND (AutoOTCheck = ? OR ? IS" & _
        " NULL AND AutoOTCheck IS NULL) AND (EPDateLastRaise = ? OR ? IS NULL AND EPDateL" & _
        "astRaise IS NULL) AND (EPDeferred = ? OR ? IS NULL AND EPDeferred IS NULL) AND (" & _
        "EPFedAllow = ? OR ? IS NULL AND EPFedAllow IS NULL) AND (EPFedExtra = ? OR ? IS " & _
        "NULL AND EPFedExtra IS NULL) AND (EPFedStatus = ? OR ? IS NULL AND EPFedStatus I" & _
        "S NULL) AND (EPFedTax = ? OR ? IS NULL AND EPFedTax IS NULL) AND (EPFuta = ? OR " & _
        "? IS NULL AND EPFuta IS NULL) AND (EPLocalAllow = ? OR ? IS NULL AND EPLocalAllo" & _
        "w IS NULL) AND (EPLocalStatus = ? OR ? IS NULL AND EPLocalStatus IS NULL) AND (E" & _
        "PLocalW2ID = ? OR ? IS NULL AND EPLocalW2ID IS NULL) AND (EPMCare = ? OR ? IS NU" & _
        "LL AND EPMCare IS NULL) AND (EPPayItemsSUI = ? OR ? IS NULL AND EPPayItemsSUI IS" & _
        " NULL) AND (EPPayItemsStateDI = ? OR ? IS NULL AND EPPayItemsStateDI IS NULL) AN" & _
        "D (EPPayItemsWH = ? OR ? IS NULL AND EPPayItemsWH IS NULL) AND (EPPayPeriod = ? " & _
        "OR ? IS NULL AND EPPayPeriod IS NULL) AND (EPPension = ? OR ? IS NULL AND EPPens" & _
        "ion IS NULL) AND (EPSSec = ? OR ? IS NULL AND EPSSec IS NULL) AND (EPSalary = ? " & _
        "OR ? IS NULL AND EPSalary IS NULL) AND (EPStateAllow = ? OR ? IS NULL AND EPStat" & _
        "eAllow IS NULL) AND (EPStateDI = ? OR ? IS NULL AND EPStateDI IS NULL) AND (EPSt" & _
        "ateExtra = ? OR ? IS NULL AND EPStateExtra IS NULL) AND (EPStateMisc = ? OR ? IS" & _
        " NULL AND EPStateMisc IS NULL) AND (EPStateStatus = ? OR ? IS NULL AND EPStateSt" & _
        "atus IS NULL) AND (EPStateW2ID = ? OR ? IS NULL AND EPStateW2ID IS NULL) AND (EP" & _
        "StatesUI = ? OR ? IS NULL AND EPStatesUI IS NULL) AND (EPStatesWH = ? OR ? IS NU" & _
        "LL AND EPStatesWH IS NULL) AND (EmpAutoDeposit = ? OR ? IS NULL AND EmpAutoDepos" & _
        "it IS NULL) AND (EmpBankAcct = ? OR ? IS NULL AND EmpBankAcct IS NULL) AND (EmpB" & _
        "ankRtng = ? OR ? IS NULL AND EmpBankRtng IS NULL) AND (EmpCafeteriaAmt = ? OR ? " & _
        "IS NULL AND EmpCafeteriaAmt IS NULL) AND (EmpCafeteriaPerc = ? OR ? IS NULL AND " & _
        "EmpCafeteriaPerc IS NULL) AND (EmpDefPymt = ? OR ? IS NULL AND EmpDefPymt IS NUL" & _
        "L) AND (EmpDefPymtPerc = ? OR ? IS NULL AND EmpDefPymtPerc IS NULL) AND (EmpDent" & _
        "Amt = ? OR ? IS NULL AND EmpDentAmt IS NULL) AND (EmpDentPerc = ? OR ? IS NULL A" & _
        "ND EmpDentPerc IS NULL) AND (EmpMedAmt = ? OR ? IS NULL AND EmpMedAmt IS NULL) A" & _
        "ND (EmpMedPerc = ? OR ? IS NULL AND EmpMedPerc IS NULL) AND (EmpOtherDeduct1Amt " & _
        "= ? OR ? IS NULL AND EmpOtherDeduct1Amt IS NULL) AND (EmpOtherDeduct1Perc = ? OR" & _
        " ? IS NULL AND EmpOtherDeduct1Perc IS NULL) AND (EmpOtherDeduct2Amt = ? OR ? IS " & _
        "NULL AND EmpOtherDeduct2Amt IS NULL) AND (EmpOtherDeduct2Perc = ? OR ? IS NULL A" & _
        "ND EmpOtherDeduct2Perc IS NULL) AND (EmpPensionAmt = ? OR ? IS NULL AND EmpPensi" & _
        "onAmt IS NULL) AND (EmpPensionPerc = ? OR ? IS NULL AND EmpPensionPerc IS NULL) " & _
        "AND (EmpVisAmt = ? OR ? IS NULL AND EmpVisAmt IS NULL) AND (EmpVisPerc = ? OR ? " & _
        "IS NULL AND EmpVisPerc IS NULL) AND (LastUpdated = ? OR ? IS NULL AND LastUpdate" & _
        "d IS NULL) AND (StandardDayHours = ? OR ? IS NULL AND StandardDayHours IS NULL) " & _
        "AND (StandardWeekHours = ? OR ? IS NULL AND StandardWeekHours IS NULL)"
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoOTCheck", System.Data.OleDb.OleDbType.SmallInt, 0, "AutoOTCheck"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpAutoDeposit", System.Data.OleDb.OleDbType.SmallInt, 0, "EmpAutoDeposit"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpBankAcct", System.Data.OleDb.OleDbType.VarWChar, 15, "EmpBankAcct"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpBankRtng", System.Data.OleDb.OleDbType.VarWChar, 15, "EmpBankRtng"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCafeteriaAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpCafeteriaAmt"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpCafeteriaPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpCafeteriaPerc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDefPymt", System.Data.OleDb.OleDbType.Currency, 0, "EmpDefPymt"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDefPymtPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpDefPymtPerc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDentAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpDentAmt"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpDentPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpDentPerc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpMedAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpMedAmt"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpMedPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpMedPerc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOtherDeduct1Amt", System.Data.OleDb.OleDbType.Currency, 0, "EmpOtherDeduct1Amt"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOtherDeduct1Perc", System.Data.OleDb.OleDbType.Double, 0, "EmpOtherDeduct1Perc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOtherDeduct2Amt", System.Data.OleDb.OleDbType.Currency, 0, "EmpOtherDeduct2Amt"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpOtherDeduct2Perc", System.Data.OleDb.OleDbType.Double, 0, "EmpOtherDeduct2Perc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPensionAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpPensionAmt"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpPensionPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpPensionPerc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpVisAmt", System.Data.OleDb.OleDbType.Currency, 0, "EmpVisAmt"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmpVisPerc", System.Data.OleDb.OleDbType.Double, 0, "EmpVisPerc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPDateLastRaise", System.Data.OleDb.OleDbType.DBDate, 0, "EPDateLastRaise"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPDeferred", System.Data.OleDb.OleDbType.SmallInt, 0, "EPDeferred"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFedAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFedAllow"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFedExtra", System.Data.OleDb.OleDbType.Currency, 0, "EPFedExtra"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFedStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPFedStatus"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFedTax", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFedTax"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPFuta", System.Data.OleDb.OleDbType.SmallInt, 0, "EPFuta"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPLocalAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPLocalAllow"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPLocalStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPLocalStatus"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPLocalW2ID", System.Data.OleDb.OleDbType.VarWChar, 8, "EPLocalW2ID"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPMCare", System.Data.OleDb.OleDbType.SmallInt, 0, "EPMCare"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPayItemsStateDI", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsStateDI"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPayItemsSUI", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsSUI"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPayItemsWH", System.Data.OleDb.OleDbType.VarWChar, 20, "EPPayItemsWH"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPayPeriod", System.Data.OleDb.OleDbType.VarWChar, 11, "EPPayPeriod"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPPension", System.Data.OleDb.OleDbType.SmallInt, 0, "EPPension"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPSalary", System.Data.OleDb.OleDbType.Currency, 0, "EPSalary"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPSSec", System.Data.OleDb.OleDbType.SmallInt, 0, "EPSSec"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateAllow", System.Data.OleDb.OleDbType.SmallInt, 0, "EPStateAllow"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateDI", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStateDI"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateExtra", System.Data.OleDb.OleDbType.Currency, 0, "EPStateExtra"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateMisc", System.Data.OleDb.OleDbType.VarWChar, 50, "EPStateMisc"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateStatus", System.Data.OleDb.OleDbType.VarWChar, 11, "EPStateStatus"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStatesUI", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStatesUI"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStatesWH", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStatesWH"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("EPStateW2ID", System.Data.OleDb.OleDbType.VarWChar, 2, "EPStateW2ID"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("StandardDayHours", System.Data.OleDb.OleDbType.Double, 0, "StandardDayHours"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("StandardWeekHours", System.Data.OleDb.OleDbType.SmallInt, 0, "StandardWeekHours"))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoOTCheck", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoOTCheck", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoOTCheck1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoOTCheck", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPDateLastRaise", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPDateLastRaise", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPDateLastRaise1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPDateLastRaise", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPDeferred", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPDeferred", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPDeferred1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPDeferred", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedAllow", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedAllow1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedExtra", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedExtra", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedExtra1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedExtra", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedStatus", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedStatus1", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedTax", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedTax", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedTax1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedTax", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFuta", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFuta", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFuta1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFuta", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalAllow", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalAllow1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalStatus", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalStatus1", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalW2ID", System.Data.OleDb.OleDbType.VarWChar, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalW2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalW2ID1", System.Data.OleDb.OleDbType.VarWChar, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalW2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPMCare", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPMCare", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPMCare1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPMCare", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsSUI", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsSUI", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsSUI1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsSUI", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsStateDI", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsStateDI", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsStateDI1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsStateDI", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsWH", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsWH", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsWH1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsWH", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayPeriod", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayPeriod", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayPeriod1", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayPeriod", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPension", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPension", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPension1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPension", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPSSec", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPSSec", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPSSec1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPSSec", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPSalary", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPSalary", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPSalary1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPSalary", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateAllow", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateAllow1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateDI", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateDI", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateDI1", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateDI", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateExtra", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateExtra", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateExtra1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateExtra", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateMisc", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateMisc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateMisc1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateMisc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateStatus", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateStatus1", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateW2ID", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateW2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateW2ID1", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateW2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStatesUI", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStatesUI", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStatesUI1", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStatesUI", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStatesWH", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStatesWH", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStatesWH1", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStatesWH", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpAutoDeposit", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpAutoDeposit", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpAutoDeposit1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpAutoDeposit", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBankAcct", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBankAcct", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBankAcct1", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBankAcct", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBankRtng", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBankRtng", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBankRtng1", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBankRtng", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCafeteriaAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCafeteriaAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCafeteriaAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCafeteriaAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCafeteriaPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCafeteriaPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCafeteriaPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCafeteriaPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDefPymt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDefPymt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDefPymt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDefPymt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDefPymtPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDefPymtPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDefPymtPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDefPymtPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDentAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDentAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDentAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDentAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDentPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDentPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDentPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDentPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMedAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMedAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMedAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMedAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMedPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMedPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMedPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMedPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct1Amt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct1Amt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct1Amt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct1Amt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct1Perc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct1Perc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct1Perc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct1Perc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct2Amt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct2Amt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct2Amt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct2Amt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct2Perc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct2Perc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct2Perc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct2Perc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPensionAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPensionAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPensionAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPensionAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPensionPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPensionPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPensionPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPensionPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpVisAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpVisAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpVisAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpVisAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpVisPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpVisPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpVisPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpVisPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StandardDayHours", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StandardDayHours", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StandardDayHours1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StandardDayHours", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StandardWeekHours", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StandardWeekHours", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StandardWeekHours1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StandardWeekHours", System.Data.DataRowVersion.Original, Nothing))
        '
        'delBQHREmpPayroll
        '
        Me.delBQHREmpPayroll.CommandText = "DELETE FROM EmpPayroll WHERE (EmployeeID = ?) AND (AutoOTCheck = ? OR ? IS NULL A" & _
        "ND AutoOTCheck IS NULL) AND (EPDateLastRaise = ? OR ? IS NULL AND EPDateLastRais" & _
        "e IS NULL) AND (EPDeferred = ? OR ? IS NULL AND EPDeferred IS NULL) AND (EPFedAl" & _
        "low = ? OR ? IS NULL AND EPFedAllow IS NULL) AND (EPFedExtra = ? OR ? IS NULL AN" & _
        "D EPFedExtra IS NULL) AND (EPFedStatus = ? OR ? IS NULL AND EPFedStatus IS NULL)" & _
        " AND (EPFedTax = ? OR ? IS NULL AND EPFedTax IS NULL) AND (EPFuta = ? OR ? IS NU" & _
        "LL AND EPFuta IS NULL) AND (EPLocalAllow = ? OR ? IS NULL AND EPLocalAllow IS NU" & _
        "LL) AND (EPLocalStatus = ? OR ? IS NULL AND EPLocalStatus IS NULL) AND (EPLocalW" & _
        "2ID = ? OR ? IS NULL AND EPLocalW2ID IS NULL) AND (EPMCare = ? OR ? IS NULL AND " & _
        "EPMCare IS NULL) AND (EPPayItemsSUI = ? OR ? IS NULL AND EPPayItemsSUI IS NULL) " & _
        "AND (EPPayItemsStateDI = ? OR ? IS NULL AND EPPayItemsStateDI IS NULL) AND (EPPa" & _
        "yItemsWH = ? OR ? IS NULL AND EPPayItemsWH IS NULL) AND (EPPayPeriod = ? OR ? IS" & _
        " NULL AND EPPayPeriod IS NULL) AND (EPPension = ? OR ? IS NULL AND EPPension IS " & _
        "NULL) AND (EPSSec = ? OR ? IS NULL AND EPSSec IS NULL) AND (EPSalary = ? OR ? IS" & _
        " NULL AND EPSalary IS NULL) AND (EPStateAllow = ? OR ? IS NULL AND EPStateAllow " & _
        "IS NULL) AND (EPStateDI = ? OR ? IS NULL AND EPStateDI IS NULL) AND (EPStateExtr" & _
        "a = ? OR ? IS NULL AND EPStateExtra IS NULL) AND (EPStateMisc = ? OR ? IS NULL A" & _
        "ND EPStateMisc IS NULL) AND (EPStateStatus = ? OR ? IS NULL AND EPStateStatus IS" & _
        " NULL) AND (EPStateW2ID = ? OR ? IS NULL AND EPStateW2ID IS NULL) AND (EPStatesU" & _
        "I = ? OR ? IS NULL AND EPStatesUI IS NULL) AND (EPStatesWH = ? OR ? IS NULL AND " & _
        "EPStatesWH IS NULL) AND (EmpAutoDeposit = ? OR ? IS NULL AND EmpAutoDeposit IS N" & _
        "ULL) AND (EmpBankAcct = ? OR ? IS NULL AND EmpBankAcct IS NULL) AND (EmpBankRtng" & _
        " = ? OR ? IS NULL AND EmpBankRtng IS NULL) AND (EmpCafeteriaAmt = ? OR ? IS NULL" & _
        " AND EmpCafeteriaAmt IS NULL) AND (EmpCafeteriaPerc = ? OR ? IS NULL AND EmpCafe" & _
        "teriaPerc IS NULL) AND (EmpDefPymt = ? OR ? IS NULL AND EmpDefPymt IS NULL) AND " & _
        "(EmpDefPymtPerc = ? OR ? IS NULL AND EmpDefPymtPerc IS NULL) AND (EmpDentAmt = ?" & _
        " OR ? IS NULL AND EmpDentAmt IS NULL) AND (EmpDentPerc = ? OR ? IS NULL AND EmpD" & _
        "entPerc IS NULL) AND (EmpMedAmt = ? OR ? IS NULL AND EmpMedAmt IS NULL) AND (Emp" & _
        "MedPerc = ? OR ? IS NULL AND EmpMedPerc IS NULL) AND (EmpOtherDeduct1Amt = ? OR " & _
        "? IS NULL AND EmpOtherDeduct1Amt IS NULL) AND (EmpOtherDeduct1Perc = ? OR ? IS N" & _
        "ULL AND EmpOtherDeduct1Perc IS NULL) AND (EmpOtherDeduct2Amt = ? OR ? IS NULL AN" & _
        "D EmpOtherDeduct2Amt IS NULL) AND (EmpOtherDeduct2Perc = ? OR ? IS NULL AND EmpO" & _
        "therDeduct2Perc IS NULL) AND (EmpPensionAmt = ? OR ? IS NULL AND EmpPensionAmt I" & _
        "S NULL) AND (EmpPensionPerc = ? OR ? IS NULL AND EmpPensionPerc IS NULL) AND (Em" & _
        "pVisAmt = ? OR ? IS NULL AND EmpVisAmt IS NULL) AND (EmpVisPerc = ? OR ? IS NULL" & _
        " AND EmpVisPerc IS NULL) AND (LastUpdated = ? OR ? IS NULL AND LastUpdated IS NU" & _
        "LL) AND (StandardDayHours = ? OR ? IS NULL AND StandardDayHours IS NULL) AND (St" & _
        "andardWeekHours = ? OR ? IS NULL AND StandardWeekHours IS NULL)"
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoOTCheck", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoOTCheck", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoOTCheck1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoOTCheck", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPDateLastRaise", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPDateLastRaise", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPDateLastRaise1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPDateLastRaise", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPDeferred", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPDeferred", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPDeferred1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPDeferred", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedAllow", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedAllow1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedExtra", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedExtra", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedExtra1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedExtra", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedStatus", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedStatus1", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedTax", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedTax", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFedTax1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFedTax", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFuta", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFuta", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPFuta1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPFuta", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalAllow", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalAllow1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalStatus", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalStatus1", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalW2ID", System.Data.OleDb.OleDbType.VarWChar, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalW2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPLocalW2ID1", System.Data.OleDb.OleDbType.VarWChar, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPLocalW2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPMCare", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPMCare", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPMCare1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPMCare", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsSUI", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsSUI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsSUI1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsSUI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsStateDI", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsStateDI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsStateDI1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsStateDI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsWH", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsWH", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayItemsWH1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayItemsWH", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayPeriod", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayPeriod", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPayPeriod1", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPayPeriod", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPension", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPension", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPPension1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPPension", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPSSec", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPSSec", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPSSec1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPSSec", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPSalary", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPSalary", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPSalary1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPSalary", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateAllow", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateAllow1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateAllow", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateDI", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateDI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateDI1", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateDI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateExtra", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateExtra", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateExtra1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateExtra", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateMisc", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateMisc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateMisc1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateMisc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateStatus", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateStatus1", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateW2ID", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateW2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStateW2ID1", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStateW2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStatesUI", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStatesUI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStatesUI1", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStatesUI", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStatesWH", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStatesWH", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EPStatesWH1", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EPStatesWH", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpAutoDeposit", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpAutoDeposit", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpAutoDeposit1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpAutoDeposit", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBankAcct", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBankAcct", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBankAcct1", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBankAcct", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBankRtng", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBankRtng", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpBankRtng1", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpBankRtng", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCafeteriaAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCafeteriaAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCafeteriaAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCafeteriaAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCafeteriaPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCafeteriaPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpCafeteriaPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpCafeteriaPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDefPymt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDefPymt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDefPymt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDefPymt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDefPymtPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDefPymtPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDefPymtPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDefPymtPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDentAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDentAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDentAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDentAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDentPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDentPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpDentPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpDentPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMedAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMedAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMedAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMedAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMedPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMedPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpMedPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpMedPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct1Amt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct1Amt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct1Amt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct1Amt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct1Perc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct1Perc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct1Perc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct1Perc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct2Amt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct2Amt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct2Amt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct2Amt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct2Perc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct2Perc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpOtherDeduct2Perc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpOtherDeduct2Perc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPensionAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPensionAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPensionAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPensionAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPensionPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPensionPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpPensionPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpPensionPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpVisAmt", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpVisAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpVisAmt1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpVisAmt", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpVisPerc", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpVisPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmpVisPerc1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmpVisPerc", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StandardDayHours", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StandardDayHours", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StandardDayHours1", System.Data.OleDb.OleDbType.Double, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StandardDayHours", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StandardWeekHours", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StandardWeekHours", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpPayroll.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_StandardWeekHours1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StandardWeekHours", System.Data.DataRowVersion.Original, Nothing))
        '
        'daBQHREmpPayroll
        '
        Me.daBQHREmpPayroll.DeleteCommand = Me.delBQHREmpPayroll
        Me.daBQHREmpPayroll.InsertCommand = Me.InsBQHREmpPayroll
        Me.daBQHREmpPayroll.SelectCommand = Me.selBQHREmpPayroll
        Me.daBQHREmpPayroll.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpPayroll", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AutoOTCheck", "AutoOTCheck"), New System.Data.Common.DataColumnMapping("EmpAutoDeposit", "EmpAutoDeposit"), New System.Data.Common.DataColumnMapping("EmpBankAcct", "EmpBankAcct"), New System.Data.Common.DataColumnMapping("EmpBankRtng", "EmpBankRtng"), New System.Data.Common.DataColumnMapping("EmpCafeteriaAmt", "EmpCafeteriaAmt"), New System.Data.Common.DataColumnMapping("EmpCafeteriaPerc", "EmpCafeteriaPerc"), New System.Data.Common.DataColumnMapping("EmpDefPymt", "EmpDefPymt"), New System.Data.Common.DataColumnMapping("EmpDefPymtPerc", "EmpDefPymtPerc"), New System.Data.Common.DataColumnMapping("EmpDentAmt", "EmpDentAmt"), New System.Data.Common.DataColumnMapping("EmpDentPerc", "EmpDentPerc"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("EmpMedAmt", "EmpMedAmt"), New System.Data.Common.DataColumnMapping("EmpMedPerc", "EmpMedPerc"), New System.Data.Common.DataColumnMapping("EmpOtherDeduct1Amt", "EmpOtherDeduct1Amt"), New System.Data.Common.DataColumnMapping("EmpOtherDeduct1Perc", "EmpOtherDeduct1Perc"), New System.Data.Common.DataColumnMapping("EmpOtherDeduct2Amt", "EmpOtherDeduct2Amt"), New System.Data.Common.DataColumnMapping("EmpOtherDeduct2Perc", "EmpOtherDeduct2Perc"), New System.Data.Common.DataColumnMapping("EmpPensionAmt", "EmpPensionAmt"), New System.Data.Common.DataColumnMapping("EmpPensionPerc", "EmpPensionPerc"), New System.Data.Common.DataColumnMapping("EmpVisAmt", "EmpVisAmt"), New System.Data.Common.DataColumnMapping("EmpVisPerc", "EmpVisPerc"), New System.Data.Common.DataColumnMapping("EPDateLastRaise", "EPDateLastRaise"), New System.Data.Common.DataColumnMapping("EPDeferred", "EPDeferred"), New System.Data.Common.DataColumnMapping("EPFedAllow", "EPFedAllow"), New System.Data.Common.DataColumnMapping("EPFedExtra", "EPFedExtra"), New System.Data.Common.DataColumnMapping("EPFedStatus", "EPFedStatus"), New System.Data.Common.DataColumnMapping("EPFedTax", "EPFedTax"), New System.Data.Common.DataColumnMapping("EPFuta", "EPFuta"), New System.Data.Common.DataColumnMapping("EPLocalAllow", "EPLocalAllow"), New System.Data.Common.DataColumnMapping("EPLocalStatus", "EPLocalStatus"), New System.Data.Common.DataColumnMapping("EPLocalW2ID", "EPLocalW2ID"), New System.Data.Common.DataColumnMapping("EPMCare", "EPMCare"), New System.Data.Common.DataColumnMapping("EPPayItemsStateDI", "EPPayItemsStateDI"), New System.Data.Common.DataColumnMapping("EPPayItemsSUI", "EPPayItemsSUI"), New System.Data.Common.DataColumnMapping("EPPayItemsWH", "EPPayItemsWH"), New System.Data.Common.DataColumnMapping("EPPayPeriod", "EPPayPeriod"), New System.Data.Common.DataColumnMapping("EPPension", "EPPension"), New System.Data.Common.DataColumnMapping("EPSalary", "EPSalary"), New System.Data.Common.DataColumnMapping("EPSSec", "EPSSec"), New System.Data.Common.DataColumnMapping("EPStateAllow", "EPStateAllow"), New System.Data.Common.DataColumnMapping("EPStateDI", "EPStateDI"), New System.Data.Common.DataColumnMapping("EPStateExtra", "EPStateExtra"), New System.Data.Common.DataColumnMapping("EPStateMisc", "EPStateMisc"), New System.Data.Common.DataColumnMapping("EPStateStatus", "EPStateStatus"), New System.Data.Common.DataColumnMapping("EPStatesUI", "EPStatesUI"), New System.Data.Common.DataColumnMapping("EPStatesWH", "EPStatesWH"), New System.Data.Common.DataColumnMapping("EPStateW2ID", "EPStateW2ID"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("StandardDayHours", "StandardDayHours"), New System.Data.Common.DataColumnMapping("StandardWeekHours", "StandardWeekHours")})})
        Me.daBQHREmpPayroll.UpdateCommand = Me.updBQHREmpPayroll
        '
        'selBQHREmpContact
        '
        Me.selBQHREmpContact.CommandText = "SELECT ContactCellPhone, ContactCity, ContactCountry, ContactFax, ContactHPhone," & _
        " ContactID, ContactName, ContactPhone, ContactRelation, ContactState, ContactStre" & _
        "et, ContactStreet2, ContactZip, EmployeeID, isEmergencyContact, LastUpdated FROM " & _
        "EmpContacts"
        '
        'InsBQHREmpContact
        '
        Me.InsBQHREmpContact.CommandText = "INSERT INTO EmpContacts(ContactCellPhone, ContactCity, ContactCountry, ContactFax" & _
        ", ContactHPhone, ContactID, ContactName, ContactPhone, ContactRelation, ContactS" & _
        "tate, ContactStreet, ContactStreet2, ContactZip, EmployeeID, isEmergencyContact," & _
        " LastUpdated) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactCellPhone"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, "ContactCity"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "ContactCountry"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactFax"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactHPhone"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactID", System.Data.OleDb.OleDbType.Guid, 0, "ContactID"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, "ContactName"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactPhone"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactRelation"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, "ContactState"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet2"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, "ContactZip"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, "isEmergencyContact"))
        Me.InsBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"))
        '
        'updBQHREmpContact
        '
        Me.updBQHREmpContact.CommandText = "UPDATE EmpContacts SET ContactCellPhone = ?, ContactCity = ?, ContactCountry = ?," & _
        " ContactFax = ?, ContactHPhone = ?, ContactID = ?, ContactName = ?, ContactPhone" & _
        " = ?, ContactRelation = ?, ContactState = ?, ContactStreet = ?, ContactStreet2 = " & _
        "?, ContactZip = ?, EmployeeID = ?, isEmergencyContact = ?, LastUpdated = ? WHERE " & _
        "(ContactID = ?) AND (ContactCellPhone = ? OR ? IS NULL AND ContactCellPhone IS N" & _
        "ULL) AND (ContactCity = ? OR ? IS NULL AND ContactCity IS NULL) AND (ContactCoun" & _
        "try = ? OR ? IS NULL AND ContactCountry IS NULL) AND (ContactFax = ? OR ? IS NUL" & _
        "L AND ContactFax IS NULL) AND (ContactHPhone = ? OR ? IS NULL AND ContactHPhone " & _
        "IS NULL) AND (ContactName = ? OR ? IS NULL AND ContactName IS NULL) AND (ContactP" & _
        "hone = ? OR ? IS NULL AND ContactPhone IS NULL) AND (ContactRelation = ? OR ? IS" & _
        " NULL AND ContactRelation IS NULL) AND (ContactState = ? OR ? IS NULL AND Contac" & _
        "tState IS NULL) AND (ContactStreet = ? OR ? IS NULL AND ContactStreet IS NULL) A" & _
        "ND (ContactStreet2 = ? OR ? IS NULL AND ContactStreet2 IS NULL) AND (ContactZip " & _
        "= ? OR ? IS NULL AND ContactZip IS NULL) AND (EmployeeID = ? OR ? IS NULL AND Em" & _
        "ployeeID IS NULL) AND (LastUpdated = ? OR ? IS NULL AND LastUpdated IS NULL) AND" & _
        " (isEmergencyContact = ? OR ? IS NULL AND isEmergencyContact IS NULL)"
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactCellPhone"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, "ContactCity"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, "ContactCountry"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactFax"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactHPhone"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactID", System.Data.OleDb.OleDbType.Guid, 0, "ContactID"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, "ContactName"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, "ContactPhone"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactRelation"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, "ContactState"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, "ContactStreet2"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, "ContactZip"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, "EmployeeID"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, "isEmergencyContact"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, "LastUpdated"))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCellPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCellPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCellPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCity", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCity1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCity", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCountry", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCountry1", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCountry", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactFax", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactFax1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactFax", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactHPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactHPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactHPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactName", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactName1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactName", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactRelation", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactRelation1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactRelation", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactState", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactState1", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactState", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactStreet1", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet2", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactStreet21", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet2", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactZip", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactZip1", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactZip", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "isEmergencyContact", System.Data.DataRowVersion.Original, Nothing))
        Me.updBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_isEmergencyContact1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "isEmergencyContact", System.Data.DataRowVersion.Original, Nothing))
        '
        'delBQHREmpContact
        '
        Me.delBQHREmpContact.CommandText = "DELETE FROM EmpContacts WHERE (ContactID = ?) AND (ContactCellPhone = ? OR ? IS N" & _
        "ULL AND ContactCellPhone IS NULL) AND (ContactCity = ? OR ? IS NULL AND ContactC" & _
        "ity IS NULL) AND (ContactCountry = ? OR ? IS NULL AND ContactCountry IS NULL) AN" & _
        "D (ContactFax = ? OR ? IS NULL AND ContactFax IS NULL) AND (ContactHPhone = ? OR" & _
        " ? IS NULL AND ContactHPhone IS NULL) AND (ContactName = ? OR ? IS NULL AND Cont" & _
        "actName IS NULL) AND (ContactPhone = ? OR ? IS NULL AND ContactPhone IS NULL) AN" & _
        "D (ContactRelation = ? OR ? IS NULL AND ContactRelation IS NULL) AND (ContactSta" & _
        "te = ? OR ? IS NULL AND ContactState IS NULL) AND (ContactStreet = ? OR ? IS NULL" & _
        " AND ContactStreet IS NULL) AND (ContactStreet2 = ? OR ? IS NULL AND ContactStre" & _
        "et2 IS NULL) AND (ContactZip = ? OR ? IS NULL AND ContactZip IS NULL) AND (Emplo" & _
        "yeeID = ? OR ? IS NULL AND EmployeeID IS NULL) AND (LastUpdated = ? OR ? IS NULL" & _
        " AND LastUpdated IS NULL) AND (isEmergencyContact = ? OR ? IS NULL AND isEmergen" & _
        "cyContact IS NULL)"
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactID", System.Data.OleDb.OleDbType.Guid, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCellPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCellPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCellPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCellPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCity", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCity", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCity1", System.Data.OleDb.OleDbType.VarWChar, 45, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCity", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCountry", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCountry", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactCountry1", System.Data.OleDb.OleDbType.VarWChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactCountry", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactFax", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactFax", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactFax1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactFax", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactHPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactHPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactHPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactHPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactName", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactName", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactName1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactName", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactPhone", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactPhone1", System.Data.OleDb.OleDbType.VarWChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactRelation", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactRelation", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactRelation1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactRelation", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactState", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactState", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactState1", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactState", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactStreet", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactStreet1", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactStreet2", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet2", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactStreet21", System.Data.OleDb.OleDbType.VarWChar, 55, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactStreet2", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactZip", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactZip", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ContactZip1", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactZip", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID1", System.Data.OleDb.OleDbType.VarWChar, 65, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LastUpdated1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_isEmergencyContact", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "isEmergencyContact", System.Data.DataRowVersion.Original, Nothing))
        Me.delBQHREmpContact.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_isEmergencyContact1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "isEmergencyContact", System.Data.DataRowVersion.Original, Nothing))
        '
        'daBQHREmpContact
        '
        Me.daBQHREmpContact.DeleteCommand = Me.delBQHREmpContact
        Me.daBQHREmpContact.InsertCommand = Me.InsBQHREmpContact
        Me.daBQHREmpContact.SelectCommand = Me.selBQHREmpContact
        Me.daBQHREmpContact.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EmpContacts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ContactCellPhone", "ContactCellPhone"), New System.Data.Common.DataColumnMapping("ContactCity", "ContactCity"), New System.Data.Common.DataColumnMapping("ContactCountry", "ContactCountry"), New System.Data.Common.DataColumnMapping("ContactFax", "ContactFax"), New System.Data.Common.DataColumnMapping("ContactHPhone", "ContactHPhone"), New System.Data.Common.DataColumnMapping("ContactID", "ContactID"), New System.Data.Common.DataColumnMapping("ContactName", "ContactName"), New System.Data.Common.DataColumnMapping("ContactPhone", "ContactPhone"), New System.Data.Common.DataColumnMapping("ContactRelation", "ContactRelation"), New System.Data.Common.DataColumnMapping("ContactState", "ContactState"), New System.Data.Common.DataColumnMapping("ContactStreet", "ContactStreet"), New System.Data.Common.DataColumnMapping("ContactStreet2", "ContactStreet2"), New System.Data.Common.DataColumnMapping("ContactZip", "ContactZip"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("isEmergencyContact", "isEmergencyContact"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated")})})
        Me.daBQHREmpContact.UpdateCommand = Me.updBQHREmpContact

    End Sub

End Class
