' Handlers for the main form's ribbon buttons, most of which forward to other forms to save,
' download, show settings or clear stored plans, panels, A-logs and B-scans, with destructive
' actions asking for confirmation first. Device-removal notifications are checked for the
' instrument's name so a lost connection is closed and the reconnect dialog shown. A trace
' checkbox empties the existing trace log when switched on.
Imports System.io
Imports VillaSoft.Framework
Imports VillaSoft.Framework.DeviceNotification


Partial Public Class Frm_MainContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the ribbon so a change in this button's visibility is shown at once; the IP-only
    ''' save button below does the same.
    ''' </summary>
    Private Sub Btn_SaveFile_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_SaveFile.VisibleChanged
        Rib_MainMenu.Refresh()
    End Sub

    Private Sub Btn_SaveFile_IPOnly_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_SaveFile_IPOnly.VisibleChanged
        Rib_MainMenu.Refresh()
    End Sub

    Private Sub Btn_Current_Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Current_Settings.Click
        Frm_Waveform.Get_Current_Settings()
    End Sub


    Private Sub Btn_SaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveAll.Click
        SaveALL_DFDStruct_to_File()
    End Sub

    Private Sub Btn_MergeSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_MergeSave.Click
        MergeSave_to_File()
    End Sub

    Private Sub Btn_QuickDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_QuickDownload.Click
        Frm_TransferView.QuickDownload()
    End Sub

    ''' <summary>
    ''' Probes for Word by starting it through COM; if the ProgID cannot be created the call throws
    ''' and the Catch returns False.
    ''' </summary>
    Private Function IsWordAvailable() As Boolean
        Dim WordApp As Object
        Dim retval As Boolean = True
        Try
            WordApp = CreateObject("Word.Application")

            If Err.Number <> 0 Then
                retval = False
            Else
                'Quit if Word found
                retval = True
                ' Closes the instance just started without saving, so the check leaves no Word
                ' process running.
                WordApp.Quit(False)
                WordApp = Nothing
            End If

        Catch
            retval = False

        End Try
        Return retval
    End Function

    Private Sub Btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Help.Click
        ' The relative help file is resolved against the application folder and opened by the
        ' shell's file association.
        System.Diagnostics.Process.Start(Application.StartupPath & "\SDMS3.chm")
    End Sub

    Private Sub RTab_InspectionPView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTab_InspectionPView.Click

    End Sub

    Private Sub Btn_Clear_Plans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Clear_Plans.Click
        ' Plans are cleared only on Yes, and the PC tree view is then refreshed so removed plans
        ' no longer appear.
        If MsgBox(My.Resources.RS_ConfirmDelete, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Frm_InspectionPlan.ClearPlans()
            Frm_TransferView.Refresh_PCTreeView()
        End If
    End Sub

    Private Sub Btn_ClearPC_Alogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ClearPC_Alogs.Click
        ' Each clear button passes its own selector to Clear_PC_Structure: 2 here, 1 for panels
        ' and 3 for B-scans.
        Frm_TransferView.Clear_PC_Structure(2)
    End Sub

    Private Sub Btn_Clear_PC_Panels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Clear_PC_Panels.Click
        Frm_TransferView.Clear_PC_Structure(1)

    End Sub

    Private Sub Btn_Clear_PC_BScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Clear_PC_BScans.Click
        Frm_TransferView.Clear_PC_Structure(3)

    End Sub

    Private Sub Btn_DeleteInspection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_DeleteInspection.Click

        ' Choosing Cancel leaves every plan in place.
        If MsgBox(My.Resources.RS_Delete_IP_Confirm, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Frm_TransferView.Clear_All_DFDPlans()
        End If

    End Sub

    Private Sub Btn_DeleteBScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_DeleteBScans.Click

        If MsgBox(My.Resources.RS_Confirm_BScan_Delete_DFD, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Frm_TransferView.ClearAll_DFDBScans()
        End If


    End Sub

    ''' <summary>
    ''' Panel must not be Nothing, since its Enabled property is set directly.
    ''' </summary>
    Public Sub Set_RBar_Active(ByVal Panel As DevComponents.DotNetBar.RibbonPanel, ByVal State As Boolean)
        Panel.Enabled = State
    End Sub


#Region " Device Notification "


    Private Sub m_DeviceNotification_Arrived(ByVal sender As Object, ByVal e As VSDeviceNotificationEventArgs) Handles m_DeviceNotification.Arrived
    End Sub

    Private Sub m_DeviceNotification_Removed(ByVal sender As Object, ByVal e As VSDeviceNotificationEventArgs) Handles m_DeviceNotification.Removed
        ' The name match ignores case, so "#falcon#" also matches; because And does not
        ' short-circuit, Get_DFDConnected_State is called for every removed device.
        If InStr(e.DeviceName, "#FALCON#", CompareMethod.Text) > 0 And Get_DFDConnected_State() Then
            ' The port of the removed instrument is closed first.
            Call Close_Comms(False)
            MsgBox("DFD has been disconnect - Please Re-connect", MsgBoxStyle.Exclamation)
            Frm_SDMS3HomePage.Show_Dialog_and_Connect(True)
            Set_DFDConnected_State(False)
        End If
    End Sub
#End Region

    Private Sub Btn_KeepTrace_CheckedChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.CheckBoxChangeEventArgs) Handles Btn_KeepTrace.CheckedChanged
        ' Only switching the option on has an effect; unchecking leaves the log untouched.
        If Btn_KeepTrace.Checked = True Then
            Dim sFileName As String = "trace.log"
            ' The path is relative to the working directory, and a missing file is not created,
            ' only an existing one is overwritten with a single space.
            If IO.File.Exists(sFileName) Then
                IO.File.WriteAllText(sFileName, " ")
            End If
        End If
    End Sub


End Class
