''' <summary>The options that the Word reports read.</summary>
Public Class Frm_WordOptions
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.ClientSize = New System.Drawing.Size(360, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frm_WordOptions"
        Me.Text = "Report options"
    End Sub

End Class
