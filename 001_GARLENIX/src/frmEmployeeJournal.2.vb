Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.OleDb
Partial Public Class frmEmployeeJournal
	Inherits System.Windows.Forms.Form


End Class
