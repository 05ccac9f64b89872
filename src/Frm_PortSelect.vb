''' <summary>
''' The dialog that asks for the instrument's serial port: one the system lists, or a path typed
''' into the combo (such as /tmp/ttyA, which the system does not list).
''' </summary>
Public Class Frm_PortSelect
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_Port As System.Windows.Forms.Label
    Friend WithEvents Cmb_Port As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Connect As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button

    Public Sub New()
        Me.Lbl_Port = New System.Windows.Forms.Label With {.Name = "Lbl_Port", .Text = "Serial port",
            .Location = New System.Drawing.Point(12, 15), .AutoSize = True}
        Me.Cmb_Port = New System.Windows.Forms.ComboBox With {.Name = "Cmb_Port",
            .Location = New System.Drawing.Point(90, 12), .Width = 218}
        Me.Cmb_Port.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        If Me.Cmb_Port.Items.Count > 0 Then Me.Cmb_Port.SelectedIndex = 0
        Me.Btn_Connect = New System.Windows.Forms.Button With {.Name = "Btn_Connect", .Text = "Connect",
            .Location = New System.Drawing.Point(152, 50), .DialogResult = System.Windows.Forms.DialogResult.OK}
        Me.Btn_Cancel = New System.Windows.Forms.Button With {.Name = "Btn_Cancel", .Text = "Cancel",
            .Location = New System.Drawing.Point(233, 50), .DialogResult = System.Windows.Forms.DialogResult.Cancel}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Lbl_Port, Me.Cmb_Port, Me.Btn_Connect, Me.Btn_Cancel})
        Me.AcceptButton = Me.Btn_Connect
        Me.CancelButton = Me.Btn_Cancel
        Me.ClientSize = New System.Drawing.Size(320, 85)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_PortSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Connect to the instrument"
    End Sub

    ''' <summary>The port chosen or typed in; set, it is the port shown first.</summary>
    Public Property PortName() As String
        Get
            Return Cmb_Port.Text.Trim()
        End Get
        Set(ByVal Value As String)
            Cmb_Port.Text = Value
        End Set
    End Property

End Class
