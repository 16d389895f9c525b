Option Strict Off
Option Explicit On

Partial Public Class frmPrintForms
	Inherits System.Windows.Forms.Form
End Class
