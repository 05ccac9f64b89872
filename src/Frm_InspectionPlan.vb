Imports C1.Win.C1FlexGrid
Imports DevComponents.DotNetBar
Imports System.ComponentModel
Imports DevComponents.Editors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_InspectionPlan
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Wzr_Import_IP is a DotNetBar PanelEx, a container panel. Declaring it and each control field
    ''' below WithEvents lets methods bind to its events through Handles clauses, and assigning
    ''' another object to the field moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents Wzr_Import_IP As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Btn_Wzr_Previous_Back As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Wzr_Previous_Next As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' Btn_Add_to_Plan, like the other Btn_ fields declared as ButtonX, is a standalone DotNetBar
    ''' button control that raises Click on its own.
    ''' </summary>
    Friend WithEvents Btn_Add_to_Plan As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Wzr_IP_Confirm As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' Grp_IP_SummaryData is a DotNetBar GroupPanel, a container control with a caption.
    ''' </summary>
    Friend WithEvents Grp_IP_SummaryData As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents Lbl_GridMax_T As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_Grid_Mode As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_PlanNotes As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_PlanDescription As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_PlanName As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_GridMax_Y As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_GridMax_X As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_Notes As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_AlarmH As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_AlarmL As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_Store As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_Increment As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' Txt_Grid_Y through Txt_Increment are declared as LabelX, a display label, not a text-entry
    ''' control, despite the Txt_ prefix, so they show text that the user cannot edit directly.
    ''' </summary>
    Friend WithEvents Txt_Grid_Y As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_Grid_X As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_GridMode As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_Notes As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_PlanDescription As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_PlanName As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_NotesMode As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_AlarmH As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_AlarmL As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_Store As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_Increment As DevComponents.DotNetBar.LabelX
    Friend WithEvents Btn_Wzr_IPSettings_Cancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Wrz_Notes_Cancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Wrz_IP_Back As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Wrz_IP_Cancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Wrz_Previous_Cancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Wzr_Custom_Cancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Import_X_Text As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_ImportY_Text As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_NotesImport As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' Cmb_NotesMode is a DotNetBar ComboBoxEx, and ComboItem, the type of the two fields that
    ''' follow, is the DotNetBar editor item type used for entries in such combo lists.
    ''' </summary>
    Friend WithEvents Cmb_NotesMode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Cmb_Item_LongPress As DevComponents.Editors.ComboItem
    Friend WithEvents Cmb_item_AlwaysAsk As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' ViewPlanToolStripMenuItem is the standard Windows Forms ToolStripMenuItem rather than a
    ''' DotNetBar type, so its events come from the ToolStripItem base.
    ''' </summary>
    Friend WithEvents ViewPlanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pnl_PlanView As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Btn_ClosePlanView As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' WKbook_PlanView is a SpreadsheetGear WorkbookView, a Windows Forms control that displays a
    ''' workbook's worksheets.
    ''' </summary>
    Friend WithEvents WKbook_PlanView As SpreadsheetGear.Windows.Forms.WorkbookView
    ''' <summary>
    ''' Btn_ConfirmPlan and Btn_Confirmplan_excel are ButtonItem, DotNetBar items hosted inside a
    ''' bar or popup, not standalone controls like the ButtonX fields.
    ''' </summary>
    Friend WithEvents Btn_ConfirmPlan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Btn_Confirmplan_excel As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' Chk_Num_Colms is a DotNetBar CheckBoxX check box control.
    ''' </summary>
    Friend WithEvents Chk_Num_Colms As DevComponents.DotNetBar.Controls.CheckBoxX

    'Used to manipulate the worksheet
    Dim ActiveWorkbook As SpreadsheetGear.IWorkbook
    ''' <summary>
    ''' Message texts, loaded from the resources in New.
    ''' </summary>
    Dim WorksheetVersion As String
    ''' <summary>
    ''' Dim at class level makes each of these a Private field, one set per form instance. Each
    ''' String field has no initializer, so it holds Nothing until it is assigned.
    ''' </summary>
    Dim WorkSheetVersionHeading As String
    Dim InspectionPlanHeaderString As String
    Dim SavePlanWarning As String
    Dim FileFormateWarning As String
    Dim WorkSheetWarning As String
    Dim ScreenDelayMessage As String
    Dim WorksheetRegenMessage As String

    ''' <summary>
    ''' The wizard pages left going forward, for Back.
    ''' </summary>
    Dim LastWizzardPage() As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' How many pages LastWizzardPage holds.
    ''' </summary>
    Dim WizardStageCount As Integer

    ''' <summary>
    ''' The plan's note text boxes Txt_Note1 to Txt_Note15, in order (set in New).
    ''' </summary>
    Public CA_Notes As DevComponents.DotNetBar.Controls.TextBoxX()

End Class
