Public Class clsLicense

#Region "Variable Definition"
    Public gs_ProdCode As String
    Public gs_ProdFlavor As String
    Public gs_ProdName As String
    Public gs_ProdAppendChars As String
    Public gvi_NumOfPaidUsers As Short
    Public gs_Lickey As String

    ''' <summary>
    ''' Declare without a charset modifier marshals these strings as ANSI, so the library receives
    ''' single-byte text.
    ''' </summary>
    Declare Function gf_WriteRegKey Lib "BQTimeLock90.dll" ( _
        ByVal strRegKey As String, _
        ByVal strProdCode As String, _
        ByVal strAppendChars As String) As Integer

    Declare Function IsRegKeyOK Lib "BQTimeLock90.dll" ( _
        ByVal strRegKey As String, _
        ByVal strCoName As String, _
        ByVal strProdCode As String, _
        ByVal strAppendChars As String) As Integer

    Declare Function IsLicKeyOk Lib "BQTimeLock90.dll" ( _
        ByVal strLicKey As String, _
        ByVal strNUsers As String, _
        ByVal strCoName As String, _
        ByVal strProdCode As String, _
        ByVal strAppendChars As String) As Integer

#End Region ' Variables

    Public Function gf_ValidateLicenseKey( _
                            ByVal pls_CoName As String, _
                            ByVal pls_ProdCode As String, _
                            ByVal pls_ProdName As String, _
                            ByVal pls_ProdAppendChar As String, _
                            ByVal pls_LicenseKey As String) As Boolean
        Dim ili_Loop As Short
        Dim ili_Return As Integer
        Dim ils_NUsers As String

        ' IsLicKeyOk returns a 0 if the reg key is for x many users where x is the 
        ' amount we are passing into IsLicKeyOk, and the serial number on the reg key 
        ' matches the pls_ProdCode and pls_appendchars
        If pls_LicenseKey <> "" Then
            ' Tries each user count from 0 to 500 in turn, up to 501 native calls for a bad key.
            ' The first count the library accepts becomes the paid user count, so a key valid for
            ' several counts yields the lowest.
            For ili_Loop = 0 To 500        ' Closed loop to check for valid licensing (We should never have more than 500 users)
                ' The native check takes the user count as text, e.g. 25 is passed as "25".
                ils_NUsers = CStr(ili_Loop)
                ili_Return = IsLicKeyOk(pls_LicenseKey, ils_NUsers, pls_CoName, pls_ProdCode, pls_ProdAppendChar)
                If ili_Return = 0 Then
                    gvi_NumOfPaidUsers = ili_Loop
                    Me.gs_ProdCode = "BQHR20E"
                    Me.gs_ProdName = pls_ProdName
                    Return True
                End If
            Next
        End If
        ' Reached for an empty key or when no count from 0 to 500 matches; the public fields then
        ' keep whatever values they had before.
        Return False
    End Function

    Public Function gf_ValidateAndSaveRegKey(ByVal pls_RegistrationKeys As String, ByVal pls_CoName As String, _
                                       ByVal pls_ProdCode As String, ByVal pls_ProdAppendChar As String) As Integer
        Dim li_Result As Integer
        Dim lii_Return As Integer
        ' -----
        ' Checks if they created a reg key and if they did then will attempt to save the reg key to the registry.
        ' Returns 0 if Reg Key is OK for Company entered and we are successfully saving to the registry
        ' Retruns 1 if Reg Key is ok yet we are not successfull in savving to the registry (this may happen if they are not running as admin)
        ' Returns -1 if we are unsuccessfull at validating the Reg Key
        ' -----

        ' Run Function to check if Reg Key OK
        lii_Return = IsRegKeyOK(pls_RegistrationKeys, pls_CoName, pls_ProdCode, pls_ProdAppendChar)

        ' If Reg Key is OK then 
        If lii_Return = 0 Then

            ' Try to save registration key to registry
            li_Result = gf_WriteRegKey(pls_RegistrationKeys, pls_ProdCode, pls_ProdAppendChar)

            ' Any nonzero write result counts as a failed save, not just one specific code.
            If li_Result = 0 Then
                Return 0    ' Successfull
            Else
                Return 1    ' Unsuccessfull Write to Registry
            End If
        Else
            Return -1   ' Invalid License Information
        End If
    End Function
End Class   ' clsLicense
