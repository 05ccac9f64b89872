''' <summary>A small window that says what is being sent to or read from the instrument, with its progress.</summary>
Public Class Frm_Communications
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_Text As System.Windows.Forms.Label
    ''' <summary>The bar of Quickdownload_Progress: one step a record.</summary>
    Friend WithEvents Prg_Download As System.Windows.Forms.ProgressBar

    Public Sub New()
        Me.Lbl_Text = New System.Windows.Forms.Label With {.Name = "Lbl_Text", .Dock = System.Windows.Forms.DockStyle.Fill,
            .TextAlign = System.Drawing.ContentAlignment.MiddleCenter}
        Me.Prg_Download = New System.Windows.Forms.ProgressBar With {.Name = "Prg_Download", .Dock = System.Windows.Forms.DockStyle.Bottom,
            .Maximum = 1}
        Me.Controls.Add(Me.Lbl_Text)
        Me.Controls.Add(Me.Prg_Download)
        Me.ClientSize = New System.Drawing.Size(320, 90)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_Communications"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    End Sub

    Public Sub Set_Text_Label(ByVal Text As String)
        Lbl_Text.Text = Text
        Lbl_Text.Refresh()
    End Sub

End Class
