''' <summary>
''' The MDI window gp_PrintReport opens for a report preview; the print engine draws the
''' preview into it through its handle.
''' </summary>
Public Class Child
    Inherits System.Windows.Forms.Form
End Class
