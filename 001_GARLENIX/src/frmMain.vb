Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem13 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem14 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem15 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem16 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem17 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem18 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem19 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem20 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem21 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem22 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("5d5d162e-6acf-4de5-a7cc-9051a4eb952e"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("416723dd-4e3e-4d15-b482-7098395f4859"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("5d5d162e-6acf-4de5-a7cc-9051a4eb952e"), -1)
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MainMenu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuFile")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuCompanyMain")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuEmployeeMain")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuRptsMain")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuFileHotlist1")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrintFrms")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kWindows")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("&Help")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCompany")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBenefitList")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAssignBen")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kReviewLst")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalStatusList")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalEntryTypes")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeMI")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeContacts")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeePayroll")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeReview")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSlryHistory")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBenefitUsage")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournal")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeTermination")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kForms")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNavigator")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuFile")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kFileNew")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kFileOpen")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuFileOpenSample")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileLogin")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileRegister")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNavigator")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kExplorerBar")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGetUpdates")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFilePrinterSetup")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuFileHotlist1")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileExit")
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kFileNew")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileNADB")
        Dim PopupMenuTool13 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kFileOpen")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileOADB")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileNADB")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileOADB")
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileLogin")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileSecurity")
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuFileRegister")
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFilePrinterSetup")
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileExit")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuFileHotlist1")
        Dim PopupMenuTool14 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuEdit")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditUndo")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditCut")
        Dim ButtonTool39 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditCopy")
        Dim ButtonTool40 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditPaste")
        Dim ButtonTool41 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRefresh")
        Dim ButtonTool42 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditDelete")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuSelectAll")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditUndo")
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool45 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditCut")
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool46 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditCopy")
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool47 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditPaste")
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool48 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuEditDelete")
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool49 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRefresh")
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool50 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuSelectAll")
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuCompanyMain")
        Dim ButtonTool51 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuSettingsCompany")
        Dim ButtonTool52 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kReviewList")
        Dim ButtonTool53 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBenefits")
        Dim ButtonTool54 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalStatus")
        Dim ButtonTool55 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalEntryType")
        Dim ButtonTool56 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kForms")
        Dim ButtonTool57 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPreferences")
        Dim ButtonTool58 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuSettingsCompany")
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool59 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBenefits")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool60 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalEntryType")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool61 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGroups")
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool62 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kReviewList")
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool63 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KAssignBenefits")
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool16 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Wizards")
        Dim PopupMenuTool17 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuEmployeeMain")
        Dim ButtonTool64 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployee")
        Dim ButtonTool65 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kContacts")
        Dim ButtonTool66 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpPayroll")
        Dim ButtonTool67 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpReviews")
        Dim ButtonTool68 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kIncidents")
        Dim ButtonTool69 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KSalaryHistory")
        Dim ButtonTool70 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KAssignBenefits")
        Dim ButtonTool71 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KBenefit Usage")
        Dim ButtonTool72 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeJournal")
        Dim ButtonTool73 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpTermination")
        Dim ButtonTool74 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kContacts")
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool75 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpPayroll")
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool76 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kIncidents")
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool18 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuRptsMain")
        Dim PopupMenuTool19 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuCompanyRpt")
        Dim PopupMenuTool20 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeRpt")
        Dim PopupMenuTool21 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeContactsRpt")
        Dim PopupMenuTool22 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeBenefitsRpt")
        Dim PopupMenuTool23 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeReviewRpt")
        Dim PopupMenuTool24 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeIncidentsRpt")
        Dim PopupMenuTool25 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeJournalRpt")
        Dim PopupMenuTool26 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeSalaryRpt")
        Dim PopupMenuTool27 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmpPayrollRpt")
        Dim PopupMenuTool28 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuGraphsRpt")
        Dim ButtonTool77 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeRecordsDetail")
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool78 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeePayrollData")
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool79 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeReviewHistory")
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool80 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeSalaryHistory")
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool29 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuReports")
        Dim PopupMenuTool30 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuCompany")
        Dim PopupMenuTool31 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuEmployee")
        Dim PopupMenuTool32 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuCompany")
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool33 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuEmployee")
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool81 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalStatus")
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool82 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpReviews")
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool34 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuFileOpenSample")
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool83 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileOSDB")
        Dim ButtonTool84 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileOSDB")
        Dim ButtonTool85 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployee")
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool86 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeMasterRecordList")
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool87 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFileRegister")
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool88 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KSalaryHistory")
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool89 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KBenefit Usage")
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool90 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmployee Incidents")
        Dim ButtonTool91 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KIncident List by Status")
        Dim ButtonTool92 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("&Employee Benefit Usage")
        Dim ButtonTool93 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KCompany Benefits List")
        Dim PopupMenuTool35 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPrintFrms")
        Dim PopupMenuTool36 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kRecruiting")
        Dim PopupMenuTool37 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kHiring")
        Dim PopupMenuTool38 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPayrollWithholding")
        Dim PopupMenuTool39 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kEmpRelations")
        Dim PopupMenuTool40 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kTermination")
        Dim PopupMenuTool41 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kRecruiting")
        Dim ButtonTool94 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAppInfoRelease")
        Dim ButtonTool95 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kIntScript")
        Dim ButtonTool96 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAppRejection")
        Dim ButtonTool97 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDrugTstngConForm")
        Dim ButtonTool98 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDrvRecCheck")
        Dim ButtonTool99 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEduRecCheck")
        Dim ButtonTool100 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSmpEmptApplication")
        Dim ButtonTool101 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmptRefPhScript")
        Dim ButtonTool102 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmptRefCheck")
        Dim ButtonTool103 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFairCrActDisNotice")
        Dim ButtonTool104 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJbDesForm")
        Dim ButtonTool105 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJbRecChecklist")
        Dim ButtonTool106 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSmpJbAnaChecklists")
        Dim ButtonTool107 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kWrkExperience")
        Dim ButtonTool108 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPerRefCheck")
        Dim ButtonTool109 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRefChkCntrlForm")
        Dim PopupMenuTool42 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kHiring")
        Dim ButtonTool110 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kINSForm")
        Dim ButtonTool111 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kIndContAgreement")
        Dim ButtonTool112 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCOBRANotification")
        Dim ButtonTool113 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSmpNonCompAggrements")
        Dim PopupMenuTool43 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPayrollWithholding")
        Dim ButtonTool114 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFedFrmW4")
        Dim ButtonTool115 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kStPrlWthldngForms")
        Dim PopupMenuTool44 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("&Compensation")
        Dim PopupMenuTool45 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kCompLaws")
        Dim PopupMenuTool46 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kUrCompStructure")
        Dim PopupMenuTool47 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kGovtMandates")
        Dim PopupMenuTool48 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPygUrEmployees")
        Dim PopupMenuTool49 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kCplyngWtCompensation Laws")
        Dim PopupMenuTool50 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kEmpBenefits")
        Dim ButtonTool116 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kMdtryTmeOff")
        Dim ButtonTool117 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kOtherBenefitsYMP")
        Dim ButtonTool118 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kOptBenefits")
        Dim PopupMenuTool51 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kEmpRelations")
        Dim ButtonTool119 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Absence Policy")
        Dim ButtonTool120 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Ten Steps for Giving Feedback")
        Dim ButtonTool121 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Time Spent During Working Hours")
        Dim ButtonTool122 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Disablity Policies")
        Dim ButtonTool123 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Discipline Documentation Form")
        Dim ButtonTool124 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Drug Test Policy")
        Dim ButtonTool125 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Feedback Script")
        Dim ButtonTool126 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample of General Work Rules")
        Dim ButtonTool127 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Violence in the Workplace Prevention Policy")
        Dim ButtonTool128 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Checklist for handling Workers COmpensation Claims")
        Dim ButtonTool129 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Sexual Harrasement Policy")
        Dim ButtonTool130 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Telecommuting Site Checklist")
        Dim ButtonTool131 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("All Employees/Daily Time Record")
        Dim ButtonTool132 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Overtime help: Regular rate checklists and Policy Guidance")
        Dim ButtonTool133 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Holiday/Vacation Policy")
        Dim ButtonTool134 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Progressive Discipline Policy")
        Dim ButtonTool135 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Piracy in the worlplace Policy")
        Dim PopupMenuTool52 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kTermination")
        Dim ButtonTool136 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGenRelEmpltTermination")
        Dim ButtonTool137 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kTermntnMtngChecklist")
        Dim ButtonTool138 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmptRefRelease")
        Dim ButtonTool139 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAppInfoRelease")
        Dim ButtonTool140 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kIntScript")
        Dim ButtonTool141 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAppRejection")
        Dim ButtonTool142 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDrugTstngConForm")
        Dim ButtonTool143 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kDrvRecCheck")
        Dim ButtonTool144 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEduRecCheck")
        Dim ButtonTool145 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSmpEmptApplication")
        Dim ButtonTool146 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmptRefPhScript")
        Dim ButtonTool147 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmptRefCheck")
        Dim ButtonTool148 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFairCrActDisNotice")
        Dim ButtonTool149 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJbDesForm")
        Dim ButtonTool150 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJbRecChecklist")
        Dim ButtonTool151 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSmpJbAnaChecklists")
        Dim ButtonTool152 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kWrkExperience")
        Dim ButtonTool153 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPerRefCheck")
        Dim ButtonTool154 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRefChkCntrlForm")
        Dim ButtonTool155 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kINSForm")
        Dim ButtonTool156 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kIndContAgreement")
        Dim ButtonTool157 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCOBRANotification")
        Dim ButtonTool158 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSmpNonCompAggrements")
        Dim ButtonTool159 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFedFrmW4")
        Dim ButtonTool160 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kStPrlWthldngForms")
        Dim ButtonTool161 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kMdtryTmeOff")
        Dim ButtonTool162 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kOtherBenefitsYMP")
        Dim ButtonTool163 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kOptBenefits")
        Dim PopupMenuTool53 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kFdgPotEmployees")
        Dim PopupMenuTool54 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kScrngApplicants")
        Dim PopupMenuTool55 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kCplanceInformation")
        Dim PopupMenuTool56 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kExtndEmptOffer")
        Dim PopupMenuTool57 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kCplinceInformation")
        Dim PopupMenuTool58 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kBftstoOffer")
        Dim PopupMenuTool59 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kActCstEmployee")
        Dim PopupMenuTool60 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kCompLaws")
        Dim PopupMenuTool61 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kUrCompStructure")
        Dim PopupMenuTool62 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kGovtMandates")
        Dim PopupMenuTool63 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kPygUrEmployees")
        Dim PopupMenuTool64 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kCplyngWtCompensation Laws")
        Dim ButtonTool164 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGenRelEmpltTermination")
        Dim ButtonTool165 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kTermntnMtngChecklist")
        Dim ButtonTool166 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmptRefRelease")
        Dim ButtonTool167 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Absence Policy")
        Dim ButtonTool168 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Ten Steps for Giving Feedback")
        Dim ButtonTool169 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Time Spent During Working Hours")
        Dim ButtonTool170 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Disablity Policies")
        Dim ButtonTool171 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Discipline Documentation Form")
        Dim ButtonTool172 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Drug Test Policy")
        Dim ButtonTool173 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Feedback Script")
        Dim ButtonTool174 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample of General Work Rules")
        Dim ButtonTool175 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Violence in the Workplace Prevention Policy")
        Dim ButtonTool176 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Checklist for handling Workers COmpensation Claims")
        Dim ButtonTool177 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Sexual Harrasement Policy")
        Dim ButtonTool178 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Telecommuting Site Checklist")
        Dim ButtonTool179 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("All Employees/Daily Time Record")
        Dim ButtonTool180 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Overtime help: Regular rate checklists and Policy Guidance")
        Dim ButtonTool181 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Holiday/Vacation Policy")
        Dim ButtonTool182 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sample Progressive Discipline Policy")
        Dim ButtonTool183 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Piracy in the worlplace Policy")
        Dim ButtonTool184 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeJournal")
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool65 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeBenefitsRpt")
        Dim ButtonTool185 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KCompanyBenefitsListRpt")
        Dim ButtonTool186 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KCompanyBenefitsList(Detail)Rpt")
        Dim ButtonTool187 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpBenefitsListRpt")
        Dim ButtonTool188 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeBenefitUsageRpt")
        Dim ButtonTool189 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmployeeBenefitUsageAsOf ")
        Dim PopupMenuTool66 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeContactsRpt")
        Dim ButtonTool190 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpContactListRpt")
        Dim ButtonTool191 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpContact(Detail)Rpt")
        Dim ButtonTool192 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpEmergencyContactListRpt")
        Dim PopupMenuTool67 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeIncidentsRpt")
        Dim ButtonTool193 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpIncidents(Detail)Rpt")
        Dim ButtonTool194 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpIncidentsByStatusRpt")
        Dim ButtonTool195 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpIncidentsByTypeRpt")
        Dim PopupMenuTool68 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeJournalRpt")
        Dim ButtonTool196 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KJournalEntryTypesListRpt")
        Dim ButtonTool197 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpJournalRpt")
        Dim ButtonTool198 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpJournalDetails(WithNotes)Rpt")
        Dim PopupMenuTool69 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeSalaryRpt")
        Dim ButtonTool199 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Monthly)Rpt")
        Dim ButtonTool200 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Yearly)Rpt")
        Dim ButtonTool201 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Monthly)ByDepttRpt")
        Dim ButtonTool202 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Yearly)ByDepttRpt")
        Dim PopupMenuTool70 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeRpt")
        Dim ButtonTool203 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpMasterFileRpt")
        Dim ButtonTool204 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpMasterFile(Detail)Rpt")
        Dim ButtonTool205 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KTerminatedEmpListRpt")
        Dim ButtonTool206 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpListByHireDateRpt")
        Dim ButtonTool207 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpListByBirthDateRpt")
        Dim ButtonTool208 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeProfileRpt")
        Dim ButtonTool209 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeMasterFileByBillRateRpt")
        Dim ButtonTool210 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeMasterFileByPayRateRpt")
        Dim ButtonTool211 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kTerminatedEmployeesList(Detail)")
        Dim PopupMenuTool71 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmployeeReviewRpt")
        Dim ButtonTool212 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KReviewListRpt")
        Dim ButtonTool213 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewListRpt")
        Dim ButtonTool214 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewHistoryRpt")
        Dim ButtonTool215 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewHistory(Detail)Rpt")
        Dim PopupMenuTool72 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuReviewComparisonRpt")
        Dim ButtonTool216 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpMasterFileRpt")
        Dim ButtonTool217 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpMasterFile(Detail)Rpt")
        Dim ButtonTool218 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KTerminatedEmpListRpt")
        Dim ButtonTool219 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpListByHireDateRpt")
        Dim ButtonTool220 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpListByBirthDateRpt")
        Dim ButtonTool221 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KReviewListRpt")
        Dim ButtonTool222 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewListRpt")
        Dim ButtonTool223 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewHistoryRpt")
        Dim ButtonTool224 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewHistory(Detail)Rpt")
        Dim PopupMenuTool73 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuReviewComparisonRpt")
        Dim ButtonTool225 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonByTypeRpt")
        Dim ButtonTool226 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonByTitleRpt")
        Dim ButtonTool227 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonByDepttRpt")
        Dim ButtonTool228 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonGradeByTypeRpt")
        Dim ButtonTool229 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonGradeByTitleRpt")
        Dim ButtonTool230 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonGradeByDepttRpt")
        Dim ButtonTool231 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonByTypeRpt")
        Dim ButtonTool232 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonByTitleRpt")
        Dim ButtonTool233 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonByDepttRpt")
        Dim ButtonTool234 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonGradeByTypeRpt")
        Dim ButtonTool235 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonGradeByTitleRpt")
        Dim ButtonTool236 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpReviewComparisonGradeByDepttRpt")
        Dim ButtonTool237 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpContactListRpt")
        Dim ButtonTool238 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpContact(Detail)Rpt")
        Dim ButtonTool239 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpEmergencyContactListRpt")
        Dim ButtonTool240 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KCompanyBenefitsListRpt")
        Dim ButtonTool241 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KCompanyBenefitsList(Detail)Rpt")
        Dim ButtonTool242 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpBenefitsListRpt")
        Dim ButtonTool243 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeBenefitUsageRpt")
        Dim ButtonTool244 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpIncidents(Detail)Rpt")
        Dim ButtonTool245 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpIncidentsByStatusRpt")
        Dim ButtonTool246 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpIncidentsByTypeRpt")
        Dim ButtonTool247 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KJournalEntryTypesListRpt")
        Dim ButtonTool248 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpJournalRpt")
        Dim ButtonTool249 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpJournalDetails(WithNotes)Rpt")
        Dim ButtonTool250 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Monthly)Rpt")
        Dim ButtonTool251 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Yearly)Rpt")
        Dim ButtonTool252 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Monthly)ByDepttRpt")
        Dim ButtonTool253 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpSalaryHistory(Yearly)ByDepttRpt")
        Dim PopupMenuTool74 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuEmpPayrollRpt")
        Dim ButtonTool254 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpPayrollRpt")
        Dim ButtonTool255 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpWithholdingRpt")
        Dim PopupMenuTool75 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnuGraphsRpt")
        Dim ButtonTool256 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KGraph-EmpReviewComparisonByDepttRpt")
        Dim ButtonTool257 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KGraph-EmpReviewComparisonByTitleRpt")
        Dim ButtonTool258 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KGraph-EmpReviewComparisonByTypeRpt")
        Dim ButtonTool259 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KGraph-EmpReviewComparisonByDepttRpt")
        Dim ButtonTool260 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KGraph-EmpReviewComparisonByTitleRpt")
        Dim ButtonTool261 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KGraph-EmpReviewComparisonByTypeRpt")
        Dim ButtonTool262 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpTermination")
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool263 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCompany")
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool264 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBenefitList")
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool265 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kReviewLst")
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool266 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalStatusList")
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool267 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournalEntryTypes")
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool268 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpGroups")
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool269 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeMI")
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool270 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeContacts")
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool271 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeePayroll")
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool272 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeReview")
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool273 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEIncidents")
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool274 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSlryHistory")
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool275 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBenefitUsage")
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool276 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kJournal")
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool277 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeTermination")
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool278 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kReports")
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool279 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kForms")
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool280 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool281 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAssignBen")
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool282 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNavigator")
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool76 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("&Help")
        Dim ButtonTool283 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kContents")
        Dim ButtonTool284 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAboutVelroVioHR")
        Dim ButtonTool285 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFAQ")
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool286 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmpPayrollRpt")
        Dim ButtonTool287 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmpWithholdingRpt")
        Dim ButtonTool288 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool1")
        Dim PopupMenuTool77 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnuCompanyRpt")
        Dim ButtonTool289 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCompanyInformationRpt")
        Dim ButtonTool290 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCompanyInformationRpt")
        Dim ButtonTool291 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeProfileRpt")
        Dim ButtonTool292 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeMasterFileByBillRateRpt")
        Dim ButtonTool293 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kEmployeeMasterFileByPayRateRpt")
        Dim ButtonTool294 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kExplorerBar")
        Dim ButtonTool295 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KEmployeeBenefitUsageAsOf ")
        Dim ButtonTool296 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kTerminatedEmployeesList(Detail)")
        Dim MdiWindowListTool1 As Infragistics.Win.UltraWinToolbars.MdiWindowListTool = New Infragistics.Win.UltraWinToolbars.MdiWindowListTool("MDIWindowListTool")
        Dim PopupMenuTool78 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kWindows")
        Dim MdiWindowListTool2 As Infragistics.Win.UltraWinToolbars.MdiWindowListTool = New Infragistics.Win.UltraWinToolbars.MdiWindowListTool("MDIWindowListTool")
        Dim ButtonTool297 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kContents")
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool298 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAboutVelroVioHR")
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool299 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGetUpdates")
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool300 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPreferences")
        Me.SideExpBQHR = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.DockfrmMain = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmMainUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.da_G_Emp = New System.Data.OleDb.OleDbDataAdapter
        Me.selEmpCmd = New System.Data.OleDb.OleDbCommand
        Me.sbfrmMain = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel5 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel6 = New System.Windows.Forms.StatusBarPanel
        Me.PrtDialog = New System.Windows.Forms.PrintDialog
        Me.TabMngNavigator = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me._frmMain_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmMain_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.SideExpBQHR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockfrmMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabMngNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SideExpBQHR
        '
        Me.SideExpBQHR.AnimationSpeed = Infragistics.Win.UltraWinExplorerBar.AnimationSpeed.Medium
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.SideExpBQHR.Appearance = Appearance1
        Me.SideExpBQHR.Dock = System.Windows.Forms.DockStyle.Left
        UltraExplorerBarItem1.Key = "mnuSettingsCompany"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        UltraExplorerBarItem1.Settings.AppearancesLarge.Appearance = Appearance2
        Appearance3.Image = 30
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance3
        UltraExplorerBarItem1.Tag = "Company"
        UltraExplorerBarItem1.Text = "Company"
        UltraExplorerBarItem1.ToolTipText = "Company"
        UltraExplorerBarItem2.Key = "kReviewList"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        UltraExplorerBarItem2.Settings.AppearancesLarge.Appearance = Appearance4
        Appearance5.Image = 8
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance5
        UltraExplorerBarItem2.Tag = "Review List"
        UltraExplorerBarItem2.Text = "Review Form"
        UltraExplorerBarItem2.ToolTipText = "Master Review Form"
        UltraExplorerBarItem3.Key = "kBenefits"
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        UltraExplorerBarItem3.Settings.AppearancesLarge.Appearance = Appearance6
        Appearance7.Image = 13
        UltraExplorerBarItem3.Settings.AppearancesSmall.Appearance = Appearance7
        UltraExplorerBarItem3.Tag = "Benefits"
        UltraExplorerBarItem3.Text = "Benefits"
        UltraExplorerBarItem3.ToolTipText = "Company Benefits"
        UltraExplorerBarItem4.Key = "kJournalStatus"
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        UltraExplorerBarItem4.Settings.AppearancesLarge.Appearance = Appearance8
        Appearance9.Image = 18
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance9
        UltraExplorerBarItem4.Tag = "Journal Status List"
        UltraExplorerBarItem4.Text = "Journal Status"
        UltraExplorerBarItem4.ToolTipText = "Journal Status List"
        UltraExplorerBarItem5.Key = "kJournalEntryType"
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        UltraExplorerBarItem5.Settings.AppearancesLarge.Appearance = Appearance10
        Appearance11.Image = 14
        UltraExplorerBarItem5.Settings.AppearancesSmall.Appearance = Appearance11
        UltraExplorerBarItem5.Tag = "Journal Entry Types"
        UltraExplorerBarItem5.Text = "Journal Type"
        UltraExplorerBarItem5.ToolTipText = "Master Journal Type List"
        UltraExplorerBarItem6.Key = "kPrintForms"
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        UltraExplorerBarItem6.Settings.AppearancesLarge.Appearance = Appearance12
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        UltraExplorerBarItem6.Settings.AppearancesSmall.Appearance = Appearance13
        UltraExplorerBarItem6.Text = "Forms"
        UltraExplorerBarItem6.ToolTipText = "Company Standard Forms"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6})
        Appearance14.Image = 82
        UltraExplorerBarGroup1.Settings.AppearancesLarge.Appearance = Appearance14
        Appearance15.Image = 85
        UltraExplorerBarGroup1.Settings.AppearancesSmall.Appearance = Appearance15
        Appearance16.Image = 85
        UltraExplorerBarGroup1.Settings.AppearancesSmall.HeaderAppearance = Appearance16
        UltraExplorerBarGroup1.Tag = "Company"
        UltraExplorerBarGroup1.Text = "Company"
        UltraExplorerBarItem7.Key = "kEmployee"
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        UltraExplorerBarItem7.Settings.AppearancesLarge.Appearance = Appearance17
        Appearance18.Image = 14
        UltraExplorerBarItem7.Settings.AppearancesSmall.Appearance = Appearance18
        UltraExplorerBarItem7.Tag = "Master Info"
        UltraExplorerBarItem7.Text = "Employee"
        UltraExplorerBarItem7.ToolTipText = "Employee Information"
        UltraExplorerBarItem8.Key = "kContacts"
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        UltraExplorerBarItem8.Settings.AppearancesLarge.Appearance = Appearance19
        UltraExplorerBarItem8.Tag = "Contacts"
        UltraExplorerBarItem8.Text = "Contacts"
        UltraExplorerBarItem8.ToolTipText = "Employee Contacts"
        UltraExplorerBarItem9.Key = "kPayrollForm"
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        UltraExplorerBarItem9.Settings.AppearancesLarge.Appearance = Appearance20
        UltraExplorerBarItem9.Tag = "Payroll"
        UltraExplorerBarItem9.Text = "Payroll"
        UltraExplorerBarItem9.ToolTipText = "Employee Payroll"
        UltraExplorerBarItem10.Key = "kEmpReviews"
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        UltraExplorerBarItem10.Settings.AppearancesLarge.Appearance = Appearance21
        UltraExplorerBarItem10.Tag = "Reviews"
        UltraExplorerBarItem10.Text = "Reviews"
        UltraExplorerBarItem10.ToolTipText = "Employee Reviews"
        UltraExplorerBarItem11.Key = "kIncidents"
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        UltraExplorerBarItem11.Settings.AppearancesLarge.Appearance = Appearance22
        UltraExplorerBarItem11.Tag = "Incidents"
        UltraExplorerBarItem11.Text = "Incidents"
        UltraExplorerBarItem11.ToolTipText = "Employee Incidents"
        UltraExplorerBarItem12.Key = "KSalaryHistory"
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        UltraExplorerBarItem12.Settings.AppearancesLarge.Appearance = Appearance23
        UltraExplorerBarItem12.Tag = "Salary History"
        UltraExplorerBarItem12.Text = "Salary History"
        UltraExplorerBarItem12.ToolTipText = "Employee Salary History"
        UltraExplorerBarItem13.Key = "KAssignBenefits"
        Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        UltraExplorerBarItem13.Settings.AppearancesLarge.Appearance = Appearance24
        UltraExplorerBarItem13.Tag = "Assign Benefits"
        UltraExplorerBarItem13.Text = "Assign Benefits"
        UltraExplorerBarItem13.ToolTipText = "Assign Benefits to Employee"
        UltraExplorerBarItem14.Key = "KBenefit Usage"
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        UltraExplorerBarItem14.Settings.AppearancesLarge.Appearance = Appearance25
        UltraExplorerBarItem14.Tag = "Benefit Usage"
        UltraExplorerBarItem14.Text = "Benefit Usage"
        UltraExplorerBarItem14.ToolTipText = "Employee Benefit Usage"
        UltraExplorerBarItem15.Key = "kEmployeeJournal"
        Appearance26.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        UltraExplorerBarItem15.Settings.AppearancesLarge.Appearance = Appearance26
        UltraExplorerBarItem15.Tag = "Journal"
        UltraExplorerBarItem15.Text = "Journal"
        UltraExplorerBarItem15.ToolTipText = "Employee Journal"
        UltraExplorerBarGroup2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem10, UltraExplorerBarItem11, UltraExplorerBarItem12, UltraExplorerBarItem13, UltraExplorerBarItem14, UltraExplorerBarItem15})
        Appearance27.Image = 65
        UltraExplorerBarGroup2.Settings.AppearancesLarge.HeaderAppearance = Appearance27
        Appearance28.Image = 85
        UltraExplorerBarGroup2.Settings.AppearancesSmall.HeaderAppearance = Appearance28
        UltraExplorerBarGroup2.Tag = "Employee"
        UltraExplorerBarGroup2.Text = "Employee"
        UltraExplorerBarItem16.Key = "kRecruiting"
        UltraExplorerBarItem16.Tag = "Recruiting"
        UltraExplorerBarItem16.Text = "Recruiting"
        UltraExplorerBarItem16.ToolTipText = "Recruitment Related Forms"
        UltraExplorerBarItem17.Key = "kHiring"
        UltraExplorerBarItem17.Tag = "Hiring"
        UltraExplorerBarItem17.Text = "Hiring"
        UltraExplorerBarItem17.ToolTipText = "Hiring related forms"
        UltraExplorerBarItem18.Key = "kPayroll"
        UltraExplorerBarItem18.Tag = "Payroll"
        UltraExplorerBarItem18.Text = "Payroll"
        UltraExplorerBarItem18.ToolTipText = "Payroll related forms"
        UltraExplorerBarItem19.Key = "kEmpRelations"
        UltraExplorerBarItem19.Text = "Employee Relations"
        UltraExplorerBarItem19.ToolTipText = "Employee relation forms"
        UltraExplorerBarItem20.Key = "kCompensation"
        UltraExplorerBarItem20.Text = "Compensation"
        UltraExplorerBarItem20.ToolTipText = "Compensation related forms"
        UltraExplorerBarItem20.Visible = False
        UltraExplorerBarItem21.Key = "kEmpBenefits"
        UltraExplorerBarItem21.Tag = "EmpBenefits"
        UltraExplorerBarItem21.Text = "Employee Benefits"
        UltraExplorerBarItem21.ToolTipText = "Employee Benefits related forms"
        UltraExplorerBarItem21.Visible = False
        UltraExplorerBarItem22.Key = "kTermination"
        UltraExplorerBarItem22.Tag = "Termination"
        UltraExplorerBarItem22.Text = "Termination"
        UltraExplorerBarItem22.ToolTipText = "Termination related forms"
        UltraExplorerBarGroup3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem16, UltraExplorerBarItem17, UltraExplorerBarItem18, UltraExplorerBarItem19, UltraExplorerBarItem20, UltraExplorerBarItem21, UltraExplorerBarItem22})
        Appearance29.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        Appearance29.TextHAlignAsString = "Center"
        Appearance29.TextVAlignAsString = "Middle"
        UltraExplorerBarGroup3.Settings.AppearancesLarge.Appearance = Appearance29
        Appearance30.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance30.TextHAlignAsString = "Center"
        Appearance30.TextVAlignAsString = "Middle"
        UltraExplorerBarGroup3.Settings.AppearancesLarge.HeaderAppearance = Appearance30
        UltraExplorerBarGroup3.Tag = "Print Forms"
        UltraExplorerBarGroup3.Text = "Forms"
        Me.SideExpBQHR.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3})
        Me.SideExpBQHR.GroupSettings.NavigationAllowHide = Infragistics.Win.DefaultableBoolean.[False]
        Me.SideExpBQHR.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.SmallImagesWithText
        Me.SideExpBQHR.ImageSizeLarge = New System.Drawing.Size(24, 24)
        Me.SideExpBQHR.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Appearance31.Image = 85
        Me.SideExpBQHR.ItemSettings.AppearancesLarge.Appearance = Appearance31
        Me.SideExpBQHR.Location = New System.Drawing.Point(0, 18)
        Me.SideExpBQHR.Name = "SideExpBQHR"
        Me.SideExpBQHR.NavigationAllowGroupReorder = False
        Me.SideExpBQHR.ShowDefaultContextMenu = False
        Me.SideExpBQHR.Size = New System.Drawing.Size(149, 554)
        Me.SideExpBQHR.StateButtonCheckStyle = Infragistics.Win.UltraWinExplorerBar.StateButtonCheckStyle.RadioButton
        Me.SideExpBQHR.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.OutlookNavigator
        Me.SideExpBQHR.TabIndex = 5
        Me.SideExpBQHR.UseLargeGroupHeaderImages = Infragistics.Win.DefaultableBoolean.[True]
        Me.SideExpBQHR.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2007
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(150, 56)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1, 572)
        Me.Splitter1.TabIndex = 11
        Me.Splitter1.TabStop = False
        '
        'DockfrmMain
        '
        Me.DockfrmMain.AutoHideDelay = 1000
        Me.DockfrmMain.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.Inset
        Me.DockfrmMain.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.DockfrmMain.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Office2007
        DockableControlPane1.Control = Me.SideExpBQHR
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(177, 50, 153, 506)
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(173, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(42, Byte), Integer))
        DockableControlPane1.Settings.Appearance = Appearance32
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "Quick Launch"
        DockableControlPane1.TextTab = "Quick Launch"
        DockableControlPane1.ToolTipCaption = "Quick Launch"
        DockableControlPane1.ToolTipTab = "Quick Launch"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(149, 572)
        Me.DockfrmMain.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.DockfrmMain.HostControl = Me
        Appearance33.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance33.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.DockfrmMain.SplitterBarAppearance = Appearance33
        Me.DockfrmMain.SplitterBarWidth = 1
        Appearance34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DockfrmMain.UnpinnedTabAreaAppearance = Appearance34
        Me.DockfrmMain.UnpinnedTabStyle = Infragistics.Win.UltraWinTabs.TabStyle.Office2007
        Me.DockfrmMain.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.Office2007
        '
        '_frmMainUnpinnedTabAreaLeft
        '
        Me._frmMainUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmMainUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 56)
        Me._frmMainUnpinnedTabAreaLeft.Name = "_frmMainUnpinnedTabAreaLeft"
        Me._frmMainUnpinnedTabAreaLeft.Owner = Me.DockfrmMain
        Me._frmMainUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 572)
        Me._frmMainUnpinnedTabAreaLeft.TabIndex = 17
        '
        '_frmMainUnpinnedTabAreaRight
        '
        Me._frmMainUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmMainUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaRight.Location = New System.Drawing.Point(940, 56)
        Me._frmMainUnpinnedTabAreaRight.Name = "_frmMainUnpinnedTabAreaRight"
        Me._frmMainUnpinnedTabAreaRight.Owner = Me.DockfrmMain
        Me._frmMainUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 572)
        Me._frmMainUnpinnedTabAreaRight.TabIndex = 18
        '
        '_frmMainUnpinnedTabAreaTop
        '
        Me._frmMainUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmMainUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 56)
        Me._frmMainUnpinnedTabAreaTop.Name = "_frmMainUnpinnedTabAreaTop"
        Me._frmMainUnpinnedTabAreaTop.Owner = Me.DockfrmMain
        Me._frmMainUnpinnedTabAreaTop.Size = New System.Drawing.Size(940, 0)
        Me._frmMainUnpinnedTabAreaTop.TabIndex = 19
        '
        '_frmMainUnpinnedTabAreaBottom
        '
        Me._frmMainUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmMainUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 628)
        Me._frmMainUnpinnedTabAreaBottom.Name = "_frmMainUnpinnedTabAreaBottom"
        Me._frmMainUnpinnedTabAreaBottom.Owner = Me.DockfrmMain
        Me._frmMainUnpinnedTabAreaBottom.Size = New System.Drawing.Size(940, 0)
        Me._frmMainUnpinnedTabAreaBottom.TabIndex = 20
        '
        '_frmMainAutoHideControl
        '
        Me._frmMainAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmMainAutoHideControl.Name = "_frmMainAutoHideControl"
        Me._frmMainAutoHideControl.Owner = Me.DockfrmMain
        Me._frmMainAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmMainAutoHideControl.TabIndex = 21
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 56)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.DockfrmMain
        Me.WindowDockingArea1.Size = New System.Drawing.Size(150, 572)
        Me.WindowDockingArea1.TabIndex = 22
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.SideExpBQHR)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.DockfrmMain
        Me.DockableWindow2.Size = New System.Drawing.Size(149, 572)
        Me.DockableWindow2.TabIndex = 31
        '
        'da_G_Emp
        '
        Me.da_G_Emp.AcceptChangesDuringFill = False
        Me.da_G_Emp.SelectCommand = Me.selEmpCmd
        Me.da_G_Emp.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Emp", New System.Data.Common.DataColumnMapping() {
            New System.Data.Common.DataColumnMapping("BQUser", "BQUser"),
            New System.Data.Common.DataColumnMapping("EmpBillRate", "EmpBillRate"),
            New System.Data.Common.DataColumnMapping("EmpBirthDate", "EmpBirthDate"),
            New System.Data.Common.DataColumnMapping("EmpCellPhone", "EmpCellPhone"),
            New System.Data.Common.DataColumnMapping("EmpCity", "EmpCity"),
            New System.Data.Common.DataColumnMapping("EmpCompany", "EmpCompany"),
            New System.Data.Common.DataColumnMapping("EmpCostRate", "EmpCostRate"),
            New System.Data.Common.DataColumnMapping("EmpCountry", "EmpCountry"),
            New System.Data.Common.DataColumnMapping("EmpDateHired", "EmpDateHired"),
            New System.Data.Common.DataColumnMapping("EmpDateReleased", "EmpDateReleased"),
            New System.Data.Common.DataColumnMapping("EmpDepartment", "EmpDepartment"),
            New System.Data.Common.DataColumnMapping("EmpEmail", "EmpEmail"),
            New System.Data.Common.DataColumnMapping("EmpFax", "EmpFax"),
            New System.Data.Common.DataColumnMapping("EmpFName", "EmpFName"),
            New System.Data.Common.DataColumnMapping("EmpHPhone", "EmpHPhone"),
            New System.Data.Common.DataColumnMapping("EmpLName", "EmpLName"),
            New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"),
            New System.Data.Common.DataColumnMapping("EmpManager", "EmpManager"),
            New System.Data.Common.DataColumnMapping("EmpMemo", "EmpMemo"),
            New System.Data.Common.DataColumnMapping("EmpMI", "EmpMI"),
            New System.Data.Common.DataColumnMapping("EmpOTBillRate", "EmpOTBillRate"),
            New System.Data.Common.DataColumnMapping("EmpOTCostRate", "EmpOTCostRate"),
            New System.Data.Common.DataColumnMapping("EmpPager", "EmpPager"),
            New System.Data.Common.DataColumnMapping("EmpPhone", "EmpPhone"),
            New System.Data.Common.DataColumnMapping("EmpPicture", "EmpPicture"),
            New System.Data.Common.DataColumnMapping("EmpReview1Freq", "EmpReview1Freq"),
            New System.Data.Common.DataColumnMapping("EmpReview2Freq", "EmpReview2Freq"),
            New System.Data.Common.DataColumnMapping("EmpSalt", "EmpSalt"),
            New System.Data.Common.DataColumnMapping("EmpSSN", "EmpSSN"),
            New System.Data.Common.DataColumnMapping("EmpState", "EmpState"),
            New System.Data.Common.DataColumnMapping("EmpStreet", "EmpStreet"),
            New System.Data.Common.DataColumnMapping("EmpStreet2", "EmpStreet2"),
            New System.Data.Common.DataColumnMapping("EmpTitle", "EmpTitle"),
            New System.Data.Common.DataColumnMapping("EmpURL", "EmpURL"),
            New System.Data.Common.DataColumnMapping("EmpZip", "EmpZip"),
            New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"),
            New System.Data.Common.DataColumnMapping("Status", "Status")})})
        '
        'selEmpCmd
        '
        Me.selEmpCmd.CommandText = resources.GetString("selEmpCmd.CommandText")
        '
        'sbfrmMain
        '
        Me.sbfrmMain.Location = New System.Drawing.Point(0, 628)
        Me.sbfrmMain.Name = "sbfrmMain"
        Me.sbfrmMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel4, Me.StatusBarPanel5, Me.StatusBarPanel6})
        Me.sbfrmMain.ShowPanels = True
        Me.sbfrmMain.Size = New System.Drawing.Size(940, 19)
        Me.sbfrmMain.TabIndex = 29
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel4.Name = "StatusBarPanel4"
        Me.StatusBarPanel4.Width = 243
        '
        'StatusBarPanel5
        '
        Me.StatusBarPanel5.Name = "StatusBarPanel5"
        Me.StatusBarPanel5.Width = 600
        '
        'StatusBarPanel6
        '
        Me.StatusBarPanel6.Name = "StatusBarPanel6"
        Me.StatusBarPanel6.Width = 80
        '
        'TabMngNavigator
        '
        Me.TabMngNavigator.AllowNestedTabGroups = Infragistics.Win.DefaultableBoolean.[True]
        Me.TabMngNavigator.MdiParent = Me
        Me.TabMngNavigator.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.Office2007
        '
        '_frmMain_Toolbars_Dock_Area_Left
        '
        Me._frmMain_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMain_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 56)
        Me._frmMain_Toolbars_Dock_Area_Left.Name = "_frmMain_Toolbars_Dock_Area_Left"
        Me._frmMain_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 572)
        Me._frmMain_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        'TB
        '
        Me.TB.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TB.FloatingToolbarFadeDelay = 500
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.LockToolbars = True
        Me.TB.MenuAnimationStyle = Infragistics.Win.UltraWinToolbars.MenuAnimationStyle.Random
        Me.TB.ShowFontNamesInFont = False
        Me.TB.ShowFullMenusDelay = 0
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(513, 329)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(102, 123)
        UltraToolbar1.IsMainMenuBar = True
        PopupMenuTool5.InstanceProps.IsFirstInGroup = True
        PopupMenuTool5.InstanceProps.RecentlyUsed = False
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3, PopupMenuTool4, ButtonTool1, PopupMenuTool5, PopupMenuTool6, PopupMenuTool7})
        UltraToolbar1.Text = "MainMenu"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.FloatingLocation = New System.Drawing.Point(499, 246)
        UltraToolbar2.FloatingSize = New System.Drawing.Size(106, 264)
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        ButtonTool16.InstanceProps.IsFirstInGroup = True
        ButtonTool17.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17,
            ButtonTool18})
        UltraToolbar2.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.BelowImage
        UltraToolbar2.Text = "Standard"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        Me.TB.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        PopupMenuTool8.Settings.IsSideStripVisible = Infragistics.Win.DefaultableBoolean.[True]
        PopupMenuTool8.Settings.PopupStyle = Infragistics.Win.UltraWinToolbars.PopupStyle.Menu
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.FontData.SizeInPoints = 8.0!
        PopupMenuTool8.Settings.SideStripAppearance = Appearance35
        PopupMenuTool8.Settings.SideStripText = "VelroVio HR v 2.0, (c) BRINOMEX Software Inc."
        Appearance36.Image = 1
        PopupMenuTool8.SharedProps.AppearancesSmall.Appearance = Appearance36
        PopupMenuTool8.SharedProps.Caption = "&File"
        PopupMenuTool8.SharedProps.Category = "MainMenu"
        ButtonTool19.InstanceProps.IsFirstInGroup = True
        ButtonTool24.InstanceProps.IsFirstInGroup = True
        ButtonTool25.InstanceProps.IsFirstInGroup = True
        PopupMenuTool8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool9, PopupMenuTool10, PopupMenuTool11, ButtonTool19, ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool26})
        Appearance37.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        PopupMenuTool12.SharedProps.AppearancesSmall.Appearance = Appearance37
        PopupMenuTool12.SharedProps.Caption = "New Company..."
        PopupMenuTool12.SharedProps.Category = "MainMenu"
        PopupMenuTool12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool27})
        Appearance38.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        PopupMenuTool13.SharedProps.AppearancesSmall.Appearance = Appearance38
        PopupMenuTool13.SharedProps.Caption = "Open Company..."
        PopupMenuTool13.SharedProps.Category = "MainMenu"
        PopupMenuTool13.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool28})
        Appearance39.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        ButtonTool29.SharedProps.AppearancesSmall.Appearance = Appearance39
        ButtonTool29.SharedProps.Caption = "Standard Database..."
        ButtonTool29.SharedProps.Category = "MainMenu"
        ButtonTool29.Tag = CType(1, Short)
        Appearance40.Image = CType(resources.GetObject("Appearance38.Image"), Object)
        ButtonTool30.SharedProps.AppearancesSmall.Appearance = Appearance40
        ButtonTool30.SharedProps.Caption = "Standard Database..."
        ButtonTool30.SharedProps.Category = "MainMenu"
        ButtonTool30.Tag = CType(1, Short)
        Appearance41.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        ButtonTool31.SharedProps.AppearancesSmall.Appearance = Appearance41
        ButtonTool31.SharedProps.Caption = "Login..."
        ButtonTool31.SharedProps.Category = "MainMenu"
        ButtonTool31.Tag = CType(1, Short)
        Appearance42.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        ButtonTool32.SharedProps.AppearancesSmall.Appearance = Appearance42
        ButtonTool32.SharedProps.Caption = "Security"
        ButtonTool32.SharedProps.Category = "MainMenu"
        ButtonTool32.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlF11
        ButtonTool32.Tag = CType(1, Short)
        Appearance43.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        ButtonTool33.SharedProps.AppearancesSmall.Appearance = Appearance43
        ButtonTool33.SharedProps.Caption = "Registration"
        ButtonTool33.SharedProps.Category = "MainMenu"
        ButtonTool33.Tag = CType(1, Short)
        Appearance44.Image = CType(resources.GetObject("Appearance42.Image"), Object)
        ButtonTool34.SharedProps.AppearancesSmall.Appearance = Appearance44
        ButtonTool34.SharedProps.Caption = "Printer Setup..."
        ButtonTool34.SharedProps.Category = "MainMenu"
        ButtonTool34.Tag = CType(1, Short)
        Appearance45.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        ButtonTool35.SharedProps.AppearancesSmall.Appearance = Appearance45
        ButtonTool35.SharedProps.Caption = "E&xit"
        ButtonTool35.SharedProps.Category = "MainMenu"
        ButtonTool35.SharedProps.Shortcut = System.Windows.Forms.Shortcut.AltF4
        ButtonTool35.Tag = CType(1, Short)
        ButtonTool36.SharedProps.Caption = "1."
        ButtonTool36.SharedProps.Category = "MainMenu"
        ButtonTool36.SharedProps.Visible = False
        ButtonTool36.Tag = CType(1, Short)
        PopupMenuTool14.SharedProps.Caption = "&Edit"
        PopupMenuTool14.SharedProps.Category = "MainMenu"
        PopupMenuTool14.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool37, ButtonTool38, ButtonTool39, ButtonTool40, ButtonTool41, ButtonTool42, ButtonTool43})
        Appearance46.Image = CType(resources.GetObject("Appearance44.Image"), Object)
        ButtonTool44.SharedProps.AppearancesSmall.Appearance = Appearance46
        ButtonTool44.SharedProps.Caption = "Undo"
        ButtonTool44.SharedProps.Category = "MainMenu"
        ButtonTool44.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        ButtonTool44.Tag = CType(2, Short)
        Appearance47.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        ButtonTool45.SharedProps.AppearancesSmall.Appearance = Appearance47
        ButtonTool45.SharedProps.Caption = "Cut"
        ButtonTool45.SharedProps.Category = "MainMenu"
        ButtonTool45.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        ButtonTool45.Tag = CType(2, Short)
        Appearance48.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        ButtonTool46.SharedProps.AppearancesSmall.Appearance = Appearance48
        ButtonTool46.SharedProps.Caption = "Copy"
        ButtonTool46.SharedProps.Category = "MainMenu"
        ButtonTool46.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        ButtonTool46.Tag = CType(2, Short)
        Appearance49.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        ButtonTool47.SharedProps.AppearancesSmall.Appearance = Appearance49
        ButtonTool47.SharedProps.Caption = "Paste"
        ButtonTool47.SharedProps.Category = "MainMenu"
        ButtonTool47.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        ButtonTool47.Tag = CType(2, Short)
        Appearance50.Image = CType(resources.GetObject("Appearance48.Image"), Object)
        ButtonTool48.SharedProps.AppearancesSmall.Appearance = Appearance50
        ButtonTool48.SharedProps.Caption = "Delete"
        ButtonTool48.SharedProps.Category = "MainMenu"
        ButtonTool48.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool48.Tag = CType(2, Short)
        Appearance51.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        ButtonTool49.SharedProps.AppearancesSmall.Appearance = Appearance51
        ButtonTool49.SharedProps.Caption = "Refresh"
        ButtonTool49.SharedProps.Category = "MainMenu"
        ButtonTool49.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F5
        ButtonTool49.Tag = CType(2, Short)
        Appearance52.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        ButtonTool50.SharedProps.AppearancesSmall.Appearance = Appearance52
        ButtonTool50.SharedProps.Caption = "Select All"
        ButtonTool50.SharedProps.Category = "MainMenu"
        ButtonTool50.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        ButtonTool50.SharedProps.Visible = False
        ButtonTool50.Tag = CType(2, Short)
        PopupMenuTool15.SharedProps.Caption = "C&ompany"
        PopupMenuTool15.SharedProps.Category = "MainMenu"
        PopupMenuTool15.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool51, ButtonTool52, ButtonTool53, ButtonTool54, ButtonTool55, ButtonTool56, ButtonTool57})
        Appearance53.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        ButtonTool58.SharedProps.AppearancesSmall.Appearance = Appearance53
        ButtonTool58.SharedProps.Caption = "&1. Company"
        ButtonTool58.SharedProps.Category = "MainMenu"
        ButtonTool58.SharedProps.Shortcut = System.Windows.Forms.Shortcut.Ctrl1
        ButtonTool58.Tag = CType(3, Short)
        Appearance54.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        ButtonTool59.SharedProps.AppearancesSmall.Appearance = Appearance54
        ButtonTool59.SharedProps.Caption = "&3. Benefit List"
        ButtonTool59.SharedProps.Category = "MainMenu"
        ButtonTool59.SharedProps.Shortcut = System.Windows.Forms.Shortcut.Ctrl3
        ButtonTool59.Tag = CType(3, Short)
        Appearance55.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        ButtonTool60.SharedProps.AppearancesSmall.Appearance = Appearance55
        ButtonTool60.SharedProps.Caption = "&5. Journal Type List"
        ButtonTool60.SharedProps.Category = "MainMenu"
        ButtonTool60.SharedProps.Shortcut = System.Windows.Forms.Shortcut.Ctrl5
        ButtonTool60.Tag = CType(3, Short)
        Appearance56.Image = CType(resources.GetObject("Appearance54.Image"), Object)
        ButtonTool61.SharedProps.AppearancesSmall.Appearance = Appearance56
        ButtonTool61.SharedProps.Caption = "&7. Groups"
        ButtonTool61.SharedProps.Category = "MainMenu"
        ButtonTool61.SharedProps.Shortcut = System.Windows.Forms.Shortcut.Ctrl7
        ButtonTool61.Tag = CType(3, Short)
        Appearance57.Image = CType(resources.GetObject("Appearance55.Image"), Object)
        ButtonTool62.SharedProps.AppearancesSmall.Appearance = Appearance57
        ButtonTool62.SharedProps.Caption = "&2. Master Review Form"
        ButtonTool62.SharedProps.Category = "MainMenu"
        ButtonTool62.SharedProps.Shortcut = System.Windows.Forms.Shortcut.Ctrl2
        ButtonTool62.Tag = CType(3, Short)
        Appearance58.Image = CType(resources.GetObject("Appearance56.Image"), Object)
        ButtonTool63.SharedProps.AppearancesSmall.Appearance = Appearance58
        ButtonTool63.SharedProps.Caption = "&7. Assign Benefits"
        ButtonTool63.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        PopupMenuTool16.SharedProps.Caption = "Wizards"
        PopupMenuTool16.SharedProps.Category = "MainMenu"
        PopupMenuTool16.Tag = CType(3, Short)
        PopupMenuTool17.SharedProps.Caption = "E&mployee"
        PopupMenuTool17.SharedProps.Category = "MainMenu"
        PopupMenuTool17.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool64, ButtonTool65, ButtonTool66, ButtonTool67, ButtonTool68, ButtonTool69, ButtonTool70, ButtonTool71, ButtonTool72, ButtonTool73})
        Appearance59.Image = CType(resources.GetObject("Appearance57.Image"), Object)
        ButtonTool74.SharedProps.AppearancesSmall.Appearance = Appearance59
        ButtonTool74.SharedProps.Caption = "2. Co&ntacts"
        ButtonTool74.SharedProps.Category = "MainMenu"
        ButtonTool74.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool74.Tag = CType(4, Short)
        Appearance60.Image = CType(resources.GetObject("Appearance58.Image"), Object)
        ButtonTool75.SharedProps.AppearancesSmall.Appearance = Appearance60
        ButtonTool75.SharedProps.Caption = "3. &Payroll"
        ButtonTool75.SharedProps.Category = "MainMenu"
        ButtonTool75.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool75.Tag = CType(4, Short)
        Appearance61.Image = CType(resources.GetObject("Appearance59.Image"), Object)
        ButtonTool76.SharedProps.AppearancesSmall.Appearance = Appearance61
        ButtonTool76.SharedProps.Caption = "5. &Incidents"
        ButtonTool76.SharedProps.Category = "MainMenu"
        ButtonTool76.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        ButtonTool76.Tag = CType(4, Short)
        PopupMenuTool18.SharedProps.Caption = "&Reports"
        PopupMenuTool18.SharedProps.Category = "MainMenu"
        PopupMenuTool18.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool19, PopupMenuTool20, PopupMenuTool21, PopupMenuTool22, PopupMenuTool23, PopupMenuTool24, PopupMenuTool25, PopupMenuTool26, PopupMenuTool27, PopupMenuTool28})
        Appearance62.Image = 15
        ButtonTool77.SharedProps.AppearancesSmall.Appearance = Appearance62
        ButtonTool77.SharedProps.Caption = "Employee Records Detail"
        ButtonTool77.SharedProps.Category = "MainMenu"
        ButtonTool77.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        ButtonTool77.Tag = CType(5, Short)
        Appearance63.Image = 37
        ButtonTool78.SharedProps.AppearancesSmall.Appearance = Appearance63
        ButtonTool78.SharedProps.Caption = "Employee Payroll Data"
        ButtonTool78.SharedProps.Category = "MainMenu"
        ButtonTool78.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        ButtonTool78.Tag = CType(5, Short)
        Appearance64.Image = 16
        ButtonTool79.SharedProps.AppearancesSmall.Appearance = Appearance64
        ButtonTool79.SharedProps.Caption = "Employee Review History"
        ButtonTool79.SharedProps.Category = "MainMenu"
        ButtonTool79.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        ButtonTool79.Tag = CType(5, Short)
        Appearance65.Image = 17
        ButtonTool80.SharedProps.AppearancesSmall.Appearance = Appearance65
        ButtonTool80.SharedProps.Caption = "Employee Salary History"
        ButtonTool80.SharedProps.Category = "MainMenu"
        ButtonTool80.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlM
        ButtonTool80.Tag = CType(5, Short)
        PopupMenuTool29.SharedProps.Caption = "&Reports"
        PopupMenuTool29.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool30, PopupMenuTool31})
        Appearance66.Image = 5
        PopupMenuTool32.SharedProps.AppearancesSmall.Appearance = Appearance66
        PopupMenuTool32.SharedProps.Caption = "Company"
        Appearance67.Image = 6
        PopupMenuTool33.SharedProps.AppearancesSmall.Appearance = Appearance67
        PopupMenuTool33.SharedProps.Caption = "Employee"
        Appearance68.Image = CType(resources.GetObject("Appearance66.Image"), Object)
        ButtonTool81.SharedProps.AppearancesSmall.Appearance = Appearance68
        ButtonTool81.SharedProps.Caption = "&4. Journal Status List"
        ButtonTool81.SharedProps.Shortcut = System.Windows.Forms.Shortcut.Ctrl4
        Appearance69.Image = CType(resources.GetObject("Appearance67.Image"), Object)
        ButtonTool82.SharedProps.AppearancesSmall.Appearance = Appearance69
        ButtonTool82.SharedProps.Caption = "4. &Reviews"
        ButtonTool82.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Appearance70.Image = CType(resources.GetObject("Appearance68.Image"), Object)
        PopupMenuTool34.SharedProps.AppearancesSmall.Appearance = Appearance70
        PopupMenuTool34.SharedProps.Caption = "Open Sample Company..."
        PopupMenuTool34.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool83})
        ButtonTool84.SharedProps.Caption = "Sample Company File"
        Appearance71.Image = CType(resources.GetObject("Appearance69.Image"), Object)
        ButtonTool85.SharedProps.AppearancesSmall.Appearance = Appearance71
        ButtonTool85.SharedProps.Caption = "1. Mast&er Info"
        ButtonTool85.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Appearance72.Image = 14
        ButtonTool86.SharedProps.AppearancesSmall.Appearance = Appearance72
        ButtonTool86.SharedProps.Caption = "Employee Master Record List"
        ButtonTool86.SharedProps.Category = "MainMenu"
        Appearance73.Image = CType(resources.GetObject("Appearance71.Image"), Object)
        ButtonTool87.SharedProps.AppearancesSmall.Appearance = Appearance73
        ButtonTool87.SharedProps.Caption = "Re&gister"
        Appearance74.Image = CType(resources.GetObject("Appearance72.Image"), Object)
        ButtonTool88.SharedProps.AppearancesSmall.Appearance = Appearance74
        ButtonTool88.SharedProps.Caption = "6. &Salary History"
        ButtonTool88.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Appearance75.Image = CType(resources.GetObject("Appearance73.Image"), Object)
        ButtonTool89.SharedProps.AppearancesSmall.Appearance = Appearance75
        ButtonTool89.SharedProps.Caption = "8. Benefit &Usage"
        ButtonTool89.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlU
        ButtonTool90.SharedProps.Caption = "Employee Incidents"
        ButtonTool91.SharedProps.Caption = "Incident List by Status"
        ButtonTool92.SharedProps.Caption = "Employee Benefit Usage"
        ButtonTool93.SharedProps.Caption = "Company Benefits List"
        PopupMenuTool35.SharedProps.Caption = "&Print Forms"
        PopupMenuTool35.SharedProps.Category = "MainMenu"
        PopupMenuTool35.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        PopupMenuTool35.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool36, PopupMenuTool37, PopupMenuTool38, PopupMenuTool39, PopupMenuTool40})
        PopupMenuTool41.SharedProps.Caption = "Recruiting"
        PopupMenuTool41.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool94, ButtonTool95, ButtonTool96, ButtonTool97, ButtonTool98, ButtonTool99, ButtonTool100, ButtonTool101, ButtonTool102, ButtonTool103, ButtonTool104, ButtonTool105, ButtonTool106, ButtonTool107, ButtonTool108, ButtonTool109})
        PopupMenuTool42.SharedProps.Caption = "Hiring"
        PopupMenuTool42.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool110, ButtonTool111, ButtonTool112, ButtonTool113})
        PopupMenuTool43.SharedProps.Caption = "Payroll Withholding"
        PopupMenuTool43.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool114, ButtonTool115})
        PopupMenuTool44.SharedProps.Caption = "Compensation"
        PopupMenuTool44.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool45, PopupMenuTool46, PopupMenuTool47, PopupMenuTool48, PopupMenuTool49})
        PopupMenuTool50.SharedProps.Caption = "Employee Benefits"
        PopupMenuTool50.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool116, ButtonTool117, ButtonTool118})
        PopupMenuTool51.SharedProps.Caption = "Employee Relations"
        PopupMenuTool51.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool119, ButtonTool120, ButtonTool121, ButtonTool122, ButtonTool123, ButtonTool124, ButtonTool125, ButtonTool126, ButtonTool127, ButtonTool128, ButtonTool129, ButtonTool130, ButtonTool131, ButtonTool132, ButtonTool133, ButtonTool134,
            ButtonTool135})
        PopupMenuTool52.SharedProps.Caption = "Termination"
        PopupMenuTool52.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool136, ButtonTool137, ButtonTool138})
        ButtonTool139.SharedProps.Caption = "Applicant Information Release"
        ButtonTool139.SharedProps.Tag = "Applicant Information Release.rtf"
        ButtonTool140.SharedProps.Caption = "Interview Script"
        ButtonTool140.SharedProps.Tag = "Job Applicant Interview Script.rtf"
        ButtonTool141.SharedProps.Caption = "Applicant Rejection"
        ButtonTool141.SharedProps.Tag = "Applicant Rejection.rtf"
        ButtonTool142.SharedProps.Caption = "Drug Testing Consent Form"
        ButtonTool142.SharedProps.Tag = "Drug Testing Consent Form.rtf"
        ButtonTool143.SharedProps.Caption = "Driving Record Check"
        ButtonTool143.SharedProps.Tag = "Driving Record Check.rtf"
        ButtonTool144.SharedProps.Caption = "Educational Record Check"
        ButtonTool144.SharedProps.Tag = "Educational Record Check.rtf"
        ButtonTool145.SharedProps.Caption = "Sample Employment Application"
        ButtonTool145.SharedProps.Tag = "Employment Application Form.rtf"
        ButtonTool146.SharedProps.Caption = "Employment Reference Phone Script"
        ButtonTool146.SharedProps.Tag = "Employment Reference Phone Script.rtf"
        ButtonTool147.SharedProps.Caption = "Employment Reference Check"
        ButtonTool147.SharedProps.Tag = "Employment Reference Check.rtf"
        ButtonTool148.SharedProps.Caption = "Fair Credit Act Disclosure Notice"
        ButtonTool148.SharedProps.Tag = "Fair Credit Act.rtf"
        ButtonTool149.SharedProps.Caption = "Job Description Form"
        ButtonTool149.SharedProps.Tag = "Job and Position.rtf"
        ButtonTool150.SharedProps.Caption = "Job Recruitments Checklist"
        ButtonTool150.SharedProps.Tag = "Job Requirements.rtf"
        ButtonTool151.SharedProps.Caption = "Sample Job Analysis Checklists"
        ButtonTool151.SharedProps.Tag = "Job Analysis.rtf"
        ButtonTool152.SharedProps.Caption = "Work Experience"
        ButtonTool152.SharedProps.Tag = "Work Experience.rtf"
        ButtonTool153.SharedProps.Caption = "Personal Reference Check"
        ButtonTool153.SharedProps.Tag = "Personal Reference Check.rtf"
        ButtonTool154.SharedProps.Caption = "Reference Check Control Form"
        ButtonTool154.SharedProps.Tag = "Reference Check.rtf"
        ButtonTool155.SharedProps.Caption = "INS Form -9"
        ButtonTool155.SharedProps.Tag = "Employment Eligibility Verification.pdf"
        ButtonTool156.SharedProps.Caption = "Independant Contractor Agreement"
        ButtonTool156.SharedProps.Tag = "Independent Contractor Agreement.rtf"
        ButtonTool157.SharedProps.Caption = "COBRA Notification"
        ButtonTool157.SharedProps.Tag = "COBRA COVERAGE.rtf"
        ButtonTool158.SharedProps.Caption = "Sample NonComplete Aggrements"
        ButtonTool158.SharedProps.Tag = "Noncompete Agreements.rtf"
        ButtonTool159.SharedProps.Caption = "Federal Form W-4"
        ButtonTool159.SharedProps.Tag = "Form W-4.pdf"
        ButtonTool160.SharedProps.Caption = "State Payroll Withholding Forms"
        ButtonTool160.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool161.SharedProps.Caption = "Mandatory Time Off"
        ButtonTool162.SharedProps.Caption = "Other Benefits You Must Provide"
        ButtonTool163.SharedProps.Caption = "Optional Benefits"
        PopupMenuTool53.SharedProps.Caption = "Finding Potential Employees"
        PopupMenuTool54.SharedProps.Caption = "Screening Applicants"
        PopupMenuTool55.SharedProps.Caption = "Compliance Information"
        PopupMenuTool56.SharedProps.Caption = "Extending an Employment Offer"
        PopupMenuTool57.SharedProps.Caption = "Compliance Information"
        PopupMenuTool58.SharedProps.Caption = "Benefits to Offer"
        PopupMenuTool59.SharedProps.Caption = "The Actual Cost of Employee"
        PopupMenuTool60.SharedProps.Caption = "Compensation Laws"
        PopupMenuTool61.SharedProps.Caption = "Your Compensation Structure"
        PopupMenuTool62.SharedProps.Caption = "Government Mandates"
        PopupMenuTool63.SharedProps.Caption = "Paying Your Employees"
        PopupMenuTool64.SharedProps.Caption = "Complying With Compensation Laws"
        ButtonTool164.SharedProps.Caption = "General Release for Employment Termination"
        ButtonTool164.SharedProps.Tag = "General Release for Employment Termination.rtf"
        ButtonTool165.SharedProps.Caption = "Termination Meeting Checklist"
        ButtonTool165.SharedProps.Tag = "Termination Meeting Checklist.rtf"
        ButtonTool166.SharedProps.Caption = "Employment Reference Release"
        ButtonTool166.SharedProps.Tag = "Employment Reference Release.rtf"
        ButtonTool167.SharedProps.Caption = "Sample Absence Policy"
        ButtonTool167.SharedProps.Tag = "Absence Policy.rtf"
        ButtonTool168.SharedProps.Caption = "Ten Steps for Giving Feedback"
        ButtonTool168.SharedProps.Tag = "Feedback.rtf"
        ButtonTool169.SharedProps.Caption = "Time Spent During Working Hours"
        ButtonTool169.SharedProps.Tag = "Time Comparison Chart.rtf"
        ButtonTool170.SharedProps.Caption = "Sample Disablity Policies"
        ButtonTool170.SharedProps.Tag = "Disability Policies.rtf"
        ButtonTool171.SharedProps.Caption = "Discipline Documentation Form"
        ButtonTool171.SharedProps.Tag = "Discipline Documentation Form.rtf"
        ButtonTool172.SharedProps.Caption = "Drug Test Policy"
        ButtonTool172.SharedProps.Tag = "Drug Testing Policy.rtf"
        ButtonTool173.SharedProps.Caption = "Sample Feedback Script"
        ButtonTool173.SharedProps.Tag = "Feedback Script.rtf"
        ButtonTool174.SharedProps.Caption = "Sample of General Work Rules"
        ButtonTool174.SharedProps.Tag = "General Work Rules.rtf"
        ButtonTool175.SharedProps.Caption = "Violence in the Workplace Prevention Policy"
        ButtonTool175.SharedProps.Tag = "Violence in the Workplace Prevention Policy.rtf"
        ButtonTool176.SharedProps.Caption = "Checklist for Handling Workers Compensation Claims"
        ButtonTool176.SharedProps.Tag = "Workers Compensation Claims.rtf"
        ButtonTool177.SharedProps.Caption = "Sample Sexual Harrasement Policy"
        ButtonTool177.SharedProps.Tag = "Sexual Harassment Policy.rtf"
        ButtonTool178.SharedProps.Caption = "Telecommuting Site Checklist"
        ButtonTool178.SharedProps.Tag = "Telecommuting.rtf"
        ButtonTool179.SharedProps.Caption = "All Employees/Daily Time Record"
        ButtonTool179.SharedProps.Tag = "Employee Time Record.rtf"
        ButtonTool180.SharedProps.Caption = "Overtime help: Regular rate checklists and Policy Guidance"
        ButtonTool180.SharedProps.Tag = "Overtime Policy.rtf"
        ButtonTool181.SharedProps.Caption = "Holiday/Vacation Policy"
        ButtonTool181.SharedProps.Tag = "Holiday Vacation Policy.rtf"
        ButtonTool182.SharedProps.Caption = "Sample Progressive Discipline Policy"
        ButtonTool182.SharedProps.Tag = "Sample Progressive Discipline Policy.rtf"
        ButtonTool183.SharedProps.Caption = "Piracy in the worlplace Policy"
        ButtonTool183.SharedProps.Tag = "Privacy in the Workplace Policy.rtf"
        ButtonTool183.SharedProps.Visible = False
        Appearance76.Image = CType(resources.GetObject("Appearance74.Image"), Object)
        ButtonTool184.SharedProps.AppearancesSmall.Appearance = Appearance76
        ButtonTool184.SharedProps.Caption = "9. &Journal"
        ButtonTool184.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool184.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlJ
        PopupMenuTool65.SharedProps.Caption = "Employee Benefits"
        PopupMenuTool65.SharedProps.Category = "MainMenu"
        PopupMenuTool65.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool185, ButtonTool186, ButtonTool187, ButtonTool188, ButtonTool189})
        PopupMenuTool66.SharedProps.Caption = "Employee Contacts"
        PopupMenuTool66.SharedProps.Category = "MainMenu"
        PopupMenuTool66.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool190, ButtonTool191, ButtonTool192})
        PopupMenuTool67.SharedProps.Caption = "Employee Incidents"
        PopupMenuTool67.SharedProps.Category = "MainMenu"
        PopupMenuTool67.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool193, ButtonTool194, ButtonTool195})
        PopupMenuTool68.SharedProps.Caption = "Employee Journal"
        PopupMenuTool68.SharedProps.Category = "MainMenu"
        PopupMenuTool68.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool196, ButtonTool197, ButtonTool198})
        PopupMenuTool69.SharedProps.Caption = "Employee Salary"
        PopupMenuTool69.SharedProps.Category = "MainMenu"
        PopupMenuTool69.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool199, ButtonTool200, ButtonTool201, ButtonTool202})
        PopupMenuTool70.SharedProps.Caption = "Employee"
        PopupMenuTool70.SharedProps.Category = "MainMenu"
        PopupMenuTool70.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool203, ButtonTool204, ButtonTool205, ButtonTool206, ButtonTool207, ButtonTool208, ButtonTool209, ButtonTool210, ButtonTool211})
        PopupMenuTool71.SharedProps.Caption = "Employee Review"
        PopupMenuTool71.SharedProps.Category = "MainMenu"
        PopupMenuTool71.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool212, ButtonTool213, ButtonTool214, ButtonTool215, PopupMenuTool72})
        ButtonTool216.SharedProps.Caption = "Employee Master File"
        ButtonTool217.SharedProps.Caption = "Employee Master File (Detail)"
        ButtonTool218.SharedProps.Caption = "Terminated Employees List"
        ButtonTool219.SharedProps.Caption = "Employee List By Hire Date"
        ButtonTool220.SharedProps.Caption = "Employee List By Birth Date"
        ButtonTool221.SharedProps.Caption = "Review Section List"
        ButtonTool222.SharedProps.Caption = "Employee Review List"
        ButtonTool223.SharedProps.Caption = "Employee Review History"
        ButtonTool224.SharedProps.Caption = "Employee Review History (Detail)"
        PopupMenuTool73.SharedProps.Caption = "Review Comparison"
        PopupMenuTool73.SharedProps.Category = "MainMenu"
        PopupMenuTool73.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool225, ButtonTool226, ButtonTool227, ButtonTool228, ButtonTool229, ButtonTool230})
        ButtonTool231.SharedProps.Caption = "Employee Review Comparison By Type"
        ButtonTool232.SharedProps.Caption = "Employee Review Comparison By Title"
        ButtonTool233.SharedProps.Caption = "Employee Review Comparison By Dept"
        ButtonTool234.SharedProps.Caption = "Employee Review Comparison Grade By Type"
        ButtonTool235.SharedProps.Caption = "Employee Review Comparison Grade By Title"
        ButtonTool236.SharedProps.Caption = "Employee Review Comparison Grade By Dept"
        ButtonTool237.SharedProps.Caption = "Employee Contact List"
        ButtonTool238.SharedProps.Caption = "Employee Contact (Detail)"
        ButtonTool239.SharedProps.Caption = "Employee Emergency Contact List"
        ButtonTool240.SharedProps.Caption = "Company Benefits List"
        ButtonTool241.SharedProps.Caption = "Company Benefits List (Detail)"
        ButtonTool242.SharedProps.Caption = "Employee Benefits List"
        ButtonTool243.SharedProps.Caption = "Employee Benefit Usage"
        ButtonTool244.SharedProps.Caption = "Employee Incidents (Detail)"
        ButtonTool245.SharedProps.Caption = "Employee Incidents By Status"
        ButtonTool246.SharedProps.Caption = "Employee Incidents By Type"
        ButtonTool247.SharedProps.Caption = "Journal Entry Types List"
        ButtonTool248.SharedProps.Caption = "Employee Journal (Detail)"
        ButtonTool249.SharedProps.Caption = "Employee Journal Details (With Notes)"
        ButtonTool250.SharedProps.Caption = "Employee Salary History (Monthly)"
        ButtonTool251.SharedProps.Caption = "Employee Salary History (Yearly)"
        ButtonTool252.SharedProps.Caption = "Employee Salary History (Monthly) By Dept"
        ButtonTool253.SharedProps.Caption = "Employee Salary History (Yearly) By Dept"
        PopupMenuTool74.SharedProps.Caption = "Employee Payroll"
        PopupMenuTool74.SharedProps.Category = "MainMenu"
        PopupMenuTool74.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool254, ButtonTool255})
        PopupMenuTool75.SharedProps.Caption = "Graphs"
        PopupMenuTool75.SharedProps.Category = "MainMenu"
        PopupMenuTool75.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool256, ButtonTool257, ButtonTool258})
        ButtonTool259.SharedProps.Caption = "Graph-Employee Review Comparison By Dept"
        ButtonTool260.SharedProps.Caption = "Graph-Employee Review Comparison By Title"
        ButtonTool261.SharedProps.Caption = "Graph-Employee Review Comparison By Type"
        Appearance77.Image = CType(resources.GetObject("Appearance75.Image"), Object)
        ButtonTool262.SharedProps.AppearancesSmall.Appearance = Appearance77
        ButtonTool262.SharedProps.Caption = "10. Termination"
        ButtonTool262.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlY
        ButtonTool262.SharedProps.ToolTipText = "Shows jshdjkhhdk"
        Appearance78.Image = CType(resources.GetObject("Appearance76.Image"), Object)
        ButtonTool263.SharedProps.AppearancesSmall.Appearance = Appearance78
        ButtonTool263.SharedProps.Caption = "Company"
        ButtonTool263.SharedProps.ToolTipText = "Company Information"
        Appearance79.Image = CType(resources.GetObject("Appearance77.Image"), Object)
        ButtonTool264.SharedProps.AppearancesSmall.Appearance = Appearance79
        ButtonTool264.SharedProps.Caption = "Benefit List"
        ButtonTool264.SharedProps.ToolTipText = "List of Benefits"
        Appearance80.Image = CType(resources.GetObject("Appearance78.Image"), Object)
        ButtonTool265.SharedProps.AppearancesSmall.Appearance = Appearance80
        ButtonTool265.SharedProps.Caption = "Review List"
        ButtonTool265.SharedProps.ToolTipText = "Company Review Form"
        Appearance81.Image = CType(resources.GetObject("Appearance79.Image"), Object)
        ButtonTool266.SharedProps.AppearancesSmall.Appearance = Appearance81
        ButtonTool266.SharedProps.Caption = "Journal Status List"
        ButtonTool266.SharedProps.ToolTipText = "Master Status List Used in Employee Journal"
        Appearance82.Image = CType(resources.GetObject("Appearance80.Image"), Object)
        ButtonTool267.SharedProps.AppearancesSmall.Appearance = Appearance82
        ButtonTool267.SharedProps.Caption = "Journal Entry Types"
        ButtonTool267.SharedProps.ToolTipText = "Master Journal Type List"
        Appearance83.Image = CType(resources.GetObject("Appearance81.Image"), Object)
        ButtonTool268.SharedProps.AppearancesSmall.Appearance = Appearance83
        ButtonTool268.SharedProps.Caption = "Employee Groups"
        Appearance84.Image = CType(resources.GetObject("Appearance82.Image"), Object)
        ButtonTool269.SharedProps.AppearancesSmall.Appearance = Appearance84
        ButtonTool269.SharedProps.Caption = "Employee Master Info"
        ButtonTool269.SharedProps.ToolTipText = "Employee Information"
        Appearance85.Image = CType(resources.GetObject("Appearance83.Image"), Object)
        ButtonTool270.SharedProps.AppearancesSmall.Appearance = Appearance85
        ButtonTool270.SharedProps.Caption = "Employee Contacts"
        ButtonTool270.SharedProps.ToolTipText = "Employee Contacts"
        Appearance86.Image = CType(resources.GetObject("Appearance84.Image"), Object)
        ButtonTool271.SharedProps.AppearancesSmall.Appearance = Appearance86
        ButtonTool271.SharedProps.Caption = "Employee Payroll"
        ButtonTool271.SharedProps.ToolTipText = "Employee Payroll Information"
        Appearance87.Image = CType(resources.GetObject("Appearance85.Image"), Object)
        ButtonTool272.SharedProps.AppearancesSmall.Appearance = Appearance87
        ButtonTool272.SharedProps.Caption = "Employee Review"
        ButtonTool272.SharedProps.ToolTipText = "Employee Reviews"
        Appearance88.Image = CType(resources.GetObject("Appearance86.Image"), Object)
        ButtonTool273.SharedProps.AppearancesSmall.Appearance = Appearance88
        ButtonTool273.SharedProps.Caption = "Incidents"
        Appearance89.Image = CType(resources.GetObject("Appearance87.Image"), Object)
        ButtonTool274.SharedProps.AppearancesSmall.Appearance = Appearance89
        ButtonTool274.SharedProps.Caption = "Salary History"
        ButtonTool274.SharedProps.ToolTipText = "Employee Salary History"
        Appearance90.Image = CType(resources.GetObject("Appearance88.Image"), Object)
        ButtonTool275.SharedProps.AppearancesSmall.Appearance = Appearance90
        ButtonTool275.SharedProps.Caption = "Benefit Usage"
        ButtonTool275.SharedProps.ToolTipText = "Employee Benefit Usage"
        Appearance91.Image = CType(resources.GetObject("Appearance89.Image"), Object)
        ButtonTool276.SharedProps.AppearancesSmall.Appearance = Appearance91
        ButtonTool276.SharedProps.Caption = "Journal"
        ButtonTool276.SharedProps.ToolTipText = "Employee Journal"
        Appearance92.Image = CType(resources.GetObject("Appearance90.Image"), Object)
        ButtonTool277.SharedProps.AppearancesSmall.Appearance = Appearance92
        ButtonTool277.SharedProps.Caption = "Employee Termination"
        ButtonTool277.SharedProps.ToolTipText = "Terminate Employee"
        Appearance93.Image = CType(resources.GetObject("Appearance91.Image"), Object)
        ButtonTool278.SharedProps.AppearancesSmall.Appearance = Appearance93
        ButtonTool278.SharedProps.Caption = "Reports"
        ButtonTool278.SharedProps.ToolTipText = "Reports"
        Appearance94.Image = CType(resources.GetObject("Appearance92.Image"), Object)
        ButtonTool279.SharedProps.AppearancesSmall.Appearance = Appearance94
        ButtonTool279.SharedProps.Caption = "&6. Forms"
        ButtonTool279.SharedProps.Shortcut = System.Windows.Forms.Shortcut.Ctrl6
        ButtonTool279.SharedProps.ToolTipText = "View/Print Standard Forms"
        Appearance95.Image = CType(resources.GetObject("Appearance93.Image"), Object)
        ButtonTool280.SharedProps.AppearancesSmall.Appearance = Appearance95
        ButtonTool280.SharedProps.Caption = "Help"
        Appearance96.Image = CType(resources.GetObject("Appearance94.Image"), Object)
        ButtonTool281.SharedProps.AppearancesSmall.Appearance = Appearance96
        ButtonTool281.SharedProps.Caption = "7. Assign &Benefits"
        ButtonTool281.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        ButtonTool281.SharedProps.ToolTipText = "Assign Benefits to Employees"
        Appearance97.Image = CType(resources.GetObject("Appearance95.Image"), Object)
        ButtonTool282.SharedProps.AppearancesSmall.Appearance = Appearance97
        ButtonTool282.SharedProps.Caption = "Navigator"
        ButtonTool282.SharedProps.ToolTipText = "Open Navigator"
        PopupMenuTool76.SharedProps.Caption = "&Help"
        PopupMenuTool76.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        PopupMenuTool76.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool283, ButtonTool284})
        Appearance98.Image = CType(resources.GetObject("Appearance96.Image"), Object)
        ButtonTool285.SharedProps.AppearancesSmall.Appearance = Appearance98
        ButtonTool285.SharedProps.Caption = "Frequently Asked Questions"
        ButtonTool285.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool285.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlF2
        ButtonTool286.SharedProps.Caption = "Employee Payroll"
        ButtonTool287.SharedProps.Caption = "Employee Withholding"
        ButtonTool288.SharedProps.Caption = "ButtonTool1"
        PopupMenuTool77.SharedProps.Caption = "Company"
        PopupMenuTool77.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool289})
        ButtonTool290.SharedProps.Caption = "Company Information"
        ButtonTool291.SharedProps.Caption = "Employee Profile"
        ButtonTool292.SharedProps.Caption = "Employee Master File By Bill Rate"
        ButtonTool293.SharedProps.Caption = "Employee Master File By Pay Rate"
        ButtonTool294.SharedProps.Caption = "Show/Hide Side Menu"
        ButtonTool295.SharedProps.Caption = "Employee Benefit Usage AsOf "
        ButtonTool296.SharedProps.Caption = "Terminated Employees List (Detail)"
        MdiWindowListTool1.SharedProps.Caption = "MDIWindowListTool"
        MdiWindowListTool1.SharedProps.Category = "MainMenu"
        PopupMenuTool78.SharedProps.Caption = "Windows"
        PopupMenuTool78.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        PopupMenuTool78.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {MdiWindowListTool2})
        Appearance99.Image = CType(resources.GetObject("Appearance97.Image"), Object)
        ButtonTool297.SharedProps.AppearancesSmall.Appearance = Appearance99
        ButtonTool297.SharedProps.Caption = "Contents"
        Appearance100.Image = CType(resources.GetObject("Appearance98.Image"), Object)
        ButtonTool298.SharedProps.AppearancesSmall.Appearance = Appearance100
        ButtonTool298.SharedProps.Caption = "About VelroVio HR"
        Appearance101.Image = CType(resources.GetObject("Appearance99.Image"), Object)
        ButtonTool299.SharedProps.AppearancesSmall.Appearance = Appearance101
        ButtonTool299.SharedProps.Caption = "Get Updates"
        ButtonTool299.SharedProps.Category = "MainMenu"
        ButtonTool300.SharedProps.Caption = "Preferences"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool8, PopupMenuTool12, PopupMenuTool13, ButtonTool29, ButtonTool30, ButtonTool31, ButtonTool32, ButtonTool33, ButtonTool34, ButtonTool35, ButtonTool36, PopupMenuTool14, ButtonTool44, ButtonTool45, ButtonTool46, ButtonTool47,
            ButtonTool48, ButtonTool49, ButtonTool50, PopupMenuTool15, ButtonTool58, ButtonTool59, ButtonTool60, ButtonTool61, ButtonTool62, ButtonTool63, PopupMenuTool16, PopupMenuTool17, ButtonTool74, ButtonTool75, ButtonTool76, PopupMenuTool18,
            ButtonTool77, ButtonTool78, ButtonTool79, ButtonTool80, PopupMenuTool29, PopupMenuTool32, PopupMenuTool33, ButtonTool81, ButtonTool82, PopupMenuTool34, ButtonTool84, ButtonTool85, ButtonTool86, ButtonTool87, ButtonTool88, ButtonTool89,
            ButtonTool90, ButtonTool91, ButtonTool92, ButtonTool93, PopupMenuTool35, PopupMenuTool41, PopupMenuTool42, PopupMenuTool43, PopupMenuTool44, PopupMenuTool50, PopupMenuTool51, PopupMenuTool52, ButtonTool139, ButtonTool140, ButtonTool141, ButtonTool142,
            ButtonTool143, ButtonTool144, ButtonTool145, ButtonTool146, ButtonTool147, ButtonTool148, ButtonTool149, ButtonTool150, ButtonTool151, ButtonTool152, ButtonTool153, ButtonTool154, ButtonTool155, ButtonTool156, ButtonTool157, ButtonTool158,
            ButtonTool159, ButtonTool160, ButtonTool161, ButtonTool162, ButtonTool163, PopupMenuTool53, PopupMenuTool54, PopupMenuTool55, PopupMenuTool56, PopupMenuTool57, PopupMenuTool58, PopupMenuTool59, PopupMenuTool60, PopupMenuTool61, PopupMenuTool62, PopupMenuTool63,
            PopupMenuTool64, ButtonTool164, ButtonTool165, ButtonTool166, ButtonTool167, ButtonTool168, ButtonTool169, ButtonTool170, ButtonTool171, ButtonTool172, ButtonTool173, ButtonTool174, ButtonTool175, ButtonTool176, ButtonTool177, ButtonTool178,
            ButtonTool179, ButtonTool180, ButtonTool181, ButtonTool182, ButtonTool183, ButtonTool184, PopupMenuTool65, PopupMenuTool66, PopupMenuTool67, PopupMenuTool68, PopupMenuTool69, PopupMenuTool70, PopupMenuTool71, ButtonTool216, ButtonTool217, ButtonTool218,
            ButtonTool219, ButtonTool220, ButtonTool221, ButtonTool222, ButtonTool223, ButtonTool224, PopupMenuTool73, ButtonTool231, ButtonTool232, ButtonTool233, ButtonTool234, ButtonTool235, ButtonTool236, ButtonTool237, ButtonTool238, ButtonTool239,
            ButtonTool240, ButtonTool241, ButtonTool242, ButtonTool243, ButtonTool244, ButtonTool245, ButtonTool246, ButtonTool247, ButtonTool248, ButtonTool249, ButtonTool250, ButtonTool251, ButtonTool252, ButtonTool253, PopupMenuTool74, PopupMenuTool75,
            ButtonTool259, ButtonTool260, ButtonTool261, ButtonTool262, ButtonTool263, ButtonTool264, ButtonTool265, ButtonTool266, ButtonTool267, ButtonTool268, ButtonTool269, ButtonTool270, ButtonTool271, ButtonTool272, ButtonTool273, ButtonTool274,
            ButtonTool275, ButtonTool276, ButtonTool277, ButtonTool278, ButtonTool279, ButtonTool280, ButtonTool281, ButtonTool282, PopupMenuTool76, ButtonTool285, ButtonTool286, ButtonTool287, ButtonTool288, PopupMenuTool77, ButtonTool290, ButtonTool291,
            ButtonTool292, ButtonTool293, ButtonTool294, ButtonTool295, ButtonTool296, MdiWindowListTool1, PopupMenuTool78, ButtonTool297, ButtonTool298, ButtonTool299, ButtonTool300})
        '
        '_frmMain_Toolbars_Dock_Area_Right
        '
        Me._frmMain_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMain_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(940, 56)
        Me._frmMain_Toolbars_Dock_Area_Right.Name = "_frmMain_Toolbars_Dock_Area_Right"
        Me._frmMain_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 572)
        Me._frmMain_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmMain_Toolbars_Dock_Area_Top
        '
        Me._frmMain_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMain_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMain_Toolbars_Dock_Area_Top.Name = "_frmMain_Toolbars_Dock_Area_Top"
        Me._frmMain_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(940, 56)
        Me._frmMain_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmMain_Toolbars_Dock_Area_Bottom
        '
        Me._frmMain_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMain_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 628)
        Me._frmMain_Toolbars_Dock_Area_Bottom.Name = "_frmMain_Toolbars_Dock_Area_Bottom"
        Me._frmMain_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(940, 0)
        Me._frmMain_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(940, 647)
        Me.Controls.Add(Me._frmMainAutoHideControl)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.sbfrmMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(790, 590)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VelroVio HR 2008"
        CType(Me.SideExpBQHR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockfrmMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabMngNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
