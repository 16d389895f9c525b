Partial Public Class frmEmpPayroll
    Inherits System.Windows.Forms.Form


End Class
