''' <summary>
''' The options that the Word reports read: the report's title and whether the record's notes
''' and settings go in. Closing it only hides it, so the options last while the program runs.
''' </summary>
Public Class Frm_WordOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The title starts as "Inspection report" and both boxes start ticked, so a report read before
    ''' the dialog is ever shown still gets a title and includes settings and notes.
    ''' </summary>
    Friend ReadOnly Txt_Title As New TextBox With {.Location = New Point(120, 20), .Size = New Size(220, 20), .Text = "Inspection report"}
    Friend ReadOnly Chk_Settings As New CheckBox With {.Location = New Point(20, 60), .AutoSize = True, .Text = "Include settings", .Checked = True}
    Friend ReadOnly Chk_Notes As New CheckBox With {.Location = New Point(20, 90), .AutoSize = True, .Text = "Include notes", .Checked = True}
    Friend WithEvents Btn_OK As New Button With {.Location = New Point(265, 160), .Text = "OK"}

    Public Sub New()
        Me.ClientSize = New System.Drawing.Size(360, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frm_WordOptions"
        Me.Text = "Report options"
        ' Pressing Enter clicks OK, which hides the dialog and keeps what was entered.
        Me.AcceptButton = Btn_OK
        Me.Controls.AddRange({New Label With {.Location = New Point(20, 23), .AutoSize = True, .Text = "Report title"},
                              Txt_Title, Chk_Settings, Chk_Notes, Btn_OK})
    End Sub

    ''' <summary>
    ''' Each property reads its control at the moment it is asked, so edits count at once and there
    ''' is no cancel step.
    ''' </summary>
    Public ReadOnly Property ReportTitle As String
        Get
            Return Txt_Title.Text
        End Get
    End Property

    Public ReadOnly Property IncludeSettings As Boolean
        Get
            Return Chk_Settings.Checked
        End Get
    End Property

    Public ReadOnly Property IncludeNotes As Boolean
        Get
            Return Chk_Notes.Checked
        End Get
    End Property

    Private Sub Btn_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        Hide()
    End Sub

    Private Sub Frm_WordOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user is turned into a hide; other close reasons, such as the program
        ' ending, let the form close.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
