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

    ''' <summary>
    ''' If this is left empty, every grid row starts selected when the form is shown. Otherwise only
    ''' the rows whose EmployeeID cell text equals this value exactly start selected.
    ''' </summary>
    Public EmployeeIDPassed As String = ""
    ''' <summary>
    ''' The Shown handler resets this on every showing, so a reused DefInstance reports a selection
    ''' only if OK is clicked again. Cancel and the close box leave it at CLOSED_WITHOUTSELCTION.
    ''' </summary>
    Public Status As FRMSTATUS = FRMSTATUS.CLOSED_WITHOUTSELCTION
    ''' <summary>
    ''' This stays an empty array until OK is clicked. If OK is clicked with no rows selected, it is
    ''' still an empty array, even though Status then says a value was selected.
    ''' </summary>
    Public EmployeeID() As String = New String() {}
    Public StartDate, EndDate As Date
    Public getOnly As clsGetSickVacfromBQ.GetBenefitOnly

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The start date defaults to 1 January of the current year. The end picker keeps its own
        ' default, which is the current date.
        dtStart.Value = New Date(Today.Year, 1, 1)
    End Sub

    Public WithEvents grdEmployee As System.Windows.Forms.DataGridView
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents optBoth As System.Windows.Forms.RadioButton
    Friend WithEvents optVac As System.Windows.Forms.RadioButton
    Friend WithEvents optSick As System.Windows.Forms.RadioButton
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grdEmployee = New System.Windows.Forms.DataGridView
        Me.lblFrom = New System.Windows.Forms.Label
        Me.dtStart = New System.Windows.Forms.DateTimePicker
        Me.lblTo = New System.Windows.Forms.Label
        Me.dtEnd = New System.Windows.Forms.DateTimePicker
        Me.optBoth = New System.Windows.Forms.RadioButton
        Me.optVac = New System.Windows.Forms.RadioButton
        Me.optSick = New System.Windows.Forms.RadioButton
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdEmployee
        '
        Me.grdEmployee.AllowUserToAddRows = False
        Me.grdEmployee.Location = New System.Drawing.Point(8, 8)
        Me.grdEmployee.Name = "grdEmployee"
        Me.grdEmployee.ReadOnly = True
        Me.grdEmployee.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmployee.Size = New System.Drawing.Size(464, 220)
        Me.grdEmployee.TabIndex = 0
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(8, 244)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(70, 20)
        Me.lblFrom.TabIndex = 1
        Me.lblFrom.Text = "From:"
        '
        'dtStart
        '
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtStart.Location = New System.Drawing.Point(80, 240)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(120, 20)
        Me.dtStart.TabIndex = 2
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(220, 244)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(56, 20)
        Me.lblTo.TabIndex = 3
        Me.lblTo.Text = "To:"
        '
        'dtEnd
        '
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEnd.Location = New System.Drawing.Point(280, 240)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(120, 20)
        Me.dtEnd.TabIndex = 4
        '
        'optBoth
        '
        Me.optBoth.Checked = True
        Me.optBoth.Location = New System.Drawing.Point(8, 272)
        Me.optBoth.Name = "optBoth"
        Me.optBoth.Size = New System.Drawing.Size(80, 20)
        Me.optBoth.TabIndex = 5
        Me.optBoth.TabStop = True
        Me.optBoth.Text = "Both"
        '
        'optVac
        '
        Me.optVac.Location = New System.Drawing.Point(96, 272)
        Me.optVac.Name = "optVac"
        Me.optVac.Size = New System.Drawing.Size(90, 20)
        Me.optVac.TabIndex = 6
        Me.optVac.Text = "Vacation"
        '
        'optSick
        '
        Me.optSick.Location = New System.Drawing.Point(192, 272)
        Me.optSick.Name = "optSick"
        Me.optSick.Size = New System.Drawing.Size(80, 20)
        Me.optSick.TabIndex = 7
        Me.optSick.Text = "Sick"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(312, 300)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(396, 300)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        '
        'frmGetFromBQ
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(480, 334)
        Me.Controls.Add(Me.grdEmployee)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.dtEnd)
        Me.Controls.Add(Me.optBoth)
        Me.Controls.Add(Me.optVac)
        Me.Controls.Add(Me.optSick)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetFromBQ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get Sick and Vacation Hours from VelroVio"
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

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
            ' The grid must already hold its rows and a column named EmployeeID when the form is
            ' shown, and every row's cell in that column needs a value for ToString.
            row.Selected = (EmployeeIDPassed = "" OrElse row.Cells("EmployeeID").Value.ToString = EmployeeIDPassed)
        Next
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim ids As New List(Of String)
        For Each row As DataGridViewRow In grdEmployee.SelectedRows
            ids.Add(row.Cells("EmployeeID").Value.ToString)
        Next
        EmployeeID = ids.ToArray
        ' Date drops the time part, so a time entry on the last day counts only if the consumer
        ' compares against the date itself.
        StartDate = dtStart.Value.Date
        EndDate = dtEnd.Value.Date
        ' The Both option starts checked, so the final Else branch covers the default as well as
        ' an explicit choice of Both.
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
