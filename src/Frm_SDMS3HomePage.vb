''' <summary>
''' The page shown at start. The home page hides the screens' ribbon tabs, so each screen is
''' reached from here.
''' </summary>
Public Class Frm_SDMS3HomePage

    ''' <summary>The port the instrument was last connected on, offered again on a reconnect.</summary>
    Private LastPortName As String = ""

    Private Sub Btn_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Connect.Click
        Show_Dialog_and_Connect(False)
    End Sub

    Private Sub Btn_Transfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Transfer.Click
        Frm_MainContainer.Rtab_Transfer_display()
    End Sub

    Private Sub Btn_TransferPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_TransferPlans.Click
        Frm_MainContainer.Rtab_Transfer_display(2)
    End Sub

    Private Sub Btn_Waveforms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Waveforms.Click
        Frm_MainContainer.RTab_Waveforms_display()
    End Sub

    Private Sub Btn_InspectionPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_InspectionPlans.Click
        Frm_MainContainer.RTab_Thickness_Display()
    End Sub

    Private Sub Btn_InspectionData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_InspectionData.Click
        Frm_MainContainer.InspectionplanDataViewDisplay()
    End Sub

    Private Sub Btn_NumericThickness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_NumericThickness.Click
        Frm_MainContainer.RTab_NumThickness_display()
    End Sub

    Private Sub Btn_Upgrades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Upgrades.Click
        Frm_MainContainer.RTab_Upgrades_Display()
    End Sub

    Private Sub Btn_Licence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Licence.Click
        Frm_MainContainer.RTab_Licence_Display()
    End Sub

    ''' <summary>
    ''' Asks for the instrument's port and connects to it: the port is opened and the instrument
    ''' asked for its model type (IDN), which goes into Ref_Info_DFD.Modeltype. Reconnect (after the
    ''' instrument was removed) offers the port it was on. A port that cannot be opened, that gives
    ''' no answer or whose answer is not a model type is closed again with a message.
    ''' </summary>
    Public Sub Show_Dialog_and_Connect(ByVal Reconnect As Boolean)
        Dim PortName As String
        Dim Reply As String

        Using Dialog As New Frm_PortSelect
            If Reconnect AndAlso LastPortName <> "" Then Dialog.PortName = LastPortName
            If Dialog.ShowDialog(Frm_MainContainer) <> Windows.Forms.DialogResult.OK Then Exit Sub
            PortName = Dialog.PortName
        End Using

        If Not Open_Comms(PortName) Then
            MsgBox(My.Resources.RS_PortOpenError & " " & PortName, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Reply = write_com("IDN", "", False, False, 0, False, vbCr)
        If Reply = "" Then
            Close_Comms(False)
            MsgBox(My.Resources.RS_CommError, MsgBoxStyle.Exclamation)
        ElseIf Not DigitQ(Reply) Then
            Close_Comms(False)
            MsgBox(My.Resources.RS_DevceNoSupported, MsgBoxStyle.Exclamation)
        Else
            LastPortName = PortName
            Ref_Info_DFD.Modeltype = CInt(Reply)
            ' Downloads move the transfer screen's bar, the current settings the status window's.
            Transfer_ProgressBar = Frm_TransferView.Prg_Transfer
            Quickdownload_Progress = Frm_Communications.Prg_Download
            Download_ProgressBar = Transfer_ProgressBar
            Frm_MainContainer.Set_DFDConnected_State(True)
            MsgBox(My.Resources.RS_NewUnitConnect & " " & Reply, MsgBoxStyle.Information)
        End If
    End Sub

End Class
