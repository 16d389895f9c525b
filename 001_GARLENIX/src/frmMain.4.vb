Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Infragistics.Win
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '================================================================================================
    'PURPOSE Checks if a Review Master exists or not. If not, opens the frmReview form from where you
    '        can add the primary information
    'INPUT VARIABLES
    ' frmCalled - Calling routine
    'LOCAL VARIABLES
    ' ls_Query   - SQL string used to count the review sections
    ' lo_Dataset - Dataset object used to run the query
    ' vl_result  - Number of review sections found
    Private Function fp_openEmpFormFirstTimeWithoutReview(ByVal frmCalled As String) As Boolean
        '================================================================================================
        Dim ls_Query As String
        Dim lo_Dataset As clsBQHRDataset
        Dim vl_result As Object
        ls_Query = "SELECT count(*)FROM ReviewSectionList;"
        lo_Dataset = New clsBQHRDataset
        vl_result = lo_Dataset.gf_ExecuteQueryScalarDBL(ls_Query)
        ' With Option Strict Off the scalar result is compared late-bound, so a count of zero
        ' opens frmReview.
        If Not vl_result > 0 Then
            Dim ls_Message As String
            ls_Message = "VelroVio HR has found there is no Review Master" & vbNewLine
            ls_Message = ls_Message & " detail in this Datafile. Please add at least one detail."
            MessageBox.Show(ls_Message, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            frmReview.DefInstance.setConnection = BQHRConnectionObject.BQHRConnection
            ' Passes the calling routine's name on to frmReview.
            frmReview.DefInstance._showThisForm = frmCalled
            frmReview.DefInstance.MdiParent = Me
            frmReview.DefInstance.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' True means frmReview was shown instead; False means review sections already exist
            ' and nothing was opened.
            fp_openEmpFormFirstTimeWithoutReview = True
            Exit Function
        End If
        fp_openEmpFormFirstTimeWithoutReview = False
    End Function
    '================================================================================================
    'PURPOSE To close all the open forms except the navigator
    'INPUT VARIABLES None
    'OUTPUT VARIABLES None
    'LOCAL VARIABLES
    ' ctl - Child form
    '================================================================================================
    Private Sub fp_CloseOpenForms()
        '================================================================================================
        Dim ctl As System.Windows.Forms.Form
        ' An error on any child skips only that statement, so the loop still reaches the remaining
        ' forms.
        On Error Resume Next
        For Each ctl In Me.MdiChildren
            ' The navigator is kept by its Name, so a navigator with a different Name would also
            ' be closed.
            If ctl.Name <> "frmNavigator" Then
                ctl.Close()
                ctl.Dispose()
                ctl.Close()
            End If
        Next
        ctl = Nothing
    End Sub
    '================================================================================================
    'PURPOSE Sets the default printer & invokes the Printer Setup Dialogue Box
    'INPUT VARIABLES None
    'IN\OUT VARIABLES None
    '================================================================================================
    Private Sub fp_FilePrintSetup()
        '================================================================================================
        On Error GoTo ErrHandler
        ' Loads the current printer settings into the dialog before it is shown.
        PrtDialog.Document = VelroVioPrinter
EntryPoint:
        Dim Response As System.Windows.Forms.DialogResult
        Response = PrtDialog.ShowDialog()
        If Response = Windows.Forms.DialogResult.OK Then
            If PrtDialog.Document.PrinterSettings.IsValid Then
                VelroVioPrinter = PrtDialog.Document
                ' Set only after OK with valid printer settings.
                gb_UserPrinter = True
            End If
        End If
        Exit Sub
ErrHandler:
        ' For error 5 the dialog is retried with a new PrintDocument instead of showing an error.
        If Err.Number = 5 Then
            Err.Clear()
            PrtDialog.Document = New Printing.PrintDocument
            Resume EntryPoint
        End If

        ' Any other error is only reported, and VelroVioPrinter and gb_UserPrinter are left
        ' unchanged.
        Dim msg As String
        msg = "Error: " & Err.Number & vbNewLine & Err.Description
        MessageBox.Show(msg, "VelroVio HR", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Friend WithEvents PrtDialog As System.Windows.Forms.PrintDialog
End Class
