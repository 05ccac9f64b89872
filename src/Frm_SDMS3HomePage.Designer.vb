<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SDMS3HomePage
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
        Me.Lbl_Title = New System.Windows.Forms.Label
        Me.Btn_Connect = New DevComponents.DotNetBar.ButtonX
        Me.Btn_Transfer = New DevComponents.DotNetBar.ButtonX
        Me.Btn_TransferPlans = New DevComponents.DotNetBar.ButtonX
        Me.Btn_Waveforms = New DevComponents.DotNetBar.ButtonX
        Me.Btn_InspectionPlans = New DevComponents.DotNetBar.ButtonX
        Me.Btn_InspectionData = New DevComponents.DotNetBar.ButtonX
        Me.Btn_NumericThickness = New DevComponents.DotNetBar.ButtonX
        Me.Btn_Upgrades = New DevComponents.DotNetBar.ButtonX
        Me.Btn_Licence = New DevComponents.DotNetBar.ButtonX
        Me.Pnl_Background.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnl_Background
        '
        Me.Pnl_Background.Controls.Add(Me.Lbl_Title)
        Me.Pnl_Background.Controls.Add(Me.Btn_Connect)
        Me.Pnl_Background.Controls.Add(Me.Btn_Transfer)
        Me.Pnl_Background.Controls.Add(Me.Btn_TransferPlans)
        Me.Pnl_Background.Controls.Add(Me.Btn_Waveforms)
        Me.Pnl_Background.Controls.Add(Me.Btn_InspectionPlans)
        Me.Pnl_Background.Controls.Add(Me.Btn_InspectionData)
        Me.Pnl_Background.Controls.Add(Me.Btn_NumericThickness)
        Me.Pnl_Background.Controls.Add(Me.Btn_Upgrades)
        Me.Pnl_Background.Controls.Add(Me.Btn_Licence)
        Me.Pnl_Background.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_Background.Name = "Pnl_Background"
        '
        'Lbl_Title
        '
        Me.Lbl_Title.AutoSize = True
        Me.Lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_Title.Location = New System.Drawing.Point(40, 24)
        Me.Lbl_Title.Name = "Lbl_Title"
        Me.Lbl_Title.Text = "SDMS - choose what to do"
        '
        'Buttons, two columns
        '
        Me.Btn_Connect.Location = New System.Drawing.Point(40, 70)
        Me.Btn_Connect.Name = "Btn_Connect"
        Me.Btn_Connect.Size = New System.Drawing.Size(260, 60)
        Me.Btn_Connect.Text = "Connect to the instrument"
        Me.Btn_Transfer.Location = New System.Drawing.Point(40, 140)
        Me.Btn_Transfer.Name = "Btn_Transfer"
        Me.Btn_Transfer.Size = New System.Drawing.Size(260, 60)
        Me.Btn_Transfer.Text = "Transfer stores"
        Me.Btn_Waveforms.Location = New System.Drawing.Point(40, 210)
        Me.Btn_Waveforms.Name = "Btn_Waveforms"
        Me.Btn_Waveforms.Size = New System.Drawing.Size(260, 60)
        Me.Btn_Waveforms.Text = "Waveforms"
        Me.Btn_InspectionPlans.Location = New System.Drawing.Point(40, 280)
        Me.Btn_InspectionPlans.Name = "Btn_InspectionPlans"
        Me.Btn_InspectionPlans.Size = New System.Drawing.Size(260, 60)
        Me.Btn_InspectionPlans.Text = "Thickness inspection plans"
        Me.Btn_InspectionData.Location = New System.Drawing.Point(320, 70)
        Me.Btn_InspectionData.Name = "Btn_InspectionData"
        Me.Btn_InspectionData.Size = New System.Drawing.Size(260, 60)
        Me.Btn_InspectionData.Text = "Inspection data view"
        Me.Btn_NumericThickness.Location = New System.Drawing.Point(320, 140)
        Me.Btn_NumericThickness.Name = "Btn_NumericThickness"
        Me.Btn_NumericThickness.Size = New System.Drawing.Size(260, 60)
        Me.Btn_NumericThickness.Text = "Numeric thickness"
        Me.Btn_Upgrades.Location = New System.Drawing.Point(320, 210)
        Me.Btn_Upgrades.Name = "Btn_Upgrades"
        Me.Btn_Upgrades.Size = New System.Drawing.Size(260, 60)
        Me.Btn_Upgrades.Text = "Firmware upgrades"
        Me.Btn_Licence.Location = New System.Drawing.Point(320, 280)
        Me.Btn_Licence.Name = "Btn_Licence"
        Me.Btn_Licence.Size = New System.Drawing.Size(260, 60)
        Me.Btn_Licence.Text = "Licence key"
        Me.Btn_TransferPlans.Location = New System.Drawing.Point(40, 350)
        Me.Btn_TransferPlans.Name = "Btn_TransferPlans"
        Me.Btn_TransferPlans.Size = New System.Drawing.Size(260, 60)
        Me.Btn_TransferPlans.Text = "Transfer inspection plans"
        '
        'Frm_SDMS3HomePage
        '
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pnl_Background)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_SDMS3HomePage"
        Me.ShowInTaskbar = False
        Me.Pnl_Background.ResumeLayout(False)
        Me.Pnl_Background.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Pnl_Background As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Lbl_Title As System.Windows.Forms.Label
    Friend WithEvents Btn_Connect As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Transfer As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_TransferPlans As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Waveforms As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_InspectionPlans As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_InspectionData As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_NumericThickness As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Upgrades As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Btn_Licence As DevComponents.DotNetBar.ButtonX
End Class
