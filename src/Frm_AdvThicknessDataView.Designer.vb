<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AdvThicknessDataView
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pnl_Background = New DevComponents.DotNetBar.PanelEx
        Me.Pnl_PlanHeader = New DevComponents.DotNetBar.PanelEx
        Me.Lbl_PlanName = New DevComponents.DotNetBar.LabelX
        Me.Lbl_Sheet = New DevComponents.DotNetBar.LabelX
        Me.Cmb_Sheet = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.Grd_DataView = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.WBkView_Plan = New SpreadsheetGear.Windows.Forms.WorkbookView
        Me.Dlg_OpenData = New System.Windows.Forms.OpenFileDialog
        Me.Dlg_SaveData = New System.Windows.Forms.SaveFileDialog
        Me.Dlg_OpenWorkbook = New System.Windows.Forms.OpenFileDialog
        Me.Dlg_SaveWorkbook = New System.Windows.Forms.SaveFileDialog
        Me.Pnl_Background.SuspendLayout()
        Me.Pnl_PlanHeader.SuspendLayout()
        CType(Me.Grd_DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pnl_Background: the grid or the plan workbook under the plan's name and sheet
        '
        Me.Pnl_Background.Controls.Add(Me.Grd_DataView)
        Me.Pnl_Background.Controls.Add(Me.WBkView_Plan)
        Me.Pnl_Background.Controls.Add(Me.Pnl_PlanHeader)
        Me.Pnl_Background.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_Background.Name = "Pnl_Background"
        '
        'Pnl_PlanHeader
        '
        Me.Pnl_PlanHeader.Controls.Add(Me.Lbl_PlanName)
        Me.Pnl_PlanHeader.Controls.Add(Me.Lbl_Sheet)
        Me.Pnl_PlanHeader.Controls.Add(Me.Cmb_Sheet)
        Me.Pnl_PlanHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_PlanHeader.Name = "Pnl_PlanHeader"
        Me.Pnl_PlanHeader.Size = New System.Drawing.Size(1000, 36)
        '
        'Lbl_PlanName
        '
        Me.Lbl_PlanName.AutoSize = True
        Me.Lbl_PlanName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_PlanName.Location = New System.Drawing.Point(8, 9)
        Me.Lbl_PlanName.Name = "Lbl_PlanName"
        Me.Lbl_PlanName.Text = ""
        '
        'Lbl_Sheet
        '
        Me.Lbl_Sheet.AutoSize = True
        Me.Lbl_Sheet.Location = New System.Drawing.Point(400, 11)
        Me.Lbl_Sheet.Name = "Lbl_Sheet"
        Me.Lbl_Sheet.Text = "Sheet"
        Me.Lbl_Sheet.Visible = False
        '
        'Cmb_Sheet
        '
        Me.Cmb_Sheet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Sheet.Location = New System.Drawing.Point(450, 7)
        Me.Cmb_Sheet.Name = "Cmb_Sheet"
        Me.Cmb_Sheet.Size = New System.Drawing.Size(180, 21)
        Me.Cmb_Sheet.Visible = False
        '
        'Grd_DataView
        '
        Me.Grd_DataView.AllowEditing = False
        Me.Grd_DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_DataView.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.Grd_DataView.Name = "Grd_DataView"
        '
        'WBkView_Plan
        '
        Me.WBkView_Plan.AllowEditCommands = False
        Me.WBkView_Plan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WBkView_Plan.Name = "WBkView_Plan"
        Me.WBkView_Plan.Visible = False
        '
        'Dlg_OpenData
        '
        Me.Dlg_OpenData.DefaultExt = "ipl"
        Me.Dlg_OpenData.Filter = "Inspection plan collections (*.ipl)|*.ipl"
        '
        'Dlg_SaveData
        '
        Me.Dlg_SaveData.DefaultExt = "ipl"
        Me.Dlg_SaveData.Filter = "Inspection plan collections (*.ipl)|*.ipl"
        '
        'Dlg_OpenWorkbook
        '
        Me.Dlg_OpenWorkbook.DefaultExt = "xlsx"
        Me.Dlg_OpenWorkbook.Filter = "Excel workbooks (*.xlsx)|*.xlsx"
        '
        'Dlg_SaveWorkbook
        '
        Me.Dlg_SaveWorkbook.DefaultExt = "xlsx"
        Me.Dlg_SaveWorkbook.Filter = "Excel workbooks (*.xlsx)|*.xlsx"
        '
        'Frm_AdvThicknessDataView
        '
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pnl_Background)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_AdvThicknessDataView"
        Me.ShowInTaskbar = False
        CType(Me.Grd_DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_PlanHeader.ResumeLayout(False)
        Me.Pnl_PlanHeader.PerformLayout()
        Me.Pnl_Background.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Pnl_Background As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Pnl_PlanHeader As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Lbl_PlanName As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbl_Sheet As DevComponents.DotNetBar.LabelX
    Friend WithEvents Cmb_Sheet As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Grd_DataView As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents WBkView_Plan As SpreadsheetGear.Windows.Forms.WorkbookView
    Friend WithEvents Dlg_OpenData As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Dlg_SaveData As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Dlg_OpenWorkbook As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Dlg_SaveWorkbook As System.Windows.Forms.SaveFileDialog
End Class
