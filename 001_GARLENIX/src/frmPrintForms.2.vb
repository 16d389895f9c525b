Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.data
Imports System.data.oledb
Imports Microsoft.Win32
Imports GARLENIX.modCommon.myCaptions
Imports GARLENIX.modCommon
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Drawing.Font

Partial Public Class frmPrintForms
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region

End Class
