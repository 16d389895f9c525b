''' <summary>
''' Wraps a native time-lock check from BQTimeLock90.dll and, when that check returns anything other
''' than 0 or 999, builds an activation form from the caller's arguments. CheckTimeLock either
''' passes the native result straight back or maps the form's dialog result to a return code. A
''' nonzero nFromUserManag skips the dialog entirely and yields 1000.
''' </summary>
Public Class BQTimeLock

    ''' <summary>
    ''' Only the first seven arguments reach the native check; the source tag and connection string
    ''' are used only by the activation form.
    ''' </summary>
    Private Declare Function CheckTimeLockInternal Lib "BQTimeLock90.dll" (ByVal strCoName As String, _
                                                            ByVal strProdCode As String, _
                                                            ByVal strAppendChars As String, _
                                                            ByVal strAppName As String, _
                                                            ByVal lpszHelpFilePathName As String, _
                                                            ByVal lnHelpMapID As Integer, _
                                                            ByVal nFromUserManag As Integer) As Integer


    Public Function CheckTimeLock(ByVal lpszCoName As String, _
                              ByVal lpszAppCode As String, _
                              ByVal lpszAppendChars As String, _
                              ByVal lpszAppName As String, _
                              Optional ByVal lpszHelpFilePathName As String = "", _
                              Optional ByVal lnHelpMapID As Integer = 45, _
                              Optional ByVal nFromUserManag As Integer = 0, _
                              Optional ByVal lpszSourceTag As String = "", _
                              Optional ByVal lpszConnectionString As String = "") As Integer
        Dim nRet As Integer
        nRet = CheckTimeLockInternal(lpszCoName, lpszAppCode, lpszAppendChars, lpszAppName, lpszHelpFilePathName, lnHelpMapID, nFromUserManag)
        ' A native result of 0 or 999 is returned unchanged, and no form is created.
        If nRet = 0 Or nRet = 999 Then
            CheckTimeLock = nRet
        Else
            With New frmActivation
                ' The offset is subtracted from the native result, so a result of 1230 gives
                ' nDaysLeft = 30.
                .nDaysLeft = nRet - 1200
                .szApplicationName = lpszAppName
                .szAppCode = lpszAppCode
                .szCoName = lpszCoName
                .szAppChars = lpszAppendChars
                .lpszHelpFilePathName = lpszHelpFilePathName
                .lnHelpMapID = lnHelpMapID
                .szSourceTag = lpszSourceTag
                .szConnection = lpszConnectionString
                ' Only a native result of exactly 1 sets bRegNeed.
                If nRet = 1 Then .bRegNeed = True
                ' Any nonzero Integer converts to True here, so the fields are filled but the form
                ' is never shown.
                If (nFromUserManag) Then
                    CheckTimeLock = 1000
                Else
                    ' A dialog result that matches no Case (for example Abort or No) leaves the
                    ' function's return value at the Integer default of 0.
                    Select Case .ShowDialog
                        Case System.Windows.Forms.DialogResult.Ignore
                            CheckTimeLock = 1000
                        Case System.Windows.Forms.DialogResult.Cancel
                            CheckTimeLock = 1
                        Case System.Windows.Forms.DialogResult.OK
                            CheckTimeLock = 0
                        Case System.Windows.Forms.DialogResult.Yes
                            CheckTimeLock = 999
                    End Select
                End If
            End With
        End If
    End Function

End Class
