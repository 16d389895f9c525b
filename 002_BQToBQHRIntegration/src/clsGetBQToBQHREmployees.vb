' Runs its whole job from the constructor. The constructor stores the two OleDb connections,
' builds a one-column string table for terminated employees, then calls InitializeComponent,
' IniTVar, fp_fillDataset, fp_GetEmpDetails and TerminateEmp in that order. The command, adapter
' and dataset fields are state shared by those calls. The connection properties are write-only, so
' callers can supply connections but never read them back.
Partial Public Class clsGetBQToBQHREmployees
    ' All objects that represents BQHREnterprise Employee table columns
    Friend WithEvents SelBQHREmp As System.Data.OleDb.OleDbCommand
    Friend WithEvents InsBQHREmp As System.Data.OleDb.OleDbCommand
    Friend WithEvents UpdBQHREmp As System.Data.OleDb.OleDbCommand
    Friend WithEvents delBQHREmp As System.Data.OleDb.OleDbCommand
    Friend WithEvents daBQHREmp As System.Data.OleDb.OleDbDataAdapter
    ' All objects that represents BQHREnterprise Employee Payroll table columns
    Friend WithEvents selBQHREmpPayroll As System.Data.OleDb.OleDbCommand
    Friend WithEvents InsBQHREmpPayroll As System.Data.OleDb.OleDbCommand
    Friend WithEvents updBQHREmpPayroll As System.Data.OleDb.OleDbCommand
    Friend WithEvents delBQHREmpPayroll As System.Data.OleDb.OleDbCommand
    Friend WithEvents daBQHREmpPayroll As System.Data.OleDb.OleDbDataAdapter
    ' All objects that represents BQHREnterprise Employee Contacts table columns
    Friend WithEvents selBQHREmpContact As System.Data.OleDb.OleDbCommand
    Friend WithEvents InsBQHREmpContact As System.Data.OleDb.OleDbCommand
    Friend WithEvents updBQHREmpContact As System.Data.OleDb.OleDbCommand
    Friend WithEvents delBQHREmpContact As System.Data.OleDb.OleDbCommand
    Friend WithEvents daBQHREmpContact As System.Data.OleDb.OleDbDataAdapter
    'All objcts that represents BQ employee table
    Private WithEvents daBQEmp As New System.Data.OleDb.OleDbDataAdapter
    Private WithEvents selBQEmp As System.Data.OleDb.OleDbCommand
    Private WithEvents dsBQtoBQHR As New DataSet

    ''' <summary>
    ''' Stays Nothing until the constructor builds it with the single String column "TerminatedEmp".
    ''' </summary>
    Dim TerminatedEmpList As DataTable

    Public WriteOnly Property BQHRConnection() As System.Data.OleDb.OleDbConnection
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            _BQHRConnection = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as a new, unconfigured connection, which the constructor replaces with its argument,
    ''' including Nothing if Nothing is passed.
    ''' </summary>
    Private _BQHRConnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
    Public WriteOnly Property BQConnection() As System.Data.OleDb.OleDbConnection
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            _BQConnection = Value
        End Set
    End Property

    Private _BQConnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection

    Public Sub New(ByVal myBQHRConnection As System.Data.OleDb.OleDbConnection, _
                   ByVal myBQConnection As System.Data.OleDb.OleDbConnection)
        BQHRConnection = myBQHRConnection
        BQConnection = myBQConnection

        ' The table is built before InitializeComponent and the transfer calls, so it is ready for
        ' TerminateEmp at the end.
        TerminatedEmpList = New DataTable
        TerminatedEmpList.Columns.Add("TerminatedEmp", Type.GetType("System.String"))

        InitializeComponent()
        IniTVar()

        fp_fillDataset()

        ' This method is doing all the Employee Information transfer
        fp_GetEmpDetails()

        TerminateEmp()
    End Sub

    ''' <summary>
    ''' Public wrapper that only calls fp_MoveEMPToBQHR; the constructor already runs it once.
    ''' </summary>
    Public Sub fp_GetEmpDetails()
        fp_MoveEMPToBQHR()
    End Sub
End Class
