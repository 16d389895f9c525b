' The types of four fields of frmEmpPayroll (myConfig, myCodes, myTBCodes, myEmail) are defined
' nowhere and the fields are never used; these empty classes only let the form compile.
Public Class ConfigData
End Class

Public Class clsEmailClass
End Class

Namespace BQCodes.BQCode_HR
    Public Class HRCodes
    End Class

    Public Class HRTBCodes
    End Class
End Namespace
