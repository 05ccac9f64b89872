''' <summary>A small window that says what is being sent to or read from the instrument.</summary>
Public Class Frm_Communications
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_Text As System.Windows.Forms.Label

    Public Sub New()
        Me.Lbl_Text = New System.Windows.Forms.Label With {.Name = "Lbl_Text", .Dock = System.Windows.Forms.DockStyle.Fill,
            .TextAlign = System.Drawing.ContentAlignment.MiddleCenter}
        Me.Controls.Add(Me.Lbl_Text)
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
