''' <summary>
''' Sends the typed licence key through write_com with the WZE command and tells the user by message
''' box whether it was accepted.
''' </summary>
Public Class Frm_LicenceEntry

    ''' <summary>
    ''' The form stays open after either message because no DialogResult is set here.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim strMsg As String = ""

        ' Only the exact reply "ACK" counts as acceptance, and any other reply shows the error
        ' message.
        If write_com("WZE", Txt_Licencekey.Text, False, False, 0L, False, vbCr) = "ACK" Then
            strMsg = "Licence :- " & Txt_Licencekey.Text & " Accepted"
            MsgBox(strMsg)

        Else
            strMsg = "Error Licence :- " & Txt_Licencekey.Text & " Not Accepted"
            MsgBox(strMsg)
        End If

  
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
