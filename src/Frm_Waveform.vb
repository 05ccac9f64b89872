' Declares the designer-generated half of a partial Windows Forms form, along with private fields
' that hold its view state. The controls are mostly pairs of Labels for a block of calibration
' figures, two AdvTree nodes, and a context menu with delete and save-plan items. The private
' fields hold DFDType label settings, grid and viewport values, and the tab layouts recorded for
' each screen mode when the view changes.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Rendering
Imports C1.C1FlexGrid
Imports System.ComponentModel
Imports SpreadsheetGear
Imports SpreadsheetGear.Advanced
Imports Microsoft.Office.Interop
Imports System.DBNull
Imports System.Drawing.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Txt_CP_ members are Labels rather than text boxes, so the user can read these values but
    ''' not edit them; each one pairs with the Lbl_CP_ caption that has the same suffix.
    ''' </summary>
    Friend WithEvents Txt_CP_PRF As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_PRFMax As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Type As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Edge As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Volts As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_TXWidth As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Type As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Volts As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Edge As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_TXWidth As System.Windows.Forms.Label
    Friend WithEvents Grp_CP_CalFigures As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_CP_Contour As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Reject As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Detect As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Freq As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Contour As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Freq As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Detect As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Reject As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_RefGain As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Velocity As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Gain As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Zero As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Delay As System.Windows.Forms.Label
    Friend WithEvents Txt_CP_Range As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Range As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_RefGain As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Delay As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Gain As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Velocity As System.Windows.Forms.Label
    Friend WithEvents Lbl_CP_Zero As System.Windows.Forms.Label
    ''' <summary>
    ''' Both AdvTree nodes are declared WithEvents, so handlers in the form can respond to their
    ''' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Node1 As DevComponents.AdvTree.Node
    Friend WithEvents Node2 As DevComponents.AdvTree.Node
    ''' <summary>
    ''' The shortcut menu holds the Delete and Save Plan items; because they are declared
    ''' WithEvents, each item's Click can be handled with a Handles clause.
    ''' </summary>
    Friend WithEvents Ctx_StoreDelete As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxMI_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxItem_SavePlan As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A caption and value Label pair for AVGRefType, named apart from the CP_ calibration labels.
    ''' </summary>
    Friend WithEvents Lbl_AVGRefType As System.Windows.Forms.Label
    Friend WithEvents Lbl_AVGRefType_Name As System.Windows.Forms.Label

#Region "Variable Declrations"

    ''' <summary>
    ''' The screen mode of the B-scan view (ChangeScreenMode; 1 is the log view, 2 the panel view).
    ''' </summary>
    Const BScanView As Integer = 3

#Region "public Declarations"

    ''' <summary>
    ''' This field is Private despite the region's title, and it starts as False, the default for a
    ''' Boolean field.
    ''' </summary>
    Private DFDConnected As Boolean
    ''' <summary>
    ''' GridX and GridY both start at 0, the default for Integer fields, until code in the class
    ''' assigns them.
    ''' </summary>
    Private GridX As Integer
    Private GridY As Integer

#End Region

#Region "Private Declarations"

    ''' <summary>
    ''' As a form field, this DFDType value persists between the form's event handlers.
    ''' </summary>
    Private ViewPortCalView As DataStructures.DFDType


    ''' <summary>
    ''' The viewport index starts at 0 until it is assigned.
    ''' </summary>
    Private SelectedViewPort As Integer

#End Region

#End Region

    'internally used enumerations for holding information about which Alog/Panel Display Tabs have been created


    Private LabelsStruct As DataStructures.DFDType
    ''' <summary>
    ''' This field is kept separate from LabelsStruct even though it has the same DFDType type, so
    ''' the B-scan labels and the other labels can hold different settings.
    ''' </summary>
    Private BScanLabelsStruct As DataStructures.DFDType
    ''' <summary>
    ''' Which log-view tabs were visible, and the active viewport, when the log view was left.
    ''' </summary>
    Private AlogTabState As Frm_Waveform.T_Alog_Tabs
    ''' <summary>
    ''' Which panel-view tabs were visible when the panel view was left.
    ''' </summary>
    Private PanelTabState As Frm_Waveform.T_Panal_Tabs

End Class
