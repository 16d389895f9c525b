''' <summary>
''' Modal picker of clsGetSickVacfromBQ: the employees whose sick and vacation hours are taken
''' from VelroVio, the date range of the time entries and which of the two kinds to take.
''' </summary>
Public Class frmGetFromBQ
    Inherits System.Windows.Forms.Form

    Public Enum FRMSTATUS
        CLOSED_WITHOUTSELCTION = 1
        VALUE_SELECTED = 2
    End Enum

    Public WithEvents grdEmployee As System.Windows.Forms.DataGridView
    Friend dtStart, dtEnd As System.Windows.Forms.DateTimePicker
    Friend optBoth, optVac, optSick As System.Windows.Forms.RadioButton
    Private WithEvents cmdOK, cmdCancel As System.Windows.Forms.Button

    Public EmployeeIDPassed As String = ""
    Public Status As FRMSTATUS = FRMSTATUS.CLOSED_WITHOUTSELCTION
    Public EmployeeID() As String = New String() {}
    Public StartDate, EndDate As Date
    Public getOnly As clsGetSickVacfromBQ.GetBenefitOnly

    Public Sub New()
        MyBase.New()
        grdEmployee = New System.Windows.Forms.DataGridView
        dtStart = New System.Windows.Forms.DateTimePicker
        dtEnd = New System.Windows.Forms.DateTimePicker
        optBoth = New System.Windows.Forms.RadioButton
        optVac = New System.Windows.Forms.RadioButton
        optSick = New System.Windows.Forms.RadioButton
        cmdOK = New System.Windows.Forms.Button
        cmdCancel = New System.Windows.Forms.Button
        grdEmployee.SetBounds(8, 8, 464, 220)
        grdEmployee.ReadOnly = True
        grdEmployee.AllowUserToAddRows = False
        grdEmployee.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtStart.SetBounds(80, 240, 120, 20)
        dtEnd.SetBounds(280, 240, 120, 20)
        dtStart.Format = DateTimePickerFormat.Short
        dtEnd.Format = DateTimePickerFormat.Short
        dtStart.Value = New Date(Today.Year, 1, 1)
        optBoth.SetBounds(8, 272, 80, 20) : optBoth.Text = "Both" : optBoth.Checked = True
        optVac.SetBounds(96, 272, 90, 20) : optVac.Text = "Vacation"
        optSick.SetBounds(192, 272, 80, 20) : optSick.Text = "Sick"
        cmdOK.SetBounds(312, 300, 75, 25) : cmdOK.Text = "OK"
        cmdCancel.SetBounds(396, 300, 75, 25) : cmdCancel.Text = "Cancel"
        Dim lblFrom As New System.Windows.Forms.Label
        Dim lblTo As New System.Windows.Forms.Label
        lblFrom.SetBounds(8, 244, 70, 20) : lblFrom.Text = "From:"
        lblTo.SetBounds(220, 244, 56, 20) : lblTo.Text = "To:"
        Me.Controls.AddRange(New Control() {grdEmployee, lblFrom, dtStart, lblTo, dtEnd, optBoth, optVac, optSick, cmdOK, cmdCancel})
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
        Me.ClientSize = New System.Drawing.Size(480, 334)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get Sick and Vacation Hours from VelroVio"
    End Sub

    Private Shared m_vb6FormDefInstance As frmGetFromBQ
    Public Shared Property DefInstance() As frmGetFromBQ
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New frmGetFromBQ()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmGetFromBQ)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' The employee the caller passed is the one selected; otherwise all are.
    ''' </summary>
    Private Sub frmGetFromBQ_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Status = FRMSTATUS.CLOSED_WITHOUTSELCTION
        For Each row As DataGridViewRow In grdEmployee.Rows
            row.Selected = (EmployeeIDPassed = "" OrElse row.Cells("EmployeeID").Value.ToString = EmployeeIDPassed)
        Next
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim ids As New List(Of String)
        For Each row As DataGridViewRow In grdEmployee.SelectedRows
            ids.Add(row.Cells("EmployeeID").Value.ToString)
        Next
        EmployeeID = ids.ToArray
        StartDate = dtStart.Value.Date
        EndDate = dtEnd.Value.Date
        If optVac.Checked Then
            getOnly = clsGetSickVacfromBQ.GetBenefitOnly.VAC
        ElseIf optSick.Checked Then
            getOnly = clsGetSickVacfromBQ.GetBenefitOnly.SICK
        Else
            getOnly = clsGetSickVacfromBQ.GetBenefitOnly.Both
        End If
        Status = FRMSTATUS.VALUE_SELECTED
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
