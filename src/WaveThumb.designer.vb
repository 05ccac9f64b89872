<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaveThumb
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pic_WaveThumb = New System.Windows.Forms.PictureBox
        CType(Me.Pic_WaveThumb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic_WaveThumb
        '
        Me.Pic_WaveThumb.Location = New System.Drawing.Point(1, 1)
        Me.Pic_WaveThumb.Name = "Pic_WaveThumb"
        Me.Pic_WaveThumb.Size = New System.Drawing.Size(110, 93)
        Me.Pic_WaveThumb.TabIndex = 0
        Me.Pic_WaveThumb.TabStop = False
        '
        'WaveThumb
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(113, 96)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pic_WaveThumb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WaveThumb"
        Me.ShowInTaskbar = False
        Me.Text = "WaveThumb"
        CType(Me.Pic_WaveThumb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pic_WaveThumb As System.Windows.Forms.PictureBox
End Class
