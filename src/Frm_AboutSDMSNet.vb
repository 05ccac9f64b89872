''' <summary>The about box: the program's name, version and description from its assembly.</summary>
Public Class Frm_AboutSDMSNet
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_Title As System.Windows.Forms.Label
    Friend WithEvents Lbl_Version As System.Windows.Forms.Label
    Friend WithEvents Lbl_Description As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button

    Public Sub New()
        ' The dialog is laid out in code with fixed positions. AutoSize lets each label grow to
        ' fit its text, so a long description can run past the 370-pixel client width set below.
        Me.Lbl_Title = New System.Windows.Forms.Label With {.Name = "Lbl_Title", .AutoSize = True, .Location = New System.Drawing.Point(20, 20),
            .Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)}
        Me.Lbl_Version = New System.Windows.Forms.Label With {.Name = "Lbl_Version", .AutoSize = True, .Location = New System.Drawing.Point(20, 55)}
        Me.Lbl_Description = New System.Windows.Forms.Label With {.Name = "Lbl_Description", .AutoSize = True, .Location = New System.Drawing.Point(20, 80)}
        ' Because of its DialogResult, clicking the button ends a ShowDialog call with OK. Since
        ' it is also the AcceptButton below, pressing Enter does the same.
        Me.OK_Button = New System.Windows.Forms.Button With {.Name = "OK_Button", .Text = "OK", .Location = New System.Drawing.Point(280, 120),
            .DialogResult = System.Windows.Forms.DialogResult.OK}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Lbl_Title, Me.Lbl_Version, Me.Lbl_Description, Me.OK_Button})
        Me.AcceptButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(370, 160)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_AboutSDMSNet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub

    Private Sub Frm_AboutSDMSNet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every text comes from the assembly's attributes when the form loads: the caption from
        ' its title, the large label from its product name, and the version in its dotted parts,
        ' such as 1.2.0.0.
        Me.Text = "About " & My.Application.Info.Title
        Lbl_Title.Text = My.Application.Info.ProductName
        Lbl_Version.Text = "Version " & My.Application.Info.Version.ToString()
        Lbl_Description.Text = My.Application.Info.Description
    End Sub

    ''' <summary>
    ''' Closing also ends a modal showing, and the button's DialogResult of OK is what ShowDialog
    ''' returns.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
