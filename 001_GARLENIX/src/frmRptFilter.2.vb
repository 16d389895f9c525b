Partial Public Class frmRptFilter
    Inherits System.Windows.Forms.Form

End Class
