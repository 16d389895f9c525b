' Edits the name and file path of one row in the Forms table, picked by the ID given through
' LabelTag. Loading reads that row into the text boxes and keeps copies in sText and sPath.
' Closing compares the boxes with those copies and offers to save, unless a toolbar action has
' already cleared bSaveChanges. Saving runs an UPDATE, closes the form and opens the chosen file.
' Window and toolbar layout are restored on load and stored on close through a clsBQHRRegistry
' instance.
Imports System.Data.OleDb

Public Class frmNewPath
    Dim myConn As New OleDbConnection()
    Dim myReg As clsBQHRRegistry
    Dim sText As String
    Dim sPath As String
    ''' <summary>
    ''' When True, FormClosing asks about unsaved edits. Toolbar actions set it False first so
    ''' FormClosing does not ask a second time, and FormClosing sets it back to True.
    ''' </summary>
    Dim bSaveChanges As Boolean = True

    ''' <summary>
    ''' Opens a closed connection before storing it, although fp_setText and fp_save both replace
    ''' myConn with BQHRConnectionObject.BQHRConnection.
    ''' </summary>
    Public WriteOnly Property setConnection() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            If Value.State = ConnectionState.Closed Then
                Value.Open()
            End If
            myConn = Value
        End Set
    End Property
    Dim nLabelTag As Integer
    ''' <summary>
    ''' Needs to be set before the form loads, because Load uses it as the FormID to read.
    ''' </summary>
    Public WriteOnly Property LabelTag() As Integer
        Set(ByVal Value As Integer)
            nLabelTag = Value
        End Set
    End Property
    ''' <summary>
    ''' Creates myReg, which fp_SetReg relies on, so this has to run before any close.
    ''' </summary>
    Private Sub fp_GetReg()
        myReg = New clsBQHRRegistry(Me)
        myReg.GetReg()
        myReg.GetTBPosition(TB)

    End Sub
    Private Sub fp_SetReg()
        myReg.SetReg()
        myReg.SaveTBPosition(TB)
    End Sub

    Private Sub frmNewPath_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If bSaveChanges = True Then
            fp_compareText(nLabelTag)
        End If
        fp_SetReg()
        bSaveChanges = True
    End Sub

    Private Sub frmNewPath_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        fp_GetReg()
        fp_setText(nLabelTag)
    End Sub

    Private Sub fp_setText(ByVal nLabelTag As Integer)
        Dim myReader As OleDbDataReader = Nothing
        Try
            Dim sSQL As String
            Dim myCommand As OleDbCommand
            myConn = BQHRConnectionObject.BQHRConnection
            ' The ID is an Integer, so only digits are joined into the SQL. If no row matches,
            ' reading Item throws and the message box shows the error.
            sSQL = "SELECT FormName,FilePath FROM Forms WHERE FormID=" & nLabelTag & ""
            myCommand = New OleDbCommand(sSQL, myConn)
            If myConn.State = ConnectionState.Closed Then
                myConn.Open()
            End If
            myReader = myCommand.ExecuteReader()
            myReader.Read()
            TxtFileName.Text = myReader.Item("FormName")
            TxtFilePath.Text = myReader.Item("FilePath")
            ' These copies are the baseline that fp_compareText checks the text boxes against.
            sPath = TxtFilePath.Text
            sText = TxtFileName.Text
            myReader.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If myReader IsNot Nothing Then myReader.Close()
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Dim sFilePath As String = ff_FilePath()
        ' The dialog's result is ignored, so Cancel returns the preset FileName, which is the
        ' current path, and nothing changes.
        If sFilePath <> String.Empty Then
            TxtFilePath.Text = sFilePath
        End If
    End Sub
    Private Function ff_FilePath()
        Try
            With Ofd_FilePath
                .Filter = " document files (*.doc)|*.doc|Acrobat files (*.pdf)|*.pdf|All Files (*.*)|*.*"
                .Title = "Select a new File"
                .FileName = TxtFilePath.Text
                ' FilterIndex counts from 1, so 3 selects the All Files entry.
                .FilterIndex = 3
                .ShowDialog()
                ff_FilePath = .FileName
            End With
        Catch ex As Exception
            ff_FilePath = String.Empty
        End Try
    End Function
    Private Sub fp_save()
        ' Trim makes input that is only spaces count as empty.
        If TxtFileName.Text.Trim = "" Or TxtFilePath.Text.Trim = "" Then
            MessageBox.Show("File Name and File Path are Required Fields", "VelroVio HR")
            bSaveChanges = True
            Exit Sub
        End If
        Dim sSQL As String
        Dim myCommand As OleDbCommand
        Try
            ' OleDb binds ? parameters by position, not by name, so the AddWithValue calls must
            ' stay in this order.
            sSQL = "UPDATE Forms SET FormName=?,FilePath=? WHERE FormID=?"
            myConn = BQHRConnectionObject.BQHRConnection
            If myConn.State = ConnectionState.Closed Then
                myConn.Open()
            End If
            myCommand = New OleDbCommand(sSQL, myConn)
            myCommand.Parameters.AddWithValue("@FormName", TxtFileName.Text)
            myCommand.Parameters.AddWithValue("@FilePath", TxtFilePath.Text)
            myCommand.Parameters.AddWithValue("@FormID", nLabelTag)
            myCommand.ExecuteNonQuery()
            myConn.Close()
            fp_SetReg()
            ' This runs FormClosing. After kSave, bSaveChanges is False, so no second prompt
            ' appears.
            Me.Close()
            fp_openFile(TxtFilePath.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Setting the flag back lets a later close still offer to save.
            bSaveChanges = True
        End Try
    End Sub

    Private Sub TB_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kSave"
                bSaveChanges = False
                fp_save()
            Case "kCancel"
                bSaveChanges = False
                Me.Close()
            ' Asks here, then closes with the flag cleared so FormClosing does not ask again.
            ' kCancel closes without asking.
            Case "kClose"
                bSaveChanges = False
                fp_compareText(nLabelTag)
                Me.Close()
            Case "kHelp"
                BQHRHelp(Me)
        End Select
    End Sub
    Private Sub fp_compareText(ByVal nLabelTag As Integer)
        ' If either field is blank, nothing is offered, so those edits are dropped on close.
        If TxtFileName.Text.Trim = "" Or TxtFilePath.Text.Trim = "" Then Exit Sub
        ' For example, if "a.doc" was loaded and the box now reads "b.doc", the user is asked,
        ' with No as the default button.
        If TxtFileName.Text <> sText Or TxtFilePath.Text <> sPath Then
            Dim result As DialogResult = MessageBox.Show("Do you want to save the changes", "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
            If result = Windows.Forms.DialogResult.Yes Then
                sText = TxtFileName.Text
                sPath = TxtFilePath.Text
                fp_save()
            End If
        End If
    End Sub

End Class
