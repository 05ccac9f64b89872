Partial Class Frm_MainContainer
    Inherits System.Windows.Forms.Form

    Friend WithEvents Rib_MainMenu As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RPan_DataTransfer As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RPanel_StoresMenu As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents Rtab_Transfer As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RTab_Waveforms As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Office2007StartButton1 As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents Btn_Exit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel5 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents Rbar_Thickness As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RTab_AdvThickness As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RTab_Upgrades As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Pnl_SDMS3MainControl As System.Windows.Forms.Panel
    Friend WithEvents RBar_Stores_File As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents Ctx_MenuTheme As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Ctxm_Blue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctxm_Black As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctxm_Silver As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctxm_VistaGlass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RBar_File As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents RBtn_FileOpen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBtn_FileClose As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_FileOpen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_FileSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBar_Export As DevComponents.DotNetBar.RibbonBar

    Friend WithEvents ItemContainer5 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents Btn_CreateDocument As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_ExportDocument As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer6 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents RBtn_ViewDoc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_CloseDocument As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer4 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents RBtn_Options As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Img_ConnectBtn As System.Windows.Forms.ImageList
    Friend WithEvents RBar_DFDMemory As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer8 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents Btn_DeleteAllPanels As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_DeleteAllAlogs As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Rbar_OpenOffice As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer11 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer12 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer13 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents Btn_OO_ExportData As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_ViewDoc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_OO_CloseDoc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_OO_Options As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Rbar_QuickPrint As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents Btn_QuickPrint As DevComponents.DotNetBar.ButtonItem
End Class
