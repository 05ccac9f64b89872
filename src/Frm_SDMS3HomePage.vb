''' <summary>
''' The page shown at start. The home page hides the screens' ribbon tabs, so each screen is
''' reached from here.
''' </summary>
Public Class Frm_SDMS3HomePage

    Private Sub Btn_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Connect.Click
        Show_Dialog_and_Connect(False)
    End Sub

    Private Sub Btn_Transfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Transfer.Click
        Frm_MainContainer.Rtab_Transfer_display()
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

    ''' <summary>Asks for the instrument's port and connects to it.</summary>
    Public Sub Show_Dialog_and_Connect(ByVal Reconnect As Boolean)
    End Sub

End Class
