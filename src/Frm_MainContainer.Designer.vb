Imports DevComponents.DotNetBar
Imports DevComponents.Editors

Partial Class Frm_MainContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ribbon (a tab per screen, each with its panel of bars), the main panel below it where
    ''' the screens are shown, the theme menu and the file dialogs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SuspendLayout()
        '
        'Items
        '
        Me.Btn_Help = New ButtonItem("Btn_Help", "Help")
        Me.Btn_Aboutme = New ButtonItem("Btn_Aboutme", "About")
        Me.Btn_Exit = New ButtonItem("Btn_Exit", "Exit")
        Me.LabelItem3 = New LabelItem With {.Name = "LabelItem3", .Text = "Language"}
        Me.CmbItem_English = New ComboItem With {.Text = "English"}
        Me.CmbItem_Russian = New ComboItem With {.Text = "Russian"}
        Me.cmb_Languages = New ComboBoxItem With {.Name = "cmb_Languages", .ComboWidth = 100}
        Me.cmb_Languages.Items.AddRange(New Object() {Me.CmbItem_English, Me.CmbItem_Russian})
        Me.Btn_KeepTrace = New CheckBoxItem With {.Name = "Btn_KeepTrace", .Text = "Keep trace"}
        Me.CmbItem_Super = New ComboItem With {.Text = "Superimpose"}
        Me.CmbItem_Quad = New ComboItem With {.Text = "Quad view"}
        Me.Cmb_ItemActiveView = New ComboItem With {.Text = "Active view"}
        Me.RBtn_FileOpen = New ButtonItem("RBtn_FileOpen", "Open")
        Me.RBtn_FileClose = New ButtonItem("RBtn_FileClose", "Close / Save")
        Me.Btn_DeleteAllPanels = New ButtonItem("Btn_DeleteAllPanels", "Delete all panels")
        Me.Btn_DeleteAllAlogs = New ButtonItem("Btn_DeleteAllAlogs", "Delete all alogs")
        Me.Btn_DeleteBScans = New ButtonItem("Btn_DeleteBScans", "Delete all B-scans")
        Me.Btn_DeleteInspection = New ButtonItem("Btn_DeleteInspection", "Delete inspection plans")
        Me.Btn_QuickDownload = New ButtonItem("Btn_QuickDownload", "Quick download")
        Me.Btn_ClearPC_Alogs = New ButtonItem("Btn_ClearPC_Alogs", "Clear PC alogs")
        Me.Btn_Clear_PC_Panels = New ButtonItem("Btn_Clear_PC_Panels", "Clear PC panels")
        Me.Btn_Clear_PC_BScans = New ButtonItem("Btn_Clear_PC_BScans", "Clear PC B-scans")
        Me.Btn_Clear_Plans = New ButtonItem("Btn_Clear_Plans", "Clear plans")
        Me.Btn_Home = New ButtonItem("Btn_Home", "Home")
        Me.Btn_FileOpen = New ButtonItem("Btn_FileOpen", "Open")
        Me.Btn_FileSave = New ButtonItem("Btn_FileSave", "Save")
        Me.Btn_SaveAll = New ButtonItem("Btn_SaveAll", "Save all")
        Me.Btn_MergeSave = New ButtonItem("Btn_MergeSave", "Merge save")
        Me.Btn_Current_Settings = New ButtonItem("Btn_Current_Settings", "Current settings")
        Me.Btn_AScanView = New ButtonItem("Btn_AScanView", "A-scan") With {.Checked = True}
        Me.Btn_CalibrationView = New ButtonItem("Btn_CalibrationView", "Calibration")
        Me.Btn_SplitView = New ButtonItem("Btn_SplitView", "Split")
        Me.Btn_ActiveView = New ButtonItem("Btn_ActiveView", "Active")
        Me.Btn_CreateDocument = New ButtonItem("Btn_CreateDocument", "Create document")
        Me.Btn_ExportDocument = New ButtonItem("Btn_ExportDocument", "Export A-scan")
        Me.RBtn_ViewDoc = New ButtonItem("RBtn_ViewDoc", "View document")
        Me.Btn_CloseDocument = New ButtonItem("Btn_CloseDocument", "Save document")
        Me.RBtn_Options = New ButtonItem("RBtn_Options", "Options")
        Me.Btn_QuickPrint = New ButtonItem("Btn_QuickPrint", "Quick print")
        Me.Btn_QuickWeb = New ButtonItem("Btn_QuickWeb", "Quick web")
        Me.Btn_OO_ExportData = New ButtonItem("Btn_OO_ExportData", "Export data")
        Me.Btn_ViewDoc = New ButtonItem("Btn_ViewDoc", "View document")
        Me.Btn_OO_CloseDoc = New ButtonItem("Btn_OO_CloseDoc", "Close document")
        Me.Btn_OO_Options = New ButtonItem("Btn_OO_Options", "Options")
        Me.Btn_WaveformHome = New ButtonItem("Btn_WaveformHome", "Home")
        Me.Btn_OpenIPCollection = New ButtonItem("Btn_OpenIPCollection", "Open plans")
        Me.Btn_SaveIPCollection = New ButtonItem("Btn_SaveIPCollection", "Save plans")
        Me.Btn_Generate_IP = New ButtonItem("Btn_Generate_IP", "Create plan")
        Me.Btn_ImportSonatest = New ButtonItem("Btn_ImportSonatest", "Import plans")
        Me.Btn_Think_importIP = New ButtonItem("Btn_Think_importIP", "Import Excel plan")
        Me.Btn_ImportLansara = New ButtonItem("Btn_ImportLansara", "Import Lansara plan")
        Me.Btn_SaveExcel = New ButtonItem("Btn_SaveExcel", "Save as workbook")
        Me.Btn_ClearLoadedPlans = New ButtonItem("Btn_ClearLoadedPlans", "Clear loaded plans")
        Me.Btn_AdvT_Home = New ButtonItem("Btn_AdvT_Home", "Home")
        Me.Btn_ThickHome = New ButtonItem("Btn_ThickHome", "Home")
        Me.Btn_Upgrade_Home = New ButtonItem("Btn_Upgrade_Home", "Home")
        Me.Btn_LicenceKeyEntry = New ButtonItem("Btn_LicenceKeyEntry", "Licence key")
        Me.Btn_CloseLiceneKey = New ButtonItem("Btn_CloseLiceneKey", "Close") With {.Visible = False}
        Me.ComboItem1 = New ComboItem With {.Text = "Plan 1"}
        Me.ComboItem2 = New ComboItem With {.Text = "Plan 2"}
        Me.ComboItem3 = New ComboItem With {.Text = "Plan 3"}
        Me.Cmb_InspectionPlans = New ComboBoxItem With {.Name = "Cmb_InspectionPlans", .ComboWidth = 160}
        Me.Btn_Display = New ButtonItem("Btn_Display", "Display")
        Me.Btn_DataView = New ButtonItem("Btn_DataView", "Data") With {.AutoCheckOnClick = True}
        Me.Btn_PlanView = New ButtonItem("Btn_PlanView", "Plan") With {.AutoCheckOnClick = True}
        Me.Btn_BLNView = New ButtonItem("Btn_BLNView", "BLN map") With {.AutoCheckOnClick = True}
        Me.Btn_ScanView = New ButtonItem("Btn_ScanView", "Scan")
        Me.Btn_MinMaxView = New ButtonItem("Btn_MinMaxView", "Min / max")
        Me.Btn_RangeView = New ButtonItem("Btn_RangeView", "Range")
        Me.Btn_ExportData = New ButtonItem("Btn_ExportData", "Export to plan")
        Me.Btn_SaveFile = New ButtonItem("Btn_SaveFile", "Save")
        Me.Btn_SaveFile_IPOnly = New ButtonItem("Btn_SaveFile_IPOnly", "Save")
        Me.Btn_OpenIP = New ButtonItem("Btn_OpenIP", "Open")
        Me.Btn_SaveIP = New ButtonItem("Btn_SaveIP", "Export to workbook")
        Me.Btn_SaveInspectionPlan2 = New ButtonItem("Btn_SaveInspectionPlan2", "Save data")
        Me.Btn_SaveExcelFile = New ButtonItem("Btn_SaveExcelFile", "Merge into workbook")
        Me.Btn_OpenCollection = New ButtonItem("Btn_OpenCollection", "Open plans")
        Me.Btn_Save_Collection = New ButtonItem("Btn_Save_Collection", "Save plans")
        Me.Btn_InspectViewHome = New ButtonItem("Btn_InspectViewHome", "Home")
        Me.Btn_OptionsHome = New ButtonItem("Btn_OptionsHome", "Home")
        '
        'Item containers
        '
        Me.ItemContainer2 = NewContainer("ItemContainer2", Me.Btn_Help, Me.Btn_Aboutme)
        Me.ItemContainer3 = NewContainer("ItemContainer3", Me.Btn_Exit)
        Me.ItemContainer1 = NewContainer("ItemContainer1", Me.ItemContainer2, Me.ItemContainer3)
        Me.ItemContainer14 = NewContainer("ItemContainer14", Me.LabelItem3, Me.cmb_Languages)
        Me.ItemContainer8 = NewContainer("ItemContainer8", Me.Btn_DeleteAllPanels, Me.Btn_DeleteAllAlogs, Me.Btn_DeleteBScans)
        Me.ItemContainer7 = NewContainer("ItemContainer7", Me.Btn_DeleteInspection)
        Me.ItemContainer24 = NewContainer("ItemContainer24", Me.Btn_ClearPC_Alogs, Me.Btn_Clear_PC_Panels)
        Me.ItemContainer25 = NewContainer("ItemContainer25", Me.Btn_Clear_PC_BScans)
        Me.ItemContainer17 = NewContainer("ItemContainer17", Me.Btn_Clear_Plans)
        Me.ItemContainer15 = NewContainer("ItemContainer15", Me.Btn_AScanView, Me.Btn_CalibrationView, Me.Btn_SplitView, Me.Btn_ActiveView)
        Me.ItemContainer15.LayoutOrientation = eOrientation.Horizontal
        Me.ItemContainer5 = NewContainer("ItemContainer5", Me.Btn_CreateDocument, Me.Btn_ExportDocument)
        Me.ItemContainer6 = NewContainer("ItemContainer6", Me.RBtn_ViewDoc, Me.Btn_CloseDocument)
        Me.ItemContainer4 = NewContainer("ItemContainer4", Me.RBtn_Options)
        Me.ItemContainer11 = NewContainer("ItemContainer11", Me.Btn_OO_ExportData)
        Me.ItemContainer12 = NewContainer("ItemContainer12", Me.Btn_ViewDoc, Me.Btn_OO_CloseDoc)
        Me.ItemContainer13 = NewContainer("ItemContainer13", Me.Btn_OO_Options)
        Me.ItemContainer10 = NewContainer("ItemContainer10", Me.Btn_OpenIPCollection, Me.Btn_SaveIPCollection)
        Me.ItemContainer16 = NewContainer("ItemContainer16", Me.Btn_Generate_IP)
        Me.ItemContainer20 = NewContainer("ItemContainer20", Me.Btn_ImportSonatest)
        Me.ItemContainer21 = NewContainer("ItemContainer21", Me.Btn_Think_importIP, Me.Btn_ImportLansara)
        Me.ItemContainer23 = NewContainer("ItemContainer23", Me.Btn_ClearLoadedPlans)
        Me.ItemContainer22 = NewContainer("ItemContainer22", Me.Btn_LicenceKeyEntry)
        Me.ItemContainer18 = NewContainer("ItemContainer18", Me.Btn_ScanView, Me.Btn_MinMaxView)
        Me.ItemContainer9 = NewContainer("ItemContainer9", Me.Btn_ExportData)
        Me.ItemContainer19 = NewContainer("ItemContainer19", Me.Btn_OpenCollection, Me.Btn_Save_Collection)
        Me.Office2007StartButton1 = New Office2007StartButton With {.Name = "Office2007StartButton1", .Text = "SDMS"}
        Me.Office2007StartButton1.SubItems.Add(Me.ItemContainer1)
        '
        'Ribbon bars
        '
        Me.RibbonBar4 = NewBar("RibbonBar4", "Settings", Me.ItemContainer14, Me.Btn_KeepTrace)
        Me.RBar_File = NewBar("RBar_File", "File", Me.RBtn_FileOpen, Me.RBtn_FileClose)
        Me.RBar_DFDMemory = NewBar("RBar_DFDMemory", "Instrument memory", Me.ItemContainer8, Me.ItemContainer7)
        Me.Rbar_QuickDownload = NewBar("Rbar_QuickDownload", "Download", Me.Btn_QuickDownload)
        Me.RBar_Clear_Memory = NewBar("RBar_Clear_Memory", "PC memory", Me.ItemContainer24, Me.ItemContainer25)
        Me.Rbar_Clear_Plans = NewBar("Rbar_Clear_Plans", "Plans", Me.ItemContainer17)
        Me.Rbar_Home = NewBar("Rbar_Home", "Home", Me.Btn_Home)
        Me.RBar_Stores_File = NewBar("RBar_Stores_File", "File", Me.Btn_FileOpen, Me.Btn_FileSave, Me.Btn_SaveAll, Me.Btn_MergeSave)
        Me.RBar_CurrentSettings = NewBar("RBar_CurrentSettings", "Instrument", Me.Btn_Current_Settings)
        Me.RBar_Stores_DuelView = NewBar("RBar_Stores_DuelView", "View", Me.ItemContainer15)
        Me.RBar_Export = NewBar("RBar_Export", "Word report", Me.ItemContainer5, Me.ItemContainer6, Me.ItemContainer4)
        Me.Rbar_QuickPrint = NewBar("Rbar_QuickPrint", "Quick report", Me.Btn_QuickPrint, Me.Btn_QuickWeb)
        Me.Rbar_OpenOffice = NewBar("Rbar_OpenOffice", "OpenOffice", Me.ItemContainer11, Me.ItemContainer12, Me.ItemContainer13)
        Me.RBar_Stores_Home = NewBar("RBar_Stores_Home", "Home", Me.Btn_WaveformHome)
        Me.RBar_Files = NewBar("RBar_Files", "Plan collections", Me.ItemContainer10)
        Me.RBar_CreateActions = NewBar("RBar_CreateActions", "Create", Me.ItemContainer16)
        Me.Rbar_Thick_Modes = NewBar("Rbar_Thick_Modes", "Import", Me.ItemContainer20, Me.ItemContainer21)
        Me.Rbar_Thick_Data = NewBar("Rbar_Thick_Data", "Export", Me.Btn_SaveExcel)
        Me.RBar_Loaded = NewBar("RBar_Loaded", "Loaded plans", Me.ItemContainer23)
        Me.RBar_IP_Home = NewBar("RBar_IP_Home", "Home", Me.Btn_AdvT_Home)
        Me.RibbonBar6 = NewBar("RibbonBar6", "Home", Me.Btn_ThickHome)
        Me.RibbonBar8 = NewBar("RibbonBar8", "Home", Me.Btn_Upgrade_Home)
        Me.RBar_LicenceKey = NewBar("RBar_LicenceKey", "Licence", Me.ItemContainer22)
        Me.RBarClose = NewBar("RBarClose", "Close", Me.Btn_CloseLiceneKey)
        Me.RBarClose.Visible = False
        Me.RBar_Valid_Plans = NewBar("RBar_Valid_Plans", "Plans", Me.Cmb_InspectionPlans, Me.Btn_Display)
        Me.RBar_DataView = NewBar("RBar_DataView", "Show", Me.Btn_DataView, Me.Btn_PlanView, Me.Btn_BLNView)
        Me.RBar_ViewType = NewBar("RBar_ViewType", "View type", Me.ItemContainer18, Me.Btn_RangeView)
        Me.Rbar_ExportData = NewBar("Rbar_ExportData", "Export", Me.ItemContainer9)
        Me.RBar_DA_File = NewBar("RBar_DA_File", "File", Me.Btn_OpenIP, Me.Btn_SaveFile, Me.Btn_SaveFile_IPOnly, Me.Btn_SaveInspectionPlan2,
                                 Me.Btn_SaveIP, Me.Btn_SaveExcelFile)
        Me.RibbonBar2 = NewBar("RibbonBar2", "Plan collections", Me.ItemContainer19)
        Me.Rbar_DA_Home = NewBar("Rbar_DA_Home", "Home", Me.Btn_InspectViewHome)
        Me.RibbonBar1 = NewBar("RibbonBar1", "Home", Me.Btn_OptionsHome)
        '
        'Ribbon panels and tabs
        '
        Me.RibbonPanel1 = NewPanel("RibbonPanel1", Me.RibbonBar4)
        Me.RPan_DataTransfer = NewPanel("RPan_DataTransfer", Me.RBar_File, Me.RBar_DFDMemory, Me.Rbar_QuickDownload, Me.RBar_Clear_Memory,
                                        Me.Rbar_Clear_Plans, Me.Rbar_Home)
        Me.RPanel_StoresMenu = NewPanel("RPanel_StoresMenu", Me.RBar_Stores_File, Me.RBar_CurrentSettings, Me.RBar_Stores_DuelView,
                                        Me.RBar_Export, Me.Rbar_QuickPrint, Me.Rbar_OpenOffice, Me.RBar_Stores_Home)
        Me.Rbar_Thickness = NewPanel("Rbar_Thickness", Me.RBar_Files, Me.RBar_CreateActions, Me.Rbar_Thick_Modes, Me.Rbar_Thick_Data,
                                     Me.RBar_Loaded, Me.RBar_IP_Home)
        Me.RibbonPanel3 = NewPanel("RibbonPanel3", Me.RibbonBar6)
        Me.RibbonPanel5 = NewPanel("RibbonPanel5", Me.RBar_LicenceKey, Me.RBarClose, Me.RibbonBar8)
        Me.RPanel_DataAnalysis = NewPanel("RPanel_DataAnalysis", Me.RBar_Valid_Plans, Me.RBar_DataView, Me.RBar_ViewType, Me.Rbar_ExportData,
                                          Me.RBar_DA_File, Me.RibbonBar2, Me.Rbar_DA_Home)
        Me.RibbonPanel2 = NewPanel("RibbonPanel2", Me.RibbonBar1)
        Me.RTab_Settings = New RibbonTabItem With {.Name = "RTab_Settings", .Text = "Home", .Panel = Me.RibbonPanel1}
        Me.Rtab_Transfer = New RibbonTabItem With {.Name = "Rtab_Transfer", .Text = "Transfer", .Panel = Me.RPan_DataTransfer}
        Me.RTab_Waveforms = New RibbonTabItem With {.Name = "RTab_Waveforms", .Text = "Waveforms", .Panel = Me.RPanel_StoresMenu}
        Me.RTab_AdvThickness = New RibbonTabItem With {.Name = "RTab_AdvThickness", .Text = "Inspection plans", .Panel = Me.Rbar_Thickness}
        Me.RTab_Thickness = New RibbonTabItem With {.Name = "RTab_Thickness", .Text = "Thickness", .Panel = Me.RibbonPanel3}
        Me.RTab_Upgrades = New RibbonTabItem With {.Name = "RTab_Upgrades", .Text = "Upgrades", .Panel = Me.RibbonPanel5}
        Me.RTab_InspectionPView = New RibbonTabItem With {.Name = "RTab_InspectionPView", .Text = "Inspection view", .Panel = Me.RPanel_DataAnalysis}
        Me.RTab_Options = New RibbonTabItem With {.Name = "RTab_Options", .Text = "Options", .Panel = Me.RibbonPanel2}
        '
        'Rib_MainMenu
        '
        Me.Rib_MainMenu = New RibbonControl With {.Name = "Rib_MainMenu", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 136}
        Me.Rib_MainMenu.Controls.AddRange(New System.Windows.Forms.Control() {Me.RibbonPanel1, Me.RPan_DataTransfer, Me.RPanel_StoresMenu,
            Me.Rbar_Thickness, Me.RibbonPanel3, Me.RibbonPanel5, Me.RPanel_DataAnalysis, Me.RibbonPanel2})
        Me.Rib_MainMenu.Items.AddRange(New BaseItem() {Me.Office2007StartButton1, Me.RTab_Settings, Me.Rtab_Transfer, Me.RTab_Waveforms,
            Me.RTab_AdvThickness, Me.RTab_Thickness, Me.RTab_Upgrades, Me.RTab_InspectionPView, Me.RTab_Options})
        Me.Rib_MainMenu.SelectedRibbonTabItem = Me.RTab_Settings
        For Each Tab As RibbonTabItem In New RibbonTabItem() {Me.Rtab_Transfer, Me.RTab_Waveforms, Me.RTab_AdvThickness, Me.RTab_Thickness,
                                                             Me.RTab_Upgrades, Me.RTab_InspectionPView, Me.RTab_Options}
            Tab.Visible = False
        Next
        '
        'Pnl_SDMS3MainControl
        '
        Me.Pnl_SDMS3MainControl = New System.Windows.Forms.Panel With {.Name = "Pnl_SDMS3MainControl", .Dock = System.Windows.Forms.DockStyle.Fill}
        '
        'Ctx_MenuTheme
        '
        Me.Ctxm_Blue = New System.Windows.Forms.ToolStripMenuItem("Blue") With {.Name = "Ctxm_Blue"}
        Me.Ctxm_Black = New System.Windows.Forms.ToolStripMenuItem("Black") With {.Name = "Ctxm_Black"}
        Me.Ctxm_Silver = New System.Windows.Forms.ToolStripMenuItem("Silver") With {.Name = "Ctxm_Silver"}
        Me.Ctxm_VistaGlass = New System.Windows.Forms.ToolStripMenuItem("Vista glass") With {.Name = "Ctxm_VistaGlass"}
        Me.Ctx_MenuTheme = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "Ctx_MenuTheme"}
        Me.Ctx_MenuTheme.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ctxm_Blue, Me.Ctxm_Black, Me.Ctxm_Silver, Me.Ctxm_VistaGlass})
        '
        'Dialogs and image lists
        '
        Me.FDlg_OpenFile = New System.Windows.Forms.OpenFileDialog With {.Filter = "Data files (*.dfd;*.dfl)|*.dfd;*.dfl|All files (*.*)|*.*"}
        Me.FDlg_SaveFile = New System.Windows.Forms.SaveFileDialog With {.Filter = "Data files (*.dfd)|*.dfd", .DefaultExt = "dfd"}
        Me.Dlg_DirectorySelect = New System.Windows.Forms.FolderBrowserDialog
        Me.Img_ConnectBtn = New System.Windows.Forms.ImageList(Me.components)
        Me.ImList_Flags = New System.Windows.Forms.ImageList(Me.components)
        '
        'Frm_MainContainer
        '
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.Pnl_SDMS3MainControl)
        Me.Controls.Add(Me.Rib_MainMenu)
        Me.Name = "Frm_MainContainer"
        Me.Text = "SDMS"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Function NewContainer(ByVal Name As String, ByVal ParamArray Items() As BaseItem) As ItemContainer
        Dim Container As New ItemContainer With {.Name = Name, .LayoutOrientation = eOrientation.Vertical}
        Container.SubItems.AddRange(Items)
        Return Container
    End Function

    Private Shared Function NewBar(ByVal Name As String, ByVal Caption As String, ByVal ParamArray Items() As BaseItem) As RibbonBar
        Dim Bar As New RibbonBar With {.Name = Name, .Text = Caption, .Dock = System.Windows.Forms.DockStyle.Left}
        Bar.Items.AddRange(Items)
        Return Bar
    End Function

    ''' <summary>A panel with its bars from left to right.</summary>
    Private Shared Function NewPanel(ByVal Name As String, ByVal ParamArray Bars() As RibbonBar) As RibbonPanel
        Dim Panel As New RibbonPanel With {.Name = Name}
        For Index As Integer = Bars.GetUpperBound(0) To 0 Step -1
            Panel.Controls.Add(Bars(Index))
        Next
        Return Panel
    End Function

End Class
