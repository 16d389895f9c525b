''' <summary>
''' Records which database action the user picks and exposes it through read-only properties. On OK,
''' the New/Existing/Sample choice and the checked engine are mapped to one of the public option
''' codes, the OK flag is set, and the form closes. Cancel either ends the application or, when
''' CalledFromFile is true, sets fPass.ForceClose before closing. Load resets the chosen values to
''' zero and attaches tooltips.
''' </summary>
Public Class frmDBOptionDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Option codes handed back through OptionChosen, with separate new and open codes for each
    ''' engine and openSample on its own.
    ''' </summary>
    Public Const newAccess As Integer = 1
    Public Const openAccess As Integer = 2
    Public Const openSample As Integer = 3
    Public Const newMSDE As Integer = 4
    Public Const newSQL As Integer = 5
    Public Const newMySQL As Integer = 6
    Public Const newOracle As Integer = 7
    Public Const openMSDE As Integer = 8
    Public Const openSQL As Integer = 9
    Public Const openMySQL As Integer = 10
    Public Const openOracle As Integer = 11

    Private _OkPressed As Boolean
    Private _optionChosen As Integer
    Private _ProviderChosen As Integer

    Public ReadOnly Property OkPressed() As Boolean
        Get
            OkPressed = _OkPressed
        End Get
    End Property

    Public ReadOnly Property OptionChosen() As Integer
        Get
            OptionChosen = _optionChosen
        End Get
    End Property

    Public ReadOnly Property ProviderChosen() As Integer
        Get
            ProviderChosen = _ProviderChosen
        End Get
    End Property


    Private Sub frmDBOptionDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zero means nothing was chosen, and it stays zero if the form closes without OK.
        _optionChosen = 0
        _ProviderChosen = 0
        fp_bindToolTip()
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            ' Outside the CalledFromFile case, cancelling here quits the whole program rather than
            ' returning to a caller.
            If CalledFromFile = False Then
                Application.Exit()
            Else
                fPass.ForceClose = True
            End If
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' For example, Existing with MSDE gives openMSDE (8), while neither New nor Existing gives
        ' openSample (3) whatever engine is checked. If no engine button matches, _optionChosen
        ' keeps its previous value.
        If optNew.Checked Then
            If optAccess.Checked Then
                _optionChosen = newAccess
            ElseIf optMSDE.Checked Then
                _optionChosen = newMSDE
            ElseIf optSQL.Checked Then
                _optionChosen = newSQL
            End If
        Else
            If optExisting.Checked Then
                If optAccess.Checked Then
                    _optionChosen = openAccess
                ElseIf optMSDE.Checked Then
                    _optionChosen = openMSDE
                ElseIf optSQL.Checked Then
                    _optionChosen = openSQL
                End If
            Else
                _optionChosen = openSample
            End If
        End If

        ' Set only after the code is assigned. Cancel never sets it, so it stays False on that
        ' path.
        _OkPressed = True
        Me.Close()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        cmdHelp_Click()
    End Sub

    ''' <summary>
    ''' This parameterless overload lets help be shown without event arguments.
    ''' </summary>
    Private Sub cmdHelp_Click()
        BQHRHelp(Me)
    End Sub

    Private Sub fp_bindToolTip()
        'setting custom tooltips
        Me.ttDBOptDBox.SetToolTip(Me.cmdHelp, "Display help for Open VelroVio HR Datafile screen")
        Me.ttDBOptDBox.SetToolTip(Me.cmdCancel, "Closes the application")
        Me.ttDBOptDBox.SetToolTip(Me.cmdOK, "Open the selected VelroVio HR datafile")
    End Sub

    Private Sub optSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSample.CheckedChanged

    End Sub


End Class
