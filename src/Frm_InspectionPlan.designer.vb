Partial Class Frm_InspectionPlan
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_InspectionPlan))
		Me.Pnl_Background = New DevComponents.DotNetBar.PanelEx
		Me.Wzr_Import_IP = New DevComponents.DotNetBar.PanelEx
		Me.WbkView_Excel = New SpreadsheetGear.Windows.Forms.WorkbookView
		Me.TabControl1 = New DevComponents.DotNetBar.TabControl
		Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
		Me.Button1 = New System.Windows.Forms.Button
		Me.Btn_ThicknessMEA_Set = New System.Windows.Forms.Button
		Me.Txt_Thickness_MEA = New System.Windows.Forms.TextBox
		Me.Lbl_ThicknessMeasurements = New System.Windows.Forms.Label
		Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
		Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
		Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
		Me.Pnl_PlanView = New DevComponents.DotNetBar.PanelEx
		Me.Btn_ClosePlanView = New DevComponents.DotNetBar.ButtonX
		Me.WKbook_PlanView = New SpreadsheetGear.Windows.Forms.WorkbookView
		Me.WZR_InspectionPLan = New DevComponents.DotNetBar.PanelEx
		Me.Btn_Wrz_IP_Back = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Wrz_IP_Cancel = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Wzr_IP_Confirm = New DevComponents.DotNetBar.ButtonX
		Me.Btn_ConfirmPlan = New DevComponents.DotNetBar.ButtonItem
		Me.Btn_Confirmplan_excel = New DevComponents.DotNetBar.ButtonItem
		Me.WkBook_CylanexInspectionPlan = New SpreadsheetGear.Windows.Forms.WorkbookView
		Me.WZR_Previous_Readings = New DevComponents.DotNetBar.PanelEx
		Me.Btn_Wrz_Previous_Cancel = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Wzr_Previous_Back = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Wzr_Previous_Next = New DevComponents.DotNetBar.ButtonX
		Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
		Me.Btn_Add_to_Plan = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Select_Range = New DevComponents.DotNetBar.ButtonX
		Me.Txt_SelectionRange = New System.Windows.Forms.TextBox
		Me.Lbl_Label_Text = New System.Windows.Forms.Label
		Me.Btn_LoadSheel = New DevComponents.DotNetBar.ButtonX
		Me.WBkView_Previous = New SpreadsheetGear.Windows.Forms.WorkbookView
		Me.WZR_IPSettings = New DevComponents.DotNetBar.PanelEx
		Me.Btn_Wzr_IPSettings_Cancel = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Wzr_IPSettings_Next = New DevComponents.DotNetBar.ButtonX
		Me.Grp_Inspect_Settings = New DevComponents.DotNetBar.Controls.GroupPanel
		Me.Chk_Num_Colms = New DevComponents.DotNetBar.Controls.CheckBoxX
		Me.Cmb_NotesMode = New DevComponents.DotNetBar.Controls.ComboBoxEx
		Me.Cmb_Item_LongPress = New DevComponents.Editors.ComboItem
		Me.Cmb_item_AlwaysAsk = New DevComponents.Editors.ComboItem
		Me.LabelX2 = New DevComponents.DotNetBar.LabelX
		Me.Chk_AlarmEnabled = New DevComponents.DotNetBar.Controls.CheckBoxX
		Me.Chk_SequenceTest = New DevComponents.DotNetBar.Controls.CheckBoxX
		Me.Lbl_CustomTitles = New DevComponents.DotNetBar.LabelX
		Me.Txt_Sheets = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Sheets = New DevComponents.DotNetBar.LabelX
		Me.Chk_Previous_Readings = New DevComponents.DotNetBar.Controls.CheckBoxX
		Me.Lbl_Include_Previous_Readings = New DevComponents.DotNetBar.LabelX
		Me.Lbl_Alarms = New DevComponents.DotNetBar.LabelX
		Me.Txt_AlarmMax = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_AlarmsMax = New DevComponents.DotNetBar.LabelX
		Me.Txt_AlarmMin = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_AlarmMin = New DevComponents.DotNetBar.LabelX
		Me.Txt_GridColumns = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Cols = New DevComponents.DotNetBar.LabelX
		Me.Txt_GridRows = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Rows = New DevComponents.DotNetBar.LabelX
		Me.Cmb_StoreMode = New DevComponents.DotNetBar.Controls.ComboBoxEx
		Me.CmbI_Optional = New DevComponents.Editors.ComboItem
		Me.CmbI_Calibration = New DevComponents.Editors.ComboItem
		Me.CmbI_Ascan = New DevComponents.Editors.ComboItem
		Me.CmbI_BScan = New DevComponents.Editors.ComboItem
		Me.Lbl_StoreMode = New DevComponents.DotNetBar.LabelX
		Me.Cmd_Increment_Mode = New DevComponents.DotNetBar.Controls.ComboBoxEx
		Me.ComboItem4 = New DevComponents.Editors.ComboItem
		Me.ComboItem3 = New DevComponents.Editors.ComboItem
		Me.Lbl_Increment_mode = New DevComponents.DotNetBar.LabelX
		Me.Cmb_GridMode = New DevComponents.DotNetBar.Controls.ComboBoxEx
		Me.CmbI_1DSelect = New DevComponents.Editors.ComboItem
		Me.CmbI_2DSelect = New DevComponents.Editors.ComboItem
		Me.Lbl_GridMode = New DevComponents.DotNetBar.LabelX
		Me.Txt_Location_ID = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Txt_LocationNotes = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Location_Notes = New DevComponents.DotNetBar.LabelX
		Me.Lbl_LocationID = New DevComponents.DotNetBar.LabelX
		Me.WZR_IPNotes = New DevComponents.DotNetBar.PanelEx
		Me.Btn_Wrz_Notes_Cancel = New DevComponents.DotNetBar.ButtonX
		Me.Grp_Notes = New DevComponents.DotNetBar.Controls.GroupPanel
		Me.Btn_NotesImport = New DevComponents.DotNetBar.ButtonX
		Me.Txt_Note1 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Txt_Note15 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes15 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note14 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes14 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note13 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes13 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note12 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes12 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note11 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes11 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note10 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes10 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note9 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes9 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note8 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes8 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note7 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes7 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note6 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes6 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note5 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes5 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note4 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes4 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note3 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes3 = New DevComponents.DotNetBar.LabelX
		Me.Txt_Note2 = New DevComponents.DotNetBar.Controls.TextBoxX
		Me.Lbl_Notes2 = New DevComponents.DotNetBar.LabelX
		Me.Lbl_Notes1 = New DevComponents.DotNetBar.LabelX
		Me.Btn_Wzr_Notes_Back = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Wzr_Notes_Next = New DevComponents.DotNetBar.ButtonX
		Me.WZR_CustomLebels = New DevComponents.DotNetBar.PanelEx
		Me.Btn_Wzr_Custom_Cancel = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Wzr_CustomLebels_Back = New DevComponents.DotNetBar.ButtonX
		Me.Btn_Wzr_CustomLabels_Next = New DevComponents.DotNetBar.ButtonX
		Me.Grp_3D_Locations = New DevComponents.DotNetBar.Controls.GroupPanel
		Me.Btn_Import_X_Text = New DevComponents.DotNetBar.ButtonX
		Me.Btn_ImportY_Text = New DevComponents.DotNetBar.ButtonX
		Me.Grd_ColumnText = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.Grd_RowText = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.Grd_WorksheetNames = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.Grp_IP_SummaryData = New DevComponents.DotNetBar.Controls.GroupPanel
		Me.Txt_NotesMode = New DevComponents.DotNetBar.LabelX
		Me.Txt_AlarmH = New DevComponents.DotNetBar.LabelX
		Me.Txt_AlarmL = New DevComponents.DotNetBar.LabelX
		Me.Txt_Store = New DevComponents.DotNetBar.LabelX
		Me.Txt_Increment = New DevComponents.DotNetBar.LabelX
		Me.Txt_Grid_Y = New DevComponents.DotNetBar.LabelX
		Me.Txt_Grid_X = New DevComponents.DotNetBar.LabelX
		Me.Txt_GridMode = New DevComponents.DotNetBar.LabelX
		Me.Txt_Notes = New DevComponents.DotNetBar.LabelX
		Me.Txt_PlanDescription = New DevComponents.DotNetBar.LabelX
		Me.Txt_PlanName = New DevComponents.DotNetBar.LabelX
		Me.Lbl_GridMax_Y = New DevComponents.DotNetBar.LabelX
		Me.Lbl_GridMax_X = New DevComponents.DotNetBar.LabelX
		Me.Lbl_Notes = New DevComponents.DotNetBar.LabelX
		Me.Lbl_AlarmH = New DevComponents.DotNetBar.LabelX
		Me.Lbl_AlarmL = New DevComponents.DotNetBar.LabelX
		Me.Lbl_Store = New DevComponents.DotNetBar.LabelX
		Me.Lbl_Increment = New DevComponents.DotNetBar.LabelX
		Me.Lbl_GridMax_T = New DevComponents.DotNetBar.LabelX
		Me.Lbl_Grid_Mode = New DevComponents.DotNetBar.LabelX
		Me.Lbl_PlanNotes = New DevComponents.DotNetBar.LabelX
		Me.Lbl_PlanDescription = New DevComponents.DotNetBar.LabelX
		Me.Lbl_PlanName = New DevComponents.DotNetBar.LabelX
		Me.LstView_Inspections = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
		Me.ImL_LargeIcons = New System.Windows.Forms.ImageList(Me.components)
		Me.ImL_Icons = New System.Windows.Forms.ImageList(Me.components)
		Me.Wbk_Loadcheck = New SpreadsheetGear.Windows.Forms.WorkbookView
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.CtxMenu_PlanOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.CtxItem_RecallPlan = New System.Windows.Forms.ToolStripMenuItem
		Me.ViewPlanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CtxItem_DeletePlan = New System.Windows.Forms.ToolStripMenuItem
		Me.CtxItem_SavePlan = New System.Windows.Forms.ToolStripMenuItem
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.Dlg_SavIPPlans = New System.Windows.Forms.SaveFileDialog
		Me.Dlg_OpenIPPlans = New System.Windows.Forms.OpenFileDialog
		Me.Pnl_Background.SuspendLayout()
		Me.Wzr_Import_IP.SuspendLayout()
		CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabControl1.SuspendLayout()
		Me.TabControlPanel2.SuspendLayout()
		Me.Pnl_PlanView.SuspendLayout()
		Me.WZR_InspectionPLan.SuspendLayout()
		Me.WZR_Previous_Readings.SuspendLayout()
		Me.GroupPanel1.SuspendLayout()
		Me.WZR_IPSettings.SuspendLayout()
		Me.Grp_Inspect_Settings.SuspendLayout()
		Me.WZR_IPNotes.SuspendLayout()
		Me.Grp_Notes.SuspendLayout()
		Me.WZR_CustomLebels.SuspendLayout()
		Me.Grp_3D_Locations.SuspendLayout()
		CType(Me.Grd_ColumnText, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Grd_RowText, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Grd_WorksheetNames, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Grp_IP_SummaryData.SuspendLayout()
		Me.CtxMenu_PlanOptions.SuspendLayout()
		Me.SuspendLayout()
		'
		'Pnl_Background
		'
		Me.Pnl_Background.CanvasColor = System.Drawing.SystemColors.Control
		Me.Pnl_Background.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.Pnl_Background.Controls.Add(Me.Wzr_Import_IP)
		Me.Pnl_Background.Controls.Add(Me.Pnl_PlanView)
		Me.Pnl_Background.Controls.Add(Me.WZR_InspectionPLan)
		Me.Pnl_Background.Controls.Add(Me.WZR_Previous_Readings)
		Me.Pnl_Background.Controls.Add(Me.WZR_IPSettings)
		Me.Pnl_Background.Controls.Add(Me.WZR_IPNotes)
		Me.Pnl_Background.Controls.Add(Me.WZR_CustomLebels)
		Me.Pnl_Background.Controls.Add(Me.Grp_IP_SummaryData)
		Me.Pnl_Background.Controls.Add(Me.LstView_Inspections)
		Me.Pnl_Background.Controls.Add(Me.Wbk_Loadcheck)
		resources.ApplyResources(Me.Pnl_Background, "Pnl_Background")
		Me.Pnl_Background.Name = "Pnl_Background"
		Me.Pnl_Background.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.Pnl_Background.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.Pnl_Background.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.Pnl_Background.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
		Me.Pnl_Background.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.Pnl_Background.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.Pnl_Background.Style.GradientAngle = 90
		'
		'Wzr_Import_IP
		'
		Me.Wzr_Import_IP.CanvasColor = System.Drawing.SystemColors.Control
		Me.Wzr_Import_IP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.Wzr_Import_IP.Controls.Add(Me.WbkView_Excel)
		Me.Wzr_Import_IP.Controls.Add(Me.TabControl1)
		resources.ApplyResources(Me.Wzr_Import_IP, "Wzr_Import_IP")
		Me.Wzr_Import_IP.Name = "Wzr_Import_IP"
		Me.Wzr_Import_IP.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.Wzr_Import_IP.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.Wzr_Import_IP.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.Wzr_Import_IP.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedOuter
		Me.Wzr_Import_IP.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.Wzr_Import_IP.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.Wzr_Import_IP.Style.GradientAngle = 90
		'
		'WbkView_Excel
		'
		resources.ApplyResources(Me.WbkView_Excel, "WbkView_Excel")
		Me.WbkView_Excel.Name = "WbkView_Excel"
		Me.WbkView_Excel.WorkbookSetState = resources.GetString("WbkView_Excel.WorkbookSetState")
		'
		'TabControl1
		'
		Me.TabControl1.BackColor = System.Drawing.Color.Transparent
		Me.TabControl1.CanReorderTabs = True
		Me.TabControl1.ColorScheme.TabBackground = System.Drawing.Color.Transparent
		Me.TabControl1.ColorScheme.TabBackground2 = System.Drawing.Color.Transparent
		Me.TabControl1.ColorScheme.TabItemBackgroundColorBlend.AddRange(New DevComponents.DotNetBar.BackgroundColorBlend() {New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(249, Byte), Integer)), 0.0!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(248, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(245, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(247, Byte), Integer)), 1.0!)})
		Me.TabControl1.ColorScheme.TabItemHotBackgroundColorBlend.AddRange(New DevComponents.DotNetBar.BackgroundColorBlend() {New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(235, Byte), Integer)), 0.0!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(168, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(89, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(141, Byte), Integer)), 1.0!)})
		Me.TabControl1.ColorScheme.TabItemSelectedBackgroundColorBlend.AddRange(New DevComponents.DotNetBar.BackgroundColorBlend() {New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.White, 0.0!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer)), 1.0!)})
		Me.TabControl1.Controls.Add(Me.TabControlPanel2)
		Me.TabControl1.Controls.Add(Me.TabControlPanel1)
		resources.ApplyResources(Me.TabControl1, "TabControl1")
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
		Me.TabControl1.SelectedTabIndex = 0
		Me.TabControl1.Style = DevComponents.DotNetBar.eTabStripStyle.VS2005Document
		Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
		Me.TabControl1.Tabs.Add(Me.TabItem3)
		Me.TabControl1.Tabs.Add(Me.TabItem2)
		Me.TabControl1.ThemeAware = True
		'
		'TabControlPanel2
		'
		Me.TabControlPanel2.Controls.Add(Me.Button1)
		Me.TabControlPanel2.Controls.Add(Me.Btn_ThicknessMEA_Set)
		Me.TabControlPanel2.Controls.Add(Me.Txt_Thickness_MEA)
		Me.TabControlPanel2.Controls.Add(Me.Lbl_ThicknessMeasurements)
		resources.ApplyResources(Me.TabControlPanel2, "TabControlPanel2")
		Me.TabControlPanel2.Name = "TabControlPanel2"
		Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
		Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
		Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
		Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
					Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
		Me.TabControlPanel2.Style.GradientAngle = 90
		Me.TabControlPanel2.TabItem = Me.TabItem3
		'
		'Button1
		'
		resources.ApplyResources(Me.Button1, "Button1")
		Me.Button1.Name = "Button1"
		Me.Button1.UseVisualStyleBackColor = True
		'
		'Btn_ThicknessMEA_Set
		'
		resources.ApplyResources(Me.Btn_ThicknessMEA_Set, "Btn_ThicknessMEA_Set")
		Me.Btn_ThicknessMEA_Set.Name = "Btn_ThicknessMEA_Set"
		Me.Btn_ThicknessMEA_Set.UseVisualStyleBackColor = True
		'
		'Txt_Thickness_MEA
		'
		resources.ApplyResources(Me.Txt_Thickness_MEA, "Txt_Thickness_MEA")
		Me.Txt_Thickness_MEA.Name = "Txt_Thickness_MEA"
		'
		'Lbl_ThicknessMeasurements
		'
		resources.ApplyResources(Me.Lbl_ThicknessMeasurements, "Lbl_ThicknessMeasurements")
		Me.Lbl_ThicknessMeasurements.BackColor = System.Drawing.Color.Transparent
		Me.Lbl_ThicknessMeasurements.Name = "Lbl_ThicknessMeasurements"
		'
		'TabItem3
		'
		Me.TabItem3.AttachedControl = Me.TabControlPanel2
		Me.TabItem3.Name = "TabItem3"
		resources.ApplyResources(Me.TabItem3, "TabItem3")
		'
		'TabControlPanel1
		'
		resources.ApplyResources(Me.TabControlPanel1, "TabControlPanel1")
		Me.TabControlPanel1.Name = "TabControlPanel1"
		Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
		Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
		Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
		Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
					Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
		Me.TabControlPanel1.Style.GradientAngle = 90
		Me.TabControlPanel1.TabItem = Me.TabItem2
		'
		'TabItem2
		'
		Me.TabItem2.AttachedControl = Me.TabControlPanel1
		Me.TabItem2.Name = "TabItem2"
		resources.ApplyResources(Me.TabItem2, "TabItem2")
		'
		'Pnl_PlanView
		'
		Me.Pnl_PlanView.CanvasColor = System.Drawing.SystemColors.Control
		Me.Pnl_PlanView.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.Pnl_PlanView.Controls.Add(Me.Btn_ClosePlanView)
		Me.Pnl_PlanView.Controls.Add(Me.WKbook_PlanView)
		resources.ApplyResources(Me.Pnl_PlanView, "Pnl_PlanView")
		Me.Pnl_PlanView.Name = "Pnl_PlanView"
		Me.Pnl_PlanView.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.Pnl_PlanView.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.Pnl_PlanView.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.Pnl_PlanView.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
		Me.Pnl_PlanView.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.Pnl_PlanView.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.Pnl_PlanView.Style.GradientAngle = 90
		'
		'Btn_ClosePlanView
		'
		Me.Btn_ClosePlanView.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_ClosePlanView.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_ClosePlanView, "Btn_ClosePlanView")
		Me.Btn_ClosePlanView.Name = "Btn_ClosePlanView"
		'
		'WKbook_PlanView
		'
		resources.ApplyResources(Me.WKbook_PlanView, "WKbook_PlanView")
		Me.WKbook_PlanView.Name = "WKbook_PlanView"
		Me.WKbook_PlanView.WorkbookSetState = resources.GetString("WKbook_PlanView.WorkbookSetState")
		'
		'WZR_InspectionPLan
		'
		Me.WZR_InspectionPLan.CanvasColor = System.Drawing.SystemColors.Control
		Me.WZR_InspectionPLan.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.WZR_InspectionPLan.Controls.Add(Me.Btn_Wrz_IP_Back)
		Me.WZR_InspectionPLan.Controls.Add(Me.Btn_Wrz_IP_Cancel)
		Me.WZR_InspectionPLan.Controls.Add(Me.Btn_Wzr_IP_Confirm)
		Me.WZR_InspectionPLan.Controls.Add(Me.WkBook_CylanexInspectionPlan)
		resources.ApplyResources(Me.WZR_InspectionPLan, "WZR_InspectionPLan")
		Me.WZR_InspectionPLan.Name = "WZR_InspectionPLan"
		Me.WZR_InspectionPLan.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.WZR_InspectionPLan.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.WZR_InspectionPLan.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.WZR_InspectionPLan.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedOuter
		Me.WZR_InspectionPLan.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.WZR_InspectionPLan.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.WZR_InspectionPLan.Style.GradientAngle = 90
		'
		'Btn_Wrz_IP_Back
		'
		Me.Btn_Wrz_IP_Back.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wrz_IP_Back.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wrz_IP_Back, "Btn_Wrz_IP_Back")
		Me.Btn_Wrz_IP_Back.Name = "Btn_Wrz_IP_Back"
		'
		'Btn_Wrz_IP_Cancel
		'
		Me.Btn_Wrz_IP_Cancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wrz_IP_Cancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wrz_IP_Cancel, "Btn_Wrz_IP_Cancel")
		Me.Btn_Wrz_IP_Cancel.Name = "Btn_Wrz_IP_Cancel"
		'
		'Btn_Wzr_IP_Confirm
		'
		Me.Btn_Wzr_IP_Confirm.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_IP_Confirm.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_IP_Confirm, "Btn_Wzr_IP_Confirm")
		Me.Btn_Wzr_IP_Confirm.Name = "Btn_Wzr_IP_Confirm"
		Me.Btn_Wzr_IP_Confirm.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Btn_ConfirmPlan, Me.Btn_Confirmplan_excel})
		'
		'Btn_ConfirmPlan
		'
		Me.Btn_ConfirmPlan.Name = "Btn_ConfirmPlan"
		resources.ApplyResources(Me.Btn_ConfirmPlan, "Btn_ConfirmPlan")
		'
		'Btn_Confirmplan_excel
		'
		Me.Btn_Confirmplan_excel.Name = "Btn_Confirmplan_excel"
		resources.ApplyResources(Me.Btn_Confirmplan_excel, "Btn_Confirmplan_excel")
		'
		'WkBook_CylanexInspectionPlan
		'
		Me.WkBook_CylanexInspectionPlan.AllowEditCommands = False
		Me.WkBook_CylanexInspectionPlan.AllowRangeExplorer = False
		Me.WkBook_CylanexInspectionPlan.AllowShapeExplorer = False
		Me.WkBook_CylanexInspectionPlan.AllowWorkbookDesigner = False
		Me.WkBook_CylanexInspectionPlan.AllowWorkbookExplorer = False
		resources.ApplyResources(Me.WkBook_CylanexInspectionPlan, "WkBook_CylanexInspectionPlan")
		Me.WkBook_CylanexInspectionPlan.Name = "WkBook_CylanexInspectionPlan"
		Me.WkBook_CylanexInspectionPlan.WorkbookSetState = resources.GetString("WkBook_CylanexInspectionPlan.WorkbookSetState")
		'
		'WZR_Previous_Readings
		'
		Me.WZR_Previous_Readings.CanvasColor = System.Drawing.SystemColors.Control
		Me.WZR_Previous_Readings.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.WZR_Previous_Readings.Controls.Add(Me.Btn_Wrz_Previous_Cancel)
		Me.WZR_Previous_Readings.Controls.Add(Me.Btn_Wzr_Previous_Back)
		Me.WZR_Previous_Readings.Controls.Add(Me.Btn_Wzr_Previous_Next)
		Me.WZR_Previous_Readings.Controls.Add(Me.GroupPanel1)
		Me.WZR_Previous_Readings.Controls.Add(Me.WBkView_Previous)
		resources.ApplyResources(Me.WZR_Previous_Readings, "WZR_Previous_Readings")
		Me.WZR_Previous_Readings.Name = "WZR_Previous_Readings"
		Me.WZR_Previous_Readings.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.WZR_Previous_Readings.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.WZR_Previous_Readings.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.WZR_Previous_Readings.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedOuter
		Me.WZR_Previous_Readings.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.WZR_Previous_Readings.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.WZR_Previous_Readings.Style.GradientAngle = 90
		'
		'Btn_Wrz_Previous_Cancel
		'
		Me.Btn_Wrz_Previous_Cancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wrz_Previous_Cancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wrz_Previous_Cancel, "Btn_Wrz_Previous_Cancel")
		Me.Btn_Wrz_Previous_Cancel.Name = "Btn_Wrz_Previous_Cancel"
		'
		'Btn_Wzr_Previous_Back
		'
		Me.Btn_Wzr_Previous_Back.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_Previous_Back.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_Previous_Back, "Btn_Wzr_Previous_Back")
		Me.Btn_Wzr_Previous_Back.Name = "Btn_Wzr_Previous_Back"
		'
		'Btn_Wzr_Previous_Next
		'
		Me.Btn_Wzr_Previous_Next.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_Previous_Next.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_Previous_Next, "Btn_Wzr_Previous_Next")
		Me.Btn_Wzr_Previous_Next.Name = "Btn_Wzr_Previous_Next"
		'
		'GroupPanel1
		'
		Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
		Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
		Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.GroupPanel1.Controls.Add(Me.Btn_Add_to_Plan)
		Me.GroupPanel1.Controls.Add(Me.Btn_Select_Range)
		Me.GroupPanel1.Controls.Add(Me.Txt_SelectionRange)
		Me.GroupPanel1.Controls.Add(Me.Lbl_Label_Text)
		Me.GroupPanel1.Controls.Add(Me.Btn_LoadSheel)
		Me.GroupPanel1.DrawTitleBox = False
		resources.ApplyResources(Me.GroupPanel1, "GroupPanel1")
		Me.GroupPanel1.Name = "GroupPanel1"
		Me.GroupPanel1.Style.BackColor = System.Drawing.Color.Transparent
		Me.GroupPanel1.Style.BackColor2 = System.Drawing.Color.Transparent
		Me.GroupPanel1.Style.BackColorGradientAngle = 90
		Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.GroupPanel1.Style.BorderBottomWidth = 1
		Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.GroupPanel1.Style.BorderLeftWidth = 1
		Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.GroupPanel1.Style.BorderRightWidth = 1
		Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.GroupPanel1.Style.BorderTopWidth = 1
		Me.GroupPanel1.Style.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.GroupPanel1.Style.CornerDiameter = 4
		Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
		Me.GroupPanel1.StyleMouseDown.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.GroupPanel1.StyleMouseOver.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
		'
		'Btn_Add_to_Plan
		'
		Me.Btn_Add_to_Plan.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Add_to_Plan.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.Btn_Add_to_Plan.Image = CType(resources.GetObject("Btn_Add_to_Plan.Image"), System.Drawing.Image)
		Me.Btn_Add_to_Plan.ImageFixedSize = New System.Drawing.Size(26, 26)
		Me.Btn_Add_to_Plan.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
		resources.ApplyResources(Me.Btn_Add_to_Plan, "Btn_Add_to_Plan")
		Me.Btn_Add_to_Plan.Name = "Btn_Add_to_Plan"
		'
		'Btn_Select_Range
		'
		Me.Btn_Select_Range.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Select_Range.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Select_Range, "Btn_Select_Range")
		Me.Btn_Select_Range.Name = "Btn_Select_Range"
		Me.Btn_Select_Range.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(0, 2, 0, 2)
		'
		'Txt_SelectionRange
		'
		resources.ApplyResources(Me.Txt_SelectionRange, "Txt_SelectionRange")
		Me.Txt_SelectionRange.Name = "Txt_SelectionRange"
		'
		'Lbl_Label_Text
		'
		resources.ApplyResources(Me.Lbl_Label_Text, "Lbl_Label_Text")
		Me.Lbl_Label_Text.Name = "Lbl_Label_Text"
		'
		'Btn_LoadSheel
		'
		Me.Btn_LoadSheel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_LoadSheel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.Btn_LoadSheel.Image = CType(resources.GetObject("Btn_LoadSheel.Image"), System.Drawing.Image)
		Me.Btn_LoadSheel.ImageFixedSize = New System.Drawing.Size(26, 26)
		Me.Btn_LoadSheel.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
		resources.ApplyResources(Me.Btn_LoadSheel, "Btn_LoadSheel")
		Me.Btn_LoadSheel.Name = "Btn_LoadSheel"
		'
		'WBkView_Previous
		'
		resources.ApplyResources(Me.WBkView_Previous, "WBkView_Previous")
		Me.WBkView_Previous.Name = "WBkView_Previous"
		Me.WBkView_Previous.WorkbookSetState = resources.GetString("WBkView_Previous.WorkbookSetState")
		'
		'WZR_IPSettings
		'
		Me.WZR_IPSettings.CanvasColor = System.Drawing.SystemColors.Control
		Me.WZR_IPSettings.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.WZR_IPSettings.Controls.Add(Me.Btn_Wzr_IPSettings_Cancel)
		Me.WZR_IPSettings.Controls.Add(Me.Btn_Wzr_IPSettings_Next)
		Me.WZR_IPSettings.Controls.Add(Me.Grp_Inspect_Settings)
		resources.ApplyResources(Me.WZR_IPSettings, "WZR_IPSettings")
		Me.WZR_IPSettings.Name = "WZR_IPSettings"
		Me.WZR_IPSettings.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.WZR_IPSettings.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.WZR_IPSettings.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.WZR_IPSettings.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedOuter
		Me.WZR_IPSettings.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.WZR_IPSettings.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.WZR_IPSettings.Style.GradientAngle = 90
		'
		'Btn_Wzr_IPSettings_Cancel
		'
		Me.Btn_Wzr_IPSettings_Cancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_IPSettings_Cancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_IPSettings_Cancel, "Btn_Wzr_IPSettings_Cancel")
		Me.Btn_Wzr_IPSettings_Cancel.Name = "Btn_Wzr_IPSettings_Cancel"
		'
		'Btn_Wzr_IPSettings_Next
		'
		Me.Btn_Wzr_IPSettings_Next.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_IPSettings_Next.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_IPSettings_Next, "Btn_Wzr_IPSettings_Next")
		Me.Btn_Wzr_IPSettings_Next.Name = "Btn_Wzr_IPSettings_Next"
		'
		'Grp_Inspect_Settings
		'
		Me.Grp_Inspect_Settings.BackColor = System.Drawing.Color.Transparent
		Me.Grp_Inspect_Settings.CanvasColor = System.Drawing.Color.Transparent
		Me.Grp_Inspect_Settings.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.Grp_Inspect_Settings.Controls.Add(Me.Chk_Num_Colms)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Cmb_NotesMode)
		Me.Grp_Inspect_Settings.Controls.Add(Me.LabelX2)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Chk_AlarmEnabled)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Chk_SequenceTest)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_CustomTitles)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Txt_Sheets)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_Sheets)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Chk_Previous_Readings)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_Include_Previous_Readings)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_Alarms)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Txt_AlarmMax)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_AlarmsMax)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Txt_AlarmMin)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_AlarmMin)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Txt_GridColumns)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_Cols)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Txt_GridRows)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_Rows)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Cmb_StoreMode)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_StoreMode)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Cmd_Increment_Mode)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_Increment_mode)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Cmb_GridMode)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_GridMode)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Txt_Location_ID)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Txt_LocationNotes)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_Location_Notes)
		Me.Grp_Inspect_Settings.Controls.Add(Me.Lbl_LocationID)
		Me.Grp_Inspect_Settings.DrawTitleBox = False
		resources.ApplyResources(Me.Grp_Inspect_Settings, "Grp_Inspect_Settings")
		Me.Grp_Inspect_Settings.Name = "Grp_Inspect_Settings"
		Me.Grp_Inspect_Settings.Style.BackColor = System.Drawing.Color.Transparent
		Me.Grp_Inspect_Settings.Style.BackColor2 = System.Drawing.Color.Transparent
		Me.Grp_Inspect_Settings.Style.BackColorGradientAngle = 90
		Me.Grp_Inspect_Settings.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_Inspect_Settings.Style.BorderBottomWidth = 1
		Me.Grp_Inspect_Settings.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.Grp_Inspect_Settings.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_Inspect_Settings.Style.BorderLeftWidth = 1
		Me.Grp_Inspect_Settings.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_Inspect_Settings.Style.BorderRightWidth = 1
		Me.Grp_Inspect_Settings.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_Inspect_Settings.Style.BorderTopWidth = 1
		Me.Grp_Inspect_Settings.Style.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_Inspect_Settings.Style.CornerDiameter = 4
		Me.Grp_Inspect_Settings.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.Grp_Inspect_Settings.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.Grp_Inspect_Settings.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
		Me.Grp_Inspect_Settings.StyleMouseDown.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_Inspect_Settings.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Grp_Inspect_Settings.StyleMouseOver.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_Inspect_Settings.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Grp_Inspect_Settings.TitleImage = CType(resources.GetObject("Grp_Inspect_Settings.TitleImage"), System.Drawing.Image)
		'
		'Chk_Num_Colms
		'
		Me.Chk_Num_Colms.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Chk_Num_Colms.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Chk_Num_Colms, "Chk_Num_Colms")
		Me.Chk_Num_Colms.Name = "Chk_Num_Colms"
		Me.Chk_Num_Colms.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'Cmb_NotesMode
		'
		Me.Cmb_NotesMode.DisplayMember = "Text"
		Me.Cmb_NotesMode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		resources.ApplyResources(Me.Cmb_NotesMode, "Cmb_NotesMode")
		Me.Cmb_NotesMode.FormattingEnabled = True
		Me.Cmb_NotesMode.Items.AddRange(New Object() {Me.Cmb_Item_LongPress, Me.Cmb_item_AlwaysAsk})
		Me.Cmb_NotesMode.Name = "Cmb_NotesMode"
		Me.ToolTip1.SetToolTip(Me.Cmb_NotesMode, resources.GetString("Cmb_NotesMode.ToolTip"))
		'
		'Cmb_Item_LongPress
		'
		resources.ApplyResources(Me.Cmb_Item_LongPress, "Cmb_Item_LongPress")
		'
		'Cmb_item_AlwaysAsk
		'
		resources.ApplyResources(Me.Cmb_item_AlwaysAsk, "Cmb_item_AlwaysAsk")
		'
		'LabelX2
		'
		Me.LabelX2.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.LabelX2, "LabelX2")
		Me.LabelX2.Name = "LabelX2"
		'
		'Chk_AlarmEnabled
		'
		Me.Chk_AlarmEnabled.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Chk_AlarmEnabled.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Chk_AlarmEnabled, "Chk_AlarmEnabled")
		Me.Chk_AlarmEnabled.Name = "Chk_AlarmEnabled"
		'
		'Chk_SequenceTest
		'
		Me.Chk_SequenceTest.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Chk_SequenceTest.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Chk_SequenceTest, "Chk_SequenceTest")
		Me.Chk_SequenceTest.Name = "Chk_SequenceTest"
		'
		'Lbl_CustomTitles
		'
		Me.Lbl_CustomTitles.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_CustomTitles.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_CustomTitles, "Lbl_CustomTitles")
		Me.Lbl_CustomTitles.Name = "Lbl_CustomTitles"
		'
		'Txt_Sheets
		'
		'
		'
		'
		Me.Txt_Sheets.Border.Class = "TextBoxBorder"
		Me.Txt_Sheets.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Sheets, "Txt_Sheets")
		Me.Txt_Sheets.Name = "Txt_Sheets"
		Me.ToolTip1.SetToolTip(Me.Txt_Sheets, resources.GetString("Txt_Sheets.ToolTip"))
		'
		'Lbl_Sheets
		'
		resources.ApplyResources(Me.Lbl_Sheets, "Lbl_Sheets")
		Me.Lbl_Sheets.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Sheets.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Sheets.Name = "Lbl_Sheets"
		'
		'Chk_Previous_Readings
		'
		Me.Chk_Previous_Readings.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Chk_Previous_Readings.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Chk_Previous_Readings, "Chk_Previous_Readings")
		Me.Chk_Previous_Readings.Name = "Chk_Previous_Readings"
		'
		'Lbl_Include_Previous_Readings
		'
		Me.Lbl_Include_Previous_Readings.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Include_Previous_Readings.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_Include_Previous_Readings, "Lbl_Include_Previous_Readings")
		Me.Lbl_Include_Previous_Readings.Name = "Lbl_Include_Previous_Readings"
		'
		'Lbl_Alarms
		'
		Me.Lbl_Alarms.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Alarms.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_Alarms, "Lbl_Alarms")
		Me.Lbl_Alarms.Name = "Lbl_Alarms"
		'
		'Txt_AlarmMax
		'
		'
		'
		'
		Me.Txt_AlarmMax.Border.Class = "TextBoxBorder"
		Me.Txt_AlarmMax.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_AlarmMax, "Txt_AlarmMax")
		Me.Txt_AlarmMax.Name = "Txt_AlarmMax"
		Me.ToolTip1.SetToolTip(Me.Txt_AlarmMax, resources.GetString("Txt_AlarmMax.ToolTip"))
		'
		'Lbl_AlarmsMax
		'
		Me.Lbl_AlarmsMax.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_AlarmsMax.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_AlarmsMax, "Lbl_AlarmsMax")
		Me.Lbl_AlarmsMax.Name = "Lbl_AlarmsMax"
		'
		'Txt_AlarmMin
		'
		'
		'
		'
		Me.Txt_AlarmMin.Border.Class = "TextBoxBorder"
		Me.Txt_AlarmMin.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_AlarmMin, "Txt_AlarmMin")
		Me.Txt_AlarmMin.Name = "Txt_AlarmMin"
		Me.ToolTip1.SetToolTip(Me.Txt_AlarmMin, resources.GetString("Txt_AlarmMin.ToolTip"))
		'
		'Lbl_AlarmMin
		'
		Me.Lbl_AlarmMin.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_AlarmMin.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_AlarmMin, "Lbl_AlarmMin")
		Me.Lbl_AlarmMin.Name = "Lbl_AlarmMin"
		'
		'Txt_GridColumns
		'
		'
		'
		'
		Me.Txt_GridColumns.Border.Class = "TextBoxBorder"
		Me.Txt_GridColumns.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_GridColumns, "Txt_GridColumns")
		Me.Txt_GridColumns.Name = "Txt_GridColumns"
		Me.ToolTip1.SetToolTip(Me.Txt_GridColumns, resources.GetString("Txt_GridColumns.ToolTip"))
		'
		'Lbl_Cols
		'
		resources.ApplyResources(Me.Lbl_Cols, "Lbl_Cols")
		Me.Lbl_Cols.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Cols.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Cols.Name = "Lbl_Cols"
		'
		'Txt_GridRows
		'
		'
		'
		'
		Me.Txt_GridRows.Border.Class = "TextBoxBorder"
		Me.Txt_GridRows.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_GridRows, "Txt_GridRows")
		Me.Txt_GridRows.Name = "Txt_GridRows"
		Me.ToolTip1.SetToolTip(Me.Txt_GridRows, resources.GetString("Txt_GridRows.ToolTip"))
		'
		'Lbl_Rows
		'
		resources.ApplyResources(Me.Lbl_Rows, "Lbl_Rows")
		Me.Lbl_Rows.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Rows.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Rows.Name = "Lbl_Rows"
		'
		'Cmb_StoreMode
		'
		Me.Cmb_StoreMode.DisplayMember = "Text"
		Me.Cmb_StoreMode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		resources.ApplyResources(Me.Cmb_StoreMode, "Cmb_StoreMode")
		Me.Cmb_StoreMode.FormattingEnabled = True
		Me.Cmb_StoreMode.Items.AddRange(New Object() {Me.CmbI_Optional, Me.CmbI_Calibration, Me.CmbI_Ascan, Me.CmbI_BScan})
		Me.Cmb_StoreMode.Name = "Cmb_StoreMode"
		Me.ToolTip1.SetToolTip(Me.Cmb_StoreMode, resources.GetString("Cmb_StoreMode.ToolTip"))
		'
		'CmbI_Optional
		'
		resources.ApplyResources(Me.CmbI_Optional, "CmbI_Optional")
		'
		'CmbI_Calibration
		'
		resources.ApplyResources(Me.CmbI_Calibration, "CmbI_Calibration")
		'
		'CmbI_Ascan
		'
		resources.ApplyResources(Me.CmbI_Ascan, "CmbI_Ascan")
		'
		'CmbI_BScan
		'
		resources.ApplyResources(Me.CmbI_BScan, "CmbI_BScan")
		'
		'Lbl_StoreMode
		'
		Me.Lbl_StoreMode.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_StoreMode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_StoreMode, "Lbl_StoreMode")
		Me.Lbl_StoreMode.Name = "Lbl_StoreMode"
		'
		'Cmd_Increment_Mode
		'
		Me.Cmd_Increment_Mode.DisplayMember = "Text"
		Me.Cmd_Increment_Mode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		resources.ApplyResources(Me.Cmd_Increment_Mode, "Cmd_Increment_Mode")
		Me.Cmd_Increment_Mode.FormattingEnabled = True
		Me.Cmd_Increment_Mode.Items.AddRange(New Object() {Me.ComboItem4, Me.ComboItem3})
		Me.Cmd_Increment_Mode.Name = "Cmd_Increment_Mode"
		Me.ToolTip1.SetToolTip(Me.Cmd_Increment_Mode, resources.GetString("Cmd_Increment_Mode.ToolTip"))
		'
		'ComboItem4
		'
		Me.ComboItem4.FontName = "Wingdings"
		resources.ApplyResources(Me.ComboItem4, "ComboItem4")
		'
		'ComboItem3
		'
		Me.ComboItem3.FontName = "Wingdings"
		resources.ApplyResources(Me.ComboItem3, "ComboItem3")
		'
		'Lbl_Increment_mode
		'
		Me.Lbl_Increment_mode.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Increment_mode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_Increment_mode, "Lbl_Increment_mode")
		Me.Lbl_Increment_mode.Name = "Lbl_Increment_mode"
		'
		'Cmb_GridMode
		'
		Me.Cmb_GridMode.DisplayMember = "Text"
		Me.Cmb_GridMode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.Cmb_GridMode.FormattingEnabled = True
		resources.ApplyResources(Me.Cmb_GridMode, "Cmb_GridMode")
		Me.Cmb_GridMode.Items.AddRange(New Object() {Me.CmbI_1DSelect, Me.CmbI_2DSelect})
		Me.Cmb_GridMode.Name = "Cmb_GridMode"
		Me.ToolTip1.SetToolTip(Me.Cmb_GridMode, resources.GetString("Cmb_GridMode.ToolTip"))
		'
		'CmbI_1DSelect
		'
		resources.ApplyResources(Me.CmbI_1DSelect, "CmbI_1DSelect")
		'
		'CmbI_2DSelect
		'
		resources.ApplyResources(Me.CmbI_2DSelect, "CmbI_2DSelect")
		'
		'Lbl_GridMode
		'
		resources.ApplyResources(Me.Lbl_GridMode, "Lbl_GridMode")
		Me.Lbl_GridMode.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_GridMode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_GridMode.Name = "Lbl_GridMode"
		'
		'Txt_Location_ID
		'
		'
		'
		'
		Me.Txt_Location_ID.Border.Class = "TextBoxBorder"
		Me.Txt_Location_ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Location_ID, "Txt_Location_ID")
		Me.Txt_Location_ID.Name = "Txt_Location_ID"
		Me.ToolTip1.SetToolTip(Me.Txt_Location_ID, resources.GetString("Txt_Location_ID.ToolTip"))
		'
		'Txt_LocationNotes
		'
		'
		'
		'
		Me.Txt_LocationNotes.Border.Class = "TextBoxBorder"
		Me.Txt_LocationNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_LocationNotes, "Txt_LocationNotes")
		Me.Txt_LocationNotes.Name = "Txt_LocationNotes"
		Me.ToolTip1.SetToolTip(Me.Txt_LocationNotes, resources.GetString("Txt_LocationNotes.ToolTip"))
		'
		'Lbl_Location_Notes
		'
		Me.Lbl_Location_Notes.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Location_Notes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_Location_Notes, "Lbl_Location_Notes")
		Me.Lbl_Location_Notes.Name = "Lbl_Location_Notes"
		'
		'Lbl_LocationID
		'
		Me.Lbl_LocationID.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_LocationID.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_LocationID, "Lbl_LocationID")
		Me.Lbl_LocationID.Name = "Lbl_LocationID"
		'
		'WZR_IPNotes
		'
		Me.WZR_IPNotes.CanvasColor = System.Drawing.SystemColors.Control
		Me.WZR_IPNotes.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.WZR_IPNotes.Controls.Add(Me.Btn_Wrz_Notes_Cancel)
		Me.WZR_IPNotes.Controls.Add(Me.Grp_Notes)
		Me.WZR_IPNotes.Controls.Add(Me.Btn_Wzr_Notes_Back)
		Me.WZR_IPNotes.Controls.Add(Me.Btn_Wzr_Notes_Next)
		resources.ApplyResources(Me.WZR_IPNotes, "WZR_IPNotes")
		Me.WZR_IPNotes.Name = "WZR_IPNotes"
		Me.WZR_IPNotes.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.WZR_IPNotes.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.WZR_IPNotes.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.WZR_IPNotes.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedOuter
		Me.WZR_IPNotes.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.WZR_IPNotes.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.WZR_IPNotes.Style.GradientAngle = 90
		'
		'Btn_Wrz_Notes_Cancel
		'
		Me.Btn_Wrz_Notes_Cancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wrz_Notes_Cancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wrz_Notes_Cancel, "Btn_Wrz_Notes_Cancel")
		Me.Btn_Wrz_Notes_Cancel.Name = "Btn_Wrz_Notes_Cancel"
		'
		'Grp_Notes
		'
		Me.Grp_Notes.BackColor = System.Drawing.Color.Transparent
		Me.Grp_Notes.CanvasColor = System.Drawing.Color.Transparent
		Me.Grp_Notes.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.Grp_Notes.Controls.Add(Me.Btn_NotesImport)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note1)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note15)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes15)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note14)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes14)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note13)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes13)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note12)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes12)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note11)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes11)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note10)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes10)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note9)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes9)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note8)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes8)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note7)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes7)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note6)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes6)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note5)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes5)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note4)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes4)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note3)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes3)
		Me.Grp_Notes.Controls.Add(Me.Txt_Note2)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes2)
		Me.Grp_Notes.Controls.Add(Me.Lbl_Notes1)
		Me.Grp_Notes.DrawTitleBox = False
		resources.ApplyResources(Me.Grp_Notes, "Grp_Notes")
		Me.Grp_Notes.Name = "Grp_Notes"
		Me.Grp_Notes.Style.BackColor = System.Drawing.Color.Transparent
		Me.Grp_Notes.Style.BackColor2 = System.Drawing.Color.Transparent
		Me.Grp_Notes.Style.BackColorGradientAngle = 90
		Me.Grp_Notes.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_Notes.Style.BorderBottomWidth = 1
		Me.Grp_Notes.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.Grp_Notes.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_Notes.Style.BorderLeftWidth = 1
		Me.Grp_Notes.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_Notes.Style.BorderRightWidth = 1
		Me.Grp_Notes.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_Notes.Style.BorderTopWidth = 1
		Me.Grp_Notes.Style.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_Notes.Style.CornerDiameter = 4
		Me.Grp_Notes.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.Grp_Notes.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.Grp_Notes.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
		Me.Grp_Notes.StyleMouseDown.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_Notes.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Grp_Notes.StyleMouseOver.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_Notes.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Grp_Notes.TitleImage = CType(resources.GetObject("Grp_Notes.TitleImage"), System.Drawing.Image)
		'
		'Btn_NotesImport
		'
		Me.Btn_NotesImport.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_NotesImport.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_NotesImport, "Btn_NotesImport")
		Me.Btn_NotesImport.Name = "Btn_NotesImport"
		'
		'Txt_Note1
		'
		'
		'
		'
		Me.Txt_Note1.Border.Class = "TextBoxBorder"
		Me.Txt_Note1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note1, "Txt_Note1")
		Me.Txt_Note1.Name = "Txt_Note1"
		'
		'Txt_Note15
		'
		'
		'
		'
		Me.Txt_Note15.Border.Class = "TextBoxBorder"
		Me.Txt_Note15.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note15, "Txt_Note15")
		Me.Txt_Note15.Name = "Txt_Note15"
		'
		'Lbl_Notes15
		'
		resources.ApplyResources(Me.Lbl_Notes15, "Lbl_Notes15")
		Me.Lbl_Notes15.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes15.Name = "Lbl_Notes15"
		'
		'Txt_Note14
		'
		'
		'
		'
		Me.Txt_Note14.Border.Class = "TextBoxBorder"
		Me.Txt_Note14.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note14, "Txt_Note14")
		Me.Txt_Note14.Name = "Txt_Note14"
		'
		'Lbl_Notes14
		'
		resources.ApplyResources(Me.Lbl_Notes14, "Lbl_Notes14")
		Me.Lbl_Notes14.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes14.Name = "Lbl_Notes14"
		'
		'Txt_Note13
		'
		'
		'
		'
		Me.Txt_Note13.Border.Class = "TextBoxBorder"
		Me.Txt_Note13.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note13, "Txt_Note13")
		Me.Txt_Note13.Name = "Txt_Note13"
		'
		'Lbl_Notes13
		'
		resources.ApplyResources(Me.Lbl_Notes13, "Lbl_Notes13")
		Me.Lbl_Notes13.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes13.Name = "Lbl_Notes13"
		'
		'Txt_Note12
		'
		'
		'
		'
		Me.Txt_Note12.Border.Class = "TextBoxBorder"
		Me.Txt_Note12.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note12, "Txt_Note12")
		Me.Txt_Note12.Name = "Txt_Note12"
		'
		'Lbl_Notes12
		'
		resources.ApplyResources(Me.Lbl_Notes12, "Lbl_Notes12")
		Me.Lbl_Notes12.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes12.Name = "Lbl_Notes12"
		'
		'Txt_Note11
		'
		'
		'
		'
		Me.Txt_Note11.Border.Class = "TextBoxBorder"
		Me.Txt_Note11.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note11, "Txt_Note11")
		Me.Txt_Note11.Name = "Txt_Note11"
		'
		'Lbl_Notes11
		'
		resources.ApplyResources(Me.Lbl_Notes11, "Lbl_Notes11")
		Me.Lbl_Notes11.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes11.Name = "Lbl_Notes11"
		'
		'Txt_Note10
		'
		'
		'
		'
		Me.Txt_Note10.Border.Class = "TextBoxBorder"
		Me.Txt_Note10.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note10, "Txt_Note10")
		Me.Txt_Note10.Name = "Txt_Note10"
		'
		'Lbl_Notes10
		'
		resources.ApplyResources(Me.Lbl_Notes10, "Lbl_Notes10")
		Me.Lbl_Notes10.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes10.Name = "Lbl_Notes10"
		'
		'Txt_Note9
		'
		'
		'
		'
		Me.Txt_Note9.Border.Class = "TextBoxBorder"
		Me.Txt_Note9.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note9, "Txt_Note9")
		Me.Txt_Note9.Name = "Txt_Note9"
		'
		'Lbl_Notes9
		'
		resources.ApplyResources(Me.Lbl_Notes9, "Lbl_Notes9")
		Me.Lbl_Notes9.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes9.Name = "Lbl_Notes9"
		'
		'Txt_Note8
		'
		'
		'
		'
		Me.Txt_Note8.Border.Class = "TextBoxBorder"
		Me.Txt_Note8.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note8, "Txt_Note8")
		Me.Txt_Note8.Name = "Txt_Note8"
		'
		'Lbl_Notes8
		'
		resources.ApplyResources(Me.Lbl_Notes8, "Lbl_Notes8")
		Me.Lbl_Notes8.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes8.Name = "Lbl_Notes8"
		'
		'Txt_Note7
		'
		'
		'
		'
		Me.Txt_Note7.Border.Class = "TextBoxBorder"
		Me.Txt_Note7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note7, "Txt_Note7")
		Me.Txt_Note7.Name = "Txt_Note7"
		'
		'Lbl_Notes7
		'
		resources.ApplyResources(Me.Lbl_Notes7, "Lbl_Notes7")
		Me.Lbl_Notes7.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes7.Name = "Lbl_Notes7"
		'
		'Txt_Note6
		'
		'
		'
		'
		Me.Txt_Note6.Border.Class = "TextBoxBorder"
		Me.Txt_Note6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note6, "Txt_Note6")
		Me.Txt_Note6.Name = "Txt_Note6"
		'
		'Lbl_Notes6
		'
		resources.ApplyResources(Me.Lbl_Notes6, "Lbl_Notes6")
		Me.Lbl_Notes6.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes6.Name = "Lbl_Notes6"
		'
		'Txt_Note5
		'
		'
		'
		'
		Me.Txt_Note5.Border.Class = "TextBoxBorder"
		Me.Txt_Note5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note5, "Txt_Note5")
		Me.Txt_Note5.Name = "Txt_Note5"
		'
		'Lbl_Notes5
		'
		resources.ApplyResources(Me.Lbl_Notes5, "Lbl_Notes5")
		Me.Lbl_Notes5.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes5.Name = "Lbl_Notes5"
		'
		'Txt_Note4
		'
		'
		'
		'
		Me.Txt_Note4.Border.Class = "TextBoxBorder"
		Me.Txt_Note4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note4, "Txt_Note4")
		Me.Txt_Note4.Name = "Txt_Note4"
		'
		'Lbl_Notes4
		'
		resources.ApplyResources(Me.Lbl_Notes4, "Lbl_Notes4")
		Me.Lbl_Notes4.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes4.Name = "Lbl_Notes4"
		'
		'Txt_Note3
		'
		'
		'
		'
		Me.Txt_Note3.Border.Class = "TextBoxBorder"
		Me.Txt_Note3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note3, "Txt_Note3")
		Me.Txt_Note3.Name = "Txt_Note3"
		'
		'Lbl_Notes3
		'
		resources.ApplyResources(Me.Lbl_Notes3, "Lbl_Notes3")
		Me.Lbl_Notes3.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes3.Name = "Lbl_Notes3"
		'
		'Txt_Note2
		'
		'
		'
		'
		Me.Txt_Note2.Border.Class = "TextBoxBorder"
		Me.Txt_Note2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Note2, "Txt_Note2")
		Me.Txt_Note2.Name = "Txt_Note2"
		'
		'Lbl_Notes2
		'
		resources.ApplyResources(Me.Lbl_Notes2, "Lbl_Notes2")
		Me.Lbl_Notes2.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes2.Name = "Lbl_Notes2"
		'
		'Lbl_Notes1
		'
		resources.ApplyResources(Me.Lbl_Notes1, "Lbl_Notes1")
		Me.Lbl_Notes1.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Lbl_Notes1.Name = "Lbl_Notes1"
		'
		'Btn_Wzr_Notes_Back
		'
		Me.Btn_Wzr_Notes_Back.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_Notes_Back.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_Notes_Back, "Btn_Wzr_Notes_Back")
		Me.Btn_Wzr_Notes_Back.Name = "Btn_Wzr_Notes_Back"
		'
		'Btn_Wzr_Notes_Next
		'
		Me.Btn_Wzr_Notes_Next.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_Notes_Next.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_Notes_Next, "Btn_Wzr_Notes_Next")
		Me.Btn_Wzr_Notes_Next.Name = "Btn_Wzr_Notes_Next"
		'
		'WZR_CustomLebels
		'
		Me.WZR_CustomLebels.CanvasColor = System.Drawing.SystemColors.Control
		Me.WZR_CustomLebels.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.WZR_CustomLebels.Controls.Add(Me.Btn_Wzr_Custom_Cancel)
		Me.WZR_CustomLebels.Controls.Add(Me.Btn_Wzr_CustomLebels_Back)
		Me.WZR_CustomLebels.Controls.Add(Me.Btn_Wzr_CustomLabels_Next)
		Me.WZR_CustomLebels.Controls.Add(Me.Grp_3D_Locations)
		resources.ApplyResources(Me.WZR_CustomLebels, "WZR_CustomLebels")
		Me.WZR_CustomLebels.Name = "WZR_CustomLebels"
		Me.WZR_CustomLebels.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.WZR_CustomLebels.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.WZR_CustomLebels.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.WZR_CustomLebels.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedOuter
		Me.WZR_CustomLebels.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.WZR_CustomLebels.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.WZR_CustomLebels.Style.GradientAngle = 90
		'
		'Btn_Wzr_Custom_Cancel
		'
		Me.Btn_Wzr_Custom_Cancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_Custom_Cancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_Custom_Cancel, "Btn_Wzr_Custom_Cancel")
		Me.Btn_Wzr_Custom_Cancel.Name = "Btn_Wzr_Custom_Cancel"
		'
		'Btn_Wzr_CustomLebels_Back
		'
		Me.Btn_Wzr_CustomLebels_Back.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_CustomLebels_Back.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_CustomLebels_Back, "Btn_Wzr_CustomLebels_Back")
		Me.Btn_Wzr_CustomLebels_Back.Name = "Btn_Wzr_CustomLebels_Back"
		'
		'Btn_Wzr_CustomLabels_Next
		'
		Me.Btn_Wzr_CustomLabels_Next.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Wzr_CustomLabels_Next.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Wzr_CustomLabels_Next, "Btn_Wzr_CustomLabels_Next")
		Me.Btn_Wzr_CustomLabels_Next.Name = "Btn_Wzr_CustomLabels_Next"
		'
		'Grp_3D_Locations
		'
		Me.Grp_3D_Locations.BackColor = System.Drawing.Color.Transparent
		Me.Grp_3D_Locations.CanvasColor = System.Drawing.Color.Transparent
		Me.Grp_3D_Locations.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.Grp_3D_Locations.Controls.Add(Me.Btn_Import_X_Text)
		Me.Grp_3D_Locations.Controls.Add(Me.Btn_ImportY_Text)
		Me.Grp_3D_Locations.Controls.Add(Me.Grd_ColumnText)
		Me.Grp_3D_Locations.Controls.Add(Me.Grd_RowText)
		Me.Grp_3D_Locations.Controls.Add(Me.Grd_WorksheetNames)
		Me.Grp_3D_Locations.DrawTitleBox = False
		resources.ApplyResources(Me.Grp_3D_Locations, "Grp_3D_Locations")
		Me.Grp_3D_Locations.Name = "Grp_3D_Locations"
		Me.Grp_3D_Locations.Style.BackColor = System.Drawing.Color.Transparent
		Me.Grp_3D_Locations.Style.BackColor2 = System.Drawing.Color.Transparent
		Me.Grp_3D_Locations.Style.BackColorGradientAngle = 90
		Me.Grp_3D_Locations.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_3D_Locations.Style.BorderBottomWidth = 1
		Me.Grp_3D_Locations.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.Grp_3D_Locations.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_3D_Locations.Style.BorderLeftWidth = 1
		Me.Grp_3D_Locations.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_3D_Locations.Style.BorderRightWidth = 1
		Me.Grp_3D_Locations.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_3D_Locations.Style.BorderTopWidth = 1
		Me.Grp_3D_Locations.Style.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_3D_Locations.Style.CornerDiameter = 4
		Me.Grp_3D_Locations.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.Grp_3D_Locations.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.Grp_3D_Locations.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
		Me.Grp_3D_Locations.StyleMouseDown.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_3D_Locations.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Grp_3D_Locations.StyleMouseOver.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_3D_Locations.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
		'
		'Btn_Import_X_Text
		'
		Me.Btn_Import_X_Text.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_Import_X_Text.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_Import_X_Text, "Btn_Import_X_Text")
		Me.Btn_Import_X_Text.Name = "Btn_Import_X_Text"
		'
		'Btn_ImportY_Text
		'
		Me.Btn_ImportY_Text.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.Btn_ImportY_Text.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		resources.ApplyResources(Me.Btn_ImportY_Text, "Btn_ImportY_Text")
		Me.Btn_ImportY_Text.Name = "Btn_ImportY_Text"
		'
		'Grd_ColumnText
		'
		resources.ApplyResources(Me.Grd_ColumnText, "Grd_ColumnText")
		Me.Grd_ColumnText.Name = "Grd_ColumnText"
		Me.Grd_ColumnText.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("Grd_ColumnText.Styles"))
		'
		'Grd_RowText
		'
		resources.ApplyResources(Me.Grd_RowText, "Grd_RowText")
		Me.Grd_RowText.Name = "Grd_RowText"
		Me.Grd_RowText.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("Grd_RowText.Styles"))
		'
		'Grd_WorksheetNames
		'
		resources.ApplyResources(Me.Grd_WorksheetNames, "Grd_WorksheetNames")
		Me.Grd_WorksheetNames.Name = "Grd_WorksheetNames"
		Me.Grd_WorksheetNames.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("Grd_WorksheetNames.Styles"))
		'
		'Grp_IP_SummaryData
		'
		Me.Grp_IP_SummaryData.CanvasColor = System.Drawing.SystemColors.Control
		Me.Grp_IP_SummaryData.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_NotesMode)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_AlarmH)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_AlarmL)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_Store)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_Increment)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_Grid_Y)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_Grid_X)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_GridMode)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_Notes)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_PlanDescription)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Txt_PlanName)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_GridMax_Y)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_GridMax_X)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_Notes)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_AlarmH)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_AlarmL)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_Store)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_Increment)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_GridMax_T)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_Grid_Mode)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_PlanNotes)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_PlanDescription)
		Me.Grp_IP_SummaryData.Controls.Add(Me.Lbl_PlanName)
		Me.Grp_IP_SummaryData.DrawTitleBox = False
		resources.ApplyResources(Me.Grp_IP_SummaryData, "Grp_IP_SummaryData")
		Me.Grp_IP_SummaryData.Name = "Grp_IP_SummaryData"
		Me.Grp_IP_SummaryData.Style.BackColor = System.Drawing.Color.Transparent
		Me.Grp_IP_SummaryData.Style.BackColor2 = System.Drawing.Color.Transparent
		Me.Grp_IP_SummaryData.Style.BackColorGradientAngle = 90
		Me.Grp_IP_SummaryData.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_IP_SummaryData.Style.BorderBottomWidth = 1
		Me.Grp_IP_SummaryData.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.Grp_IP_SummaryData.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_IP_SummaryData.Style.BorderLeftWidth = 1
		Me.Grp_IP_SummaryData.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_IP_SummaryData.Style.BorderRightWidth = 1
		Me.Grp_IP_SummaryData.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.Grp_IP_SummaryData.Style.BorderTopWidth = 1
		Me.Grp_IP_SummaryData.Style.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_IP_SummaryData.Style.CornerDiameter = 4
		Me.Grp_IP_SummaryData.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.Grp_IP_SummaryData.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.Grp_IP_SummaryData.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
		Me.Grp_IP_SummaryData.StyleMouseDown.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_IP_SummaryData.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Grp_IP_SummaryData.StyleMouseOver.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Grp_IP_SummaryData.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
		'
		'Txt_NotesMode
		'
		Me.Txt_NotesMode.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_NotesMode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_NotesMode, "Txt_NotesMode")
		Me.Txt_NotesMode.Name = "Txt_NotesMode"
		'
		'Txt_AlarmH
		'
		Me.Txt_AlarmH.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_AlarmH.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_AlarmH, "Txt_AlarmH")
		Me.Txt_AlarmH.Name = "Txt_AlarmH"
		'
		'Txt_AlarmL
		'
		Me.Txt_AlarmL.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_AlarmL.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_AlarmL, "Txt_AlarmL")
		Me.Txt_AlarmL.Name = "Txt_AlarmL"
		'
		'Txt_Store
		'
		Me.Txt_Store.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_Store.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Store, "Txt_Store")
		Me.Txt_Store.Name = "Txt_Store"
		'
		'Txt_Increment
		'
		Me.Txt_Increment.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_Increment.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Increment, "Txt_Increment")
		Me.Txt_Increment.Name = "Txt_Increment"
		'
		'Txt_Grid_Y
		'
		Me.Txt_Grid_Y.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_Grid_Y.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Grid_Y, "Txt_Grid_Y")
		Me.Txt_Grid_Y.Name = "Txt_Grid_Y"
		'
		'Txt_Grid_X
		'
		Me.Txt_Grid_X.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_Grid_X.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Grid_X, "Txt_Grid_X")
		Me.Txt_Grid_X.Name = "Txt_Grid_X"
		'
		'Txt_GridMode
		'
		Me.Txt_GridMode.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_GridMode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_GridMode, "Txt_GridMode")
		Me.Txt_GridMode.Name = "Txt_GridMode"
		'
		'Txt_Notes
		'
		Me.Txt_Notes.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_Notes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_Notes, "Txt_Notes")
		Me.Txt_Notes.Name = "Txt_Notes"
		'
		'Txt_PlanDescription
		'
		Me.Txt_PlanDescription.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_PlanDescription.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_PlanDescription, "Txt_PlanDescription")
		Me.Txt_PlanDescription.Name = "Txt_PlanDescription"
		'
		'Txt_PlanName
		'
		Me.Txt_PlanName.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Txt_PlanName.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Txt_PlanName, "Txt_PlanName")
		Me.Txt_PlanName.Name = "Txt_PlanName"
		'
		'Lbl_GridMax_Y
		'
		Me.Lbl_GridMax_Y.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_GridMax_Y.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_GridMax_Y, "Lbl_GridMax_Y")
		Me.Lbl_GridMax_Y.Name = "Lbl_GridMax_Y"
		'
		'Lbl_GridMax_X
		'
		Me.Lbl_GridMax_X.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_GridMax_X.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_GridMax_X, "Lbl_GridMax_X")
		Me.Lbl_GridMax_X.Name = "Lbl_GridMax_X"
		'
		'Lbl_Notes
		'
		Me.Lbl_Notes.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Notes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_Notes, "Lbl_Notes")
		Me.Lbl_Notes.Name = "Lbl_Notes"
		'
		'Lbl_AlarmH
		'
		Me.Lbl_AlarmH.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_AlarmH.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_AlarmH, "Lbl_AlarmH")
		Me.Lbl_AlarmH.Name = "Lbl_AlarmH"
		'
		'Lbl_AlarmL
		'
		Me.Lbl_AlarmL.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_AlarmL.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_AlarmL, "Lbl_AlarmL")
		Me.Lbl_AlarmL.Name = "Lbl_AlarmL"
		'
		'Lbl_Store
		'
		Me.Lbl_Store.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Store.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_Store, "Lbl_Store")
		Me.Lbl_Store.Name = "Lbl_Store"
		'
		'Lbl_Increment
		'
		Me.Lbl_Increment.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Increment.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_Increment, "Lbl_Increment")
		Me.Lbl_Increment.Name = "Lbl_Increment"
		'
		'Lbl_GridMax_T
		'
		Me.Lbl_GridMax_T.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_GridMax_T.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_GridMax_T, "Lbl_GridMax_T")
		Me.Lbl_GridMax_T.Name = "Lbl_GridMax_T"
		'
		'Lbl_Grid_Mode
		'
		Me.Lbl_Grid_Mode.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_Grid_Mode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_Grid_Mode, "Lbl_Grid_Mode")
		Me.Lbl_Grid_Mode.Name = "Lbl_Grid_Mode"
		'
		'Lbl_PlanNotes
		'
		Me.Lbl_PlanNotes.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_PlanNotes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_PlanNotes, "Lbl_PlanNotes")
		Me.Lbl_PlanNotes.Name = "Lbl_PlanNotes"
		'
		'Lbl_PlanDescription
		'
		Me.Lbl_PlanDescription.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_PlanDescription.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_PlanDescription, "Lbl_PlanDescription")
		Me.Lbl_PlanDescription.Name = "Lbl_PlanDescription"
		'
		'Lbl_PlanName
		'
		Me.Lbl_PlanName.BackgroundStyle.Class = My.Resources.Resources.RS_Sequence_Text_Heading
		Me.Lbl_PlanName.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		resources.ApplyResources(Me.Lbl_PlanName, "Lbl_PlanName")
		Me.Lbl_PlanName.Name = "Lbl_PlanName"
		'
		'LstView_Inspections
		'
		Me.LstView_Inspections.Activation = System.Windows.Forms.ItemActivation.OneClick
		Me.LstView_Inspections.AllowDrop = True
		Me.LstView_Inspections.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
		Me.LstView_Inspections.FullRowSelect = True
		Me.LstView_Inspections.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.LstView_Inspections.HoverSelection = True
		Me.LstView_Inspections.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("LstView_Inspections.Items"), System.Windows.Forms.ListViewItem)})
		Me.LstView_Inspections.LargeImageList = Me.ImL_LargeIcons
		resources.ApplyResources(Me.LstView_Inspections, "LstView_Inspections")
		Me.LstView_Inspections.Name = "LstView_Inspections"
		Me.LstView_Inspections.SmallImageList = Me.ImL_Icons
		Me.LstView_Inspections.UseCompatibleStateImageBehavior = False
		Me.LstView_Inspections.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
		'
		'ColumnHeader2
		'
		resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
		'
		'ColumnHeader3
		'
		resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
		'
		'ColumnHeader4
		'
		resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
		'
		'ColumnHeader5
		'
		resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
		'
		'ColumnHeader6
		'
		resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
		'
		'ImL_LargeIcons
		'
		Me.ImL_LargeIcons.ImageStream = CType(resources.GetObject("ImL_LargeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImL_LargeIcons.TransparentColor = System.Drawing.Color.Transparent
		Me.ImL_LargeIcons.Images.SetKeyName(0, "EmptyPanel_48.png")
		Me.ImL_LargeIcons.Images.SetKeyName(1, "Loaded_Panel_48.png")
		Me.ImL_LargeIcons.Images.SetKeyName(2, "ALOG_Empty_48.png")
		Me.ImL_LargeIcons.Images.SetKeyName(3, "Alog_loaded_48.png")
		Me.ImL_LargeIcons.Images.SetKeyName(4, "BScan_Empty.ico")
		Me.ImL_LargeIcons.Images.SetKeyName(5, "BScan_Loaded.ico")
		Me.ImL_LargeIcons.Images.SetKeyName(6, "Lansara Excel Empty.ico")
		Me.ImL_LargeIcons.Images.SetKeyName(7, "Lansara Excel.ico")
		Me.ImL_LargeIcons.Images.SetKeyName(8, "Invalid_Alog.ico")
		Me.ImL_LargeIcons.Images.SetKeyName(9, "Lansara PC Plan.ico")
		'
		'ImL_Icons
		'
		Me.ImL_Icons.ImageStream = CType(resources.GetObject("ImL_Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImL_Icons.TransparentColor = System.Drawing.Color.Transparent
		Me.ImL_Icons.Images.SetKeyName(0, "EmptyPanel.ico")
		Me.ImL_Icons.Images.SetKeyName(1, "column_preferences.ico")
		Me.ImL_Icons.Images.SetKeyName(2, "ALOG_Empty.ico")
		Me.ImL_Icons.Images.SetKeyName(3, "Alog_loaded.ico")
		Me.ImL_Icons.Images.SetKeyName(4, "BScan_Empty.ico")
		Me.ImL_Icons.Images.SetKeyName(5, "BScan_Loaded.ico")
		Me.ImL_Icons.Images.SetKeyName(6, "Lansara Excel Empty.ico")
		Me.ImL_Icons.Images.SetKeyName(7, "Lansara Excel.ico")
		Me.ImL_Icons.Images.SetKeyName(8, "Invalid_Alog.ico")
		Me.ImL_Icons.Images.SetKeyName(9, "Lansara PC Plan.ico")
		'
		'Wbk_Loadcheck
		'
		resources.ApplyResources(Me.Wbk_Loadcheck, "Wbk_Loadcheck")
		Me.Wbk_Loadcheck.Name = "Wbk_Loadcheck"
		Me.Wbk_Loadcheck.WorkbookSetState = resources.GetString("Wbk_Loadcheck.WorkbookSetState")
		'
		'OpenFileDialog1
		'
		resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
		'
		'CtxMenu_PlanOptions
		'
		Me.CtxMenu_PlanOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxItem_RecallPlan, Me.ViewPlanToolStripMenuItem, Me.CtxItem_DeletePlan, Me.CtxItem_SavePlan})
		Me.CtxMenu_PlanOptions.Name = "CtxMenu_PlanOptions"
		resources.ApplyResources(Me.CtxMenu_PlanOptions, "CtxMenu_PlanOptions")
		'
		'CtxItem_RecallPlan
		'
		Me.CtxItem_RecallPlan.Name = "CtxItem_RecallPlan"
		resources.ApplyResources(Me.CtxItem_RecallPlan, "CtxItem_RecallPlan")
		'
		'ViewPlanToolStripMenuItem
		'
		Me.ViewPlanToolStripMenuItem.Name = "ViewPlanToolStripMenuItem"
		resources.ApplyResources(Me.ViewPlanToolStripMenuItem, "ViewPlanToolStripMenuItem")
		'
		'CtxItem_DeletePlan
		'
		Me.CtxItem_DeletePlan.Name = "CtxItem_DeletePlan"
		resources.ApplyResources(Me.CtxItem_DeletePlan, "CtxItem_DeletePlan")
		'
		'CtxItem_SavePlan
		'
		Me.CtxItem_SavePlan.Name = "CtxItem_SavePlan"
		resources.ApplyResources(Me.CtxItem_SavePlan, "CtxItem_SavePlan")
		'
		'SaveFileDialog1
		'
		resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
		'
		'Dlg_SavIPPlans
		'
		resources.ApplyResources(Me.Dlg_SavIPPlans, "Dlg_SavIPPlans")
		'
		'Dlg_OpenIPPlans
		'
		resources.ApplyResources(Me.Dlg_OpenIPPlans, "Dlg_OpenIPPlans")
		'
		'Frm_InspectionPlan
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
		resources.ApplyResources(Me, "$this")
		Me.ControlBox = False
		Me.Controls.Add(Me.Pnl_Background)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "Frm_InspectionPlan"
		Me.Pnl_Background.ResumeLayout(False)
		Me.Wzr_Import_IP.ResumeLayout(False)
		CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabControl1.ResumeLayout(False)
		Me.TabControlPanel2.ResumeLayout(False)
		Me.TabControlPanel2.PerformLayout()
		Me.Pnl_PlanView.ResumeLayout(False)
		Me.WZR_InspectionPLan.ResumeLayout(False)
		Me.WZR_Previous_Readings.ResumeLayout(False)
		Me.GroupPanel1.ResumeLayout(False)
		Me.GroupPanel1.PerformLayout()
		Me.WZR_IPSettings.ResumeLayout(False)
		Me.Grp_Inspect_Settings.ResumeLayout(False)
		Me.Grp_Inspect_Settings.PerformLayout()
		Me.WZR_IPNotes.ResumeLayout(False)
		Me.Grp_Notes.ResumeLayout(False)
		Me.Grp_Notes.PerformLayout()
		Me.WZR_CustomLebels.ResumeLayout(False)
		Me.Grp_3D_Locations.ResumeLayout(False)
		CType(Me.Grd_ColumnText, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Grd_RowText, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Grd_WorksheetNames, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Grp_IP_SummaryData.ResumeLayout(False)
		Me.CtxMenu_PlanOptions.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
