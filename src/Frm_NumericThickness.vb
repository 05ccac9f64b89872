''' <summary>The numeric thickness screen: a page with its title.</summary>
Public Class Frm_NumericThickness
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_Title As System.Windows.Forms.Label

    Public Sub New()
        ' AutoSize lets the label's width follow the bold 14-point title text, so longer text
        ' needs no size change.
        Me.Lbl_Title = New System.Windows.Forms.Label With {.Name = "Lbl_Title", .AutoSize = True, .Location = New System.Drawing.Point(40, 24),
            .Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold), .Text = "Numeric thickness"}
        Me.Controls.Add(Me.Lbl_Title)
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.ControlBox = False
        ' With no border and no control box, the user cannot move, resize or close the form by its
        ' frame.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_NumericThickness"
        Me.ShowInTaskbar = False
    End Sub

End Class
